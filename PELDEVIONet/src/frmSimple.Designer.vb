<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSimple
    Inherits frmSimpleSlaveBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSimple))
        Me.btnStore = New System.Windows.Forms.Button
        Me.btnUID = New System.Windows.Forms.Button
        Me.btnPosition = New System.Windows.Forms.Button
        Me.btnChart = New System.Windows.Forms.Button
        Me.btnFutures = New System.Windows.Forms.Button
        Me.btnECheck = New System.Windows.Forms.Button
        Me.btnNews = New System.Windows.Forms.Button
        Me.btnSetting = New System.Windows.Forms.Button
        Me.btnINotes = New System.Windows.Forms.Button
        Me.btnMRatio = New System.Windows.Forms.Button
        Me.btnShortSell = New System.Windows.Forms.Button
        Me.btnIPO = New System.Windows.Forms.Button
        Me.btnMoneyWithdraw = New System.Windows.Forms.Button
        Me.btnPlacement = New System.Windows.Forms.Button
        Me.btnLayout = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnMessage = New System.Windows.Forms.Button
        Me.btnUnitTrust = New System.Windows.Forms.Button
        Me.btnFSTeletext = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnStore
        '
        Me.btnStore.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStore.Location = New System.Drawing.Point(0, 0)
        Me.btnStore.Name = "btnStore"
        Me.btnStore.Size = New System.Drawing.Size(80, 24)
        Me.btnStore.TabIndex = 0
        Me.btnStore.Text = "Store"
        '
        'btnUID
        '
        Me.btnUID.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUID.Location = New System.Drawing.Point(80, 0)
        Me.btnUID.Name = "btnUID"
        Me.btnUID.Size = New System.Drawing.Size(80, 24)
        Me.btnUID.TabIndex = 1
        Me.btnUID.Text = "UserID"
        '
        'btnPosition
        '
        Me.btnPosition.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPosition.Location = New System.Drawing.Point(80, 24)
        Me.btnPosition.Name = "btnPosition"
        Me.btnPosition.Size = New System.Drawing.Size(80, 24)
        Me.btnPosition.TabIndex = 3
        Me.btnPosition.Text = "Positions"
        '
        'btnChart
        '
        Me.btnChart.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChart.Location = New System.Drawing.Point(80, 48)
        Me.btnChart.Name = "btnChart"
        Me.btnChart.Size = New System.Drawing.Size(80, 24)
        Me.btnChart.TabIndex = 5
        Me.btnChart.Text = "Chart"
        '
        'btnFutures
        '
        Me.btnFutures.Font = New System.Drawing.Font("Arial", 8.5!)
        Me.btnFutures.Location = New System.Drawing.Point(0, 48)
        Me.btnFutures.Name = "btnFutures"
        Me.btnFutures.Size = New System.Drawing.Size(80, 24)
        Me.btnFutures.TabIndex = 4
        Me.btnFutures.Text = "Cyrirel Mart"
        '
        'btnECheck
        '
        Me.btnECheck.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnECheck.Location = New System.Drawing.Point(80, 72)
        Me.btnECheck.Name = "btnECheck"
        Me.btnECheck.Size = New System.Drawing.Size(80, 24)
        Me.btnECheck.TabIndex = 7
        Me.btnECheck.Text = "E-Check"
        '
        'btnNews
        '
        Me.btnNews.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNews.Location = New System.Drawing.Point(0, 72)
        Me.btnNews.Name = "btnNews"
        Me.btnNews.Size = New System.Drawing.Size(80, 24)
        Me.btnNews.TabIndex = 6
        Me.btnNews.Text = "News"
        '
        'btnSetting
        '
        Me.btnSetting.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetting.Location = New System.Drawing.Point(80, 96)
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.Size = New System.Drawing.Size(80, 24)
        Me.btnSetting.TabIndex = 9
        Me.btnSetting.Text = "Setting"
        '
        'btnINotes
        '
        Me.btnINotes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnINotes.Location = New System.Drawing.Point(80, 120)
        Me.btnINotes.Name = "btnINotes"
        Me.btnINotes.Size = New System.Drawing.Size(80, 24)
        Me.btnINotes.TabIndex = 11
        Me.btnINotes.Text = "I.Notes"
        '
        'btnMRatio
        '
        Me.btnMRatio.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMRatio.Location = New System.Drawing.Point(0, 120)
        Me.btnMRatio.Name = "btnMRatio"
        Me.btnMRatio.Size = New System.Drawing.Size(80, 24)
        Me.btnMRatio.TabIndex = 10
        Me.btnMRatio.Text = "M.Ratio"
        '
        'btnShortSell
        '
        Me.btnShortSell.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShortSell.Location = New System.Drawing.Point(80, 144)
        Me.btnShortSell.Name = "btnShortSell"
        Me.btnShortSell.Size = New System.Drawing.Size(80, 24)
        Me.btnShortSell.TabIndex = 13
        Me.btnShortSell.Text = "Excel. RT"
        '
        'btnIPO
        '
        Me.btnIPO.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIPO.Location = New System.Drawing.Point(0, 144)
        Me.btnIPO.Name = "btnIPO"
        Me.btnIPO.Size = New System.Drawing.Size(80, 24)
        Me.btnIPO.TabIndex = 12
        Me.btnIPO.Text = "IPO"
        '
        'btnMoneyWithdraw
        '
        Me.btnMoneyWithdraw.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMoneyWithdraw.Location = New System.Drawing.Point(80, 168)
        Me.btnMoneyWithdraw.Name = "btnMoneyWithdraw"
        Me.btnMoneyWithdraw.Size = New System.Drawing.Size(80, 24)
        Me.btnMoneyWithdraw.TabIndex = 15
        Me.btnMoneyWithdraw.Text = "$ withdraw"
        '
        'btnPlacement
        '
        Me.btnPlacement.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.btnPlacement.Location = New System.Drawing.Point(0, 168)
        Me.btnPlacement.Name = "btnPlacement"
        Me.btnPlacement.Size = New System.Drawing.Size(80, 24)
        Me.btnPlacement.TabIndex = 14
        Me.btnPlacement.Text = "Stock Option"
        '
        'btnLayout
        '
        Me.btnLayout.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.btnLayout.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLayout.ImageIndex = 1
        Me.btnLayout.ImageList = Me.ImageList1
        Me.btnLayout.Location = New System.Drawing.Point(0, 24)
        Me.btnLayout.Name = "btnLayout"
        Me.btnLayout.Size = New System.Drawing.Size(80, 24)
        Me.btnLayout.TabIndex = 16
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(24, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        '
        'btnMessage
        '
        Me.btnMessage.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMessage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMessage.Location = New System.Drawing.Point(0, 96)
        Me.btnMessage.Name = "btnMessage"
        Me.btnMessage.Size = New System.Drawing.Size(80, 24)
        Me.btnMessage.TabIndex = 17
        Me.btnMessage.Text = "Message"
        '
        'btnUnitTrust
        '
        Me.btnUnitTrust.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnUnitTrust.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnitTrust.Location = New System.Drawing.Point(80, 192)
        Me.btnUnitTrust.Name = "btnUnitTrust"
        Me.btnUnitTrust.Size = New System.Drawing.Size(80, 24)
        Me.btnUnitTrust.TabIndex = 20
        Me.btnUnitTrust.Text = "Unit Trust"
        '
        'btnFSTeletext
        '
        Me.btnFSTeletext.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnFSTeletext.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.btnFSTeletext.Location = New System.Drawing.Point(0, 192)
        Me.btnFSTeletext.Name = "btnFSTeletext"
        Me.btnFSTeletext.Size = New System.Drawing.Size(80, 24)
        Me.btnFSTeletext.TabIndex = 21
        Me.btnFSTeletext.Text = "FS. Teletext"
        '
        'frmSimple
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(160, 216)
        Me.Controls.Add(Me.btnFSTeletext)
        Me.Controls.Add(Me.btnUnitTrust)
        Me.Controls.Add(Me.btnMessage)
        Me.Controls.Add(Me.btnLayout)
        Me.Controls.Add(Me.btnMoneyWithdraw)
        Me.Controls.Add(Me.btnPlacement)
        Me.Controls.Add(Me.btnShortSell)
        Me.Controls.Add(Me.btnIPO)
        Me.Controls.Add(Me.btnINotes)
        Me.Controls.Add(Me.btnMRatio)
        Me.Controls.Add(Me.btnSetting)
        Me.Controls.Add(Me.btnECheck)
        Me.Controls.Add(Me.btnNews)
        Me.Controls.Add(Me.btnChart)
        Me.Controls.Add(Me.btnFutures)
        Me.Controls.Add(Me.btnPosition)
        Me.Controls.Add(Me.btnUID)
        Me.Controls.Add(Me.btnStore)
        Me.MinimizeBox = True
        Me.Name = "frmSimple"
        Me.ShowInTaskbar = True
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnStore As System.Windows.Forms.Button
    Friend WithEvents btnUID As System.Windows.Forms.Button
    Friend WithEvents btnPosition As System.Windows.Forms.Button
    Friend WithEvents btnChart As System.Windows.Forms.Button
    Friend WithEvents btnFutures As System.Windows.Forms.Button
    Friend WithEvents btnFSTeletext As System.Windows.Forms.Button
    Friend WithEvents btnECheck As System.Windows.Forms.Button
    Friend WithEvents btnMessage As System.Windows.Forms.Button
    Friend WithEvents btnLayout As System.Windows.Forms.Button
    Friend WithEvents btnUnitTrust As System.Windows.Forms.Button
    Friend WithEvents btnNews As System.Windows.Forms.Button
    Friend WithEvents btnIPO As System.Windows.Forms.Button
    Friend WithEvents btnPlacement As System.Windows.Forms.Button
    Friend WithEvents btnMoneyWithdraw As System.Windows.Forms.Button
    Friend WithEvents btnMRatio As System.Windows.Forms.Button
    Friend WithEvents btnSetting As System.Windows.Forms.Button
    Friend WithEvents btnShortSell As System.Windows.Forms.Button
    Friend WithEvents btnINotes As System.Windows.Forms.Button
End Class
