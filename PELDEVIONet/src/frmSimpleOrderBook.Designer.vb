<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSimpleOrderBook
    Inherits frmSimpleSlaveBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents CtlTrading1 As PELDEVIO.Net.ctlTrading

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CtlTrading1 = New PELDEVIO.Net.ctlTrading
        Me.SuspendLayout()
        '
        'CtlTrading1
        '
        Me.CtlTrading1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlTrading1.Location = New System.Drawing.Point(0, 0)
        Me.CtlTrading1.Name = "CtlTrading1"
        Me.CtlTrading1.Size = New System.Drawing.Size(1016, 197)
        Me.CtlTrading1.TabIndex = 0
        '
        'frmSimpleOrderBook
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(1016, 197)
        Me.Controls.Add(Me.CtlTrading1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Name = "frmSimpleOrderBook"
        Me.ResumeLayout(False)

    End Sub

End Class
