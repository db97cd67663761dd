<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessage
    Inherits frmTransparentMoveResize

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents labMessage As ctlHighLightTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnConfirm = New System.Windows.Forms.Button
        Me.labMessage = New PELDEVIO.Net.ctlHighLightTextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnConfirm
        '
        Me.btnConfirm.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirm.Location = New System.Drawing.Point(153, 8)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(144, 37)
        Me.btnConfirm.TabIndex = 1
        '
        'labMessage
        '
        Me.labMessage.BackColor = System.Drawing.Color.White
        Me.labMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labMessage.ForeColor = System.Drawing.Color.Black
        Me.labMessage.Location = New System.Drawing.Point(0, 0)
        Me.labMessage.Multiline = True
        Me.labMessage.Name = "labMessage"
        Me.labMessage.ReadOnly = True
        Me.labMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.labMessage.Size = New System.Drawing.Size(450, 431)
        Me.labMessage.TabIndex = 2
        Me.labMessage.TabStop = False
        Me.labMessage.Text = ""
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnConfirm)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 431)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(450, 48)
        Me.Panel1.TabIndex = 0
        '
        'frmMessage
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(450, 479)
        Me.Controls.Add(Me.labMessage)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmMessage"
        Me.Text = "PELDEVIO.Net 1.0.0.0"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
