<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlGraph
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents tabMain As System.Windows.Forms.TabControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tpStockGraph As System.Windows.Forms.TabPage
    Friend WithEvents tpFuturesGraph As System.Windows.Forms.TabPage
    Friend WithEvents webGraph As AxSHDocVw.AxWebBrowser
    Friend WithEvents AxTChart As AxTeeChart.AxTChart

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlGraph))
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tpStockGraph = New System.Windows.Forms.TabPage
        Me.webGraph = New AxSHDocVw.AxWebBrowser
        Me.tpFuturesGraph = New System.Windows.Forms.TabPage
        Me.AxTChart = New AxTeeChart.AxTChart
        Me.tabMain.SuspendLayout()
        Me.tpStockGraph.SuspendLayout()
        CType(Me.webGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpFuturesGraph.SuspendLayout()
        CType(Me.AxTChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.tabMain.Controls.Add(Me.tpStockGraph)
        Me.tabMain.Controls.Add(Me.tpFuturesGraph)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.ItemSize = New System.Drawing.Size(62, 14)
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Multiline = True
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(488, 376)
        Me.tabMain.TabIndex = 0
        '
        'tpStockGraph
        '
        Me.tpStockGraph.Controls.Add(Me.webGraph)
        Me.tpStockGraph.Location = New System.Drawing.Point(18, 4)
        Me.tpStockGraph.Name = "tpStockGraph"
        Me.tpStockGraph.Size = New System.Drawing.Size(466, 368)
        Me.tpStockGraph.TabIndex = 0
        Me.tpStockGraph.Text = "TabPage1"
        '
        'webGraph
        '
        Me.webGraph.ContainingControl = Me
        Me.webGraph.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webGraph.Enabled = True
        Me.webGraph.Location = New System.Drawing.Point(0, 0)
        Me.webGraph.OcxState = CType(resources.GetObject("webGraph.OcxState"), System.Windows.Forms.AxHost.State)
        Me.webGraph.Size = New System.Drawing.Size(466, 368)
        Me.webGraph.TabIndex = 0
        '
        'tpFuturesGraph
        '
        Me.tpFuturesGraph.Controls.Add(Me.AxTChart)
        Me.tpFuturesGraph.Location = New System.Drawing.Point(18, 4)
        Me.tpFuturesGraph.Name = "tpFuturesGraph"
        Me.tpFuturesGraph.Size = New System.Drawing.Size(466, 368)
        Me.tpFuturesGraph.TabIndex = 1
        Me.tpFuturesGraph.Text = "TabPage2"
        '
        'AxTChart
        '
        Me.AxTChart.ContainingControl = Me
        Me.AxTChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxTChart.Enabled = True
        Me.AxTChart.Location = New System.Drawing.Point(0, 0)
        Me.AxTChart.Name = "AxTChart"
        Me.AxTChart.OcxState = CType(resources.GetObject("AxTChart.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxTChart.Size = New System.Drawing.Size(466, 368)
        Me.AxTChart.TabIndex = 0
        '
        'ctlGraph
        '
        Me.Controls.Add(Me.tabMain)
        Me.Name = "ctlGraph"
        Me.Size = New System.Drawing.Size(488, 376)
        Me.tabMain.ResumeLayout(False)
        Me.tpStockGraph.ResumeLayout(False)
        CType(Me.webGraph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpFuturesGraph.ResumeLayout(False)
        CType(Me.AxTChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
