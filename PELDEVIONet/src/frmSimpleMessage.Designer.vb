<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSimpleMessage
    Inherits frmSimpleSlaveBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents txtAlertMsg As PELDEVIO.Net.ctlHighLightTextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtAlertMsg = New PELDEVIO.Net.ctlHighLightTextBox
        Me.SuspendLayout()
        '
        'txtAlertMsg
        '
        Me.txtAlertMsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAlertMsg.Location = New System.Drawing.Point(0, 0)
        Me.txtAlertMsg.Name = "txtAlertMsg"
        Me.txtAlertMsg.Size = New System.Drawing.Size(648, 368)
        Me.txtAlertMsg.TabIndex = 0
        Me.txtAlertMsg.BackColor = System.Drawing.Color.White
        Me.txtAlertMsg.ForeColor = System.Drawing.Color.Black
        Me.txtAlertMsg.Multiline = True
        Me.txtAlertMsg.ReadOnly = True
        Me.txtAlertMsg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'frmSimpleMessage
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(648, 368)
        Me.Controls.Add(Me.txtAlertMsg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Name = "frmSimpleMessage"
        Me.ResumeLayout(False)

    End Sub

End Class
