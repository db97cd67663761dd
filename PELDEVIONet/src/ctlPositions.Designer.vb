Partial Class ctlPositions

	'UserControl overrides dispose to clean up the component list.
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

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.c1fgPositions = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.c1fgACInfo = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnShow = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.labACName = New System.Windows.Forms.Label
        Me.cbbACcode = New PELDEVIO.Net.ctlComboBoxAccount
        Me.cbIncludeOutstanding = New System.Windows.Forms.CheckBox
        Me.btnTransferStock = New System.Windows.Forms.Button
        Me.panCurrency = New System.Windows.Forms.Panel
        Me.btnCurrencyConfirm = New System.Windows.Forms.Button
        Me.c1fgACBal = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.panCheque = New System.Windows.Forms.Panel
        Me.btnChequeConfirm = New System.Windows.Forms.Button
        Me.c1fgACCheque = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.panFundTrf = New System.Windows.Forms.Panel
        Me.btnFundTrfConfirm = New System.Windows.Forms.Button
        Me.c1fgACFundTrf = New C1.Win.C1FlexGrid.C1FlexGrid
        CType(Me.c1fgPositions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1fgACInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panCurrency.SuspendLayout()
        CType(Me.c1fgACBal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panCheque.SuspendLayout()
        CType(Me.c1fgACCheque, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFundTrf.SuspendLayout()
        CType(Me.c1fgACFundTrf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'c1fgPositions
        '
        Me.c1fgPositions.ColumnInfo = "17,0,0,0,0,95,Columns:0{Width:40;AllowDragging:False;AllowEditing:False;Style:""DataType:System.Int32;TextAlign:LeftCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "1{Width:120;AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "2{Width:40;AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0"""";DataType:System.Double;TextAlign:RightCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "3{Width:40;AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0"""";DataType:System.Double;TextAlign:RightCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "4{Width:40;AllowDragging:False;AllowEditing:False;Style:""DataType:System.Double;TextAlign:RightCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "5{Width:56;AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "6{Width:40;AllowDragging:False;AllowEditing:False;Style:""DataType:System.Double;TextAlign:RightCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "7{Width:40;AllowDragging:False;AllowEditing:False;Style:""DataType:System.Double;TextAlign:RightCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "8{Width:40;AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "9{Width:60;AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "10{Width:48;AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:RightCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "11{Width:52;AllowDragging:False;Style:""DataType:System.Double;TextAlign:RightCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "12{Width:52;AllowDragging:False;AllowEditing:False;Style:""Format:""""#,###,##0"""";DataType:System.Double;TextAlign:RightCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "13{Width:52;AllowDragging:False;AllowEditing:False;Style:""Format:""""#,###,##0"""";DataType:System.Double;TextAlign:RightCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "14{Visible:False;AllowDragging:False;AllowEditing:False;Style:""DataType:System.Boolean;TextAlign:LeftCenter;ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "15{Width:110;AllowDragging:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "16{Visible:False;AllowDragging:False;AllowEditing:False;Style:""DataType:System.Double;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgPositions.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgPositions.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgPositions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgPositions.ForeColor = System.Drawing.Color.Black
        Me.c1fgPositions.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.c1fgPositions.Location = New System.Drawing.Point(0, 30)
        Me.c1fgPositions.Name = "c1fgPositions"
        Me.c1fgPositions.Rows.Count = 1
        Me.c1fgPositions.Rows.DefaultSize = 19
        Me.c1fgPositions.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgPositions.Size = New System.Drawing.Size(424, 345)
        Me.c1fgPositions.StyleInfo = "Normal{Font:Arial, 9.75pt;BackColor:Window;ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Alternate{BackColor:172, 208, 208;ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Up{ForeColor:Green;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Down{ForeColor:Red;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "NoChange{ForeColor:Blue;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgPositions.TabIndex = 0
        '
        'c1fgACInfo
        '
        Me.c1fgACInfo.AllowEditing = False
        Me.c1fgACInfo.ColumnInfo = "2,1,0,0,0,95,Columns:0{Width:80;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "1{Width:135;Style:""TextAlign:RightCenter;"";StyleFixed:""TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgACInfo.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgACInfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgACInfo.Location = New System.Drawing.Point(424, 24)
        Me.c1fgACInfo.Name = "c1fgACInfo"
        Me.c1fgACInfo.Rows.Count = 16
        Me.c1fgACInfo.Rows.DefaultSize = 19
        Me.c1fgACInfo.Rows.Fixed = 0
        Me.c1fgACInfo.Size = New System.Drawing.Size(224, 308)
        Me.c1fgACInfo.StyleInfo = "Normal{Font:Arial, 9.75pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Name{TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgACInfo.TabIndex = 1
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(176, 0)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(24, 24)
        Me.btnSearch.TabIndex = 3
        Me.btnSearch.Text = "S"
        '
        'btnShow
        '
        Me.btnShow.Location = New System.Drawing.Point(592, 0)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(56, 24)
        Me.btnShow.TabIndex = 4
        Me.btnShow.Text = "Show"
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(104, 0)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(64, 24)
        Me.btnRefresh.TabIndex = 5
        Me.btnRefresh.Text = "Refresh"
        '
        'labACName
        '
        Me.labACName.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labACName.Location = New System.Drawing.Point(216, 0)
        Me.labACName.Name = "labACName"
        Me.labACName.Size = New System.Drawing.Size(368, 24)
        Me.labACName.TabIndex = 7
        Me.labACName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbbACcode
        '
        Me.cbbACcode.Location = New System.Drawing.Point(0, 0)
        Me.cbbACcode.Name = "cbbACcode"
        Me.cbbACcode.Size = New System.Drawing.Size(96, 24)
        Me.cbbACcode.TabIndex = 8
        '
        'cbIncludeOutstanding
        '
        Me.cbIncludeOutstanding.Location = New System.Drawing.Point(432, 330)
        Me.cbIncludeOutstanding.Name = "cbIncludeOutstanding"
        Me.cbIncludeOutstanding.Size = New System.Drawing.Size(208, 24)
        Me.cbIncludeOutstanding.TabIndex = 9
        Me.cbIncludeOutstanding.Text = "Include Outstanding"
        '
        'btnTransferStock
        '
        Me.btnTransferStock.Location = New System.Drawing.Point(464, 352)
        Me.btnTransferStock.Name = "btnTransferStock"
        Me.btnTransferStock.Size = New System.Drawing.Size(168, 24)
        Me.btnTransferStock.TabIndex = 10
        Me.btnTransferStock.Text = "Transfer"
        '
        'panCurrency
        '
        Me.panCurrency.Controls.Add(Me.btnCurrencyConfirm)
        Me.panCurrency.Controls.Add(Me.c1fgACBal)
        Me.panCurrency.Location = New System.Drawing.Point(360, 120)
        Me.panCurrency.Name = "panCurrency"
        Me.panCurrency.Size = New System.Drawing.Size(216, 80)
        Me.panCurrency.TabIndex = 11
        '
        'btnCurrencyConfirm
        '
        Me.btnCurrencyConfirm.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCurrencyConfirm.Location = New System.Drawing.Point(0, 57)
        Me.btnCurrencyConfirm.Name = "btnCurrencyConfirm"
        Me.btnCurrencyConfirm.Size = New System.Drawing.Size(216, 23)
        Me.btnCurrencyConfirm.TabIndex = 1
        Me.btnCurrencyConfirm.Text = "Confirm"
        '
        'c1fgACBal
        '
        Me.c1fgACBal.ColumnInfo = "2,1,0,0,0,95,Columns:0{Width:80;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:135;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgACBal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgACBal.Location = New System.Drawing.Point(0, 0)
        Me.c1fgACBal.Name = "c1fgACBal"
        Me.c1fgACBal.Rows.Count = 3
        Me.c1fgACBal.Rows.DefaultSize = 19
        Me.c1fgACBal.Rows.Fixed = 0
        Me.c1fgACBal.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.c1fgACBal.Size = New System.Drawing.Size(216, 80)
        Me.c1fgACBal.StyleInfo = "Normal{Font:Arial, 9.75pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgACBal.TabIndex = 0
        '
        'panCheque
        '
        Me.panCheque.Controls.Add(Me.btnChequeConfirm)
        Me.panCheque.Controls.Add(Me.c1fgACCheque)
        Me.panCheque.Location = New System.Drawing.Point(352, 174)
        Me.panCheque.Name = "panCheque"
        Me.panCheque.Size = New System.Drawing.Size(216, 80)
        Me.panCheque.TabIndex = 12
        Me.panCheque.Visible = False
        '
        'btnChequeConfirm
        '
        Me.btnChequeConfirm.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnChequeConfirm.Location = New System.Drawing.Point(0, 57)
        Me.btnChequeConfirm.Name = "btnChequeConfirm"
        Me.btnChequeConfirm.Size = New System.Drawing.Size(216, 23)
        Me.btnChequeConfirm.TabIndex = 1
        Me.btnChequeConfirm.Text = "Confirm"
        '
        'c1fgACCheque
        '
        Me.c1fgACCheque.ColumnInfo = "2,1,0,0,0,95,Columns:0{Width:80;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:135;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgACCheque.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgACCheque.Location = New System.Drawing.Point(0, 0)
        Me.c1fgACCheque.Name = "c1fgACCheque"
        Me.c1fgACCheque.Rows.Count = 3
        Me.c1fgACCheque.Rows.DefaultSize = 19
        Me.c1fgACCheque.Rows.Fixed = 0
        Me.c1fgACCheque.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.c1fgACCheque.Size = New System.Drawing.Size(216, 80)
        Me.c1fgACCheque.StyleInfo = "Normal{Font:Arial, 9.75pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgACCheque.TabIndex = 0
        '
        'panFundTrf
        '
        Me.panFundTrf.Controls.Add(Me.btnFundTrfConfirm)
        Me.panFundTrf.Controls.Add(Me.c1fgACFundTrf)
        Me.panFundTrf.Location = New System.Drawing.Point(336, 192)
        Me.panFundTrf.Name = "panFundTrf"
        Me.panFundTrf.Size = New System.Drawing.Size(216, 80)
        Me.panFundTrf.TabIndex = 13
        Me.panFundTrf.Visible = False
        '
        'btnFundTrfConfirm
        '
        Me.btnFundTrfConfirm.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnFundTrfConfirm.Location = New System.Drawing.Point(0, 57)
        Me.btnFundTrfConfirm.Name = "btnFundTrfConfirm"
        Me.btnFundTrfConfirm.Size = New System.Drawing.Size(216, 23)
        Me.btnFundTrfConfirm.TabIndex = 1
        Me.btnFundTrfConfirm.Text = "Confirm"
        '
        'c1fgACFundTrf
        '
        Me.c1fgACFundTrf.ColumnInfo = "2,1,0,0,0,95,Columns:0{Width:80;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:135;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgACFundTrf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgACFundTrf.Location = New System.Drawing.Point(0, 0)
        Me.c1fgACFundTrf.Name = "c1fgACFundTrf"
        Me.c1fgACFundTrf.Rows.Count = 3
        Me.c1fgACFundTrf.Rows.DefaultSize = 19
        Me.c1fgACFundTrf.Rows.Fixed = 0
        Me.c1fgACFundTrf.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.c1fgACFundTrf.Size = New System.Drawing.Size(216, 80)
        Me.c1fgACFundTrf.StyleInfo = "Normal{Font:Arial, 9.75pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
        "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgACFundTrf.TabIndex = 0
        '
        'ctlPositions
        '
        Me.Controls.Add(Me.panFundTrf)
        Me.Controls.Add(Me.panCheque)
        Me.Controls.Add(Me.panCurrency)
        Me.Controls.Add(Me.btnTransferStock)
        Me.Controls.Add(Me.cbIncludeOutstanding)
        Me.Controls.Add(Me.cbbACcode)
        Me.Controls.Add(Me.labACName)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.c1fgACInfo)
        Me.Controls.Add(Me.c1fgPositions)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlPositions"
        Me.Size = New System.Drawing.Size(648, 376)
        CType(Me.c1fgPositions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1fgACInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panCurrency.ResumeLayout(False)
        CType(Me.c1fgACBal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panCheque.ResumeLayout(False)
        CType(Me.c1fgACCheque, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFundTrf.ResumeLayout(False)
        CType(Me.c1fgACFundTrf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

	Friend WithEvents c1fgPositions As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents c1fgACInfo As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents btnShow As System.Windows.Forms.Button
	Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents labACName As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents cbbACcode As PELDEVIO.Net.ctlComboBoxAccount
    Friend WithEvents cbIncludeOutstanding As System.Windows.Forms.CheckBox
    Friend WithEvents btnTransferStock As System.Windows.Forms.Button
    Friend WithEvents panCurrency As System.Windows.Forms.Panel
    Friend WithEvents c1fgACBal As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnCurrencyConfirm As System.Windows.Forms.Button
    Friend WithEvents panCheque As System.Windows.Forms.Panel
    Friend WithEvents panFundTrf As System.Windows.Forms.Panel
    Friend WithEvents btnChequeConfirm As System.Windows.Forms.Button
    Friend WithEvents c1fgACCheque As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnFundTrfConfirm As System.Windows.Forms.Button
    Friend WithEvents c1fgACFundTrf As C1.Win.C1FlexGrid.C1FlexGrid

End Class
