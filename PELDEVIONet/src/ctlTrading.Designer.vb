Imports System.ComponentModel
Imports System.Windows.Forms

Partial Public Class ctlTrading
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlTrading))
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tpLocalStock = New System.Windows.Forms.TabPage
        Me.btnPrintO = New System.Windows.Forms.Button
        Me.btnStore = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.tabLStkComplete = New System.Windows.Forms.TabControl
        Me.tpLStkComplete = New System.Windows.Forms.TabPage
        Me.c1fgLStkComplete = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.panLStkComplete = New System.Windows.Forms.Panel
        Me.labTurnover = New System.Windows.Forms.Label
        Me.btnDetails = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.tabLStkTrading = New System.Windows.Forms.TabControl
        Me.tpLStkOutstand = New System.Windows.Forms.TabPage
        Me.c1fgLStkOutstanding = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.tpLStkPending = New System.Windows.Forms.TabPage
        Me.c1fgLStkPending = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tpCash = New System.Windows.Forms.TabPage
        Me.btnMoneyWithdrawPrint = New System.Windows.Forms.Button
        Me.btnMoneyWithdrawPrintO = New System.Windows.Forms.Button
        Me.btnMoneyWithdarw = New System.Windows.Forms.Button
        Me.tabCashComplete = New System.Windows.Forms.TabControl
        Me.tpCashComplete = New System.Windows.Forms.TabPage
        Me.c1fgCashComplete = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.tabCashTrading = New System.Windows.Forms.TabControl
        Me.tpCashOutstand = New System.Windows.Forms.TabPage
        Me.c1fgCashTrading = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.tpCashNextDayOutstand = New System.Windows.Forms.TabPage
        Me.c1fgCashNextDayTrading = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.tpIPO = New System.Windows.Forms.TabPage
        Me.labIPOTurnover = New System.Windows.Forms.Label
        Me.btnIPOPrint = New System.Windows.Forms.Button
        Me.btnIPOPrintO = New System.Windows.Forms.Button
        Me.btnApplyIPO = New System.Windows.Forms.Button
        Me.tabIPOComplete = New System.Windows.Forms.TabControl
        Me.tpIPOComplete = New System.Windows.Forms.TabPage
        Me.c1fgIPOComplete = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.tabIPOTrading = New System.Windows.Forms.TabControl
        Me.tpIPOOutstand = New System.Windows.Forms.TabPage
        Me.c1fgIPOOutstanding = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.tpPlacement = New System.Windows.Forms.TabPage
        Me.btnPlacement = New System.Windows.Forms.Button
        Me.tabPlcComplete = New System.Windows.Forms.TabControl
        Me.tpPlcComplete = New System.Windows.Forms.TabPage
        Me.c1fgPlcComplete = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.tabPlcTrading = New System.Windows.Forms.TabControl
        Me.tpPlcOutstand = New System.Windows.Forms.TabPage
        Me.c1fgPlcTrading = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.tpSBL = New System.Windows.Forms.TabPage
        Me.btnSBLBooking = New System.Windows.Forms.Button
        Me.tabSBLComplete = New System.Windows.Forms.TabControl
        Me.tpSBLTrading = New System.Windows.Forms.TabPage
        Me.c1fgSBLComplete = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.tabSBLPosition = New System.Windows.Forms.TabControl
        Me.tpSBLOutstand = New System.Windows.Forms.TabPage
        Me.c1fgSBLOutstanding = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.tpSBLPending = New System.Windows.Forms.TabPage
        Me.c1fgSBLPending = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.tpSBLPosition = New System.Windows.Forms.TabPage
        Me.c1fgSBLPosition = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.tpSBLReturn = New System.Windows.Forms.TabPage
        Me.c1fgSBLReturn = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cbDone = New System.Windows.Forms.CheckBox
        Me.cbMyOrder = New System.Windows.Forms.CheckBox
        Me.cbAcct = New System.Windows.Forms.CheckBox
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.labLoading = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.txtAccount = New PELDEVIO.Net.ctlComboBoxAccount
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabMain.SuspendLayout()
        Me.tpLocalStock.SuspendLayout()
        Me.tabLStkComplete.SuspendLayout()
        Me.tpLStkComplete.SuspendLayout()
        CType(Me.c1fgLStkComplete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panLStkComplete.SuspendLayout()
        Me.tabLStkTrading.SuspendLayout()
        Me.tpLStkOutstand.SuspendLayout()
        CType(Me.c1fgLStkOutstanding, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpLStkPending.SuspendLayout()
        CType(Me.c1fgLStkPending, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpCash.SuspendLayout()
        Me.tabCashComplete.SuspendLayout()
        Me.tpCashComplete.SuspendLayout()
        CType(Me.c1fgCashComplete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCashTrading.SuspendLayout()
        Me.tpCashOutstand.SuspendLayout()
        CType(Me.c1fgCashTrading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpCashNextDayOutstand.SuspendLayout()
        CType(Me.c1fgCashNextDayTrading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpIPO.SuspendLayout()
        Me.tabIPOComplete.SuspendLayout()
        Me.tpIPOComplete.SuspendLayout()
        CType(Me.c1fgIPOComplete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabIPOTrading.SuspendLayout()
        Me.tpIPOOutstand.SuspendLayout()
        CType(Me.c1fgIPOOutstanding, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpPlacement.SuspendLayout()
        Me.tabPlcComplete.SuspendLayout()
        Me.tpPlcComplete.SuspendLayout()
        CType(Me.c1fgPlcComplete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPlcTrading.SuspendLayout()
        Me.tpPlcOutstand.SuspendLayout()
        CType(Me.c1fgPlcTrading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpSBL.SuspendLayout()
        Me.tabSBLComplete.SuspendLayout()
        Me.tpSBLTrading.SuspendLayout()
        CType(Me.c1fgSBLComplete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSBLPosition.SuspendLayout()
        Me.tpSBLOutstand.SuspendLayout()
        CType(Me.c1fgSBLOutstanding, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpSBLPending.SuspendLayout()
        CType(Me.c1fgSBLPending, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpSBLPosition.SuspendLayout()
        CType(Me.c1fgSBLPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpSBLReturn.SuspendLayout()
        CType(Me.c1fgSBLReturn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tpLocalStock)
        Me.tabMain.Controls.Add(Me.tpCash)
        Me.tabMain.Controls.Add(Me.tpIPO)
        Me.tabMain.Controls.Add(Me.tpPlacement)
        Me.tabMain.Controls.Add(Me.tpSBL)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabMain.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.ForeColor = System.Drawing.Color.Black
        Me.tabMain.ItemSize = New System.Drawing.Size(95, 16)
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.Padding = New System.Drawing.Point(0, 0)
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(360, 520)
        Me.tabMain.TabIndex = 2
        '
        'tpLocalStock
        '
        Me.tpLocalStock.BackColor = System.Drawing.SystemColors.Control
        Me.tpLocalStock.Controls.Add(Me.btnPrintO)
        Me.tpLocalStock.Controls.Add(Me.btnStore)
        Me.tpLocalStock.Controls.Add(Me.btnSave)
        Me.tpLocalStock.Controls.Add(Me.btnPrint)
        Me.tpLocalStock.Controls.Add(Me.tabLStkComplete)
        Me.tpLocalStock.Controls.Add(Me.btnCancel)
        Me.tpLocalStock.Controls.Add(Me.tabLStkTrading)
        Me.tpLocalStock.Location = New System.Drawing.Point(4, 20)
        Me.tpLocalStock.Name = "tpLocalStock"
        Me.tpLocalStock.Size = New System.Drawing.Size(352, 496)
        Me.tpLocalStock.TabIndex = 0
        Me.tpLocalStock.Text = "HK Stock"
        '
        'btnPrintO
        '
        Me.btnPrintO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintO.Location = New System.Drawing.Point(328, 0)
        Me.btnPrintO.Name = "btnPrintO"
        Me.btnPrintO.Size = New System.Drawing.Size(20, 20)
        Me.btnPrintO.TabIndex = 11
        Me.btnPrintO.Text = "印"
        '
        'btnStore
        '
        Me.btnStore.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStore.Location = New System.Drawing.Point(208, 0)
        Me.btnStore.Name = "btnStore"
        Me.btnStore.Size = New System.Drawing.Size(80, 20)
        Me.btnStore.TabIndex = 10
        Me.btnStore.Text = "儲存已掛牌"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(272, 239)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(40, 20)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "儲存"
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(312, 239)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(40, 20)
        Me.btnPrint.TabIndex = 9
        Me.btnPrint.Text = "列印"
        '
        'tabLStkComplete
        '
        Me.tabLStkComplete.Controls.Add(Me.tpLStkComplete)
        Me.tabLStkComplete.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabLStkComplete.ItemSize = New System.Drawing.Size(32, 18)
        Me.tabLStkComplete.Location = New System.Drawing.Point(0, 240)
        Me.tabLStkComplete.Name = "tabLStkComplete"
        Me.tabLStkComplete.Padding = New System.Drawing.Point(0, 0)
        Me.tabLStkComplete.SelectedIndex = 0
        Me.tabLStkComplete.Size = New System.Drawing.Size(353, 256)
        Me.tabLStkComplete.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabLStkComplete.TabIndex = 1
        '
        'tpLStkComplete
        '
        Me.tpLStkComplete.Controls.Add(Me.c1fgLStkComplete)
        Me.tpLStkComplete.Controls.Add(Me.panLStkComplete)
        Me.tpLStkComplete.Location = New System.Drawing.Point(4, 22)
        Me.tpLStkComplete.Name = "tpLStkComplete"
        Me.tpLStkComplete.Size = New System.Drawing.Size(345, 230)
        Me.tpLStkComplete.TabIndex = 0
        Me.tpLStkComplete.Text = "Done"
        '
        'c1fgLStkComplete
        '
        Me.c1fgLStkComplete.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.c1fgLStkComplete.AllowEditing = False
        Me.c1fgLStkComplete.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.c1fgLStkComplete.ColumnInfo = "21,0,0,0,0,85,Columns:0{Width:40;Caption:""Stock"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "1{Width:16;Caption:""Side"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:40;Caption:""Price"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "3{Width:52;Caption:""Quantity"";AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0"""";DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "4{Width:52;Caption:""FQty"";AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0"""";DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "5{Width:52;Caption:""RQty"";AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0"""";DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "6{Width:36;Caption:""ACCode"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "7{Width:70;Caption:""Name"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "8{Width:32;Caption:""Progress"";Visible:False;AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "9{Width:40;Caption:""Inputer"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "10{Width:40;Caption:""Withdraw"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "11{Width:64;Caption:""OrderNo"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "12{Width:64;Caption:""InputNumber"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "13{Width:80;Caption:""InTime"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "14{Width:80;Caption:""FinTime"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "15{Width:40;Caption:""CounterID"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "16{Width:128;Caption:""CounterName"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "17{Width:240;Caption:""Reason"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "18{Width:50;Caption:""Progress"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "19{Caption:""Special"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "20{Width:36;Caption:""AECode"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgLStkComplete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgLStkComplete.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgLStkComplete.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgLStkComplete.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.c1fgLStkComplete.Location = New System.Drawing.Point(0, 0)
        Me.c1fgLStkComplete.Name = "c1fgLStkComplete"
        Me.c1fgLStkComplete.Rows.Count = 1
        Me.c1fgLStkComplete.Rows.DefaultSize = 17
        Me.c1fgLStkComplete.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgLStkComplete.Size = New System.Drawing.Size(345, 210)
        Me.c1fgLStkComplete.StyleInfo = "Normal{Font:Arial, 8.25pt;BackColor:AppWorkspace;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Bid{BackColor:255, 192, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Ask{BackColor:255, 255, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "BidPartial{BackColor:255, 128, 128;}" & Global.Microsoft.VisualBasic.ChrW(9) & "AskPartial{BackColor:255, 255, 128;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Reduced{BackColor:224, 224, 224;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Rejected{BackColor:Gray;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "BidSub{BackColor:255, 192, 192;ForeColor:Blue;}" & Global.Microsoft.VisualBasic.ChrW(9) & "AskSub{BackColor:255, 255, 192;ForeColor:Blue;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "BidPartialSub{BackColor:255, 128, 128;ForeColor:Blue;}" & Global.Microsoft.VisualBasic.ChrW(9) & "AskPartialSub{BackColor:255, 255, 128;ForeColor:Blue;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "ReducedSub{BackColor:224, 224, 224;ForeColor:Blue;}" & Global.Microsoft.VisualBasic.ChrW(9) & "RejectedSub{BackColor:Gray;ForeColor:Blue;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "AskShortSell{BackColor:255, 255, 32;}" & Global.Microsoft.VisualBasic.ChrW(9) & "ReducedShortSell{BackColor:224, 224, 255;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "RejectedShortSell{BackColor:DimGray;}" & Global.Microsoft.VisualBasic.ChrW(9) & "AutoReject{BackColor:PaleGreen;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgLStkComplete.TabIndex = 0
        Me.c1fgLStkComplete.Tree.Column = 0
        Me.c1fgLStkComplete.Tree.Indent = 9
        Me.c1fgLStkComplete.Tree.LineStyle = System.Drawing.Drawing2D.DashStyle.Solid
        '
        'panLStkComplete
        '
        Me.panLStkComplete.Controls.Add(Me.labTurnover)
        Me.panLStkComplete.Controls.Add(Me.btnDetails)
        Me.panLStkComplete.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panLStkComplete.Location = New System.Drawing.Point(0, 210)
        Me.panLStkComplete.Name = "panLStkComplete"
        Me.panLStkComplete.Size = New System.Drawing.Size(345, 20)
        Me.panLStkComplete.TabIndex = 2
        '
        'labTurnover
        '
        Me.labTurnover.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labTurnover.Location = New System.Drawing.Point(0, 0)
        Me.labTurnover.Name = "labTurnover"
        Me.labTurnover.Size = New System.Drawing.Size(273, 20)
        Me.labTurnover.TabIndex = 1
        '
        'btnDetails
        '
        Me.btnDetails.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDetails.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDetails.Location = New System.Drawing.Point(273, 0)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(72, 20)
        Me.btnDetails.TabIndex = 6
        Me.btnDetails.Text = "詳細資料"
        '
        'btnCancel
        '
        Me.btnCancel.Enabled = False
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(152, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(56, 20)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "取消"
        '
        'tabLStkTrading
        '
        Me.tabLStkTrading.Controls.Add(Me.tpLStkOutstand)
        Me.tabLStkTrading.Controls.Add(Me.tpLStkPending)
        Me.tabLStkTrading.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabLStkTrading.ImageList = Me.ImageList1
        Me.tabLStkTrading.ItemSize = New System.Drawing.Size(72, 16)
        Me.tabLStkTrading.Location = New System.Drawing.Point(0, 0)
        Me.tabLStkTrading.Name = "tabLStkTrading"
        Me.tabLStkTrading.Padding = New System.Drawing.Point(0, 0)
        Me.tabLStkTrading.SelectedIndex = 1
        Me.tabLStkTrading.Size = New System.Drawing.Size(353, 240)
        Me.tabLStkTrading.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabLStkTrading.TabIndex = 0
        '
        'tpLStkOutstand
        '
        Me.tpLStkOutstand.Controls.Add(Me.c1fgLStkOutstanding)
        Me.tpLStkOutstand.Location = New System.Drawing.Point(4, 20)
        Me.tpLStkOutstand.Name = "tpLStkOutstand"
        Me.tpLStkOutstand.Size = New System.Drawing.Size(345, 216)
        Me.tpLStkOutstand.TabIndex = 0
        Me.tpLStkOutstand.Text = "Outstanding"
        '
        'c1fgLStkOutstanding
        '
        Me.c1fgLStkOutstanding.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.c1fgLStkOutstanding.ColumnInfo = "19,0,0,0,0,85,Columns:0{Width:17;AllowDragging:False;Style:""DataType:System.Boolean;TextAlign:LeftCenter;ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "1{Width:32;Caption:""Stock"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:16;Caption:""Side"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "3{Width:40;Caption:""Price"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "4{Width:52;Caption:""Quantity"";AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0"""";DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "5{Width:52;Caption:""FQty"";AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0"""";DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "6{Width:52;Caption:""RQty"";AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0"""";DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "7{Width:48;Caption:""ACCode"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "8{Width:70;Caption:""Name"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "9{Width:40;Visible:False;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "10{Width:40;Caption:""Inputer"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "11{Width:40;Caption:""Withdraw"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "12{Width:72;Caption:""OrderNo"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "13{Width:80;Caption:""InTime"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "14{Width:80;Caption:""FinTime"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "15{Width:48;Caption:""BrokerID"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "16{Width:240;Caption:""Reason"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "17{Caption:""Special"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "18{Width:48;Caption:""AECode"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgLStkOutstanding.ContextMenu = Me.ContextMenu1
        Me.c1fgLStkOutstanding.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgLStkOutstanding.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgLStkOutstanding.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgLStkOutstanding.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgLStkOutstanding.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.c1fgLStkOutstanding.Location = New System.Drawing.Point(0, 0)
        Me.c1fgLStkOutstanding.Name = "c1fgLStkOutstanding"
        Me.c1fgLStkOutstanding.Rows.Count = 1
        Me.c1fgLStkOutstanding.Rows.DefaultSize = 17
        Me.c1fgLStkOutstanding.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgLStkOutstanding.Size = New System.Drawing.Size(345, 216)
        Me.c1fgLStkOutstanding.StyleInfo = "Normal{Font:Arial, 8.25pt;BackColor:AppWorkspace;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:Orange;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{BackColor:Yellow;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{BackColor:Green;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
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
        Me.c1fgLStkOutstanding.TabIndex = 0
        Me.c1fgLStkOutstanding.Tree.Column = 0
        Me.c1fgLStkOutstanding.Tree.Indent = 11
        Me.c1fgLStkOutstanding.Tree.LineStyle = System.Drawing.Drawing2D.DashStyle.Solid
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Cancel"
        '
        'tpLStkPending
        '
        Me.tpLStkPending.Controls.Add(Me.c1fgLStkPending)
        Me.tpLStkPending.ImageIndex = 0
        Me.tpLStkPending.Location = New System.Drawing.Point(4, 20)
        Me.tpLStkPending.Name = "tpLStkPending"
        Me.tpLStkPending.Size = New System.Drawing.Size(345, 216)
        Me.tpLStkPending.TabIndex = 1
        Me.tpLStkPending.Text = "Pending"
        '
        'c1fgLStkPending
        '
        Me.c1fgLStkPending.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.c1fgLStkPending.AllowEditing = False
        Me.c1fgLStkPending.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.c1fgLStkPending.ColumnInfo = "16,0,0,0,0,85,Columns:0{Width:32;AllowSorting:False;Caption:""Stock"";AllowEditing:False;Style:""DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "1{Width:16;AllowSorting:False;Caption:""Side"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:40;AllowSorting:False;Caption:""Price"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "3{Width:48;AllowSorting:False;Caption:""Quantity"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "4{Width:48;AllowSorting:False;Caption:""F.QTy"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "5{Width:48;AllowSorting:False;Caption:""R.Qty"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "6{Width:40;AllowSorting:False;Caption:""ACCode"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "7{Width:64;AllowSorting:False;Caption:""Name"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "8{AllowSorting:False;Visible:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "9{Width:32;AllowSorting:False;Caption:""Inputer"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "10{Width:32;AllowSorting:False;Caption:""Withdraw"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "11{Width:64;AllowSorting:False;Caption:""OrderNo"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "12{Width:80;AllowSorting:False;Caption:""In Time"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "13{Width:80;AllowSorting:False;Caption:""Fin Time"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "14{Width:240;AllowSorting:False;Caption:""Reason"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "15{Caption:""Special"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgLStkPending.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgLStkPending.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgLStkPending.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgLStkPending.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgLStkPending.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.c1fgLStkPending.Location = New System.Drawing.Point(0, 0)
        Me.c1fgLStkPending.Name = "c1fgLStkPending"
        Me.c1fgLStkPending.Rows.Count = 1
        Me.c1fgLStkPending.Rows.DefaultSize = 17
        Me.c1fgLStkPending.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgLStkPending.Size = New System.Drawing.Size(345, 216)
        Me.c1fgLStkPending.StyleInfo = "Normal{Font:Arial, 8.25pt;BackColor:AppWorkspace;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Bid{BackColor:255, 192, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Ask{BackColor:255, 255, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "AskShortSell{BackColor:255, 255, 32;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgLStkPending.TabIndex = 1
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(12, 12)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        '
        'tpCash
        '
        Me.tpCash.Controls.Add(Me.btnMoneyWithdrawPrint)
        Me.tpCash.Controls.Add(Me.btnMoneyWithdrawPrintO)
        Me.tpCash.Controls.Add(Me.btnMoneyWithdarw)
        Me.tpCash.Controls.Add(Me.tabCashComplete)
        Me.tpCash.Controls.Add(Me.tabCashTrading)
        Me.tpCash.Location = New System.Drawing.Point(4, 20)
        Me.tpCash.Name = "tpCash"
        Me.tpCash.Size = New System.Drawing.Size(352, 496)
        Me.tpCash.TabIndex = 2
        Me.tpCash.Text = "Cash"
        '
        'btnMoneyWithdrawPrint
        '
        Me.btnMoneyWithdrawPrint.Location = New System.Drawing.Point(312, 239)
        Me.btnMoneyWithdrawPrint.Name = "btnMoneyWithdrawPrint"
        Me.btnMoneyWithdrawPrint.Size = New System.Drawing.Size(40, 20)
        Me.btnMoneyWithdrawPrint.TabIndex = 1
        Me.btnMoneyWithdrawPrint.Text = "列印"
        '
        'btnMoneyWithdrawPrintO
        '
        Me.btnMoneyWithdrawPrintO.Location = New System.Drawing.Point(328, 0)
        Me.btnMoneyWithdrawPrintO.Name = "btnMoneyWithdrawPrintO"
        Me.btnMoneyWithdrawPrintO.Size = New System.Drawing.Size(20, 20)
        Me.btnMoneyWithdrawPrintO.TabIndex = 1
        Me.btnMoneyWithdrawPrintO.Text = "印"
        '
        'btnMoneyWithdarw
        '
        Me.btnMoneyWithdarw.Location = New System.Drawing.Point(168, 0)
        Me.btnMoneyWithdarw.Name = "btnMoneyWithdarw"
        Me.btnMoneyWithdarw.Size = New System.Drawing.Size(104, 20)
        Me.btnMoneyWithdarw.TabIndex = 6
        Me.btnMoneyWithdarw.Text = "Money Withdarw"
        '
        'tabCashComplete
        '
        Me.tabCashComplete.Controls.Add(Me.tpCashComplete)
        Me.tabCashComplete.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabCashComplete.ItemSize = New System.Drawing.Size(40, 18)
        Me.tabCashComplete.Location = New System.Drawing.Point(0, 240)
        Me.tabCashComplete.Name = "tabCashComplete"
        Me.tabCashComplete.Padding = New System.Drawing.Point(0, 0)
        Me.tabCashComplete.SelectedIndex = 0
        Me.tabCashComplete.Size = New System.Drawing.Size(353, 258)
        Me.tabCashComplete.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabCashComplete.TabIndex = 5
        '
        'tpCashComplete
        '
        Me.tpCashComplete.Controls.Add(Me.c1fgCashComplete)
        Me.tpCashComplete.Location = New System.Drawing.Point(4, 22)
        Me.tpCashComplete.Name = "tpCashComplete"
        Me.tpCashComplete.Size = New System.Drawing.Size(345, 232)
        Me.tpCashComplete.TabIndex = 0
        Me.tpCashComplete.Text = "Complete"
        '
        'c1fgCashComplete
        '
        Me.c1fgCashComplete.ColumnInfo = "15,0,0,0,0,85,Columns:0{Width:47;Caption:""ACCode"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "1{Width:44;Caption:""Name"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:61;Caption:""Amount"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:RightCenter;ImageAlign:LeftCenter;"";StyleFixed:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "3{Width:44;Caption:""Status"";Visible:False;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "4{Width:21;Caption:""All"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.Boolean;TextAlign:LeftCenter;ImageAlign:LeftCenter;"";StyleFixed:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "5{Width:37;Caption:""Statue_Display"";AllowDragging:False;AllowEditing:False;StyleFixed:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "6{Width:36;Caption:""From"";AllowDragging:False;AllowEditing:False;StyleFixed:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "7{Width:52;Caption:""To"";AllowDragging:False;AllowEditing:False;StyleFixed:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "8{Width:58;Caption:""From A/C"";AllowDragging:False;AllowEditing:False;StyleFixed:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "9{Caption:""To A/C"";AllowDragging:False;AllowEditing:False;StyleFixed:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "10{Width:57;Caption:""AECode"";AllowDragging:False;AllowEditing:False;StyleFixed:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "11{Caption:""Inputer"";AllowDragging:False;AllowEditing:False;StyleFixed:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "12{Width:92;Caption:""Time"";AllowDragging:False;AllowEditing:False;StyleFixed:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "13{Caption:""Withdraw By"";AllowDragging:False;AllowEditing:False;StyleFixed:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "14{Caption:""InputNumber"";AllowDragging:False;AllowEditing:False;StyleFixed:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgCashComplete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgCashComplete.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgCashComplete.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.c1fgCashComplete.Location = New System.Drawing.Point(0, 0)
        Me.c1fgCashComplete.Name = "c1fgCashComplete"
        Me.c1fgCashComplete.Rows.Count = 1
        Me.c1fgCashComplete.Rows.DefaultSize = 17
        Me.c1fgCashComplete.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgCashComplete.Size = New System.Drawing.Size(345, 232)
        Me.c1fgCashComplete.StyleInfo = "Normal{Font:Arial, 8.25pt;TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Reduced{BackColor:224, 224, 224;TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Rejected{BackColor:Gray;TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgCashComplete.TabIndex = 0
        '
        'tabCashTrading
        '
        Me.tabCashTrading.Controls.Add(Me.tpCashOutstand)
        Me.tabCashTrading.Controls.Add(Me.tpCashNextDayOutstand)
        Me.tabCashTrading.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabCashTrading.ItemSize = New System.Drawing.Size(60, 16)
        Me.tabCashTrading.Location = New System.Drawing.Point(0, 0)
        Me.tabCashTrading.Name = "tabCashTrading"
        Me.tabCashTrading.Padding = New System.Drawing.Point(0, 0)
        Me.tabCashTrading.SelectedIndex = 0
        Me.tabCashTrading.Size = New System.Drawing.Size(353, 240)
        Me.tabCashTrading.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabCashTrading.TabIndex = 4
        '
        'tpCashOutstand
        '
        Me.tpCashOutstand.Controls.Add(Me.c1fgCashTrading)
        Me.tpCashOutstand.Location = New System.Drawing.Point(4, 20)
        Me.tpCashOutstand.Name = "tpCashOutstand"
        Me.tpCashOutstand.Size = New System.Drawing.Size(345, 216)
        Me.tpCashOutstand.TabIndex = 0
        Me.tpCashOutstand.Text = "TabPage1"
        '
        'c1fgCashTrading
        '
        Me.c1fgCashTrading.ColumnInfo = "15,0,0,0,0,85,Columns:0{Width:52;Caption:""ACCode"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "1{Width:48;Caption:""Name"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:66;Caption:""Amount"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:GeneralCenter;ImageAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "3{Width:48;Caption:""Status"";Visible:False;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "4{Width:19;Caption:""All"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.Boolean;TextAlign:LeftCenter;ImageAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "5{Width:38;Caption:""Status_Display"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "6{Width:44;Caption:""From"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "7{Width:51;Caption:""To"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "8{Width:56;Caption:""From A/C"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "9{Width:49;Caption:""To A/C"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "10{Width:53;Caption:""AECode"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "11{Width:58;Caption:""Inputer"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "12{Width:57;Caption:""Time"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "13{Caption:""Withdraw By"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "14{Caption:""Input Number"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgCashTrading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgCashTrading.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgCashTrading.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.c1fgCashTrading.Location = New System.Drawing.Point(0, 0)
        Me.c1fgCashTrading.Name = "c1fgCashTrading"
        Me.c1fgCashTrading.Rows.Count = 1
        Me.c1fgCashTrading.Rows.DefaultSize = 17
        Me.c1fgCashTrading.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgCashTrading.Size = New System.Drawing.Size(345, 216)
        Me.c1fgCashTrading.StyleInfo = "Normal{Font:Arial, 8.25pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgCashTrading.TabIndex = 0
        '
        'tpCashNextDayOutstand
        '
        Me.tpCashNextDayOutstand.Controls.Add(Me.c1fgCashNextDayTrading)
        Me.tpCashNextDayOutstand.Location = New System.Drawing.Point(4, 20)
        Me.tpCashNextDayOutstand.Name = "tpCashNextDayOutstand"
        Me.tpCashNextDayOutstand.Size = New System.Drawing.Size(345, 216)
        Me.tpCashNextDayOutstand.TabIndex = 1
        Me.tpCashNextDayOutstand.Text = "TabPage1"
        '
        'c1fgCashNextDayTrading
        '
        Me.c1fgCashNextDayTrading.ColumnInfo = "16,0,0,0,0,85,Columns:0{Width:52;Caption:""ACCode"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "1{Width:48;Caption:""Name"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:66;Caption:""Amount"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:GeneralCenter;ImageAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "3{Width:48;Caption:""Status"";Visible:False;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "4{Width:25;Caption:""All"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.Boolean;TextAlign:LeftCenter;ImageAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "5{Width:56;Caption:""Process Date"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "6{Width:38;Caption:""Status_Display"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "7{Width:44;Caption:""From"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "8{Width:51;Caption:""To"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "9{Width:56;Caption:""From A/C"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "10{Width:49;Caption:""To A/C"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "11{Width:53;Caption:""AECode"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "12{Width:58;Caption:""Inputer"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "13{Width:57;Caption:""Time"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "14{Caption:""Withdraw By"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "15{Caption:""Input Number"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgCashNextDayTrading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgCashNextDayTrading.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgCashNextDayTrading.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.c1fgCashNextDayTrading.Location = New System.Drawing.Point(0, 0)
        Me.c1fgCashNextDayTrading.Name = "c1fgCashNextDayTrading"
        Me.c1fgCashNextDayTrading.Rows.Count = 1
        Me.c1fgCashNextDayTrading.Rows.DefaultSize = 17
        Me.c1fgCashNextDayTrading.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgCashNextDayTrading.Size = New System.Drawing.Size(345, 216)
        Me.c1fgCashNextDayTrading.StyleInfo = "Normal{Font:Arial, 8.25pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "NextDay{BackColor:Aqua;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NextDayCancel{BackColor:Turquoise;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgCashNextDayTrading.TabIndex = 2
        '
        'tpIPO
        '
        Me.tpIPO.Controls.Add(Me.labIPOTurnover)
        Me.tpIPO.Controls.Add(Me.btnIPOPrint)
        Me.tpIPO.Controls.Add(Me.btnIPOPrintO)
        Me.tpIPO.Controls.Add(Me.btnApplyIPO)
        Me.tpIPO.Controls.Add(Me.tabIPOComplete)
        Me.tpIPO.Controls.Add(Me.tabIPOTrading)
        Me.tpIPO.Location = New System.Drawing.Point(4, 20)
        Me.tpIPO.Name = "tpIPO"
        Me.tpIPO.Size = New System.Drawing.Size(352, 496)
        Me.tpIPO.TabIndex = 1
        Me.tpIPO.Text = "IPO"
        '
        'labIPOTurnover
        '
        Me.labIPOTurnover.Location = New System.Drawing.Point(136, 0)
        Me.labIPOTurnover.Name = "labIPOTurnover"
        Me.labIPOTurnover.Size = New System.Drawing.Size(144, 20)
        Me.labIPOTurnover.TabIndex = 1
        '
        'btnIPOPrint
        '
        Me.btnIPOPrint.Location = New System.Drawing.Point(312, 239)
        Me.btnIPOPrint.Name = "btnIPOPrint"
        Me.btnIPOPrint.Size = New System.Drawing.Size(40, 20)
        Me.btnIPOPrint.TabIndex = 9
        Me.btnIPOPrint.Text = "列印"
        '
        'btnIPOPrintO
        '
        Me.btnIPOPrintO.Location = New System.Drawing.Point(328, 0)
        Me.btnIPOPrintO.Name = "btnIPOPrintO"
        Me.btnIPOPrintO.Size = New System.Drawing.Size(20, 20)
        Me.btnIPOPrintO.TabIndex = 1
        Me.btnIPOPrintO.Text = "印"
        '
        'btnApplyIPO
        '
        Me.btnApplyIPO.Location = New System.Drawing.Point(72, 0)
        Me.btnApplyIPO.Name = "btnApplyIPO"
        Me.btnApplyIPO.Size = New System.Drawing.Size(64, 20)
        Me.btnApplyIPO.TabIndex = 2
        Me.btnApplyIPO.Text = "IPO"
        '
        'tabIPOComplete
        '
        Me.tabIPOComplete.Controls.Add(Me.tpIPOComplete)
        Me.tabIPOComplete.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabIPOComplete.ItemSize = New System.Drawing.Size(40, 18)
        Me.tabIPOComplete.Location = New System.Drawing.Point(0, 240)
        Me.tabIPOComplete.Name = "tabIPOComplete"
        Me.tabIPOComplete.Padding = New System.Drawing.Point(0, 0)
        Me.tabIPOComplete.SelectedIndex = 0
        Me.tabIPOComplete.Size = New System.Drawing.Size(353, 258)
        Me.tabIPOComplete.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabIPOComplete.TabIndex = 1
        '
        'tpIPOComplete
        '
        Me.tpIPOComplete.Controls.Add(Me.c1fgIPOComplete)
        Me.tpIPOComplete.Location = New System.Drawing.Point(4, 22)
        Me.tpIPOComplete.Name = "tpIPOComplete"
        Me.tpIPOComplete.Size = New System.Drawing.Size(345, 232)
        Me.tpIPOComplete.TabIndex = 0
        Me.tpIPOComplete.Text = "Complete"
        '
        'c1fgIPOComplete
        '
        Me.c1fgIPOComplete.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.c1fgIPOComplete.AllowEditing = False
        Me.c1fgIPOComplete.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.c1fgIPOComplete.ColumnInfo = "15,0,0,0,0,85,Columns:0{Width:63;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:78;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:37;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Style:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "4{Visible:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:64;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "6{Style:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:51;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "8{Visible:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Width:48;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "10{Width:91;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgIPOComplete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgIPOComplete.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgIPOComplete.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgIPOComplete.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.c1fgIPOComplete.Location = New System.Drawing.Point(0, 0)
        Me.c1fgIPOComplete.Name = "c1fgIPOComplete"
        Me.c1fgIPOComplete.Rows.Count = 1
        Me.c1fgIPOComplete.Rows.DefaultSize = 17
        Me.c1fgIPOComplete.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgIPOComplete.Size = New System.Drawing.Size(345, 232)
        Me.c1fgIPOComplete.StyleInfo = "Normal{Font:Arial, 8.25pt;BackColor:AppWorkspace;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Full{BackColor:255, 233, 233;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Margin95{BackColor:192, 255, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Margin90{BackColor:162, 215, 162;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Rejected{BackColor:Gray;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Reduced{BackColor:DarkGray;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Margin100{BackColor:PapayaWhip;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "MarginPercent{BackColor:132, 186, 132;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgIPOComplete.TabIndex = 0
        '
        'tabIPOTrading
        '
        Me.tabIPOTrading.Controls.Add(Me.tpIPOOutstand)
        Me.tabIPOTrading.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabIPOTrading.ItemSize = New System.Drawing.Size(60, 16)
        Me.tabIPOTrading.Location = New System.Drawing.Point(0, 0)
        Me.tabIPOTrading.Name = "tabIPOTrading"
        Me.tabIPOTrading.Padding = New System.Drawing.Point(0, 0)
        Me.tabIPOTrading.SelectedIndex = 0
        Me.tabIPOTrading.Size = New System.Drawing.Size(353, 240)
        Me.tabIPOTrading.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabIPOTrading.TabIndex = 0
        '
        'tpIPOOutstand
        '
        Me.tpIPOOutstand.Controls.Add(Me.c1fgIPOOutstanding)
        Me.tpIPOOutstand.Location = New System.Drawing.Point(4, 20)
        Me.tpIPOOutstand.Name = "tpIPOOutstand"
        Me.tpIPOOutstand.Size = New System.Drawing.Size(345, 216)
        Me.tpIPOOutstand.TabIndex = 0
        Me.tpIPOOutstand.Text = "TabPage1"
        '
        'c1fgIPOOutstanding
        '
        Me.c1fgIPOOutstanding.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.c1fgIPOOutstanding.AllowEditing = False
        Me.c1fgIPOOutstanding.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.c1fgIPOOutstanding.ColumnInfo = "15,0,0,0,0,85,Columns:0{Width:49;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:40;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:57;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Style:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "4{Width:54;Visible:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:68;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "6{Width:55;Style:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Style:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "8{Width:48;Visible:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Width:37;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "10{Width:41;}" & Global.Microsoft.VisualBasic.ChrW(9) & "11{Width:53;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "12{Width:57;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgIPOOutstanding.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgIPOOutstanding.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgIPOOutstanding.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgIPOOutstanding.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.c1fgIPOOutstanding.Location = New System.Drawing.Point(0, 0)
        Me.c1fgIPOOutstanding.Name = "c1fgIPOOutstanding"
        Me.c1fgIPOOutstanding.Rows.Count = 1
        Me.c1fgIPOOutstanding.Rows.DefaultSize = 17
        Me.c1fgIPOOutstanding.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgIPOOutstanding.Size = New System.Drawing.Size(345, 216)
        Me.c1fgIPOOutstanding.StyleInfo = "Normal{Font:Arial, 8.25pt;BackColor:AppWorkspace;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Full{BackColor:255, 233, 233;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Margin90{BackColor:162, 215, 162;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Margin95{BackColor:192, 255, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Reduced{BackColor:DarkGray;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Rejected{BackColor:Gray;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Margin100{BackColor:PapayaWhip;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "MarginPercent{BackColor:132, 215, 132;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgIPOOutstanding.TabIndex = 0
        '
        'tpPlacement
        '
        Me.tpPlacement.Controls.Add(Me.btnPlacement)
        Me.tpPlacement.Controls.Add(Me.tabPlcComplete)
        Me.tpPlacement.Controls.Add(Me.tabPlcTrading)
        Me.tpPlacement.Location = New System.Drawing.Point(4, 20)
        Me.tpPlacement.Name = "tpPlacement"
        Me.tpPlacement.Size = New System.Drawing.Size(352, 496)
        Me.tpPlacement.TabIndex = 3
        Me.tpPlacement.Text = "Placement"
        '
        'btnPlacement
        '
        Me.btnPlacement.Enabled = False
        Me.btnPlacement.Location = New System.Drawing.Point(72, 0)
        Me.btnPlacement.Name = "btnPlacement"
        Me.btnPlacement.Size = New System.Drawing.Size(104, 20)
        Me.btnPlacement.TabIndex = 4
        Me.btnPlacement.Text = "Placement"
        '
        'tabPlcComplete
        '
        Me.tabPlcComplete.Controls.Add(Me.tpPlcComplete)
        Me.tabPlcComplete.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabPlcComplete.ItemSize = New System.Drawing.Size(40, 18)
        Me.tabPlcComplete.Location = New System.Drawing.Point(0, 240)
        Me.tabPlcComplete.Name = "tabPlcComplete"
        Me.tabPlcComplete.Padding = New System.Drawing.Point(0, 0)
        Me.tabPlcComplete.SelectedIndex = 0
        Me.tabPlcComplete.Size = New System.Drawing.Size(353, 258)
        Me.tabPlcComplete.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabPlcComplete.TabIndex = 3
        '
        'tpPlcComplete
        '
        Me.tpPlcComplete.Controls.Add(Me.c1fgPlcComplete)
        Me.tpPlcComplete.Location = New System.Drawing.Point(4, 22)
        Me.tpPlcComplete.Name = "tpPlcComplete"
        Me.tpPlcComplete.Size = New System.Drawing.Size(345, 232)
        Me.tpPlcComplete.TabIndex = 0
        Me.tpPlcComplete.Text = "Complete"
        '
        'c1fgPlcComplete
        '
        Me.c1fgPlcComplete.ColumnInfo = "10,0,0,0,0,85,Columns:"
        Me.c1fgPlcComplete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgPlcComplete.Location = New System.Drawing.Point(0, 0)
        Me.c1fgPlcComplete.Name = "c1fgPlcComplete"
        Me.c1fgPlcComplete.Rows.Count = 1
        Me.c1fgPlcComplete.Rows.DefaultSize = 17
        Me.c1fgPlcComplete.Size = New System.Drawing.Size(345, 232)
        Me.c1fgPlcComplete.StyleInfo = "Normal{Font:Arial, 8.25pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgPlcComplete.TabIndex = 0
        '
        'tabPlcTrading
        '
        Me.tabPlcTrading.Controls.Add(Me.tpPlcOutstand)
        Me.tabPlcTrading.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabPlcTrading.ItemSize = New System.Drawing.Size(60, 16)
        Me.tabPlcTrading.Location = New System.Drawing.Point(0, 0)
        Me.tabPlcTrading.Name = "tabPlcTrading"
        Me.tabPlcTrading.Padding = New System.Drawing.Point(0, 0)
        Me.tabPlcTrading.SelectedIndex = 0
        Me.tabPlcTrading.Size = New System.Drawing.Size(353, 240)
        Me.tabPlcTrading.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabPlcTrading.TabIndex = 2
        '
        'tpPlcOutstand
        '
        Me.tpPlcOutstand.Controls.Add(Me.c1fgPlcTrading)
        Me.tpPlcOutstand.Location = New System.Drawing.Point(4, 20)
        Me.tpPlcOutstand.Name = "tpPlcOutstand"
        Me.tpPlcOutstand.Size = New System.Drawing.Size(345, 216)
        Me.tpPlcOutstand.TabIndex = 0
        Me.tpPlcOutstand.Text = "TabPage1"
        '
        'c1fgPlcTrading
        '
        Me.c1fgPlcTrading.ColumnInfo = "10,0,0,0,0,85,Columns:"
        Me.c1fgPlcTrading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgPlcTrading.Location = New System.Drawing.Point(0, 0)
        Me.c1fgPlcTrading.Name = "c1fgPlcTrading"
        Me.c1fgPlcTrading.Rows.Count = 1
        Me.c1fgPlcTrading.Rows.DefaultSize = 17
        Me.c1fgPlcTrading.Size = New System.Drawing.Size(345, 216)
        Me.c1fgPlcTrading.StyleInfo = "Normal{Font:Arial, 8.25pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgPlcTrading.TabIndex = 0
        '
        'tpSBL
        '
        Me.tpSBL.Controls.Add(Me.btnSBLBooking)
        Me.tpSBL.Controls.Add(Me.tabSBLComplete)
        Me.tpSBL.Controls.Add(Me.tabSBLPosition)
        Me.tpSBL.Location = New System.Drawing.Point(4, 20)
        Me.tpSBL.Name = "tpSBL"
        Me.tpSBL.Size = New System.Drawing.Size(352, 496)
        Me.tpSBL.TabIndex = 4
        Me.tpSBL.Text = "SBL"
        '
        'btnSBLBooking
        '
        Me.btnSBLBooking.Location = New System.Drawing.Point(216, 0)
        Me.btnSBLBooking.Name = "btnSBLBooking"
        Me.btnSBLBooking.Size = New System.Drawing.Size(64, 20)
        Me.btnSBLBooking.TabIndex = 6
        Me.btnSBLBooking.Text = "Stock borrowing"
        '
        'tabSBLComplete
        '
        Me.tabSBLComplete.Controls.Add(Me.tpSBLTrading)
        Me.tabSBLComplete.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabSBLComplete.ItemSize = New System.Drawing.Size(40, 18)
        Me.tabSBLComplete.Location = New System.Drawing.Point(0, 240)
        Me.tabSBLComplete.Name = "tabSBLComplete"
        Me.tabSBLComplete.SelectedIndex = 0
        Me.tabSBLComplete.Size = New System.Drawing.Size(353, 258)
        Me.tabSBLComplete.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabSBLComplete.TabIndex = 3
        '
        'tpSBLTrading
        '
        Me.tpSBLTrading.Controls.Add(Me.c1fgSBLComplete)
        Me.tpSBLTrading.Location = New System.Drawing.Point(4, 22)
        Me.tpSBLTrading.Name = "tpSBLTrading"
        Me.tpSBLTrading.Size = New System.Drawing.Size(345, 232)
        Me.tpSBLTrading.TabIndex = 0
        '
        'c1fgSBLComplete
        '
        Me.c1fgSBLComplete.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.c1fgSBLComplete.AllowEditing = False
        Me.c1fgSBLComplete.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.c1fgSBLComplete.ColumnInfo = "21,0,0,0,0,85,Columns:0{Width:40;Caption:""Stock"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "1{Width:16;Caption:""Side"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:40;Caption:""Price"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "3{Width:52;Caption:""Quantity"";AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0"""";DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "4{Width:52;AllowSorting:False;Caption:""FQty"";AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0"""";DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "5{Width:52;AllowSorting:False;Caption:""RQty"";AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0"""";DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "6{Width:36;AllowSorting:False;Caption:""ACCode"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "7{Width:70;AllowSorting:False;Caption:""Name"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "8{Width:32;Caption:""Progress"";Visible:False;AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "9{Width:40;Caption:""Inputer"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "10{Width:40;Caption:""Withdraw"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "11{Width:64;Caption:""OrderNo"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "12{Width:64;Caption:""InputNumber"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "13{Width:80;Caption:""InTime"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "14{Width:80;Caption:""FinTime"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "15{Width:40;Caption:""CounterID"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "16{Width:128;Caption:""CounterName"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "17{Width:240;Caption:""Reason"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "18{Width:50;Caption:""Progress"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "19{Caption:""Special"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "20{Width:36;AllowSorting:False;Caption:""AECode"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgSBLComplete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgSBLComplete.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgSBLComplete.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgSBLComplete.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgSBLComplete.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.c1fgSBLComplete.Location = New System.Drawing.Point(0, 0)
        Me.c1fgSBLComplete.Name = "c1fgSBLComplete"
        Me.c1fgSBLComplete.Rows.Count = 1
        Me.c1fgSBLComplete.Rows.DefaultSize = 17
        Me.c1fgSBLComplete.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgSBLComplete.Size = New System.Drawing.Size(345, 232)
        Me.c1fgSBLComplete.StyleInfo = "Normal{Font:Arial, 8.25pt;BackColor:AppWorkspace;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Bid{BackColor:255, 192, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Ask{BackColor:255, 255, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "BidPartial{BackColor:255, 128, 128;}" & Global.Microsoft.VisualBasic.ChrW(9) & "AskPartial{BackColor:255, 255, 128;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Reduced{BackColor:224, 224, 224;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Rejected{BackColor:Gray;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "BidSub{BackColor:255, 192, 192;ForeColor:Blue;}" & Global.Microsoft.VisualBasic.ChrW(9) & "AskSub{BackColor:255, 255, 192;ForeColor:Blue;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "BidPartialSub{BackColor:255, 128, 128;ForeColor:Blue;}" & Global.Microsoft.VisualBasic.ChrW(9) & "AskPartialSub{BackColor:255, 255, 128;ForeColor:Blue;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "ReducedSub{BackColor:224, 224, 224;ForeColor:Blue;}" & Global.Microsoft.VisualBasic.ChrW(9) & "RejectedSub{BackColor:Gray;ForeColor:Blue;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "AskShortSell{BackColor:255, 255, 32;}" & Global.Microsoft.VisualBasic.ChrW(9) & "ReducedShortSell{BackColor:224, 224, 255;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "RejectedShortSell{BackColor:DimGray;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgSBLComplete.TabIndex = 2
        Me.c1fgSBLComplete.Tree.Column = 0
        Me.c1fgSBLComplete.Tree.Indent = 9
        Me.c1fgSBLComplete.Tree.LineStyle = System.Drawing.Drawing2D.DashStyle.Solid
        '
        'tabSBLPosition
        '
        Me.tabSBLPosition.Controls.Add(Me.tpSBLOutstand)
        Me.tabSBLPosition.Controls.Add(Me.tpSBLPending)
        Me.tabSBLPosition.Controls.Add(Me.tpSBLPosition)
        Me.tabSBLPosition.Controls.Add(Me.tpSBLReturn)
        Me.tabSBLPosition.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabSBLPosition.ItemSize = New System.Drawing.Size(60, 16)
        Me.tabSBLPosition.Location = New System.Drawing.Point(0, 0)
        Me.tabSBLPosition.Name = "tabSBLPosition"
        Me.tabSBLPosition.Padding = New System.Drawing.Point(0, 0)
        Me.tabSBLPosition.SelectedIndex = 0
        Me.tabSBLPosition.Size = New System.Drawing.Size(353, 240)
        Me.tabSBLPosition.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabSBLPosition.TabIndex = 5
        '
        'tpSBLOutstand
        '
        Me.tpSBLOutstand.Controls.Add(Me.c1fgSBLOutstanding)
        Me.tpSBLOutstand.Location = New System.Drawing.Point(4, 20)
        Me.tpSBLOutstand.Name = "tpSBLOutstand"
        Me.tpSBLOutstand.Size = New System.Drawing.Size(345, 216)
        Me.tpSBLOutstand.TabIndex = 2
        '
        'c1fgSBLOutstanding
        '
        Me.c1fgSBLOutstanding.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.c1fgSBLOutstanding.ColumnInfo = "19,0,0,0,0,85,Columns:0{Width:17;AllowDragging:False;Style:""DataType:System.Boolean;TextAlign:LeftCenter;ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "1{Width:32;Caption:""Stock"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:16;Caption:""Side"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "3{Width:40;Caption:""Price"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "4{Width:52;Caption:""Quantity"";AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0"""";DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "5{Width:52;Caption:""FQty"";AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0"""";DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "6{Width:52;Caption:""RQty"";AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0"""";DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "7{Width:48;Caption:""ACCode"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "8{Width:70;Caption:""Name"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "9{Width:40;Visible:False;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "10{Width:40;Caption:""Inputer"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "11{Width:40;Caption:""Withdraw"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "12{Width:72;Caption:""OrderNo"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "13{Width:80;Caption:""InTime"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "14{Width:80;Caption:""FinTime"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "15{Width:48;Caption:""BrokerID"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "16{Width:240;Caption:""Reason"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "17{Caption:""Special"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "18{Width:48;Caption:""AECode"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgSBLOutstanding.ContextMenu = Me.ContextMenu1
        Me.c1fgSBLOutstanding.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgSBLOutstanding.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgSBLOutstanding.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgSBLOutstanding.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgSBLOutstanding.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.c1fgSBLOutstanding.Location = New System.Drawing.Point(0, 0)
        Me.c1fgSBLOutstanding.Name = "c1fgSBLOutstanding"
        Me.c1fgSBLOutstanding.Rows.Count = 1
        Me.c1fgSBLOutstanding.Rows.DefaultSize = 17
        Me.c1fgSBLOutstanding.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgSBLOutstanding.Size = New System.Drawing.Size(345, 216)
        Me.c1fgSBLOutstanding.StyleInfo = "Normal{Font:Arial, 8.25pt;BackColor:AppWorkspace;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:Orange;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{BackColor:Yellow;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{BackColor:Green;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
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
        Me.c1fgSBLOutstanding.TabIndex = 1
        Me.c1fgSBLOutstanding.Tree.Column = 0
        Me.c1fgSBLOutstanding.Tree.Indent = 11
        Me.c1fgSBLOutstanding.Tree.LineStyle = System.Drawing.Drawing2D.DashStyle.Solid
        '
        'tpSBLPending
        '
        Me.tpSBLPending.Controls.Add(Me.c1fgSBLPending)
        Me.tpSBLPending.Location = New System.Drawing.Point(4, 20)
        Me.tpSBLPending.Name = "tpSBLPending"
        Me.tpSBLPending.Size = New System.Drawing.Size(345, 216)
        Me.tpSBLPending.TabIndex = 3
        '
        'c1fgSBLPending
        '
        Me.c1fgSBLPending.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.c1fgSBLPending.AllowEditing = False
        Me.c1fgSBLPending.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.c1fgSBLPending.ColumnInfo = "16,0,0,0,0,85,Columns:0{Width:32;AllowSorting:False;Caption:""Stock"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "1{Width:16;AllowSorting:False;Caption:""Side"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:40;AllowSorting:False;Caption:""Price"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "3{Width:48;AllowSorting:False;Caption:""Quantity"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "4{Width:48;AllowSorting:False;Caption:""F.QTy"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "5{Width:48;AllowSorting:False;Caption:""R.Qty"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "6{Width:40;AllowSorting:False;Caption:""ACCode"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "7{Width:64;AllowSorting:False;Caption:""Name"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "8{AllowSorting:False;Visible:False;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "9{Width:32;AllowSorting:False;Caption:""Inputer"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "10{Width:32;AllowSorting:False;Caption:""Withdraw"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "11{Width:64;AllowSorting:False;Caption:""OrderNo"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "12{Width:80;AllowSorting:False;Caption:""In Time"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "13{Width:80;AllowSorting:False;Caption:""Fin Time"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "14{Width:240;AllowSorting:False;Caption:""Reason"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "15{Caption:""Special"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgSBLPending.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgSBLPending.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgSBLPending.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgSBLPending.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgSBLPending.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.c1fgSBLPending.Location = New System.Drawing.Point(0, 0)
        Me.c1fgSBLPending.Name = "c1fgSBLPending"
        Me.c1fgSBLPending.Rows.Count = 1
        Me.c1fgSBLPending.Rows.DefaultSize = 17
        Me.c1fgSBLPending.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgSBLPending.Size = New System.Drawing.Size(345, 216)
        Me.c1fgSBLPending.StyleInfo = "Normal{Font:Arial, 8.25pt;BackColor:AppWorkspace;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Bid{BackColor:255, 192, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Ask{BackColor:255, 255, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "AskShortSell{BackColor:255, 255, 32;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgSBLPending.TabIndex = 2
        '
        'tpSBLPosition
        '
        Me.tpSBLPosition.Controls.Add(Me.c1fgSBLPosition)
        Me.tpSBLPosition.Location = New System.Drawing.Point(4, 20)
        Me.tpSBLPosition.Name = "tpSBLPosition"
        Me.tpSBLPosition.Size = New System.Drawing.Size(345, 216)
        Me.tpSBLPosition.TabIndex = 0
        '
        'c1fgSBLPosition
        '
        Me.c1fgSBLPosition.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.c1fgSBLPosition.AllowEditing = False
        Me.c1fgSBLPosition.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.c1fgSBLPosition.ColumnInfo = "7,0,0,0,0,85,Columns:0{Width:73;Caption:""Accode"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "1{Width:68;Caption:""Sctycode"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:82;AllowSorting:False;Caption:""Quantity"";AllowDragging:False;AllowEditing:False;Style:""Format:""""#,##0"""";DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "3{Width:48;AllowSorting:False;Caption:""Price"";AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "4{Width:101;AllowSorting:False;Caption:""Type"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "5{Caption:""Hidden Type"";Visible:False;AllowDragging:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "6{Caption:""HiddenStatus"";Visible:False;AllowDragging:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgSBLPosition.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgSBLPosition.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgSBLPosition.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgSBLPosition.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgSBLPosition.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.c1fgSBLPosition.Location = New System.Drawing.Point(0, 0)
        Me.c1fgSBLPosition.Name = "c1fgSBLPosition"
        Me.c1fgSBLPosition.Rows.Count = 1
        Me.c1fgSBLPosition.Rows.DefaultSize = 17
        Me.c1fgSBLPosition.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgSBLPosition.Size = New System.Drawing.Size(345, 216)
        Me.c1fgSBLPosition.StyleInfo = "Normal{Font:Arial, 8.25pt;BackColor:AppWorkspace;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Bid{BackColor:255, 192, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Ask{BackColor:255, 255, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "AskShortSell{BackColor:255, 224, 192;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgSBLPosition.TabIndex = 3
        '
        'tpSBLReturn
        '
        Me.tpSBLReturn.Controls.Add(Me.c1fgSBLReturn)
        Me.tpSBLReturn.Location = New System.Drawing.Point(4, 20)
        Me.tpSBLReturn.Name = "tpSBLReturn"
        Me.tpSBLReturn.Size = New System.Drawing.Size(345, 216)
        Me.tpSBLReturn.TabIndex = 1
        '
        'c1fgSBLReturn
        '
        Me.c1fgSBLReturn.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.c1fgSBLReturn.AllowEditing = False
        Me.c1fgSBLReturn.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.c1fgSBLReturn.ColumnInfo = "8,0,0,0,0,85,Columns:0{Width:44;Caption:""Accode"";AllowEditing:False;Style:""TextAlign:GeneralCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "1{Width:68;Caption:""Sctycode"";AllowEditing:False;Style:""DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:48;AllowSorting:False;Caption:""Quantity"";AllowEditing:False;Style:""Format:""""#,##0"""";DataType:System.Int32;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "3{Width:48;AllowSorting:False;Caption:""Status"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "4{Caption:""OrderNo"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "5{Width:62;AllowSorting:False;Caption:""OrderTime"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "6{Width:61;AllowSorting:False;Caption:""Aecode"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "7{Width:0;Caption:""Hiden_Status"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgSBLReturn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgSBLReturn.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgSBLReturn.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgSBLReturn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgSBLReturn.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.c1fgSBLReturn.Location = New System.Drawing.Point(0, 0)
        Me.c1fgSBLReturn.Name = "c1fgSBLReturn"
        Me.c1fgSBLReturn.Rows.Count = 1
        Me.c1fgSBLReturn.Rows.DefaultSize = 17
        Me.c1fgSBLReturn.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgSBLReturn.Size = New System.Drawing.Size(345, 216)
        Me.c1fgSBLReturn.StyleInfo = "Normal{Font:Arial, 8.25pt;BackColor:AppWorkspace;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Bid{BackColor:255, 192, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Ask{BackColor:255, 255, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "AskShortSell{BackColor:255, 224, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Reduced{BackColor:DarkGray;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Processed{BackColor:NavajoWhite;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Rejected{BackColor:Gray;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Accepted{BackColor:LightYellow;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgSBLReturn.TabIndex = 4
        '
        'cbDone
        '
        Me.cbDone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDone.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDone.Location = New System.Drawing.Point(224, 260)
        Me.cbDone.Name = "cbDone"
        Me.cbDone.Size = New System.Drawing.Size(48, 16)
        Me.cbDone.TabIndex = 5
        Me.cbDone.Text = "完成"
        '
        'cbMyOrder
        '
        Me.cbMyOrder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMyOrder.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMyOrder.Location = New System.Drawing.Point(160, 260)
        Me.cbMyOrder.Name = "cbMyOrder"
        Me.cbMyOrder.Size = New System.Drawing.Size(72, 16)
        Me.cbMyOrder.TabIndex = 4
        Me.cbMyOrder.Text = "我的交易"
        '
        'cbAcct
        '
        Me.cbAcct.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAcct.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAcct.Location = New System.Drawing.Point(120, 260)
        Me.cbAcct.Name = "cbAcct"
        Me.cbAcct.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbAcct.Size = New System.Drawing.Size(48, 16)
        Me.cbAcct.TabIndex = 3
        Me.cbAcct.Text = "戶口"
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(304, 0)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(56, 20)
        Me.btnRefresh.TabIndex = 3
        Me.btnRefresh.Text = "更新"
        '
        'labLoading
        '
        Me.labLoading.BackColor = System.Drawing.Color.Transparent
        Me.labLoading.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLoading.ForeColor = System.Drawing.Color.Red
        Me.labLoading.Location = New System.Drawing.Point(294, 20)
        Me.labLoading.Name = "labLoading"
        Me.labLoading.Size = New System.Drawing.Size(64, 18)
        Me.labLoading.TabIndex = 8
        Me.labLoading.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAccount
        '
        Me.txtAccount.Location = New System.Drawing.Point(40, 260)
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Size = New System.Drawing.Size(80, 20)
        Me.txtAccount.TabIndex = 7
        '
        'ctlTrading
        '
        Me.Controls.Add(Me.txtAccount)
        Me.Controls.Add(Me.labLoading)
        Me.Controls.Add(Me.cbDone)
        Me.Controls.Add(Me.cbMyOrder)
        Me.Controls.Add(Me.cbAcct)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.tabMain)
        Me.Name = "ctlTrading"
        Me.Size = New System.Drawing.Size(360, 520)
        Me.tabMain.ResumeLayout(False)
        Me.tpLocalStock.ResumeLayout(False)
        Me.tabLStkComplete.ResumeLayout(False)
        Me.tpLStkComplete.ResumeLayout(False)
        CType(Me.c1fgLStkComplete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panLStkComplete.ResumeLayout(False)
        Me.tabLStkTrading.ResumeLayout(False)
        Me.tpLStkOutstand.ResumeLayout(False)
        CType(Me.c1fgLStkOutstanding, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpLStkPending.ResumeLayout(False)
        CType(Me.c1fgLStkPending, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpCash.ResumeLayout(False)
        Me.tabCashComplete.ResumeLayout(False)
        Me.tpCashComplete.ResumeLayout(False)
        CType(Me.c1fgCashComplete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCashTrading.ResumeLayout(False)
        Me.tpCashOutstand.ResumeLayout(False)
        CType(Me.c1fgCashTrading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpCashNextDayOutstand.ResumeLayout(False)
        CType(Me.c1fgCashNextDayTrading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpIPO.ResumeLayout(False)
        Me.tabIPOComplete.ResumeLayout(False)
        Me.tpIPOComplete.ResumeLayout(False)
        CType(Me.c1fgIPOComplete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabIPOTrading.ResumeLayout(False)
        Me.tpIPOOutstand.ResumeLayout(False)
        CType(Me.c1fgIPOOutstanding, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpPlacement.ResumeLayout(False)
        Me.tabPlcComplete.ResumeLayout(False)
        Me.tpPlcComplete.ResumeLayout(False)
        CType(Me.c1fgPlcComplete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPlcTrading.ResumeLayout(False)
        Me.tpPlcOutstand.ResumeLayout(False)
        CType(Me.c1fgPlcTrading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpSBL.ResumeLayout(False)
        Me.tabSBLComplete.ResumeLayout(False)
        Me.tpSBLTrading.ResumeLayout(False)
        CType(Me.c1fgSBLComplete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSBLPosition.ResumeLayout(False)
        Me.tpSBLOutstand.ResumeLayout(False)
        CType(Me.c1fgSBLOutstanding, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpSBLPending.ResumeLayout(False)
        CType(Me.c1fgSBLPending, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpSBLPosition.ResumeLayout(False)
        CType(Me.c1fgSBLPosition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpSBLReturn.ResumeLayout(False)
        CType(Me.c1fgSBLReturn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
