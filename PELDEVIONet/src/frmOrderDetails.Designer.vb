<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrderDetails
    Inherits PELDEVIO.Net.frmSimpleSlaveBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents c1fgMain As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbInputer As System.Windows.Forms.CheckBox
    Friend WithEvents txtInputer As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents txtOrderNo As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents cbOrderNo As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents labAvgBid As System.Windows.Forms.Label
    Friend WithEvents labAvgAskD As System.Windows.Forms.Label
    Friend WithEvents labAvgAsk As System.Windows.Forms.Label
    Friend WithEvents labAvgBidD As System.Windows.Forms.Label
    Friend WithEvents cbAccount As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents labBidQty As System.Windows.Forms.Label
    Friend WithEvents labAskQty As System.Windows.Forms.Label
    Friend WithEvents labAskQtyD As System.Windows.Forms.Label
    Friend WithEvents labBidQtyD As System.Windows.Forms.Label
    Friend WithEvents labAskD As System.Windows.Forms.Label
    Friend WithEvents cbStock As System.Windows.Forms.CheckBox
    Friend WithEvents txtStock As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents labBidD As System.Windows.Forms.Label
    Friend WithEvents labBid As System.Windows.Forms.Label
    Friend WithEvents labAsk As System.Windows.Forms.Label
    Friend WithEvents txtAccount As PELDEVIO.Net.ctlComboBoxAccount
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.c1fgMain = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtAccount = New PELDEVIO.Net.ctlComboBoxAccount()
        Me.txtOrderNo = New PELDEVIO.Net.ctlHighLightTextBox()
        Me.txtInputer = New PELDEVIO.Net.ctlHighLightTextBox()
        Me.txtStock = New PELDEVIO.Net.ctlHighLightTextBox()
        Me.cbOrderNo = New System.Windows.Forms.CheckBox()
        Me.cbInputer = New System.Windows.Forms.CheckBox()
        Me.cbAccount = New System.Windows.Forms.CheckBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.cbStock = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.labBidD = New System.Windows.Forms.Label()
        Me.labAskQtyD = New System.Windows.Forms.Label()
        Me.labBidQtyD = New System.Windows.Forms.Label()
        Me.labAvgAskD = New System.Windows.Forms.Label()
        Me.labAvgBidD = New System.Windows.Forms.Label()
        Me.labAskD = New System.Windows.Forms.Label()
        Me.labBid = New System.Windows.Forms.Label()
        Me.labAskQty = New System.Windows.Forms.Label()
        Me.labBidQty = New System.Windows.Forms.Label()
        Me.labAvgAsk = New System.Windows.Forms.Label()
        Me.labAvgBid = New System.Windows.Forms.Label()
        Me.labAsk = New System.Windows.Forms.Label()
        CType(Me.c1fgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'c1fgMain
        '
        Me.c1fgMain.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.c1fgMain.ColumnInfo = "11,0,0,0,0,90,Columns:0{Width:20;Style:""DataType:System.Boolean;TextAlign:LeftC" & _
            "enter;ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:75;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:74;Allow" & _
            "Editing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:46;AllowEditing:False;Style:""DataType:System.Int32;TextAlign:Rig" & _
            "htCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:48;AllowEditing:False;Style:""DataType:System.Double;TextAlign:R" & _
            "ightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:74;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:67;AllowEditing:False;" & _
            "}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:146;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Width:74;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "10{Width:27;" & _
            "Visible:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgMain.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgMain.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgMain.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgMain.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.c1fgMain.Location = New System.Drawing.Point(0, 32)
        Me.c1fgMain.Name = "c1fgMain"
        Me.c1fgMain.Rows.Count = 1
        Me.c1fgMain.Rows.DefaultSize = 18
        Me.c1fgMain.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgMain.Size = New System.Drawing.Size(648, 115)
        Me.c1fgMain.StyleInfo = "Normal{Font:Arial, 9pt;BackColor:AppWorkspace;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Bid{BackColor:255, 192, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Ask{BackColor:255, 255, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "BidPartial{BackColor:255, 128, 128;}" & Global.Microsoft.VisualBasic.ChrW(9) & "AskPartial{BackColor:255, 255, 128;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "AskShortSell{BackColor:255, 255, 32;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgMain.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtAccount)
        Me.Panel1.Controls.Add(Me.txtOrderNo)
        Me.Panel1.Controls.Add(Me.txtInputer)
        Me.Panel1.Controls.Add(Me.txtStock)
        Me.Panel1.Controls.Add(Me.cbOrderNo)
        Me.Panel1.Controls.Add(Me.cbInputer)
        Me.Panel1.Controls.Add(Me.cbAccount)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.cbStock)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(648, 32)
        Me.Panel1.TabIndex = 1
        '
        'txtAccount
        '
        Me.txtAccount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccount.Location = New System.Drawing.Point(200, 8)
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Size = New System.Drawing.Size(88, 22)
        Me.txtAccount.TabIndex = 14
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderNo.Location = New System.Drawing.Point(80, 9)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(67, 20)
        Me.txtOrderNo.TabIndex = 12
        Me.txtOrderNo.Text = ""
        '
        'txtInputer
        '
        Me.txtInputer.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInputer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInputer.Location = New System.Drawing.Point(352, 9)
        Me.txtInputer.Name = "txtInputer"
        Me.txtInputer.Size = New System.Drawing.Size(80, 20)
        Me.txtInputer.TabIndex = 10
        Me.txtInputer.Text = ""
        '
        'txtStock
        '
        Me.txtStock.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtStock.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock.Location = New System.Drawing.Point(488, 9)
        Me.txtStock.Name = "txtStock"
        Me.txtStock.Size = New System.Drawing.Size(58, 20)
        Me.txtStock.TabIndex = 12
        Me.txtStock.Text = ""
        '
        'cbOrderNo
        '
        Me.cbOrderNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbOrderNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOrderNo.Location = New System.Drawing.Point(8, 8)
        Me.cbOrderNo.Name = "cbOrderNo"
        Me.cbOrderNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbOrderNo.Size = New System.Drawing.Size(72, 19)
        Me.cbOrderNo.TabIndex = 13
        Me.cbOrderNo.Text = "交易編號"
        '
        'cbInputer
        '
        Me.cbInputer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbInputer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbInputer.Location = New System.Drawing.Point(288, 9)
        Me.cbInputer.Name = "cbInputer"
        Me.cbInputer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbInputer.Size = New System.Drawing.Size(64, 19)
        Me.cbInputer.TabIndex = 11
        Me.cbInputer.Text = "輸入者"
        '
        'cbAccount
        '
        Me.cbAccount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAccount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAccount.Location = New System.Drawing.Point(152, 9)
        Me.cbAccount.Name = "cbAccount"
        Me.cbAccount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbAccount.Size = New System.Drawing.Size(48, 19)
        Me.cbAccount.TabIndex = 7
        Me.cbAccount.Text = "戶口"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(552, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(40, 24)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "儲存"
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(592, 8)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(40, 24)
        Me.btnPrint.TabIndex = 7
        Me.btnPrint.Text = "列印"
        '
        'cbStock
        '
        Me.cbStock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbStock.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbStock.Location = New System.Drawing.Point(440, 9)
        Me.cbStock.Name = "cbStock"
        Me.cbStock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbStock.Size = New System.Drawing.Size(48, 19)
        Me.cbStock.TabIndex = 13
        Me.cbStock.Text = "股票"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.labBidD)
        Me.Panel2.Controls.Add(Me.labAskQtyD)
        Me.Panel2.Controls.Add(Me.labBidQtyD)
        Me.Panel2.Controls.Add(Me.labAvgAskD)
        Me.Panel2.Controls.Add(Me.labAvgBidD)
        Me.Panel2.Controls.Add(Me.labAskD)
        Me.Panel2.Controls.Add(Me.labBid)
        Me.Panel2.Controls.Add(Me.labAskQty)
        Me.Panel2.Controls.Add(Me.labBidQty)
        Me.Panel2.Controls.Add(Me.labAvgAsk)
        Me.Panel2.Controls.Add(Me.labAvgBid)
        Me.Panel2.Controls.Add(Me.labAsk)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(0, 147)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(648, 32)
        Me.Panel2.TabIndex = 2
        '
        'labBidD
        '
        Me.labBidD.BackColor = System.Drawing.SystemColors.Info
        Me.labBidD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBidD.ForeColor = System.Drawing.SystemColors.InfoText
        Me.labBidD.Location = New System.Drawing.Point(24, 9)
        Me.labBidD.Name = "labBidD"
        Me.labBidD.Size = New System.Drawing.Size(40, 19)
        Me.labBidD.TabIndex = 13
        '
        'labAskQtyD
        '
        Me.labAskQtyD.BackColor = System.Drawing.SystemColors.Info
        Me.labAskQtyD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAskQtyD.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labAskQtyD.Location = New System.Drawing.Point(552, 9)
        Me.labAskQtyD.Name = "labAskQtyD"
        Me.labAskQtyD.Size = New System.Drawing.Size(80, 19)
        Me.labAskQtyD.TabIndex = 11
        '
        'labBidQtyD
        '
        Me.labBidQtyD.BackColor = System.Drawing.SystemColors.Info
        Me.labBidQtyD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBidQtyD.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labBidQtyD.Location = New System.Drawing.Point(408, 9)
        Me.labBidQtyD.Name = "labBidQtyD"
        Me.labBidQtyD.Size = New System.Drawing.Size(80, 19)
        Me.labBidQtyD.TabIndex = 10
        '
        'labAvgAskD
        '
        Me.labAvgAskD.BackColor = System.Drawing.SystemColors.Info
        Me.labAvgAskD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAvgAskD.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labAvgAskD.Location = New System.Drawing.Point(288, 9)
        Me.labAvgAskD.Name = "labAvgAskD"
        Me.labAvgAskD.Size = New System.Drawing.Size(62, 19)
        Me.labAvgAskD.TabIndex = 5
        '
        'labAvgBidD
        '
        Me.labAvgBidD.BackColor = System.Drawing.SystemColors.Info
        Me.labAvgBidD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAvgBidD.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labAvgBidD.Location = New System.Drawing.Point(176, 9)
        Me.labAvgBidD.Name = "labAvgBidD"
        Me.labAvgBidD.Size = New System.Drawing.Size(62, 19)
        Me.labAvgBidD.TabIndex = 3
        '
        'labAskD
        '
        Me.labAskD.BackColor = System.Drawing.SystemColors.Info
        Me.labAskD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAskD.ForeColor = System.Drawing.SystemColors.InfoText
        Me.labAskD.Location = New System.Drawing.Point(88, 9)
        Me.labAskD.Name = "labAskD"
        Me.labAskD.Size = New System.Drawing.Size(40, 19)
        Me.labAskD.TabIndex = 1
        '
        'labBid
        '
        Me.labBid.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBid.Location = New System.Drawing.Point(0, 9)
        Me.labBid.Name = "labBid"
        Me.labBid.Size = New System.Drawing.Size(38, 19)
        Me.labBid.TabIndex = 12
        Me.labBid.Text = "買"
        '
        'labAskQty
        '
        Me.labAskQty.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAskQty.Location = New System.Drawing.Point(496, 8)
        Me.labAskQty.Name = "labAskQty"
        Me.labAskQty.Size = New System.Drawing.Size(68, 19)
        Me.labAskQty.TabIndex = 9
        Me.labAskQty.Text = "沽出數量"
        '
        'labBidQty
        '
        Me.labBidQty.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBidQty.Location = New System.Drawing.Point(352, 9)
        Me.labBidQty.Name = "labBidQty"
        Me.labBidQty.Size = New System.Drawing.Size(67, 19)
        Me.labBidQty.TabIndex = 8
        Me.labBidQty.Text = "買入數量"
        '
        'labAvgAsk
        '
        Me.labAvgAsk.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAvgAsk.Location = New System.Drawing.Point(240, 9)
        Me.labAvgAsk.Name = "labAvgAsk"
        Me.labAvgAsk.Size = New System.Drawing.Size(58, 19)
        Me.labAvgAsk.TabIndex = 4
        Me.labAvgAsk.Text = "平均沽"
        '
        'labAvgBid
        '
        Me.labAvgBid.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAvgBid.Location = New System.Drawing.Point(128, 9)
        Me.labAvgBid.Name = "labAvgBid"
        Me.labAvgBid.Size = New System.Drawing.Size(57, 19)
        Me.labAvgBid.TabIndex = 2
        Me.labAvgBid.Text = "平均買"
        '
        'labAsk
        '
        Me.labAsk.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAsk.Location = New System.Drawing.Point(64, 9)
        Me.labAsk.Name = "labAsk"
        Me.labAsk.Size = New System.Drawing.Size(38, 19)
        Me.labAsk.TabIndex = 0
        Me.labAsk.Text = "沽"
        '
        'frmOrderDetails
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(648, 179)
        Me.Controls.Add(Me.c1fgMain)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.Name = "frmOrderDetails"
        CType(Me.c1fgMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
