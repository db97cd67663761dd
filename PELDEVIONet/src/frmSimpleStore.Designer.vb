<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSimpleStore
    Inherits frmSimpleSlaveBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents CtlStoredOrder1 As PELDEVIO.Net.ctlStoredOrder

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CtlStoredOrder1 = New PELDEVIO.Net.ctlStoredOrder
        Me.SuspendLayout()
        '
        'CtlStoredOrder1
        '
        Me.CtlStoredOrder1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlStoredOrder1.Location = New System.Drawing.Point(0, 0)
        Me.CtlStoredOrder1.Name = "CtlStoredOrder1"
        Me.CtlStoredOrder1.Size = New System.Drawing.Size(544, 384)
        Me.CtlStoredOrder1.TabIndex = 0
        '
        'frmSimpleStore
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(544, 384)
        Me.Controls.Add(Me.CtlStoredOrder1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Name = "frmSimpleStore"
        Me.ResumeLayout(False)

    End Sub

End Class
