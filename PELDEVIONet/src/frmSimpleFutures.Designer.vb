<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSimpleFutures
    Inherits frmSimpleSlaveBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents CtlFutures1 As PELDEVIO.Net.ctlFutures

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CtlFutures1 = New PELDEVIO.Net.ctlFutures
        Me.SuspendLayout()
        '
        'CtlFutures1
        '
        Me.CtlFutures1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlFutures1.Location = New System.Drawing.Point(0, 0)
        Me.CtlFutures1.Name = "CtlFutures1"
        Me.CtlFutures1.Size = New System.Drawing.Size(608, 304)
        Me.CtlFutures1.TabIndex = 0
        '
        'frmSimpleFutures
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(608, 304)
        Me.Controls.Add(Me.CtlFutures1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Name = "frmSimpleFutures"
        Me.ResumeLayout(False)

    End Sub

End Class
