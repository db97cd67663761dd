<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSimplePositions
    Inherits frmSimpleSlaveBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents CtlPositionsS1 As PELDEVIO.Net.ctlPositionsS

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CtlPositionsS1 = New PELDEVIO.Net.ctlPositionsS
        Me.SuspendLayout()
        '
        'CtlPositionsS1
        '
        Me.CtlPositionsS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlPositionsS1.Location = New System.Drawing.Point(0, 0)
        Me.CtlPositionsS1.Name = "CtlPositionsS1"
        Me.CtlPositionsS1.Size = New System.Drawing.Size(464, 352)
        Me.CtlPositionsS1.TabIndex = 0
        '
        'frmSimplePositions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(464, 352)
        Me.Controls.Add(Me.CtlPositionsS1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Name = "frmSimplePositions"
        Me.ResumeLayout(False)

    End Sub

End Class
