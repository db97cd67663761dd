Partial Class ctlComboBoxAccount
    Inherits System.Windows.Forms.ComboBox

    'ComboBox overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        '
        'ctlComboBoxAccount
        '
        Me.Name = "ctlComboBoxAccount"

    End Sub
End Class
