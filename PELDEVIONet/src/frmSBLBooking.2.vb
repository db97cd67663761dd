Imports C1.Win.C1FlexGrid
Imports PELDEVIO.Windows.Forms.Common.UI

Partial Public Class frmSBLBooking
    Inherits frmTransparentMoveResize
    Implements iSetText


#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tpPosition = New System.Windows.Forms.TabPage
        Me.cbIncludeOutstanding = New System.Windows.Forms.CheckBox
        Me.btnPosRefresh = New System.Windows.Forms.Button
        Me.labPosLoading = New System.Windows.Forms.Label
        Me.btnPosACSearch = New System.Windows.Forms.Button
        Me.cbbPosAccount = New ctlComboBoxAccount
        Me.labPosACCode = New System.Windows.Forms.Label
        Me.c1fgCombinePosition = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.labCombinedACCodeD = New System.Windows.Forms.Label
        Me.labCombinedAECode = New System.Windows.Forms.Label
        Me.labCombinedACCode = New System.Windows.Forms.Label
        Me.labCombinedNameD = New System.Windows.Forms.Label
        Me.labCombinedName = New System.Windows.Forms.Label
        Me.labCombinedAECodeD = New System.Windows.Forms.Label
        Me.tpBookingInput = New System.Windows.Forms.TabPage
        Me.btnShowConsign = New System.Windows.Forms.Button
        Me.labMoreBooking = New System.Windows.Forms.Label
        Me.palInAcct = New System.Windows.Forms.Panel
        Me.labInLargeNote = New System.Windows.Forms.Label
        Me.labInputNameD = New System.Windows.Forms.Label
        Me.labInputACCodeD = New System.Windows.Forms.Label
        Me.labRequirementNote = New System.Windows.Forms.Label
        Me.labInterestRateNote = New System.Windows.Forms.Label
        Me.labInputAvailable = New System.Windows.Forms.Label
        Me.labInputRequirement = New System.Windows.Forms.Label
        Me.labInputAmount = New System.Windows.Forms.Label
        Me.labInputQuantity = New System.Windows.Forms.Label
        Me.labInputPrice = New System.Windows.Forms.Label
        Me.labInputStock = New System.Windows.Forms.Label
        Me.labInputAECode = New System.Windows.Forms.Label
        Me.labInputName = New System.Windows.Forms.Label
        Me.labInputACCode = New System.Windows.Forms.Label
        Me.labInputAvailableD = New System.Windows.Forms.Label
        Me.labInputRequirementD = New System.Windows.Forms.Label
        Me.labInputAmountD = New System.Windows.Forms.Label
        Me.labInputQuantityD = New System.Windows.Forms.Label
        Me.labInputPriceD = New System.Windows.Forms.Label
        Me.labInputStockD = New System.Windows.Forms.Label
        Me.labInputAECodeD = New System.Windows.Forms.Label
        Me.c1fgSBLAvil = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.gbBookingInput = New System.Windows.Forms.GroupBox
        Me.labInType = New System.Windows.Forms.Label
        Me.cbbInType = New System.Windows.Forms.ComboBox
        Me.txtInQuantityNum = New ctlTextboxQuantity
        Me.labLoading = New System.Windows.Forms.Label
        Me.btnInACSearch = New System.Windows.Forms.Button
        Me.cbbInStock = New System.Windows.Forms.ComboBox
        Me.cbbInAccount = New ctlComboBoxAccount
        Me.btnInSubmit = New System.Windows.Forms.Button
        Me.labInQuantity = New System.Windows.Forms.Label
        Me.labInStock = New System.Windows.Forms.Label
        Me.labInACCode = New System.Windows.Forms.Label
        Me.gbSBLData = New System.Windows.Forms.GroupBox
        Me.labSBLPriceD = New System.Windows.Forms.Label
        Me.labSBLLotD = New System.Windows.Forms.Label
        Me.labSBLStockNameD = New System.Windows.Forms.Label
        Me.labSBLStockD = New System.Windows.Forms.Label
        Me.labSBLPrice = New System.Windows.Forms.Label
        Me.labSBLLot = New System.Windows.Forms.Label
        Me.labSBLStockName = New System.Windows.Forms.Label
        Me.labSBLStock = New System.Windows.Forms.Label
        Me.tpBookingReturn = New System.Windows.Forms.TabPage
        Me.gbSBLReturnData = New System.Windows.Forms.GroupBox
        Me.labSBLReturnPriceD = New System.Windows.Forms.Label
        Me.labSBLReturnLotD = New System.Windows.Forms.Label
        Me.labSBLReturnStockNameD = New System.Windows.Forms.Label
        Me.labSBLReturnStockD = New System.Windows.Forms.Label
        Me.labSBLReturnPrice = New System.Windows.Forms.Label
        Me.labSBLReturnLot = New System.Windows.Forms.Label
        Me.labSBLReturnStockName = New System.Windows.Forms.Label
        Me.labSBLReturnStock = New System.Windows.Forms.Label
        Me.c1fgPositionAvil = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.gbBookingReturn = New System.Windows.Forms.GroupBox
        Me.labCancelType = New System.Windows.Forms.Label
        Me.cbbCancelType = New System.Windows.Forms.ComboBox
        Me.txtCancelQuantityNum = New ctlTextboxQuantity
        Me.labCancelLoading = New System.Windows.Forms.Label
        Me.btnCancelACSearch = New System.Windows.Forms.Button
        Me.cbbCancelStock = New System.Windows.Forms.ComboBox
        Me.cbbCancelAccount = New ctlComboBoxAccount
        Me.btnCancelSubmit = New System.Windows.Forms.Button
        Me.labCancelQuantity = New System.Windows.Forms.Label
        Me.labCancelStock = New System.Windows.Forms.Label
        Me.labCancelACCode = New System.Windows.Forms.Label
        Me.palCancelAcct = New System.Windows.Forms.Panel
        Me.labCancelLargeNote = New System.Windows.Forms.Label
        Me.labDrawbackNote = New System.Windows.Forms.Label
        Me.labReturnDrawback = New System.Windows.Forms.Label
        Me.labReturnDrawbackD = New System.Windows.Forms.Label
        Me.labReturnNameD = New System.Windows.Forms.Label
        Me.labReturnACCodeD = New System.Windows.Forms.Label
        Me.labReturnAmount = New System.Windows.Forms.Label
        Me.labReturnQuantity = New System.Windows.Forms.Label
        Me.labReturnPrice = New System.Windows.Forms.Label
        Me.labReturnStock = New System.Windows.Forms.Label
        Me.labReturnAECode = New System.Windows.Forms.Label
        Me.labReturnName = New System.Windows.Forms.Label
        Me.labReturnACCode = New System.Windows.Forms.Label
        Me.labReturnAmountD = New System.Windows.Forms.Label
        Me.labReturnQuantityD = New System.Windows.Forms.Label
        Me.labReturnPriceD = New System.Windows.Forms.Label
        Me.labReturnStockD = New System.Windows.Forms.Label
        Me.labReturnAECodeD = New System.Windows.Forms.Label
        Me.tpCollateral = New System.Windows.Forms.TabPage
        Me.btnColRefresh = New System.Windows.Forms.Button
        Me.labCollaterlACCode = New System.Windows.Forms.Panel
        Me.labCollateralTotal = New System.Windows.Forms.Label
        Me.labCollateralTotalD = New System.Windows.Forms.Label
        Me.labCollateralNameD = New System.Windows.Forms.Label
        Me.labCollateralACCodeD = New System.Windows.Forms.Label
        Me.labCollateralToday = New System.Windows.Forms.Label
        Me.labCollateralUnsettled = New System.Windows.Forms.Label
        Me.labCollateralSettled = New System.Windows.Forms.Label
        Me.labCollateralAECode = New System.Windows.Forms.Label
        Me.labCollateralName = New System.Windows.Forms.Label
        Me.labCollateralACCode = New System.Windows.Forms.Label
        Me.labCollateralTodayD = New System.Windows.Forms.Label
        Me.labCollateralUnsettledD = New System.Windows.Forms.Label
        Me.labCollateralSettledD = New System.Windows.Forms.Label
        Me.labCollateralAECodeD = New System.Windows.Forms.Label
        Me.c1fgSBLCollateral = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.labColLoading = New System.Windows.Forms.Label
        Me.btnColACSearch = New System.Windows.Forms.Button
        Me.cbbColAccount = New ctlComboBoxAccount
        Me.labColACCode = New System.Windows.Forms.Label
        Me.palMsg = New System.Windows.Forms.Panel
        Me.txtPromote = New ctlHighLightTextBox
        Me.tabMain.SuspendLayout()
        Me.tpPosition.SuspendLayout()
        CType(Me.c1fgCombinePosition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpBookingInput.SuspendLayout()
        Me.palInAcct.SuspendLayout()
        CType(Me.c1fgSBLAvil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbBookingInput.SuspendLayout()
        Me.gbSBLData.SuspendLayout()
        Me.tpBookingReturn.SuspendLayout()
        Me.gbSBLReturnData.SuspendLayout()
        CType(Me.c1fgPositionAvil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbBookingReturn.SuspendLayout()
        Me.palCancelAcct.SuspendLayout()
        Me.tpCollateral.SuspendLayout()
        Me.labCollaterlACCode.SuspendLayout()
        CType(Me.c1fgSBLCollateral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.palMsg.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tpPosition)
        Me.tabMain.Controls.Add(Me.tpBookingReturn)
        Me.tabMain.Controls.Add(Me.tpBookingInput)
        Me.tabMain.Controls.Add(Me.tpCollateral)
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(536, 416)
        Me.tabMain.TabIndex = 0
        '
        'tpPosition
        '
        Me.tpPosition.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tpPosition.Controls.Add(Me.cbIncludeOutstanding)
        Me.tpPosition.Controls.Add(Me.btnPosRefresh)
        Me.tpPosition.Controls.Add(Me.labPosLoading)
        Me.tpPosition.Controls.Add(Me.btnPosACSearch)
        Me.tpPosition.Controls.Add(Me.cbbPosAccount)
        Me.tpPosition.Controls.Add(Me.labPosACCode)
        Me.tpPosition.Controls.Add(Me.c1fgCombinePosition)
        Me.tpPosition.Controls.Add(Me.labCombinedACCodeD)
        Me.tpPosition.Controls.Add(Me.labCombinedAECode)
        Me.tpPosition.Controls.Add(Me.labCombinedACCode)
        Me.tpPosition.Controls.Add(Me.labCombinedNameD)
        Me.tpPosition.Controls.Add(Me.labCombinedName)
        Me.tpPosition.Controls.Add(Me.labCombinedAECodeD)
        Me.tpPosition.Location = New System.Drawing.Point(4, 25)
        Me.tpPosition.Name = "tpPosition"
        Me.tpPosition.Size = New System.Drawing.Size(528, 387)
        Me.tpPosition.TabIndex = 3
        Me.tpPosition.Text = "Position"
        '
        'cbIncludeOutstanding
        '
        Me.cbIncludeOutstanding.Location = New System.Drawing.Point(336, 80)
        Me.cbIncludeOutstanding.Name = "cbIncludeOutstanding"
        Me.cbIncludeOutstanding.Size = New System.Drawing.Size(192, 24)
        Me.cbIncludeOutstanding.TabIndex = 46
        Me.cbIncludeOutstanding.Text = "Include Outstanding"
        '
        'btnPosRefresh
        '
        Me.btnPosRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosRefresh.Location = New System.Drawing.Point(336, 48)
        Me.btnPosRefresh.Name = "btnPosRefresh"
        Me.btnPosRefresh.TabIndex = 45
        Me.btnPosRefresh.Text = "Refresh"
        '
        'labPosLoading
        '
        Me.labPosLoading.BackColor = System.Drawing.Color.Transparent
        Me.labPosLoading.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPosLoading.ForeColor = System.Drawing.Color.Red
        Me.labPosLoading.Location = New System.Drawing.Point(448, 40)
        Me.labPosLoading.Name = "labPosLoading"
        Me.labPosLoading.Size = New System.Drawing.Size(72, 14)
        Me.labPosLoading.TabIndex = 43
        '
        'btnPosACSearch
        '
        Me.btnPosACSearch.BackColor = System.Drawing.SystemColors.Control
        Me.btnPosACSearch.Location = New System.Drawing.Point(504, 16)
        Me.btnPosACSearch.Name = "btnPosACSearch"
        Me.btnPosACSearch.Size = New System.Drawing.Size(24, 24)
        Me.btnPosACSearch.TabIndex = 42
        Me.btnPosACSearch.Text = "S"
        '
        'cbbPosAccount
        '
        Me.cbbPosAccount.Location = New System.Drawing.Point(392, 16)
        Me.cbbPosAccount.Name = "cbbPosAccount"
        Me.cbbPosAccount.Size = New System.Drawing.Size(112, 24)
        Me.cbbPosAccount.TabIndex = 41
        '
        'labPosACCode
        '
        Me.labPosACCode.Location = New System.Drawing.Point(328, 16)
        Me.labPosACCode.Name = "labPosACCode"
        Me.labPosACCode.Size = New System.Drawing.Size(64, 24)
        Me.labPosACCode.TabIndex = 40
        Me.labPosACCode.Text = "ACCode"
        Me.labPosACCode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'c1fgCombinePosition
        '
        Me.c1fgCombinePosition.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.c1fgCombinePosition.AllowEditing = False
        Me.c1fgCombinePosition.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.c1fgCombinePosition.ColumnInfo = "17,0,0,0,0,95,Columns:0{Name:""colStkCode"";Caption:""Stock Code"";AllowDragging:False;" & _
        "AllowEditing:False;Style:""DataType:System.Int32;TextAlign:RightCenter;"";StyleFixed:" & _
        """TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Name:""colBooked"";Caption:""Booked"";AllowDragging:False;AllowEditing:False;Style:" & _
        """DataType:System.Int32;TextAlign:RightCenter;"";StyleFixed:""TextAlign:CenterCenter;"";" & _
        "}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Name:""colShortSell"";Caption:""Short Sold"";AllowDragging:False;AllowEditing:False;" & _
        "Style:""DataType:System.Int32;TextAlign:RightCenter;"";StyleFixed:""TextAlign:CenterCe" & _
        "nter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Name:""colBuyBack"";Caption:""Buy Back"";AllowDragging:False;AllowEditing:False;" & _
        "Style:""DataType:System.Int32;TextAlign:RightCenter;"";StyleFixed:""TextAlign:CenterCe" & _
        "nter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Name:""colOSShortSell"";Caption:""OS Sell"";Visible:False;AllowDragging:False;Allo" & _
        "wEditing:False;Style:""DataType:System.Int32;TextAlign:RightCenter;"";StyleFixed:""Te" & _
        "xtAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Name:""colDoneShortSell"";Caption:""Done Sell"";Visible:False;AllowDragging:F" & _
        "alse;AllowEditing:False;Style:""DataType:System.Int32;TextAlign:RightCenter;"";StyleF" & _
        "ixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Name:""colOSBuyBack"";Caption:""OS Buy"";Visible:False;AllowDragging:Fal" & _
        "se;AllowEditing:False;Style:""DataType:System.Int32;TextAlign:RightCenter;"";StyleFix" & _
        "ed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Name:""colDoneBuy"";Caption:""Done Buy"";Visible:False;AllowDragging:Fal" & _
        "se;AllowEditing:False;Style:""DataType:System.Int32;TextAlign:RightCenter;"";StyleFix" & _
        "ed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Name:""colPriceBooked"";Caption:""Price Booked"";Visible:False;AllowDragg" & _
        "ing:False;AllowEditing:False;Style:""DataType:System.Double;TextAlign:RightCenter;"";" & _
        "StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Name:""colPriceShortSell"";Caption:""Price Short Sell"";Visib" & _
        "le:False;AllowDragging:False;AllowEditing:False;Style:""DataType:System.Double;TextAl" & _
        "ign:RightCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "10{Name:""colPriceBuyBack"";Caption:""Price" & _
        " Buy Back"";Visible:False;AllowDragging:False;AllowEditing:False;Style:""DataType:Sys" & _
        "tem.Double;TextAlign:RightCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "11{Name:""colPric" & _
        "eOSShortSell"";Caption:""Price OS Short Sell"";Visible:False;AllowDragging:False;Allo" & _
        "wEditing:False;Style:""DataType:System.Double;TextAlign:RightCenter;"";StyleFixed:""" & _
        "TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "12{Name:""colPriceDoneShortSell"";Caption:""Price Done Short Sell"";Visibl" & _
        "e:False;AllowDragging:False;AllowEditing:False;Style:""DataType:System.Double;TextAl" & _
        "ign:RightCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "13{Name:""colPriceOSBuyBack"";Caption:""P" & _
        "rice OS Buy"";Visible:False;AllowDragging:False;AllowEditing:False;Style:""DataType:" & _
        "System.Double;TextAlign:RightCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "14{Name:""colPriceDoneBuyB" & _
        "ack"";Caption:""Price Done Buy"";Visible:False;AllowDragging:False;AllowEditing:False" & _
        ";Style:""DataType:System.Double;TextAlign:RightCenter;"";StyleFixed:""TextAlign:Cente" & _
        "rCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "15{Name:""colSettled"";Caption:""Settled"";Visible:False;AllowDragging:False;AllowEdit" & _
        "ing:False;Style:""DataType:System.Int32;TextAlign:RightCenter;"";StyleFixed:""TextAli" & _
        "gn:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "16{Name:""colUnsettled"";Caption:""Unsettled"";Visible:False;AllowDragging:False;Al" & _
        "lowEditing:False;Style:""DataType:System.Int32;TextAlign:RightCenter;"";StyleFixed:""" & _
        "TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.c1fgCombinePosition.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgCombinePosition.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.c1fgCombinePosition.Location = New System.Drawing.Point(0, 104)
        Me.c1fgCombinePosition.Name = "c1fgCombinePosition"
        Me.c1fgCombinePosition.Rows.Count = 1
        Me.c1fgCombinePosition.Rows.DefaultSize = 19
        Me.c1fgCombinePosition.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.c1fgCombinePosition.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgCombinePosition.Size = New System.Drawing.Size(528, 288)
        Me.c1fgCombinePosition.StyleInfo = "Normal{Font:Arial, 9.75pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackC" & _
        "olor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLa" & _
        "yout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{" & _
        "}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{Bac" & _
        "kColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspac" & _
        "e;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowH" & _
        "eader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:Co" & _
        "ntrolDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Su" & _
        "btotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:" & _
        "White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor" & _
        ":ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Quantity{BackColor:255, 255, 221;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.c1fgCombinePosition.TabIndex = 39
        '
        'labCombinedACCodeD
        '
        Me.labCombinedACCodeD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCombinedACCodeD.Location = New System.Drawing.Point(112, 8)
        Me.labCombinedACCodeD.Name = "labCombinedACCodeD"
        Me.labCombinedACCodeD.Size = New System.Drawing.Size(208, 24)
        Me.labCombinedACCodeD.TabIndex = 23
        '
        'labCombinedAECode
        '
        Me.labCombinedAECode.Location = New System.Drawing.Point(8, 56)
        Me.labCombinedAECode.Name = "labCombinedAECode"
        Me.labCombinedAECode.Size = New System.Drawing.Size(96, 24)
        Me.labCombinedAECode.TabIndex = 12
        Me.labCombinedAECode.Text = "AECode"
        Me.labCombinedAECode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labCombinedACCode
        '
        Me.labCombinedACCode.Location = New System.Drawing.Point(8, 8)
        Me.labCombinedACCode.Name = "labCombinedACCode"
        Me.labCombinedACCode.Size = New System.Drawing.Size(96, 24)
        Me.labCombinedACCode.TabIndex = 10
        Me.labCombinedACCode.Text = "ACCode"
        Me.labCombinedACCode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labCombinedNameD
        '
        Me.labCombinedNameD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCombinedNameD.Location = New System.Drawing.Point(112, 32)
        Me.labCombinedNameD.Name = "labCombinedNameD"
        Me.labCombinedNameD.Size = New System.Drawing.Size(208, 24)
        Me.labCombinedNameD.TabIndex = 24
        '
        'labCombinedName
        '
        Me.labCombinedName.Location = New System.Drawing.Point(8, 32)
        Me.labCombinedName.Name = "labCombinedName"
        Me.labCombinedName.Size = New System.Drawing.Size(96, 24)
        Me.labCombinedName.TabIndex = 11
        Me.labCombinedName.Text = "Name"
        Me.labCombinedName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labCombinedAECodeD
        '
        Me.labCombinedAECodeD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCombinedAECodeD.Location = New System.Drawing.Point(112, 56)
        Me.labCombinedAECodeD.Name = "labCombinedAECodeD"
        Me.labCombinedAECodeD.Size = New System.Drawing.Size(208, 24)
        Me.labCombinedAECodeD.TabIndex = 25
        '
        'tpBookingInput
        '
        Me.tpBookingInput.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tpBookingInput.Controls.Add(Me.btnShowConsign)
        Me.tpBookingInput.Controls.Add(Me.labMoreBooking)
        Me.tpBookingInput.Controls.Add(Me.palInAcct)
        Me.tpBookingInput.Controls.Add(Me.c1fgSBLAvil)
        Me.tpBookingInput.Controls.Add(Me.gbBookingInput)
        Me.tpBookingInput.Controls.Add(Me.gbSBLData)
        Me.tpBookingInput.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpBookingInput.Location = New System.Drawing.Point(4, 25)
        Me.tpBookingInput.Name = "tpBookingInput"
        Me.tpBookingInput.Size = New System.Drawing.Size(528, 387)
        Me.tpBookingInput.TabIndex = 0
        Me.tpBookingInput.Text = "Booking Input"
        '
        'btnShowConsign
        '
        Me.btnShowConsign.BackColor = System.Drawing.SystemColors.Control
        Me.btnShowConsign.Enabled = False
        Me.btnShowConsign.Location = New System.Drawing.Point(320, 184)
        Me.btnShowConsign.Name = "btnShowConsign"
        Me.btnShowConsign.Size = New System.Drawing.Size(208, 23)
        Me.btnShowConsign.TabIndex = 37
        Me.btnShowConsign.TabStop = False
        Me.btnShowConsign.Text = "Show Consign"
        Me.btnShowConsign.Visible = False
        '
        'labMoreBooking
        '
        Me.labMoreBooking.Location = New System.Drawing.Point(320, 152)
        Me.labMoreBooking.Name = "labMoreBooking"
        Me.labMoreBooking.Size = New System.Drawing.Size(208, 32)
        Me.labMoreBooking.TabIndex = 36
        '
        'palInAcct
        '
        Me.palInAcct.Controls.Add(Me.labInLargeNote)
        Me.palInAcct.Controls.Add(Me.labInputNameD)
        Me.palInAcct.Controls.Add(Me.labInputACCodeD)
        Me.palInAcct.Controls.Add(Me.labRequirementNote)
        Me.palInAcct.Controls.Add(Me.labInterestRateNote)
        Me.palInAcct.Controls.Add(Me.labInputAvailable)
        Me.palInAcct.Controls.Add(Me.labInputRequirement)
        Me.palInAcct.Controls.Add(Me.labInputAmount)
        Me.palInAcct.Controls.Add(Me.labInputQuantity)
        Me.palInAcct.Controls.Add(Me.labInputPrice)
        Me.palInAcct.Controls.Add(Me.labInputStock)
        Me.palInAcct.Controls.Add(Me.labInputAECode)
        Me.palInAcct.Controls.Add(Me.labInputName)
        Me.palInAcct.Controls.Add(Me.labInputACCode)
        Me.palInAcct.Controls.Add(Me.labInputAvailableD)
        Me.palInAcct.Controls.Add(Me.labInputRequirementD)
        Me.palInAcct.Controls.Add(Me.labInputAmountD)
        Me.palInAcct.Controls.Add(Me.labInputQuantityD)
        Me.palInAcct.Controls.Add(Me.labInputPriceD)
        Me.palInAcct.Controls.Add(Me.labInputStockD)
        Me.palInAcct.Controls.Add(Me.labInputAECodeD)
        Me.palInAcct.Location = New System.Drawing.Point(0, 0)
        Me.palInAcct.Name = "palInAcct"
        Me.palInAcct.Size = New System.Drawing.Size(320, 272)
        Me.palInAcct.TabIndex = 34
        '
        'labInLargeNote
        '
        Me.labInLargeNote.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInLargeNote.Location = New System.Drawing.Point(8, 256)
        Me.labInLargeNote.Name = "labInLargeNote"
        Me.labInLargeNote.Size = New System.Drawing.Size(256, 16)
        Me.labInLargeNote.TabIndex = 34
        Me.labInLargeNote.Text = "^Min. Booking Value for Large Booking is 500,000"
        Me.labInLargeNote.Visible = False
        '
        'labInputNameD
        '
        Me.labInputNameD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInputNameD.Location = New System.Drawing.Point(112, 32)
        Me.labInputNameD.Name = "labInputNameD"
        Me.labInputNameD.Size = New System.Drawing.Size(208, 24)
        Me.labInputNameD.TabIndex = 24
        '
        'labInputACCodeD
        '
        Me.labInputACCodeD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInputACCodeD.Location = New System.Drawing.Point(112, 8)
        Me.labInputACCodeD.Name = "labInputACCodeD"
        Me.labInputACCodeD.Size = New System.Drawing.Size(208, 24)
        Me.labInputACCodeD.TabIndex = 23
        '
        'labRequirementNote
        '
        Me.labRequirementNote.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRequirementNote.Location = New System.Drawing.Point(8, 240)
        Me.labRequirementNote.Name = "labRequirementNote"
        Me.labRequirementNote.Size = New System.Drawing.Size(256, 16)
        Me.labRequirementNote.TabIndex = 22
        Me.labRequirementNote.Text = "#Include handling fee only. Not include interest."
        '
        'labInterestRateNote
        '
        Me.labInterestRateNote.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInterestRateNote.Location = New System.Drawing.Point(8, 224)
        Me.labInterestRateNote.Name = "labInterestRateNote"
        Me.labInterestRateNote.Size = New System.Drawing.Size(248, 16)
        Me.labInterestRateNote.TabIndex = 21
        Me.labInterestRateNote.Text = "*Subject to change. For reference only."
        Me.labInterestRateNote.Visible = False
        '
        'labInputAvailable
        '
        Me.labInputAvailable.Location = New System.Drawing.Point(8, 200)
        Me.labInputAvailable.Name = "labInputAvailable"
        Me.labInputAvailable.Size = New System.Drawing.Size(96, 24)
        Me.labInputAvailable.TabIndex = 20
        Me.labInputAvailable.Text = "Available"
        Me.labInputAvailable.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labInputRequirement
        '
        Me.labInputRequirement.Location = New System.Drawing.Point(8, 176)
        Me.labInputRequirement.Name = "labInputRequirement"
        Me.labInputRequirement.Size = New System.Drawing.Size(96, 24)
        Me.labInputRequirement.TabIndex = 19
        Me.labInputRequirement.Text = "Requirement#"
        Me.labInputRequirement.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labInputAmount
        '
        Me.labInputAmount.Location = New System.Drawing.Point(8, 152)
        Me.labInputAmount.Name = "labInputAmount"
        Me.labInputAmount.Size = New System.Drawing.Size(96, 24)
        Me.labInputAmount.TabIndex = 18
        Me.labInputAmount.Text = "Amount"
        Me.labInputAmount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labInputQuantity
        '
        Me.labInputQuantity.Location = New System.Drawing.Point(8, 128)
        Me.labInputQuantity.Name = "labInputQuantity"
        Me.labInputQuantity.Size = New System.Drawing.Size(96, 24)
        Me.labInputQuantity.TabIndex = 15
        Me.labInputQuantity.Text = "Quantity"
        Me.labInputQuantity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labInputPrice
        '
        Me.labInputPrice.Location = New System.Drawing.Point(8, 104)
        Me.labInputPrice.Name = "labInputPrice"
        Me.labInputPrice.Size = New System.Drawing.Size(96, 24)
        Me.labInputPrice.TabIndex = 14
        Me.labInputPrice.Text = "Price"
        Me.labInputPrice.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labInputStock
        '
        Me.labInputStock.Location = New System.Drawing.Point(8, 80)
        Me.labInputStock.Name = "labInputStock"
        Me.labInputStock.Size = New System.Drawing.Size(96, 24)
        Me.labInputStock.TabIndex = 13
        Me.labInputStock.Text = "Scty Code"
        Me.labInputStock.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labInputAECode
        '
        Me.labInputAECode.Location = New System.Drawing.Point(8, 56)
        Me.labInputAECode.Name = "labInputAECode"
        Me.labInputAECode.Size = New System.Drawing.Size(96, 24)
        Me.labInputAECode.TabIndex = 12
        Me.labInputAECode.Text = "AECode"
        Me.labInputAECode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labInputName
        '
        Me.labInputName.Location = New System.Drawing.Point(8, 32)
        Me.labInputName.Name = "labInputName"
        Me.labInputName.Size = New System.Drawing.Size(96, 24)
        Me.labInputName.TabIndex = 11
        Me.labInputName.Text = "Name"
        Me.labInputName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labInputACCode
        '
        Me.labInputACCode.Location = New System.Drawing.Point(8, 8)
        Me.labInputACCode.Name = "labInputACCode"
        Me.labInputACCode.Size = New System.Drawing.Size(96, 24)
        Me.labInputACCode.TabIndex = 10
        Me.labInputACCode.Text = "ACCode"
        Me.labInputACCode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labInputAvailableD
        '
        Me.labInputAvailableD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInputAvailableD.Location = New System.Drawing.Point(112, 200)
        Me.labInputAvailableD.Name = "labInputAvailableD"
        Me.labInputAvailableD.Size = New System.Drawing.Size(208, 24)
        Me.labInputAvailableD.TabIndex = 33
        '
        'labInputRequirementD
        '
        Me.labInputRequirementD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInputRequirementD.Location = New System.Drawing.Point(112, 176)
        Me.labInputRequirementD.Name = "labInputRequirementD"
        Me.labInputRequirementD.Size = New System.Drawing.Size(208, 24)
        Me.labInputRequirementD.TabIndex = 32
        '
        'labInputAmountD
        '
        Me.labInputAmountD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInputAmountD.Location = New System.Drawing.Point(112, 152)
        Me.labInputAmountD.Name = "labInputAmountD"
        Me.labInputAmountD.Size = New System.Drawing.Size(208, 24)
        Me.labInputAmountD.TabIndex = 31
        '
        'labInputQuantityD
        '
        Me.labInputQuantityD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInputQuantityD.Location = New System.Drawing.Point(112, 128)
        Me.labInputQuantityD.Name = "labInputQuantityD"
        Me.labInputQuantityD.Size = New System.Drawing.Size(208, 24)
        Me.labInputQuantityD.TabIndex = 28
        '
        'labInputPriceD
        '
        Me.labInputPriceD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInputPriceD.Location = New System.Drawing.Point(112, 104)
        Me.labInputPriceD.Name = "labInputPriceD"
        Me.labInputPriceD.Size = New System.Drawing.Size(208, 24)
        Me.labInputPriceD.TabIndex = 27
        '
        'labInputStockD
        '
        Me.labInputStockD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInputStockD.Location = New System.Drawing.Point(112, 80)
        Me.labInputStockD.Name = "labInputStockD"
        Me.labInputStockD.Size = New System.Drawing.Size(208, 24)
        Me.labInputStockD.TabIndex = 26
        '
        'labInputAECodeD
        '
        Me.labInputAECodeD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInputAECodeD.Location = New System.Drawing.Point(112, 56)
        Me.labInputAECodeD.Name = "labInputAECodeD"
        Me.labInputAECodeD.Size = New System.Drawing.Size(208, 24)
        Me.labInputAECodeD.TabIndex = 25
        '
        'c1fgSBLAvil
        '
        Me.c1fgSBLAvil.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.c1fgSBLAvil.AllowEditing = False
        Me.c1fgSBLAvil.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.c1fgSBLAvil.ColumnInfo = "4,0,0,0,0,95,Columns:0{Width:60;Style:""TextAlign:RightCenter;"";" & _
        "}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:125;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Visible:F" & _
        "alse;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Visible:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.c1fgSBLAvil.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgSBLAvil.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.c1fgSBLAvil.Location = New System.Drawing.Point(320, 184)
        Me.c1fgSBLAvil.Name = "c1fgSBLAvil"
        Me.c1fgSBLAvil.Rows.Count = 1
        Me.c1fgSBLAvil.Rows.DefaultSize = 19
        Me.c1fgSBLAvil.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.c1fgSBLAvil.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgSBLAvil.Size = New System.Drawing.Size(208, 208)
        Me.c1fgSBLAvil.StyleInfo = "Normal{Font:Arial, 9.75pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackC" & _
        "olor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLa" & _
        "yout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{" & _
        "}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{Bac" & _
        "kColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspac" & _
        "e;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowH" & _
        "eader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:Co" & _
        "ntrolDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Su" & _
        "btotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:" & _
        "White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor" & _
        ":ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Quantity{BackColor:255, 255, 221;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.c1fgSBLAvil.TabIndex = 9
        '
        'gbBookingInput
        '
        Me.gbBookingInput.Controls.Add(Me.labInType)
        Me.gbBookingInput.Controls.Add(Me.cbbInType)
        Me.gbBookingInput.Controls.Add(Me.txtInQuantityNum)
        Me.gbBookingInput.Controls.Add(Me.labLoading)
        Me.gbBookingInput.Controls.Add(Me.btnInACSearch)
        Me.gbBookingInput.Controls.Add(Me.cbbInStock)
        Me.gbBookingInput.Controls.Add(Me.cbbInAccount)
        Me.gbBookingInput.Controls.Add(Me.btnInSubmit)
        Me.gbBookingInput.Controls.Add(Me.labInQuantity)
        Me.gbBookingInput.Controls.Add(Me.labInStock)
        Me.gbBookingInput.Controls.Add(Me.labInACCode)
        Me.gbBookingInput.Location = New System.Drawing.Point(320, 0)
        Me.gbBookingInput.Name = "gbBookingInput"
        Me.gbBookingInput.Size = New System.Drawing.Size(208, 152)
        Me.gbBookingInput.TabIndex = 8
        Me.gbBookingInput.TabStop = False
        Me.gbBookingInput.Text = "Booking Input"
        '
        'labInType
        '
        Me.labInType.Enabled = False
        Me.labInType.Location = New System.Drawing.Point(8, 40)
        Me.labInType.Name = "labInType"
        Me.labInType.Size = New System.Drawing.Size(64, 24)
        Me.labInType.TabIndex = 19
        Me.labInType.Text = "Type^"
        Me.labInType.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labInType.Visible = False
        '
        'cbbInType
        '
        Me.cbbInType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbInType.Enabled = False
        Me.cbbInType.Location = New System.Drawing.Point(72, 40)
        Me.cbbInType.Name = "cbbInType"
        Me.cbbInType.Size = New System.Drawing.Size(128, 24)
        Me.cbbInType.TabIndex = 18
        Me.cbbInType.Visible = False
        '
        'txtInQuantityNum
        '
        Me.txtInQuantityNum.Location = New System.Drawing.Point(72, 88)
        Me.txtInQuantityNum.Name = "txtInQuantityNum"
        Me.txtInQuantityNum.Size = New System.Drawing.Size(128, 22)
        Me.txtInQuantityNum.TabIndex = 16
        Me.txtInQuantityNum.Text = ""
        '
        'labLoading
        '
        Me.labLoading.BackColor = System.Drawing.Color.Transparent
        Me.labLoading.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLoading.ForeColor = System.Drawing.Color.Red
        Me.labLoading.Location = New System.Drawing.Point(128, 136)
        Me.labLoading.Name = "labLoading"
        Me.labLoading.Size = New System.Drawing.Size(72, 14)
        Me.labLoading.TabIndex = 15
        '
        'btnInACSearch
        '
        Me.btnInACSearch.BackColor = System.Drawing.SystemColors.Control
        Me.btnInACSearch.Location = New System.Drawing.Point(184, 16)
        Me.btnInACSearch.Name = "btnInACSearch"
        Me.btnInACSearch.Size = New System.Drawing.Size(24, 24)
        Me.btnInACSearch.TabIndex = 13
        Me.btnInACSearch.Text = "S"
        '
        'cbbInStock
        '
        Me.cbbInStock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbInStock.Location = New System.Drawing.Point(72, 64)
        Me.cbbInStock.Name = "cbbInStock"
        Me.cbbInStock.Size = New System.Drawing.Size(128, 24)
        Me.cbbInStock.TabIndex = 10
        '
        'cbbInAccount
        '
        Me.cbbInAccount.Location = New System.Drawing.Point(72, 16)
        Me.cbbInAccount.Name = "cbbInAccount"
        Me.cbbInAccount.Size = New System.Drawing.Size(112, 24)
        Me.cbbInAccount.TabIndex = 9
        '
        'btnInSubmit
        '
        Me.btnInSubmit.BackColor = System.Drawing.SystemColors.Control
        Me.btnInSubmit.Location = New System.Drawing.Point(8, 112)
        Me.btnInSubmit.Name = "btnInSubmit"
        Me.btnInSubmit.Size = New System.Drawing.Size(192, 24)
        Me.btnInSubmit.TabIndex = 8
        Me.btnInSubmit.Text = "Submit"
        '
        'labInQuantity
        '
        Me.labInQuantity.Location = New System.Drawing.Point(8, 88)
        Me.labInQuantity.Name = "labInQuantity"
        Me.labInQuantity.Size = New System.Drawing.Size(64, 24)
        Me.labInQuantity.TabIndex = 3
        Me.labInQuantity.Text = "Quantity"
        Me.labInQuantity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labInStock
        '
        Me.labInStock.Location = New System.Drawing.Point(8, 64)
        Me.labInStock.Name = "labInStock"
        Me.labInStock.Size = New System.Drawing.Size(64, 24)
        Me.labInStock.TabIndex = 1
        Me.labInStock.Text = "Stock"
        Me.labInStock.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labInACCode
        '
        Me.labInACCode.Location = New System.Drawing.Point(8, 16)
        Me.labInACCode.Name = "labInACCode"
        Me.labInACCode.Size = New System.Drawing.Size(64, 24)
        Me.labInACCode.TabIndex = 0
        Me.labInACCode.Text = "ACCode"
        Me.labInACCode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gbSBLData
        '
        Me.gbSBLData.Controls.Add(Me.labSBLPriceD)
        Me.gbSBLData.Controls.Add(Me.labSBLLotD)
        Me.gbSBLData.Controls.Add(Me.labSBLStockNameD)
        Me.gbSBLData.Controls.Add(Me.labSBLStockD)
        Me.gbSBLData.Controls.Add(Me.labSBLPrice)
        Me.gbSBLData.Controls.Add(Me.labSBLLot)
        Me.gbSBLData.Controls.Add(Me.labSBLStockName)
        Me.gbSBLData.Controls.Add(Me.labSBLStock)
        Me.gbSBLData.Location = New System.Drawing.Point(0, 272)
        Me.gbSBLData.Name = "gbSBLData"
        Me.gbSBLData.Size = New System.Drawing.Size(320, 120)
        Me.gbSBLData.TabIndex = 7
        Me.gbSBLData.TabStop = False
        Me.gbSBLData.Text = "Description"
        '
        'labSBLPriceD
        '
        Me.labSBLPriceD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSBLPriceD.Location = New System.Drawing.Point(88, 88)
        Me.labSBLPriceD.Name = "labSBLPriceD"
        Me.labSBLPriceD.Size = New System.Drawing.Size(224, 24)
        Me.labSBLPriceD.TabIndex = 18
        Me.labSBLPriceD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSBLLotD
        '
        Me.labSBLLotD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSBLLotD.Location = New System.Drawing.Point(88, 64)
        Me.labSBLLotD.Name = "labSBLLotD"
        Me.labSBLLotD.Size = New System.Drawing.Size(224, 24)
        Me.labSBLLotD.TabIndex = 17
        Me.labSBLLotD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSBLStockNameD
        '
        Me.labSBLStockNameD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSBLStockNameD.Location = New System.Drawing.Point(88, 40)
        Me.labSBLStockNameD.Name = "labSBLStockNameD"
        Me.labSBLStockNameD.Size = New System.Drawing.Size(224, 24)
        Me.labSBLStockNameD.TabIndex = 15
        Me.labSBLStockNameD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSBLStockD
        '
        Me.labSBLStockD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSBLStockD.Location = New System.Drawing.Point(88, 16)
        Me.labSBLStockD.Name = "labSBLStockD"
        Me.labSBLStockD.Size = New System.Drawing.Size(224, 24)
        Me.labSBLStockD.TabIndex = 14
        Me.labSBLStockD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSBLPrice
        '
        Me.labSBLPrice.Location = New System.Drawing.Point(8, 88)
        Me.labSBLPrice.Name = "labSBLPrice"
        Me.labSBLPrice.Size = New System.Drawing.Size(72, 24)
        Me.labSBLPrice.TabIndex = 11
        Me.labSBLPrice.Text = "Price"
        Me.labSBLPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labSBLLot
        '
        Me.labSBLLot.Location = New System.Drawing.Point(8, 64)
        Me.labSBLLot.Name = "labSBLLot"
        Me.labSBLLot.Size = New System.Drawing.Size(72, 24)
        Me.labSBLLot.TabIndex = 10
        Me.labSBLLot.Text = "Lot Size"
        Me.labSBLLot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labSBLStockName
        '
        Me.labSBLStockName.Location = New System.Drawing.Point(8, 40)
        Me.labSBLStockName.Name = "labSBLStockName"
        Me.labSBLStockName.Size = New System.Drawing.Size(72, 24)
        Me.labSBLStockName.TabIndex = 8
        Me.labSBLStockName.Text = "Scty Name"
        Me.labSBLStockName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labSBLStock
        '
        Me.labSBLStock.Location = New System.Drawing.Point(8, 16)
        Me.labSBLStock.Name = "labSBLStock"
        Me.labSBLStock.Size = New System.Drawing.Size(72, 24)
        Me.labSBLStock.TabIndex = 7
        Me.labSBLStock.Text = "Scty Code"
        Me.labSBLStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tpBookingReturn
        '
        Me.tpBookingReturn.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tpBookingReturn.Controls.Add(Me.gbSBLReturnData)
        Me.tpBookingReturn.Controls.Add(Me.c1fgPositionAvil)
        Me.tpBookingReturn.Controls.Add(Me.gbBookingReturn)
        Me.tpBookingReturn.Controls.Add(Me.palCancelAcct)
        Me.tpBookingReturn.Location = New System.Drawing.Point(4, 25)
        Me.tpBookingReturn.Name = "tpBookingReturn"
        Me.tpBookingReturn.Size = New System.Drawing.Size(528, 387)
        Me.tpBookingReturn.TabIndex = 1
        Me.tpBookingReturn.Text = "Booking Return"
        '
        'gbSBLReturnData
        '
        Me.gbSBLReturnData.Controls.Add(Me.labSBLReturnPriceD)
        Me.gbSBLReturnData.Controls.Add(Me.labSBLReturnLotD)
        Me.gbSBLReturnData.Controls.Add(Me.labSBLReturnStockNameD)
        Me.gbSBLReturnData.Controls.Add(Me.labSBLReturnStockD)
        Me.gbSBLReturnData.Controls.Add(Me.labSBLReturnPrice)
        Me.gbSBLReturnData.Controls.Add(Me.labSBLReturnLot)
        Me.gbSBLReturnData.Controls.Add(Me.labSBLReturnStockName)
        Me.gbSBLReturnData.Controls.Add(Me.labSBLReturnStock)
        Me.gbSBLReturnData.Location = New System.Drawing.Point(0, 272)
        Me.gbSBLReturnData.Name = "gbSBLReturnData"
        Me.gbSBLReturnData.Size = New System.Drawing.Size(320, 120)
        Me.gbSBLReturnData.TabIndex = 38
        Me.gbSBLReturnData.TabStop = False
        Me.gbSBLReturnData.Text = "Description"
        '
        'labSBLReturnPriceD
        '
        Me.labSBLReturnPriceD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSBLReturnPriceD.Location = New System.Drawing.Point(88, 88)
        Me.labSBLReturnPriceD.Name = "labSBLReturnPriceD"
        Me.labSBLReturnPriceD.Size = New System.Drawing.Size(224, 24)
        Me.labSBLReturnPriceD.TabIndex = 18
        Me.labSBLReturnPriceD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSBLReturnLotD
        '
        Me.labSBLReturnLotD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSBLReturnLotD.Location = New System.Drawing.Point(88, 64)
        Me.labSBLReturnLotD.Name = "labSBLReturnLotD"
        Me.labSBLReturnLotD.Size = New System.Drawing.Size(224, 24)
        Me.labSBLReturnLotD.TabIndex = 17
        Me.labSBLReturnLotD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSBLReturnStockNameD
        '
        Me.labSBLReturnStockNameD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSBLReturnStockNameD.Location = New System.Drawing.Point(88, 40)
        Me.labSBLReturnStockNameD.Name = "labSBLReturnStockNameD"
        Me.labSBLReturnStockNameD.Size = New System.Drawing.Size(224, 24)
        Me.labSBLReturnStockNameD.TabIndex = 15
        Me.labSBLReturnStockNameD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSBLReturnStockD
        '
        Me.labSBLReturnStockD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSBLReturnStockD.Location = New System.Drawing.Point(88, 16)
        Me.labSBLReturnStockD.Name = "labSBLReturnStockD"
        Me.labSBLReturnStockD.Size = New System.Drawing.Size(224, 24)
        Me.labSBLReturnStockD.TabIndex = 14
        Me.labSBLReturnStockD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSBLReturnPrice
        '
        Me.labSBLReturnPrice.Location = New System.Drawing.Point(8, 88)
        Me.labSBLReturnPrice.Name = "labSBLReturnPrice"
        Me.labSBLReturnPrice.Size = New System.Drawing.Size(72, 24)
        Me.labSBLReturnPrice.TabIndex = 11
        Me.labSBLReturnPrice.Text = "Price"
        Me.labSBLReturnPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labSBLReturnLot
        '
        Me.labSBLReturnLot.Location = New System.Drawing.Point(8, 64)
        Me.labSBLReturnLot.Name = "labSBLReturnLot"
        Me.labSBLReturnLot.Size = New System.Drawing.Size(72, 24)
        Me.labSBLReturnLot.TabIndex = 10
        Me.labSBLReturnLot.Text = "Lot Size"
        Me.labSBLReturnLot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labSBLReturnStockName
        '
        Me.labSBLReturnStockName.Location = New System.Drawing.Point(8, 40)
        Me.labSBLReturnStockName.Name = "labSBLReturnStockName"
        Me.labSBLReturnStockName.Size = New System.Drawing.Size(72, 24)
        Me.labSBLReturnStockName.TabIndex = 8
        Me.labSBLReturnStockName.Text = "Scty Name"
        Me.labSBLReturnStockName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labSBLReturnStock
        '
        Me.labSBLReturnStock.Location = New System.Drawing.Point(8, 16)
        Me.labSBLReturnStock.Name = "labSBLReturnStock"
        Me.labSBLReturnStock.Size = New System.Drawing.Size(72, 24)
        Me.labSBLReturnStock.TabIndex = 7
        Me.labSBLReturnStock.Text = "Scty Code"
        Me.labSBLReturnStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c1fgPositionAvil
        '
        Me.c1fgPositionAvil.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.c1fgPositionAvil.AllowEditing = False
        Me.c1fgPositionAvil.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.c1fgPositionAvil.ColumnInfo = "3,0,0,0,0,95,Columns:0{Width:60;Style:""TextAlign:RightCenter;"";" & _
        "}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:125;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Visible:F" & _
        "alse;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.c1fgPositionAvil.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgPositionAvil.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.c1fgPositionAvil.Location = New System.Drawing.Point(320, 152)
        Me.c1fgPositionAvil.Name = "c1fgPositionAvil"
        Me.c1fgPositionAvil.Rows.Count = 1
        Me.c1fgPositionAvil.Rows.DefaultSize = 19
        Me.c1fgPositionAvil.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.c1fgPositionAvil.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgPositionAvil.Size = New System.Drawing.Size(208, 240)
        Me.c1fgPositionAvil.StyleInfo = "Normal{Font:Arial, 9.75pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackC" & _
        "olor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLa" & _
        "yout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{" & _
        "}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{Bac" & _
        "kColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspac" & _
        "e;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowH" & _
        "eader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:Co" & _
        "ntrolDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Su" & _
        "btotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:" & _
        "White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor" & _
        ":ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Quantity{BackColor:255, 255, 221;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.c1fgPositionAvil.TabIndex = 37
        '
        'gbBookingReturn
        '
        Me.gbBookingReturn.Controls.Add(Me.labCancelType)
        Me.gbBookingReturn.Controls.Add(Me.cbbCancelType)
        Me.gbBookingReturn.Controls.Add(Me.txtCancelQuantityNum)
        Me.gbBookingReturn.Controls.Add(Me.labCancelLoading)
        Me.gbBookingReturn.Controls.Add(Me.btnCancelACSearch)
        Me.gbBookingReturn.Controls.Add(Me.cbbCancelStock)
        Me.gbBookingReturn.Controls.Add(Me.cbbCancelAccount)
        Me.gbBookingReturn.Controls.Add(Me.btnCancelSubmit)
        Me.gbBookingReturn.Controls.Add(Me.labCancelQuantity)
        Me.gbBookingReturn.Controls.Add(Me.labCancelStock)
        Me.gbBookingReturn.Controls.Add(Me.labCancelACCode)
        Me.gbBookingReturn.Location = New System.Drawing.Point(320, 0)
        Me.gbBookingReturn.Name = "gbBookingReturn"
        Me.gbBookingReturn.Size = New System.Drawing.Size(208, 152)
        Me.gbBookingReturn.TabIndex = 36
        Me.gbBookingReturn.TabStop = False
        Me.gbBookingReturn.Text = "Booking Return"
        '
        'labCancelType
        '
        Me.labCancelType.Enabled = False
        Me.labCancelType.Location = New System.Drawing.Point(8, 40)
        Me.labCancelType.Name = "labCancelType"
        Me.labCancelType.Size = New System.Drawing.Size(64, 24)
        Me.labCancelType.TabIndex = 21
        Me.labCancelType.Text = "Type^"
        Me.labCancelType.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labCancelType.Visible = False
        '
        'cbbCancelType
        '
        Me.cbbCancelType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbCancelType.Enabled = False
        Me.cbbCancelType.Location = New System.Drawing.Point(72, 40)
        Me.cbbCancelType.Name = "cbbCancelType"
        Me.cbbCancelType.Size = New System.Drawing.Size(128, 24)
        Me.cbbCancelType.TabIndex = 20
        Me.cbbCancelType.Visible = False
        '
        'txtCancelQuantityNum
        '
        Me.txtCancelQuantityNum.Location = New System.Drawing.Point(72, 88)
        Me.txtCancelQuantityNum.Name = "txtCancelQuantityNum"
        Me.txtCancelQuantityNum.Size = New System.Drawing.Size(128, 22)
        Me.txtCancelQuantityNum.TabIndex = 16
        Me.txtCancelQuantityNum.Text = ""
        '
        'labCancelLoading
        '
        Me.labCancelLoading.BackColor = System.Drawing.Color.Transparent
        Me.labCancelLoading.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCancelLoading.ForeColor = System.Drawing.Color.Red
        Me.labCancelLoading.Location = New System.Drawing.Point(128, 136)
        Me.labCancelLoading.Name = "labCancelLoading"
        Me.labCancelLoading.Size = New System.Drawing.Size(72, 14)
        Me.labCancelLoading.TabIndex = 15
        '
        'btnCancelACSearch
        '
        Me.btnCancelACSearch.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancelACSearch.Location = New System.Drawing.Point(184, 16)
        Me.btnCancelACSearch.Name = "btnCancelACSearch"
        Me.btnCancelACSearch.Size = New System.Drawing.Size(24, 24)
        Me.btnCancelACSearch.TabIndex = 13
        Me.btnCancelACSearch.Text = "S"
        '
        'cbbCancelStock
        '
        Me.cbbCancelStock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbCancelStock.Location = New System.Drawing.Point(72, 64)
        Me.cbbCancelStock.Name = "cbbCancelStock"
        Me.cbbCancelStock.Size = New System.Drawing.Size(128, 24)
        Me.cbbCancelStock.TabIndex = 10
        '
        'cbbCancelAccount
        '
        Me.cbbCancelAccount.Location = New System.Drawing.Point(72, 16)
        Me.cbbCancelAccount.Name = "cbbCancelAccount"
        Me.cbbCancelAccount.Size = New System.Drawing.Size(112, 24)
        Me.cbbCancelAccount.TabIndex = 9
        '
        'btnCancelSubmit
        '
        Me.btnCancelSubmit.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancelSubmit.Location = New System.Drawing.Point(8, 112)
        Me.btnCancelSubmit.Name = "btnCancelSubmit"
        Me.btnCancelSubmit.Size = New System.Drawing.Size(192, 24)
        Me.btnCancelSubmit.TabIndex = 8
        Me.btnCancelSubmit.Text = "Submit"
        '
        'labCancelQuantity
        '
        Me.labCancelQuantity.Location = New System.Drawing.Point(8, 88)
        Me.labCancelQuantity.Name = "labCancelQuantity"
        Me.labCancelQuantity.Size = New System.Drawing.Size(64, 24)
        Me.labCancelQuantity.TabIndex = 3
        Me.labCancelQuantity.Text = "Quantity"
        Me.labCancelQuantity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labCancelStock
        '
        Me.labCancelStock.Location = New System.Drawing.Point(8, 64)
        Me.labCancelStock.Name = "labCancelStock"
        Me.labCancelStock.Size = New System.Drawing.Size(64, 24)
        Me.labCancelStock.TabIndex = 1
        Me.labCancelStock.Text = "Stock"
        Me.labCancelStock.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labCancelACCode
        '
        Me.labCancelACCode.Location = New System.Drawing.Point(8, 16)
        Me.labCancelACCode.Name = "labCancelACCode"
        Me.labCancelACCode.Size = New System.Drawing.Size(64, 24)
        Me.labCancelACCode.TabIndex = 0
        Me.labCancelACCode.Text = "ACCode"
        Me.labCancelACCode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'palCancelAcct
        '
        Me.palCancelAcct.Controls.Add(Me.labCancelLargeNote)
        Me.palCancelAcct.Controls.Add(Me.labDrawbackNote)
        Me.palCancelAcct.Controls.Add(Me.labReturnDrawback)
        Me.palCancelAcct.Controls.Add(Me.labReturnDrawbackD)
        Me.palCancelAcct.Controls.Add(Me.labReturnNameD)
        Me.palCancelAcct.Controls.Add(Me.labReturnACCodeD)
        Me.palCancelAcct.Controls.Add(Me.labReturnAmount)
        Me.palCancelAcct.Controls.Add(Me.labReturnQuantity)
        Me.palCancelAcct.Controls.Add(Me.labReturnPrice)
        Me.palCancelAcct.Controls.Add(Me.labReturnStock)
        Me.palCancelAcct.Controls.Add(Me.labReturnAECode)
        Me.palCancelAcct.Controls.Add(Me.labReturnName)
        Me.palCancelAcct.Controls.Add(Me.labReturnACCode)
        Me.palCancelAcct.Controls.Add(Me.labReturnAmountD)
        Me.palCancelAcct.Controls.Add(Me.labReturnQuantityD)
        Me.palCancelAcct.Controls.Add(Me.labReturnPriceD)
        Me.palCancelAcct.Controls.Add(Me.labReturnStockD)
        Me.palCancelAcct.Controls.Add(Me.labReturnAECodeD)
        Me.palCancelAcct.Location = New System.Drawing.Point(0, 0)
        Me.palCancelAcct.Name = "palCancelAcct"
        Me.palCancelAcct.Size = New System.Drawing.Size(320, 272)
        Me.palCancelAcct.TabIndex = 35
        '
        'labCancelLargeNote
        '
        Me.labCancelLargeNote.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCancelLargeNote.Location = New System.Drawing.Point(8, 256)
        Me.labCancelLargeNote.Name = "labCancelLargeNote"
        Me.labCancelLargeNote.Size = New System.Drawing.Size(256, 16)
        Me.labCancelLargeNote.TabIndex = 36
        Me.labCancelLargeNote.Text = "^Min. Booking Value for Large Booking is 500,000"
        Me.labCancelLargeNote.Visible = False
        '
        'labDrawbackNote
        '
        Me.labDrawbackNote.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDrawbackNote.Location = New System.Drawing.Point(8, 240)
        Me.labDrawbackNote.Name = "labDrawbackNote"
        Me.labDrawbackNote.Size = New System.Drawing.Size(256, 16)
        Me.labDrawbackNote.TabIndex = 35
        Me.labDrawbackNote.Text = "#Include handling fee only. Not include interest."
        '
        'labReturnDrawback
        '
        Me.labReturnDrawback.Location = New System.Drawing.Point(4, 176)
        Me.labReturnDrawback.Name = "labReturnDrawback"
        Me.labReturnDrawback.Size = New System.Drawing.Size(96, 24)
        Me.labReturnDrawback.TabIndex = 33
        Me.labReturnDrawback.Text = "Drawback#"
        Me.labReturnDrawback.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labReturnDrawbackD
        '
        Me.labReturnDrawbackD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReturnDrawbackD.Location = New System.Drawing.Point(108, 176)
        Me.labReturnDrawbackD.Name = "labReturnDrawbackD"
        Me.labReturnDrawbackD.Size = New System.Drawing.Size(208, 24)
        Me.labReturnDrawbackD.TabIndex = 34
        '
        'labReturnNameD
        '
        Me.labReturnNameD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReturnNameD.Location = New System.Drawing.Point(112, 32)
        Me.labReturnNameD.Name = "labReturnNameD"
        Me.labReturnNameD.Size = New System.Drawing.Size(208, 24)
        Me.labReturnNameD.TabIndex = 24
        '
        'labReturnACCodeD
        '
        Me.labReturnACCodeD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReturnACCodeD.Location = New System.Drawing.Point(112, 8)
        Me.labReturnACCodeD.Name = "labReturnACCodeD"
        Me.labReturnACCodeD.Size = New System.Drawing.Size(208, 24)
        Me.labReturnACCodeD.TabIndex = 23
        '
        'labReturnAmount
        '
        Me.labReturnAmount.Location = New System.Drawing.Point(8, 152)
        Me.labReturnAmount.Name = "labReturnAmount"
        Me.labReturnAmount.Size = New System.Drawing.Size(96, 24)
        Me.labReturnAmount.TabIndex = 18
        Me.labReturnAmount.Text = "Amount"
        Me.labReturnAmount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labReturnQuantity
        '
        Me.labReturnQuantity.Location = New System.Drawing.Point(8, 128)
        Me.labReturnQuantity.Name = "labReturnQuantity"
        Me.labReturnQuantity.Size = New System.Drawing.Size(96, 24)
        Me.labReturnQuantity.TabIndex = 15
        Me.labReturnQuantity.Text = "Quantity"
        Me.labReturnQuantity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labReturnPrice
        '
        Me.labReturnPrice.Location = New System.Drawing.Point(8, 104)
        Me.labReturnPrice.Name = "labReturnPrice"
        Me.labReturnPrice.Size = New System.Drawing.Size(96, 24)
        Me.labReturnPrice.TabIndex = 14
        Me.labReturnPrice.Text = "Price"
        Me.labReturnPrice.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labReturnStock
        '
        Me.labReturnStock.Location = New System.Drawing.Point(8, 80)
        Me.labReturnStock.Name = "labReturnStock"
        Me.labReturnStock.Size = New System.Drawing.Size(96, 24)
        Me.labReturnStock.TabIndex = 13
        Me.labReturnStock.Text = "Scty Code"
        Me.labReturnStock.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labReturnAECode
        '
        Me.labReturnAECode.Location = New System.Drawing.Point(8, 56)
        Me.labReturnAECode.Name = "labReturnAECode"
        Me.labReturnAECode.Size = New System.Drawing.Size(96, 24)
        Me.labReturnAECode.TabIndex = 12
        Me.labReturnAECode.Text = "AECode"
        Me.labReturnAECode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labReturnName
        '
        Me.labReturnName.Location = New System.Drawing.Point(8, 32)
        Me.labReturnName.Name = "labReturnName"
        Me.labReturnName.Size = New System.Drawing.Size(96, 24)
        Me.labReturnName.TabIndex = 11
        Me.labReturnName.Text = "Name"
        Me.labReturnName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labReturnACCode
        '
        Me.labReturnACCode.Location = New System.Drawing.Point(8, 8)
        Me.labReturnACCode.Name = "labReturnACCode"
        Me.labReturnACCode.Size = New System.Drawing.Size(96, 24)
        Me.labReturnACCode.TabIndex = 10
        Me.labReturnACCode.Text = "ACCode"
        Me.labReturnACCode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labReturnAmountD
        '
        Me.labReturnAmountD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReturnAmountD.Location = New System.Drawing.Point(112, 152)
        Me.labReturnAmountD.Name = "labReturnAmountD"
        Me.labReturnAmountD.Size = New System.Drawing.Size(208, 24)
        Me.labReturnAmountD.TabIndex = 31
        '
        'labReturnQuantityD
        '
        Me.labReturnQuantityD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReturnQuantityD.Location = New System.Drawing.Point(112, 128)
        Me.labReturnQuantityD.Name = "labReturnQuantityD"
        Me.labReturnQuantityD.Size = New System.Drawing.Size(208, 24)
        Me.labReturnQuantityD.TabIndex = 28
        '
        'labReturnPriceD
        '
        Me.labReturnPriceD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReturnPriceD.Location = New System.Drawing.Point(112, 104)
        Me.labReturnPriceD.Name = "labReturnPriceD"
        Me.labReturnPriceD.Size = New System.Drawing.Size(208, 24)
        Me.labReturnPriceD.TabIndex = 27
        '
        'labReturnStockD
        '
        Me.labReturnStockD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReturnStockD.Location = New System.Drawing.Point(112, 80)
        Me.labReturnStockD.Name = "labReturnStockD"
        Me.labReturnStockD.Size = New System.Drawing.Size(208, 24)
        Me.labReturnStockD.TabIndex = 26
        '
        'labReturnAECodeD
        '
        Me.labReturnAECodeD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReturnAECodeD.Location = New System.Drawing.Point(112, 56)
        Me.labReturnAECodeD.Name = "labReturnAECodeD"
        Me.labReturnAECodeD.Size = New System.Drawing.Size(208, 24)
        Me.labReturnAECodeD.TabIndex = 25
        '
        'tpCollateral
        '
        Me.tpCollateral.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tpCollateral.Controls.Add(Me.btnColRefresh)
        Me.tpCollateral.Controls.Add(Me.labCollaterlACCode)
        Me.tpCollateral.Controls.Add(Me.c1fgSBLCollateral)
        Me.tpCollateral.Controls.Add(Me.labColLoading)
        Me.tpCollateral.Controls.Add(Me.btnColACSearch)
        Me.tpCollateral.Controls.Add(Me.cbbColAccount)
        Me.tpCollateral.Controls.Add(Me.labColACCode)
        Me.tpCollateral.Location = New System.Drawing.Point(4, 25)
        Me.tpCollateral.Name = "tpCollateral"
        Me.tpCollateral.Size = New System.Drawing.Size(528, 387)
        Me.tpCollateral.TabIndex = 2
        Me.tpCollateral.Text = "Collaterals"
        '
        'btnColRefresh
        '
        Me.btnColRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.btnColRefresh.Location = New System.Drawing.Point(400, 80)
        Me.btnColRefresh.Name = "btnColRefresh"
        Me.btnColRefresh.TabIndex = 46
        Me.btnColRefresh.Text = "Refresh"
        '
        'labCollaterlACCode
        '
        Me.labCollaterlACCode.Controls.Add(Me.labCollateralTotal)
        Me.labCollaterlACCode.Controls.Add(Me.labCollateralTotalD)
        Me.labCollaterlACCode.Controls.Add(Me.labCollateralNameD)
        Me.labCollaterlACCode.Controls.Add(Me.labCollateralACCodeD)
        Me.labCollaterlACCode.Controls.Add(Me.labCollateralToday)
        Me.labCollaterlACCode.Controls.Add(Me.labCollateralUnsettled)
        Me.labCollaterlACCode.Controls.Add(Me.labCollateralSettled)
        Me.labCollaterlACCode.Controls.Add(Me.labCollateralAECode)
        Me.labCollaterlACCode.Controls.Add(Me.labCollateralName)
        Me.labCollaterlACCode.Controls.Add(Me.labCollateralACCode)
        Me.labCollaterlACCode.Controls.Add(Me.labCollateralTodayD)
        Me.labCollaterlACCode.Controls.Add(Me.labCollateralUnsettledD)
        Me.labCollaterlACCode.Controls.Add(Me.labCollateralSettledD)
        Me.labCollaterlACCode.Controls.Add(Me.labCollateralAECodeD)
        Me.labCollaterlACCode.Location = New System.Drawing.Point(0, 0)
        Me.labCollaterlACCode.Name = "labCollaterlACCode"
        Me.labCollaterlACCode.Size = New System.Drawing.Size(320, 176)
        Me.labCollaterlACCode.TabIndex = 40
        '
        'labCollateralTotal
        '
        Me.labCollateralTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.labCollateralTotal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCollateralTotal.Location = New System.Drawing.Point(8, 152)
        Me.labCollateralTotal.Name = "labCollateralTotal"
        Me.labCollateralTotal.Size = New System.Drawing.Size(96, 24)
        Me.labCollateralTotal.TabIndex = 33
        Me.labCollateralTotal.Text = "Total Cash"
        Me.labCollateralTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labCollateralTotalD
        '
        Me.labCollateralTotalD.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.labCollateralTotalD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCollateralTotalD.Location = New System.Drawing.Point(112, 152)
        Me.labCollateralTotalD.Name = "labCollateralTotalD"
        Me.labCollateralTotalD.Size = New System.Drawing.Size(208, 24)
        Me.labCollateralTotalD.TabIndex = 34
        '
        'labCollateralNameD
        '
        Me.labCollateralNameD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCollateralNameD.Location = New System.Drawing.Point(112, 32)
        Me.labCollateralNameD.Name = "labCollateralNameD"
        Me.labCollateralNameD.Size = New System.Drawing.Size(208, 24)
        Me.labCollateralNameD.TabIndex = 24
        '
        'labCollateralACCodeD
        '
        Me.labCollateralACCodeD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCollateralACCodeD.Location = New System.Drawing.Point(112, 8)
        Me.labCollateralACCodeD.Name = "labCollateralACCodeD"
        Me.labCollateralACCodeD.Size = New System.Drawing.Size(208, 24)
        Me.labCollateralACCodeD.TabIndex = 23
        '
        'labCollateralToday
        '
        Me.labCollateralToday.Location = New System.Drawing.Point(8, 128)
        Me.labCollateralToday.Name = "labCollateralToday"
        Me.labCollateralToday.Size = New System.Drawing.Size(96, 24)
        Me.labCollateralToday.TabIndex = 18
        Me.labCollateralToday.Text = "Today Deduct"
        Me.labCollateralToday.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labCollateralUnsettled
        '
        Me.labCollateralUnsettled.Location = New System.Drawing.Point(8, 104)
        Me.labCollateralUnsettled.Name = "labCollateralUnsettled"
        Me.labCollateralUnsettled.Size = New System.Drawing.Size(96, 24)
        Me.labCollateralUnsettled.TabIndex = 15
        Me.labCollateralUnsettled.Text = "Unsettled Cash"
        Me.labCollateralUnsettled.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labCollateralSettled
        '
        Me.labCollateralSettled.Location = New System.Drawing.Point(8, 80)
        Me.labCollateralSettled.Name = "labCollateralSettled"
        Me.labCollateralSettled.Size = New System.Drawing.Size(96, 24)
        Me.labCollateralSettled.TabIndex = 14
        Me.labCollateralSettled.Text = "Settled Cash"
        Me.labCollateralSettled.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labCollateralAECode
        '
        Me.labCollateralAECode.Location = New System.Drawing.Point(8, 56)
        Me.labCollateralAECode.Name = "labCollateralAECode"
        Me.labCollateralAECode.Size = New System.Drawing.Size(96, 24)
        Me.labCollateralAECode.TabIndex = 12
        Me.labCollateralAECode.Text = "AECode"
        Me.labCollateralAECode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labCollateralName
        '
        Me.labCollateralName.Location = New System.Drawing.Point(8, 32)
        Me.labCollateralName.Name = "labCollateralName"
        Me.labCollateralName.Size = New System.Drawing.Size(96, 24)
        Me.labCollateralName.TabIndex = 11
        Me.labCollateralName.Text = "Name"
        Me.labCollateralName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labCollateralACCode
        '
        Me.labCollateralACCode.Location = New System.Drawing.Point(8, 8)
        Me.labCollateralACCode.Name = "labCollateralACCode"
        Me.labCollateralACCode.Size = New System.Drawing.Size(96, 24)
        Me.labCollateralACCode.TabIndex = 10
        Me.labCollateralACCode.Text = "ACCode"
        Me.labCollateralACCode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labCollateralTodayD
        '
        Me.labCollateralTodayD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCollateralTodayD.Location = New System.Drawing.Point(112, 128)
        Me.labCollateralTodayD.Name = "labCollateralTodayD"
        Me.labCollateralTodayD.Size = New System.Drawing.Size(208, 24)
        Me.labCollateralTodayD.TabIndex = 31
        '
        'labCollateralUnsettledD
        '
        Me.labCollateralUnsettledD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCollateralUnsettledD.Location = New System.Drawing.Point(112, 104)
        Me.labCollateralUnsettledD.Name = "labCollateralUnsettledD"
        Me.labCollateralUnsettledD.Size = New System.Drawing.Size(208, 24)
        Me.labCollateralUnsettledD.TabIndex = 28
        '
        'labCollateralSettledD
        '
        Me.labCollateralSettledD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCollateralSettledD.Location = New System.Drawing.Point(112, 80)
        Me.labCollateralSettledD.Name = "labCollateralSettledD"
        Me.labCollateralSettledD.Size = New System.Drawing.Size(208, 24)
        Me.labCollateralSettledD.TabIndex = 27
        '
        'labCollateralAECodeD
        '
        Me.labCollateralAECodeD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCollateralAECodeD.Location = New System.Drawing.Point(112, 56)
        Me.labCollateralAECodeD.Name = "labCollateralAECodeD"
        Me.labCollateralAECodeD.Size = New System.Drawing.Size(208, 24)
        Me.labCollateralAECodeD.TabIndex = 25
        '
        'c1fgSBLCollateral
        '
        Me.c1fgSBLCollateral.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.c1fgSBLCollateral.AllowEditing = False
        Me.c1fgSBLCollateral.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.c1fgSBLCollateral.ColumnInfo = "6,0,0,0,0,95,Columns:0{Style:""TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:2" & _
        "15;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Visible:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Visible:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.c1fgSBLCollateral.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgSBLCollateral.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.c1fgSBLCollateral.Location = New System.Drawing.Point(0, 176)
        Me.c1fgSBLCollateral.Name = "c1fgSBLCollateral"
        Me.c1fgSBLCollateral.Rows.Count = 1
        Me.c1fgSBLCollateral.Rows.DefaultSize = 19
        Me.c1fgSBLCollateral.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.c1fgSBLCollateral.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgSBLCollateral.Size = New System.Drawing.Size(528, 216)
        Me.c1fgSBLCollateral.StyleInfo = "Normal{Font:Arial, 9.75pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackC" & _
        "olor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLa" & _
        "yout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{" & _
        "}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{Bac" & _
        "kColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspac" & _
        "e;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowH" & _
        "eader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:Co" & _
        "ntrolDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Su" & _
        "btotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:" & _
        "White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor" & _
        ":ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Quantity{BackColor:255, 255, 221;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.c1fgSBLCollateral.TabIndex = 38
        '
        'labColLoading
        '
        Me.labColLoading.BackColor = System.Drawing.Color.Transparent
        Me.labColLoading.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labColLoading.ForeColor = System.Drawing.Color.Red
        Me.labColLoading.Location = New System.Drawing.Point(448, 40)
        Me.labColLoading.Name = "labColLoading"
        Me.labColLoading.Size = New System.Drawing.Size(72, 14)
        Me.labColLoading.TabIndex = 15
        '
        'btnColACSearch
        '
        Me.btnColACSearch.BackColor = System.Drawing.SystemColors.Control
        Me.btnColACSearch.Location = New System.Drawing.Point(504, 16)
        Me.btnColACSearch.Name = "btnColACSearch"
        Me.btnColACSearch.Size = New System.Drawing.Size(24, 24)
        Me.btnColACSearch.TabIndex = 13
        Me.btnColACSearch.Text = "S"
        '
        'cbbColAccount
        '
        Me.cbbColAccount.Location = New System.Drawing.Point(392, 16)
        Me.cbbColAccount.Name = "cbbColAccount"
        Me.cbbColAccount.Size = New System.Drawing.Size(112, 24)
        Me.cbbColAccount.TabIndex = 9
        '
        'labColACCode
        '
        Me.labColACCode.Location = New System.Drawing.Point(328, 16)
        Me.labColACCode.Name = "labColACCode"
        Me.labColACCode.Size = New System.Drawing.Size(64, 24)
        Me.labColACCode.TabIndex = 0
        Me.labColACCode.Text = "ACCode"
        Me.labColACCode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'palMsg
        '
        Me.palMsg.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.palMsg.Controls.Add(Me.txtPromote)
        Me.palMsg.Location = New System.Drawing.Point(0, 416)
        Me.palMsg.Name = "palMsg"
        Me.palMsg.Size = New System.Drawing.Size(536, 96)
        Me.palMsg.TabIndex = 1
        '
        'txtPromote
        '
        Me.txtPromote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPromote.ForeColor = System.Drawing.Color.Red
        Me.txtPromote.Location = New System.Drawing.Point(0, 0)
        Me.txtPromote.Multiline = True
        Me.txtPromote.Name = "txtPromote"
        Me.txtPromote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPromote.Size = New System.Drawing.Size(536, 96)
        Me.txtPromote.TabIndex = 37
        Me.txtPromote.Text = ""
        '
        'frmSBLBooking
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(536, 510)
        Me.Controls.Add(Me.palMsg)
        Me.Controls.Add(Me.tabMain)
        Me.Name = "frmSBLBooking"
        Me.ShowInTaskbar = False
        Me.Text = "PELDEVIO.NET 1.0.0.0"
        Me.TopMost = True
        Me.tabMain.ResumeLayout(False)
        Me.tpPosition.ResumeLayout(False)
        CType(Me.c1fgCombinePosition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpBookingInput.ResumeLayout(False)
        Me.palInAcct.ResumeLayout(False)
        CType(Me.c1fgSBLAvil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbBookingInput.ResumeLayout(False)
        Me.gbSBLData.ResumeLayout(False)
        Me.tpBookingReturn.ResumeLayout(False)
        Me.gbSBLReturnData.ResumeLayout(False)
        CType(Me.c1fgPositionAvil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbBookingReturn.ResumeLayout(False)
        Me.palCancelAcct.ResumeLayout(False)
        Me.tpCollateral.ResumeLayout(False)
        Me.labCollaterlACCode.ResumeLayout(False)
        CType(Me.c1fgSBLCollateral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.palMsg.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
