<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSimpleGraph
    Inherits frmSimpleSlaveBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents CtlGraph1 As PELDEVIO.Net.ctlGraph

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CtlGraph1 = New PELDEVIO.Net.ctlGraph
        Me.SuspendLayout()
        '
        'CtlGraph1
        '
        Me.CtlGraph1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlGraph1.Location = New System.Drawing.Point(0, 0)
        Me.CtlGraph1.Name = "CtlGraph1"
        Me.CtlGraph1.Size = New System.Drawing.Size(488, 376)
        Me.CtlGraph1.TabIndex = 0
        '
        'frmSimpleGraph
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(488, 376)
        Me.Controls.Add(Me.CtlGraph1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Name = "frmSimpleGraph"
        Me.ResumeLayout(False)

    End Sub

End Class
