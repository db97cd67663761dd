Partial Class ctlTeletext
    Inherits System.Windows.Forms.UserControl

    'UserControl 覆寫 Dispose 以清除元件清單。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents txtTeleCode As System.Windows.Forms.ComboBox
    Friend WithEvents labTeleFreetext2 As System.Windows.Forms.Label
    Friend WithEvents labTeleFreetext1 As System.Windows.Forms.Label
    Friend WithEvents labTeleAsk As System.Windows.Forms.Label
    Friend WithEvents labTeleBid As System.Windows.Forms.Label
    Friend WithEvents labTeleBestA As System.Windows.Forms.Label
    Friend WithEvents labTeleBestB As System.Windows.Forms.Label
    Friend WithEvents c1fgTeleDone As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents c1fgTeleBest As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents c1fgTeleStatic As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents c1fgTeleBroker As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents labTeleText As System.Windows.Forms.Label
    Friend WithEvents labTeleName As System.Windows.Forms.Label
    Friend WithEvents imgLtDelta As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlTeletext))
        Me.txtTeleCode = New System.Windows.Forms.ComboBox()
        Me.labTeleFreetext2 = New System.Windows.Forms.Label()
        Me.labTeleFreetext1 = New System.Windows.Forms.Label()
        Me.labTeleAsk = New System.Windows.Forms.Label()
        Me.labTeleBid = New System.Windows.Forms.Label()
        Me.labTeleBestA = New System.Windows.Forms.Label()
        Me.labTeleBestB = New System.Windows.Forms.Label()
        Me.labTeleName = New System.Windows.Forms.Label()
        Me.c1fgTeleDone = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.c1fgTeleBest = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.c1fgTeleStatic = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.c1fgTeleBroker = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.labTeleText = New System.Windows.Forms.Label()
        Me.imgLtDelta = New System.Windows.Forms.ImageList(Me.components)
        Me.btnGreyMarket = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.panHLBrokerList = New System.Windows.Forms.Panel()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnConfirm = New System.Windows.Forms.Button()
        Me.c1fgHLBrokerList = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.labTeleName2 = New System.Windows.Forms.Label()
        Me.btnStockOption = New System.Windows.Forms.Button()
        Me.btnChart = New System.Windows.Forms.Button()
        Me.btnNews = New System.Windows.Forms.Button()
        Me.btnExcelRT = New System.Windows.Forms.Button()
        Me.btnForeignStock = New System.Windows.Forms.Button()
        Me.btnUnitTrust = New System.Windows.Forms.Button()
        CType(Me.c1fgTeleDone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1fgTeleBest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1fgTeleStatic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1fgTeleBroker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panHLBrokerList.SuspendLayout()
        CType(Me.c1fgHLBrokerList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtTeleCode
        '
        Me.txtTeleCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeleCode.Location = New System.Drawing.Point(136, 0)
        Me.txtTeleCode.MaxLength = 5
        Me.txtTeleCode.Name = "txtTeleCode"
        Me.txtTeleCode.Size = New System.Drawing.Size(64, 24)
        Me.txtTeleCode.TabIndex = 18
        '
        'labTeleFreetext2
        '
        Me.labTeleFreetext2.BackColor = System.Drawing.Color.Transparent
        Me.labTeleFreetext2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeleFreetext2.Location = New System.Drawing.Point(136, 280)
        Me.labTeleFreetext2.Name = "labTeleFreetext2"
        Me.labTeleFreetext2.Size = New System.Drawing.Size(160, 16)
        Me.labTeleFreetext2.TabIndex = 30
        '
        'labTeleFreetext1
        '
        Me.labTeleFreetext1.BackColor = System.Drawing.Color.Transparent
        Me.labTeleFreetext1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeleFreetext1.Location = New System.Drawing.Point(136, 264)
        Me.labTeleFreetext1.Name = "labTeleFreetext1"
        Me.labTeleFreetext1.Size = New System.Drawing.Size(160, 16)
        Me.labTeleFreetext1.TabIndex = 29
        '
        'labTeleAsk
        '
        Me.labTeleAsk.BackColor = System.Drawing.Color.Silver
        Me.labTeleAsk.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeleAsk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labTeleAsk.Location = New System.Drawing.Point(218, 136)
        Me.labTeleAsk.Name = "labTeleAsk"
        Me.labTeleAsk.Size = New System.Drawing.Size(82, 24)
        Me.labTeleAsk.TabIndex = 28
        Me.labTeleAsk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labTeleBid
        '
        Me.labTeleBid.BackColor = System.Drawing.Color.Silver
        Me.labTeleBid.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeleBid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labTeleBid.Location = New System.Drawing.Point(136, 136)
        Me.labTeleBid.Name = "labTeleBid"
        Me.labTeleBid.Size = New System.Drawing.Size(82, 24)
        Me.labTeleBid.TabIndex = 27
        Me.labTeleBid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labTeleBestA
        '
        Me.labTeleBestA.BackColor = System.Drawing.Color.White
        Me.labTeleBestA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labTeleBestA.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeleBestA.ForeColor = System.Drawing.Color.Red
        Me.labTeleBestA.Location = New System.Drawing.Point(218, 104)
        Me.labTeleBestA.Name = "labTeleBestA"
        Me.labTeleBestA.Size = New System.Drawing.Size(82, 32)
        Me.labTeleBestA.TabIndex = 26
        Me.labTeleBestA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labTeleBestB
        '
        Me.labTeleBestB.BackColor = System.Drawing.Color.White
        Me.labTeleBestB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labTeleBestB.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeleBestB.ForeColor = System.Drawing.Color.Blue
        Me.labTeleBestB.Location = New System.Drawing.Point(136, 104)
        Me.labTeleBestB.Name = "labTeleBestB"
        Me.labTeleBestB.Size = New System.Drawing.Size(82, 32)
        Me.labTeleBestB.TabIndex = 25
        Me.labTeleBestB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labTeleName
        '
        Me.labTeleName.BackColor = System.Drawing.Color.Transparent
        Me.labTeleName.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeleName.Location = New System.Drawing.Point(200, 0)
        Me.labTeleName.Name = "labTeleName"
        Me.labTeleName.Size = New System.Drawing.Size(176, 24)
        Me.labTeleName.TabIndex = 22
        Me.labTeleName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'c1fgTeleDone
        '
        Me.c1fgTeleDone.AllowEditing = False
        Me.c1fgTeleDone.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.c1fgTeleDone.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.c1fgTeleDone.ColumnInfo = "4,0,0,0,0,95,Columns:0{Width:47;AllowSorting:False;AllowResizing:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "1{Width:20;AllowSorting:False;AllowResizing:False;AllowEditing:False;Style:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:47;AllowSorting:False;AllowResizing:False;AllowEditing:False;Style:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "3{Width:46;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgTeleDone.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgTeleDone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgTeleDone.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.c1fgTeleDone.Location = New System.Drawing.Point(136, 24)
        Me.c1fgTeleDone.Name = "c1fgTeleDone"
        Me.c1fgTeleDone.Rows.Count = 4
        Me.c1fgTeleDone.Rows.DefaultSize = 19
        Me.c1fgTeleDone.Rows.Fixed = 0
        Me.c1fgTeleDone.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.c1fgTeleDone.Size = New System.Drawing.Size(164, 80)
        Me.c1fgTeleDone.StyleInfo = "Normal{Font:Arial, 9.75pt, style=Bold;BackColor:255, 255, 221;Border:Flat,1,255, 255, 221,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Alternate{BackColor:White;Border:Flat,1,White,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgTeleDone.TabIndex = 21
        '
        'c1fgTeleBest
        '
        Me.c1fgTeleBest.AllowEditing = False
        Me.c1fgTeleBest.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.c1fgTeleBest.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.c1fgTeleBest.ColumnInfo = "4,0,0,0,0,95,Columns:0{Width:44;AllowResizing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:RightCenter;ImageAlign:CenterCenter;"";StyleFixed:""ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "1{Width:36;AllowResizing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;ImageAlign:CenterCenter;"";StyleFixed:""ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:44;AllowResizing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:RightCenter;ImageAlign:CenterCenter;"";StyleFixed:""ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "3{Width:36;AllowResizing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;ImageAlign:CenterCenter;"";StyleFixed:""ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgTeleBest.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgTeleBest.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgTeleBest.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.c1fgTeleBest.Location = New System.Drawing.Point(136, 160)
        Me.c1fgTeleBest.Name = "c1fgTeleBest"
        Me.c1fgTeleBest.Rows.Count = 5
        Me.c1fgTeleBest.Rows.DefaultSize = 19
        Me.c1fgTeleBest.Rows.Fixed = 0
        Me.c1fgTeleBest.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.c1fgTeleBest.Size = New System.Drawing.Size(164, 100)
        Me.c1fgTeleBest.StyleInfo = "Normal{Font:Arial, 9.75pt, style=Bold;BackColor:255, 255, 221;Border:Flat,1,255, 255, 221,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Alternate{BackColor:White;Border:Flat,1,White,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgTeleBest.TabIndex = 20
        '
        'c1fgTeleStatic
        '
        Me.c1fgTeleStatic.AllowEditing = False
        Me.c1fgTeleStatic.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.c1fgTeleStatic.ColumnInfo = "2,1,0,0,0,90,Columns:0{Width:64;AllowSorting:False;AllowResizing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;ImageAlign:CenterCenter;"";StyleFixed:""ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "1{Width:72;AllowSorting:False;AllowResizing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:CenterCenter;ImageAlign:LeftCenter;"";StyleFixed:""TextAlign:LeftCenter;ImageAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgTeleStatic.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgTeleStatic.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgTeleStatic.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.c1fgTeleStatic.Location = New System.Drawing.Point(0, 0)
        Me.c1fgTeleStatic.Name = "c1fgTeleStatic"
        Me.c1fgTeleStatic.Rows.Count = 22
        Me.c1fgTeleStatic.Rows.DefaultSize = 18
        Me.c1fgTeleStatic.Rows.Fixed = 0
        Me.c1fgTeleStatic.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.c1fgTeleStatic.Size = New System.Drawing.Size(136, 310)
        Me.c1fgTeleStatic.StyleInfo = "Normal{Font:Arial, 9pt, style=Bold;BackColor:Window;TextAlign:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Alternate{BackColor:Window;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:255, 255, 221;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{Font:Arial, 11.25pt, style=Bold;BackColor:240, 240, 80;ForeColor:10, 10, 80;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgTeleStatic.TabIndex = 19
        '
        'c1fgTeleBroker
        '
        Me.c1fgTeleBroker.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.c1fgTeleBroker.ColumnInfo = "9,0,0,0,0,95,Columns:0{Width:36;AllowSorting:False;Caption:""Bid"";AllowResizing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:CenterCenter;ImageAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "1{Width:36;AllowSorting:False;Caption:""Bid"";AllowResizing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:CenterCenter;ImageAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:36;AllowSorting:False;Caption:""Bid"";AllowResizing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:CenterCenter;ImageAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "3{Width:36;AllowSorting:False;Caption:""Bid"";AllowResizing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:CenterCenter;ImageAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "4{Width:5;AllowSorting:False;AllowResizing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:CenterCenter;ImageAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "5{Width:36;AllowSorting:False;Caption:""Ask"";AllowResizing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:CenterCenter;ImageAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "6{Width:36;AllowSorting:False;Caption:""Ask"";AllowResizing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:CenterCenter;ImageAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "7{Width:36;AllowSorting:False;Caption:""Ask"";AllowResizing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:CenterCenter;ImageAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "8{Width:36;AllowSorting:False;Caption:""Ask"";AllowResizing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:CenterCenter;ImageAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgTeleBroker.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgTeleBroker.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.c1fgTeleBroker.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgTeleBroker.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.c1fgTeleBroker.Location = New System.Drawing.Point(328, 24)
        Me.c1fgTeleBroker.Name = "c1fgTeleBroker"
        Me.c1fgTeleBroker.Rows.Count = 11
        Me.c1fgTeleBroker.Rows.DefaultSize = 19
        Me.c1fgTeleBroker.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.c1fgTeleBroker.Size = New System.Drawing.Size(320, 224)
        Me.c1fgTeleBroker.StyleInfo = "Normal{Font:Arial, 9.75pt, style=Bold;BackColor:255, 255, 221;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "CyrirelBroker{ForeColor:Red;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Spread{BackColor:Silver;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgTeleBroker.TabIndex = 17
        '
        'labTeleText
        '
        Me.labTeleText.BackColor = System.Drawing.Color.Transparent
        Me.labTeleText.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeleText.Location = New System.Drawing.Point(8, 0)
        Me.labTeleText.Name = "labTeleText"
        Me.labTeleText.Size = New System.Drawing.Size(640, 304)
        Me.labTeleText.TabIndex = 31
        '
        'imgLtDelta
        '
        Me.imgLtDelta.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgLtDelta.ImageStream = CType(resources.GetObject("imgLtDelta.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLtDelta.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnGreyMarket
        '
        Me.btnGreyMarket.BackColor = System.Drawing.SystemColors.Control
        Me.btnGreyMarket.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGreyMarket.Image = CType(resources.GetObject("btnGreyMarket.Image"), System.Drawing.Image)
        Me.btnGreyMarket.Location = New System.Drawing.Point(584, 264)
        Me.btnGreyMarket.Name = "btnGreyMarket"
        Me.btnGreyMarket.Size = New System.Drawing.Size(25, 25)
        Me.btnGreyMarket.TabIndex = 32
        '
        'panHLBrokerList
        '
        Me.panHLBrokerList.Controls.Add(Me.btnRemove)
        Me.panHLBrokerList.Controls.Add(Me.btnAdd)
        Me.panHLBrokerList.Controls.Add(Me.btnCancel)
        Me.panHLBrokerList.Controls.Add(Me.btnConfirm)
        Me.panHLBrokerList.Controls.Add(Me.c1fgHLBrokerList)
        Me.panHLBrokerList.Location = New System.Drawing.Point(408, 48)
        Me.panHLBrokerList.Name = "panHLBrokerList"
        Me.panHLBrokerList.Size = New System.Drawing.Size(160, 184)
        Me.panHLBrokerList.TabIndex = 33
        Me.panHLBrokerList.Visible = False
        '
        'btnRemove
        '
        Me.btnRemove.BackColor = System.Drawing.Color.Silver
        Me.btnRemove.Location = New System.Drawing.Point(96, 48)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(56, 24)
        Me.btnRemove.TabIndex = 6
        Me.btnRemove.Text = "Remove"
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.Silver
        Me.btnAdd.Location = New System.Drawing.Point(96, 8)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(56, 24)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "Add"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Silver
        Me.btnCancel.Location = New System.Drawing.Point(96, 152)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(56, 24)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnConfirm
        '
        Me.btnConfirm.BackColor = System.Drawing.Color.Silver
        Me.btnConfirm.Location = New System.Drawing.Point(96, 120)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(56, 24)
        Me.btnConfirm.TabIndex = 3
        Me.btnConfirm.Text = "Confirm"
        '
        'c1fgHLBrokerList
        '
        Me.c1fgHLBrokerList.ColumnInfo = "1,0,0,0,0,90,Columns:0{Width:80;Style:""DataType:System.Int32;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgHLBrokerList.Dock = System.Windows.Forms.DockStyle.Left
        Me.c1fgHLBrokerList.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgHLBrokerList.Location = New System.Drawing.Point(0, 0)
        Me.c1fgHLBrokerList.Name = "c1fgHLBrokerList"
        Me.c1fgHLBrokerList.Rows.Count = 0
        Me.c1fgHLBrokerList.Rows.DefaultSize = 18
        Me.c1fgHLBrokerList.Rows.Fixed = 0
        Me.c1fgHLBrokerList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.c1fgHLBrokerList.Size = New System.Drawing.Size(88, 184)
        Me.c1fgHLBrokerList.StyleInfo = "Normal{Font:Arial, 9pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgHLBrokerList.TabIndex = 0
        '
        'labTeleName2
        '
        Me.labTeleName2.BackColor = System.Drawing.Color.Transparent
        Me.labTeleName2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeleName2.Location = New System.Drawing.Point(328, 0)
        Me.labTeleName2.Name = "labTeleName2"
        Me.labTeleName2.Size = New System.Drawing.Size(224, 24)
        Me.labTeleName2.TabIndex = 34
        Me.labTeleName2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnStockOption
        '
        Me.btnStockOption.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnStockOption.Image = CType(resources.GetObject("btnStockOption.Image"), System.Drawing.Image)
        Me.btnStockOption.Location = New System.Drawing.Point(424, 264)
        Me.btnStockOption.Name = "btnStockOption"
        Me.btnStockOption.Size = New System.Drawing.Size(25, 25)
        Me.btnStockOption.TabIndex = 35
        '
        'btnChart
        '
        Me.btnChart.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnChart.Image = CType(resources.GetObject("btnChart.Image"), System.Drawing.Image)
        Me.btnChart.Location = New System.Drawing.Point(504, 264)
        Me.btnChart.Name = "btnChart"
        Me.btnChart.Size = New System.Drawing.Size(25, 25)
        Me.btnChart.TabIndex = 36
        '
        'btnNews
        '
        Me.btnNews.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnNews.Image = CType(resources.GetObject("btnNews.Image"), System.Drawing.Image)
        Me.btnNews.Location = New System.Drawing.Point(464, 264)
        Me.btnNews.Name = "btnNews"
        Me.btnNews.Size = New System.Drawing.Size(25, 25)
        Me.btnNews.TabIndex = 37
        '
        'btnExcelRT
        '
        Me.btnExcelRT.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcelRT.Image = CType(resources.GetObject("btnExcelRT.Image"), System.Drawing.Image)
        Me.btnExcelRT.Location = New System.Drawing.Point(544, 264)
        Me.btnExcelRT.Name = "btnExcelRT"
        Me.btnExcelRT.Size = New System.Drawing.Size(25, 25)
        Me.btnExcelRT.TabIndex = 38
        '
        'btnForeignStock
        '
        Me.btnForeignStock.BackColor = System.Drawing.SystemColors.Control
        Me.btnForeignStock.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnForeignStock.Image = CType(resources.GetObject("btnForeignStock.Image"), System.Drawing.Image)
        Me.btnForeignStock.Location = New System.Drawing.Point(384, 264)
        Me.btnForeignStock.Name = "btnForeignStock"
        Me.btnForeignStock.Size = New System.Drawing.Size(25, 25)
        Me.btnForeignStock.TabIndex = 39
        '
        'btnUnitTrust
        '
        Me.btnUnitTrust.BackColor = System.Drawing.SystemColors.Control
        Me.btnUnitTrust.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnitTrust.Image = CType(resources.GetObject("btnUnitTrust.Image"), System.Drawing.Image)
        Me.btnUnitTrust.Location = New System.Drawing.Point(344, 264)
        Me.btnUnitTrust.Name = "btnUnitTrust"
        Me.btnUnitTrust.Size = New System.Drawing.Size(25, 25)
        Me.btnUnitTrust.TabIndex = 40
        '
        'ctlTeletext
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.Controls.Add(Me.btnUnitTrust)
        Me.Controls.Add(Me.btnForeignStock)
        Me.Controls.Add(Me.btnExcelRT)
        Me.Controls.Add(Me.btnNews)
        Me.Controls.Add(Me.btnChart)
        Me.Controls.Add(Me.btnStockOption)
        Me.Controls.Add(Me.labTeleName2)
        Me.Controls.Add(Me.panHLBrokerList)
        Me.Controls.Add(Me.btnGreyMarket)
        Me.Controls.Add(Me.txtTeleCode)
        Me.Controls.Add(Me.labTeleFreetext2)
        Me.Controls.Add(Me.labTeleFreetext1)
        Me.Controls.Add(Me.labTeleAsk)
        Me.Controls.Add(Me.labTeleBid)
        Me.Controls.Add(Me.labTeleBestA)
        Me.Controls.Add(Me.labTeleBestB)
        Me.Controls.Add(Me.labTeleName)
        Me.Controls.Add(Me.c1fgTeleDone)
        Me.Controls.Add(Me.c1fgTeleBest)
        Me.Controls.Add(Me.c1fgTeleStatic)
        Me.Controls.Add(Me.c1fgTeleBroker)
        Me.Controls.Add(Me.labTeleText)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlTeletext"
        Me.Size = New System.Drawing.Size(656, 304)
        CType(Me.c1fgTeleDone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1fgTeleBest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1fgTeleStatic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1fgTeleBroker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panHLBrokerList.ResumeLayout(False)
        CType(Me.c1fgHLBrokerList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents panHLBrokerList As System.Windows.Forms.Panel
    Friend WithEvents c1fgHLBrokerList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents labTeleName2 As System.Windows.Forms.Label
    Friend WithEvents btnGreyMarket As System.Windows.Forms.Button
    Friend WithEvents btnStockOption As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnChart As System.Windows.Forms.Button
    Friend WithEvents btnNews As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnExcelRT As System.Windows.Forms.Button
    Friend WithEvents btnForeignStock As System.Windows.Forms.Button
    Friend WithEvents btnUnitTrust As System.Windows.Forms.Button
End Class
