<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIPOTerm
    Inherits frmTransparentMoveResize

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents btnReject As System.Windows.Forms.Button
    Friend WithEvents txtIPODisclaimer As PELDEVIO.Net.ctlHighLightTextBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtIPODisclaimer = New PELDEVIO.Net.ctlHighLightTextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnReject = New System.Windows.Forms.Button
        Me.btnAccept = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtIPODisclaimer
        '
        Me.txtIPODisclaimer.BackColor = System.Drawing.Color.White
        Me.txtIPODisclaimer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtIPODisclaimer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIPODisclaimer.ForeColor = System.Drawing.Color.Black
        Me.txtIPODisclaimer.Location = New System.Drawing.Point(0, 0)
        Me.txtIPODisclaimer.Multiline = True
        Me.txtIPODisclaimer.Name = "txtIPODisclaimer"
        Me.txtIPODisclaimer.ReadOnly = True
        Me.txtIPODisclaimer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIPODisclaimer.Size = New System.Drawing.Size(448, 429)
        Me.txtIPODisclaimer.TabIndex = 3
        Me.txtIPODisclaimer.TabStop = False
        Me.txtIPODisclaimer.Text = ""
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnReject)
        Me.Panel1.Controls.Add(Me.btnAccept)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 429)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(448, 48)
        Me.Panel1.TabIndex = 0
        '
        'btnReject
        '
        Me.btnReject.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnReject.Location = New System.Drawing.Point(264, 8)
        Me.btnReject.Name = "btnReject"
        Me.btnReject.Size = New System.Drawing.Size(104, 32)
        Me.btnReject.TabIndex = 2
        Me.btnReject.Text = "Reject"
        '
        'btnAccept
        '
        Me.btnAccept.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAccept.Location = New System.Drawing.Point(80, 8)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(104, 32)
        Me.btnAccept.TabIndex = 1
        Me.btnAccept.Text = "Accept"
        '
        'frmIPOTerm
        '
        Me.AcceptButton = Me.btnAccept
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.CancelButton = Me.btnReject
        Me.ClientSize = New System.Drawing.Size(448, 477)
        Me.Controls.Add(Me.txtIPODisclaimer)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.Name = "frmIPOTerm"
        Me.ShowInTaskbar = False
        Me.Text = "PELDEVIO.NET 1.0.0.0"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
