<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvertisement
    Inherits PELDEVIO.Net.frmTransparentMoveResize

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ieBrowser As AxSHDocVw.AxWebBrowser

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAdvertisement))
        Me.ieBrowser = New AxSHDocVw.AxWebBrowser()
        CType(Me.ieBrowser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ieBrowser
        '
        Me.ieBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ieBrowser.Enabled = True
        Me.ieBrowser.Location = New System.Drawing.Point(0, 0)
        Me.ieBrowser.OcxState = CType(resources.GetObject("ieBrowser.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ieBrowser.Size = New System.Drawing.Size(472, 259)
        Me.ieBrowser.TabIndex = 0
        '
        'frmAdvertisement
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(472, 259)
        Me.Controls.Add(Me.ieBrowser)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmAdvertisement"
        Me.Text = "Excel RealTime"
        Me.TopMost = True
        CType(Me.ieBrowser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
