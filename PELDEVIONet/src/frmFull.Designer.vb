Partial Public Class frmFull
    Inherits frmTransparentMoveResize

    Friend WithEvents CtlTeletext1 As PELDEVIO.Net.ctlTeletext
    Friend WithEvents CtlTeletext3 As PELDEVIO.Net.ctlTeletext
    Friend WithEvents CtlTrading1 As PELDEVIO.Net.ctlTrading
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents CtlTeletext2 As PELDEVIO.Net.ctlTeletext
    Friend WithEvents tpMessage As System.Windows.Forms.TabPage
    Friend WithEvents CtlTeletext4 As PELDEVIO.Net.ctlTeletext
    Friend WithEvents tpSetting As System.Windows.Forms.TabPage
    Friend WithEvents tpDisclaimer As System.Windows.Forms.TabPage
    Friend WithEvents txtDisclaimer As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents tpNews As System.Windows.Forms.TabPage
    Friend WithEvents tpChart As System.Windows.Forms.TabPage
    Friend WithEvents AxWbNews As AxSHDocVw.AxWebBrowser
    Friend WithEvents CtlPortfolio1 As PELDEVIO.Net.ctlPortfolio
    Friend WithEvents tpWarrant As System.Windows.Forms.TabPage
    Friend WithEvents CtlWarrant1 As PELDEVIO.Net.ctlWarrant
    Friend WithEvents tpTeletext As System.Windows.Forms.TabPage
    Friend WithEvents tpStopLimit As System.Windows.Forms.TabPage
    Friend WithEvents CtlOrder1 As PELDEVIO.Net.ctlOrder
    Friend WithEvents tpStoredOrder As System.Windows.Forms.TabPage
    Friend WithEvents tpPositions As System.Windows.Forms.TabPage
    Friend WithEvents CtlOrderAlert1 As PELDEVIO.Net.ctlOrderAlert
    Friend WithEvents tabTeletext As System.Windows.Forms.TabControl
    Friend WithEvents tpStock As System.Windows.Forms.TabPage
    Friend WithEvents tpIndexFutures As System.Windows.Forms.TabPage
    Friend WithEvents tpPortfolio As System.Windows.Forms.TabPage
    Friend WithEvents tpOrderAlert As System.Windows.Forms.TabPage
    Friend WithEvents CtlPositions1 As PELDEVIO.Net.ctlPositions
#Region "Controls Setting"
    Friend WithEvents txtAlertMsg As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents CtlGraph1 As PELDEVIO.Net.ctlGraph
    Friend WithEvents CtlStoredOrder1 As PELDEVIO.Net.ctlStoredOrder
    Friend WithEvents CtlSetting1 As PELDEVIO.Net.ctlSetting
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents CtlFutures1 As PELDEVIO.Net.ctlFutures
    Friend WithEvents CtlOrderAlert2 As PELDEVIO.Net.ctlOrderAlert
    Friend WithEvents CtlStopLimit1 As PELDEVIO.Net.ctlStopLimit
#End Region

#Region " Windows Form Designer generated code "
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFull))
        Me.CtlTeletext1 = New PELDEVIO.Net.ctlTeletext
        Me.CtlTeletext3 = New PELDEVIO.Net.ctlTeletext
        Me.CtlTrading1 = New PELDEVIO.Net.ctlTrading
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tpPortfolio = New System.Windows.Forms.TabPage
        Me.CtlPortfolio1 = New PELDEVIO.Net.ctlPortfolio
        Me.tpDisclaimer = New System.Windows.Forms.TabPage
        Me.txtDisclaimer = New PELDEVIO.Net.ctlHighLightTextBox
        Me.tpNews = New System.Windows.Forms.TabPage
        Me.AxWbNews = New AxSHDocVw.AxWebBrowser
        Me.tpChart = New System.Windows.Forms.TabPage
        Me.CtlGraph1 = New PELDEVIO.Net.ctlGraph
        Me.tpStoredOrder = New System.Windows.Forms.TabPage
        Me.CtlStoredOrder1 = New PELDEVIO.Net.ctlStoredOrder
        Me.tpOrderAlert = New System.Windows.Forms.TabPage
        Me.CtlOrderAlert1 = New PELDEVIO.Net.ctlOrderAlert
        Me.tpStopLimit = New System.Windows.Forms.TabPage
        Me.CtlStopLimit1 = New PELDEVIO.Net.ctlStopLimit
        Me.tpSetting = New System.Windows.Forms.TabPage
        Me.CtlSetting1 = New PELDEVIO.Net.ctlSetting
        Me.tpTeletext = New System.Windows.Forms.TabPage
        Me.tabTeletext = New System.Windows.Forms.TabControl
        Me.tpStock = New System.Windows.Forms.TabPage
        Me.CtlTeletext4 = New PELDEVIO.Net.ctlTeletext
        Me.CtlTeletext2 = New PELDEVIO.Net.ctlTeletext
        Me.tpIndexFutures = New System.Windows.Forms.TabPage
        Me.CtlFutures1 = New PELDEVIO.Net.ctlFutures
        Me.tpWarrant = New System.Windows.Forms.TabPage
        Me.CtlWarrant1 = New PELDEVIO.Net.ctlWarrant
        Me.tpPositions = New System.Windows.Forms.TabPage
        Me.CtlPositions1 = New PELDEVIO.Net.ctlPositions
        Me.tpMessage = New System.Windows.Forms.TabPage
        Me.txtAlertMsg = New PELDEVIO.Net.ctlHighLightTextBox
        Me.CtlOrder1 = New PELDEVIO.Net.ctlOrder
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tabMain.SuspendLayout()
        Me.tpPortfolio.SuspendLayout()
        Me.tpDisclaimer.SuspendLayout()
        Me.tpNews.SuspendLayout()
        CType(Me.AxWbNews, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpChart.SuspendLayout()
        Me.tpStoredOrder.SuspendLayout()
        Me.tpOrderAlert.SuspendLayout()
        Me.tpStopLimit.SuspendLayout()
        Me.tpSetting.SuspendLayout()
        Me.tpTeletext.SuspendLayout()
        Me.tabTeletext.SuspendLayout()
        Me.tpStock.SuspendLayout()
        Me.tpIndexFutures.SuspendLayout()
        Me.tpWarrant.SuspendLayout()
        Me.tpPositions.SuspendLayout()
        Me.tpMessage.SuspendLayout()
        Me.SuspendLayout()
        '
        'CtlTeletext1
        '
        Me.CtlTeletext1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CtlTeletext1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlTeletext1.Location = New System.Drawing.Point(0, 0)
        Me.CtlTeletext1.Name = "CtlTeletext1"
        Me.CtlTeletext1.Size = New System.Drawing.Size(328, 312)
        Me.CtlTeletext1.TabIndex = 5
        '
        'CtlTeletext3
        '
        Me.CtlTeletext3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CtlTeletext3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlTeletext3.Location = New System.Drawing.Point(328, 0)
        Me.CtlTeletext3.Name = "CtlTeletext3"
        Me.CtlTeletext3.Size = New System.Drawing.Size(328, 312)
        Me.CtlTeletext3.TabIndex = 7
        '
        'CtlTrading1
        '
        Me.CtlTrading1.Location = New System.Drawing.Point(656, 208)
        Me.CtlTrading1.Name = "CtlTrading1"
        Me.CtlTrading1.Size = New System.Drawing.Size(360, 520)
        Me.CtlTrading1.TabIndex = 12
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tpPortfolio)
        Me.tabMain.Controls.Add(Me.tpDisclaimer)
        Me.tabMain.Controls.Add(Me.tpNews)
        Me.tabMain.Controls.Add(Me.tpChart)
        Me.tabMain.Controls.Add(Me.tpStoredOrder)
        Me.tabMain.Controls.Add(Me.tpOrderAlert)
        Me.tabMain.Controls.Add(Me.tpStopLimit)
        Me.tabMain.Controls.Add(Me.tpSetting)
        Me.tabMain.Controls.Add(Me.tpTeletext)
        Me.tabMain.Controls.Add(Me.tpWarrant)
        Me.tabMain.Controls.Add(Me.tpPositions)
        Me.tabMain.Controls.Add(Me.tpMessage)
        Me.tabMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabMain.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabMain.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.ItemSize = New System.Drawing.Size(95, 16)
        Me.tabMain.Location = New System.Drawing.Point(0, 312)
        Me.tabMain.Multiline = True
        Me.tabMain.Name = "tabMain"
        Me.tabMain.Padding = New System.Drawing.Point(0, 0)
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(656, 412)
        Me.tabMain.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabMain.TabIndex = 13
        '
        'tpPortfolio
        '
        Me.tpPortfolio.Controls.Add(Me.CtlPortfolio1)
        Me.tpPortfolio.Location = New System.Drawing.Point(4, 36)
        Me.tpPortfolio.Name = "tpPortfolio"
        Me.tpPortfolio.Size = New System.Drawing.Size(648, 372)
        Me.tpPortfolio.TabIndex = 5
        Me.tpPortfolio.Text = "Protfolio"
        '
        'CtlPortfolio1
        '
        Me.CtlPortfolio1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlPortfolio1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlPortfolio1.Location = New System.Drawing.Point(0, 0)
        Me.CtlPortfolio1.Name = "CtlPortfolio1"
        Me.CtlPortfolio1.Size = New System.Drawing.Size(648, 372)
        Me.CtlPortfolio1.TabIndex = 0
        '
        'tpDisclaimer
        '
        Me.tpDisclaimer.Controls.Add(Me.txtDisclaimer)
        Me.tpDisclaimer.Location = New System.Drawing.Point(4, 36)
        Me.tpDisclaimer.Name = "tpDisclaimer"
        Me.tpDisclaimer.Size = New System.Drawing.Size(648, 368)
        Me.tpDisclaimer.TabIndex = 2
        Me.tpDisclaimer.Text = "Disclaimer"
        '
        'txtDisclaimer
        '
        Me.txtDisclaimer.BackColor = System.Drawing.Color.White
        Me.txtDisclaimer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDisclaimer.ForeColor = System.Drawing.Color.Black
        Me.txtDisclaimer.Location = New System.Drawing.Point(0, 0)
        Me.txtDisclaimer.Multiline = True
        Me.txtDisclaimer.Name = "txtDisclaimer"
        Me.txtDisclaimer.ReadOnly = True
        Me.txtDisclaimer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDisclaimer.Size = New System.Drawing.Size(648, 368)
        Me.txtDisclaimer.TabIndex = 0
        Me.txtDisclaimer.Text = ""
        '
        'tpNews
        '
        Me.tpNews.Controls.Add(Me.AxWbNews)
        Me.tpNews.Location = New System.Drawing.Point(4, 36)
        Me.tpNews.Name = "tpNews"
        Me.tpNews.Size = New System.Drawing.Size(648, 368)
        Me.tpNews.TabIndex = 3
        Me.tpNews.Text = "News"
        '
        'AxWbNews
        '
        Me.AxWbNews.ContainingControl = Me
        Me.AxWbNews.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxWbNews.Enabled = True
        Me.AxWbNews.Location = New System.Drawing.Point(0, 0)
        Me.AxWbNews.OcxState = CType(resources.GetObject("AxWbNews.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWbNews.Size = New System.Drawing.Size(648, 368)
        Me.AxWbNews.TabIndex = 0
        '
        'tpChart
        '
        Me.tpChart.Controls.Add(Me.CtlGraph1)
        Me.tpChart.Location = New System.Drawing.Point(4, 36)
        Me.tpChart.Name = "tpChart"
        Me.tpChart.Size = New System.Drawing.Size(648, 368)
        Me.tpChart.TabIndex = 4
        Me.tpChart.Text = "Chart"
        '
        'CtlGraph1
        '
        Me.CtlGraph1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlGraph1.Location = New System.Drawing.Point(0, 0)
        Me.CtlGraph1.Name = "CtlGraph1"
        Me.CtlGraph1.Size = New System.Drawing.Size(648, 368)
        Me.CtlGraph1.TabIndex = 0
        '
        'tpStoredOrder
        '
        Me.tpStoredOrder.Controls.Add(Me.CtlStoredOrder1)
        Me.tpStoredOrder.Location = New System.Drawing.Point(4, 36)
        Me.tpStoredOrder.Name = "tpStoredOrder"
        Me.tpStoredOrder.Size = New System.Drawing.Size(648, 368)
        Me.tpStoredOrder.TabIndex = 9
        Me.tpStoredOrder.Text = "Stored Order"
        '
        'CtlStoredOrder1
        '
        Me.CtlStoredOrder1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlStoredOrder1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlStoredOrder1.Location = New System.Drawing.Point(0, 0)
        Me.CtlStoredOrder1.Name = "CtlStoredOrder1"
        Me.CtlStoredOrder1.Size = New System.Drawing.Size(648, 368)
        Me.CtlStoredOrder1.TabIndex = 0
        '
        'tpOrderAlert
        '
        Me.tpOrderAlert.Controls.Add(Me.CtlOrderAlert1)
        Me.tpOrderAlert.Location = New System.Drawing.Point(4, 36)
        Me.tpOrderAlert.Name = "tpOrderAlert"
        Me.tpOrderAlert.Size = New System.Drawing.Size(648, 368)
        Me.tpOrderAlert.TabIndex = 8
        Me.tpOrderAlert.Text = "Alert"
        '
        'CtlOrderAlert1
        '
        Me.CtlOrderAlert1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlOrderAlert1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlOrderAlert1.Location = New System.Drawing.Point(0, 0)
        Me.CtlOrderAlert1.Name = "CtlOrderAlert1"
        Me.CtlOrderAlert1.Size = New System.Drawing.Size(648, 368)
        Me.CtlOrderAlert1.TabIndex = 0
        '
        'tpStopLimit
        '
        Me.tpStopLimit.Controls.Add(Me.CtlStopLimit1)
        Me.tpStopLimit.Location = New System.Drawing.Point(4, 36)
        Me.tpStopLimit.Name = "tpStopLimit"
        Me.tpStopLimit.Size = New System.Drawing.Size(648, 372)
        Me.tpStopLimit.TabIndex = 7
        Me.tpStopLimit.Text = "Stop Limit"
        '
        'CtlStopLimit1
        '
        Me.CtlStopLimit1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlStopLimit1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlStopLimit1.Location = New System.Drawing.Point(0, 0)
        Me.CtlStopLimit1.Name = "CtlStopLimit1"
        Me.CtlStopLimit1.Size = New System.Drawing.Size(648, 372)
        Me.CtlStopLimit1.TabIndex = 0
        '
        'tpSetting
        '
        Me.tpSetting.Controls.Add(Me.CtlSetting1)
        Me.tpSetting.Cursor = System.Windows.Forms.Cursors.Default
        Me.tpSetting.Location = New System.Drawing.Point(4, 36)
        Me.tpSetting.Name = "tpSetting"
        Me.tpSetting.Size = New System.Drawing.Size(648, 368)
        Me.tpSetting.TabIndex = 1
        Me.tpSetting.Text = "Setting"
        '
        'CtlSetting1
        '
        Me.CtlSetting1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlSetting1.Location = New System.Drawing.Point(0, 0)
        Me.CtlSetting1.Name = "CtlSetting1"
        Me.CtlSetting1.Size = New System.Drawing.Size(648, 368)
        Me.CtlSetting1.TabIndex = 0
        '
        'tpTeletext
        '
        Me.tpTeletext.Controls.Add(Me.tabTeletext)
        Me.tpTeletext.Cursor = System.Windows.Forms.Cursors.Default
        Me.tpTeletext.Location = New System.Drawing.Point(4, 36)
        Me.tpTeletext.Name = "tpTeletext"
        Me.tpTeletext.Size = New System.Drawing.Size(648, 368)
        Me.tpTeletext.TabIndex = 0
        Me.tpTeletext.Text = "Teletext"
        '
        'tabTeletext
        '
        Me.tabTeletext.Controls.Add(Me.tpStock)
        Me.tabTeletext.Controls.Add(Me.tpIndexFutures)
        Me.tabTeletext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabTeletext.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabTeletext.ItemSize = New System.Drawing.Size(95, 16)
        Me.tabTeletext.Location = New System.Drawing.Point(0, 0)
        Me.tabTeletext.Name = "tabTeletext"
        Me.tabTeletext.SelectedIndex = 0
        Me.tabTeletext.Size = New System.Drawing.Size(648, 368)
        Me.tabTeletext.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tabTeletext.TabIndex = 14
        '
        'tpStock
        '
        Me.tpStock.Controls.Add(Me.CtlTeletext4)
        Me.tpStock.Controls.Add(Me.CtlTeletext2)
        Me.tpStock.Location = New System.Drawing.Point(4, 20)
        Me.tpStock.Name = "tpStock"
        Me.tpStock.Size = New System.Drawing.Size(640, 356)
        Me.tpStock.TabIndex = 0
        Me.tpStock.Text = "Stock"
        '
        'CtlTeletext4
        '
        Me.CtlTeletext4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CtlTeletext4.Dock = System.Windows.Forms.DockStyle.Right
        Me.CtlTeletext4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlTeletext4.Location = New System.Drawing.Point(320, 0)
        Me.CtlTeletext4.Name = "CtlTeletext4"
        Me.CtlTeletext4.Size = New System.Drawing.Size(320, 356)
        Me.CtlTeletext4.TabIndex = 13
        '
        'CtlTeletext2
        '
        Me.CtlTeletext2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CtlTeletext2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CtlTeletext2.Dock = System.Windows.Forms.DockStyle.Left
        Me.CtlTeletext2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlTeletext2.Location = New System.Drawing.Point(0, 0)
        Me.CtlTeletext2.Name = "CtlTeletext2"
        Me.CtlTeletext2.Size = New System.Drawing.Size(328, 356)
        Me.CtlTeletext2.TabIndex = 12
        '
        'tpIndexFutures
        '
        Me.tpIndexFutures.Controls.Add(Me.CtlFutures1)
        Me.tpIndexFutures.Location = New System.Drawing.Point(4, 20)
        Me.tpIndexFutures.Name = "tpIndexFutures"
        Me.tpIndexFutures.Size = New System.Drawing.Size(640, 356)
        Me.tpIndexFutures.TabIndex = 1
        Me.tpIndexFutures.Text = "Index Futures"
        '
        'CtlFutures1
        '
        Me.CtlFutures1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlFutures1.Location = New System.Drawing.Point(0, 0)
        Me.CtlFutures1.Name = "CtlFutures1"
        Me.CtlFutures1.Size = New System.Drawing.Size(640, 356)
        Me.CtlFutures1.TabIndex = 0
        '
        'tpWarrant
        '
        Me.tpWarrant.Controls.Add(Me.CtlWarrant1)
        Me.tpWarrant.Location = New System.Drawing.Point(4, 36)
        Me.tpWarrant.Name = "tpWarrant"
        Me.tpWarrant.Size = New System.Drawing.Size(648, 368)
        Me.tpWarrant.TabIndex = 6
        Me.tpWarrant.Text = "Warrant"
        '
        'CtlWarrant1
        '
        Me.CtlWarrant1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlWarrant1.Location = New System.Drawing.Point(0, 0)
        Me.CtlWarrant1.Name = "CtlWarrant1"
        Me.CtlWarrant1.Size = New System.Drawing.Size(648, 368)
        Me.CtlWarrant1.TabIndex = 0
        '
        'tpPositions
        '
        Me.tpPositions.Controls.Add(Me.CtlPositions1)
        Me.tpPositions.Location = New System.Drawing.Point(4, 36)
        Me.tpPositions.Name = "tpPositions"
        Me.tpPositions.Size = New System.Drawing.Size(648, 368)
        Me.tpPositions.TabIndex = 10
        Me.tpPositions.Text = "Positions"
        '
        'CtlPositions1
        '
        Me.CtlPositions1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlPositions1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlPositions1.Location = New System.Drawing.Point(0, 0)
        Me.CtlPositions1.Name = "CtlPositions1"
        Me.CtlPositions1.Size = New System.Drawing.Size(648, 368)
        Me.CtlPositions1.TabIndex = 0
        '
        'tpMessage
        '
        Me.tpMessage.Controls.Add(Me.txtAlertMsg)
        Me.tpMessage.Location = New System.Drawing.Point(4, 36)
        Me.tpMessage.Name = "tpMessage"
        Me.tpMessage.Size = New System.Drawing.Size(648, 368)
        Me.tpMessage.TabIndex = 11
        Me.tpMessage.Text = "Message"
        '
        'txtAlertMsg
        '
        Me.txtAlertMsg.BackColor = System.Drawing.Color.White
        Me.txtAlertMsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAlertMsg.ForeColor = System.Drawing.Color.Black
        Me.txtAlertMsg.Location = New System.Drawing.Point(0, 0)
        Me.txtAlertMsg.Multiline = True
        Me.txtAlertMsg.Name = "txtAlertMsg"
        Me.txtAlertMsg.ReadOnly = True
        Me.txtAlertMsg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAlertMsg.Size = New System.Drawing.Size(648, 368)
        Me.txtAlertMsg.TabIndex = 0
        Me.txtAlertMsg.Text = ""
        '
        'CtlOrder1
        '
        Me.CtlOrder1.BackColor = System.Drawing.SystemColors.Control
        Me.CtlOrder1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlOrder1.Location = New System.Drawing.Point(656, 0)
        Me.CtlOrder1.Name = "CtlOrder1"
        Me.CtlOrder1.Size = New System.Drawing.Size(360, 200)
        Me.CtlOrder1.TabIndex = 14
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(12, 12)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        '
        'frmFull
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(1016, 725)
        Me.Controls.Add(Me.CtlOrder1)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.CtlTeletext1)
        Me.Controls.Add(Me.CtlTeletext3)
        Me.Controls.Add(Me.CtlTrading1)
        Me.MaximizeBox = False
        Me.Name = "frmFull"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        Me.tabMain.ResumeLayout(False)
        Me.tpPortfolio.ResumeLayout(False)
        Me.tpDisclaimer.ResumeLayout(False)
        Me.tpNews.ResumeLayout(False)
        CType(Me.AxWbNews, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpChart.ResumeLayout(False)
        Me.tpStoredOrder.ResumeLayout(False)
        Me.tpOrderAlert.ResumeLayout(False)
        Me.tpStopLimit.ResumeLayout(False)
        Me.tpSetting.ResumeLayout(False)
        Me.tpTeletext.ResumeLayout(False)
        Me.tabTeletext.ResumeLayout(False)
        Me.tpStock.ResumeLayout(False)
        Me.tpIndexFutures.ResumeLayout(False)
        Me.tpWarrant.ResumeLayout(False)
        Me.tpPositions.ResumeLayout(False)
        Me.tpMessage.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
