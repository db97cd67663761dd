<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSimpleSetting
    Inherits frmSimpleSlaveBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents CtlSetting1 As PELDEVIO.Net.ctlSetting

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CtlSetting1 = New PELDEVIO.Net.ctlSetting
        Me.SuspendLayout()
        '
        'CtlSetting1
        '
        Me.CtlSetting1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlSetting1.Location = New System.Drawing.Point(0, 0)
        Me.CtlSetting1.Name = "CtlSetting1"
        Me.CtlSetting1.Size = New System.Drawing.Size(648, 376)
        Me.CtlSetting1.TabIndex = 0
        '
        'frmSimpleSetting
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(648, 376)
        Me.Controls.Add(Me.CtlSetting1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Name = "frmSimpleSetting"
        Me.ResumeLayout(False)

    End Sub

End Class
