<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlOrder
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents c1fgQty As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents spType As System.Windows.Forms.Panel
    Friend WithEvents spInfo As System.Windows.Forms.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnBuy As System.Windows.Forms.Button
    Friend WithEvents btnSell As System.Windows.Forms.Button
    Friend WithEvents rbtnA As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnI As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnS As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnE As System.Windows.Forms.RadioButton
    Friend WithEvents labType As System.Windows.Forms.Label
    Friend WithEvents labAmtData As System.Windows.Forms.Label
    Friend WithEvents labAmt As System.Windows.Forms.Label
    Friend WithEvents btnAcctS As System.Windows.Forms.Button
    Friend WithEvents btnQtyDn As System.Windows.Forms.Button
    Friend WithEvents btnQtyUp As System.Windows.Forms.Button
    Friend WithEvents btnPrcDn As System.Windows.Forms.Button
    Friend WithEvents btnPrcUp As System.Windows.Forms.Button
    Friend WithEvents btnStockS As System.Windows.Forms.Button
    Friend WithEvents txtPrice As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents txtStock As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents labMessage As System.Windows.Forms.Label
    Friend WithEvents cbStore As System.Windows.Forms.CheckBox
    Friend WithEvents labW As System.Windows.Forms.Label
    Friend WithEvents labO As System.Windows.Forms.Label
    Friend WithEvents labWDS As System.Windows.Forms.Label
    Friend WithEvents labS As System.Windows.Forms.Label
    Friend WithEvents labF As System.Windows.Forms.Label
    Friend WithEvents cbbAccount As PELDEVIO.Net.ctlComboBoxAccount
    Friend WithEvents txtQty As PELDEVIO.Net.ctlTextboxQuantity
    Friend WithEvents labQty As System.Windows.Forms.CheckBox
    Friend WithEvents labPrc As System.Windows.Forms.CheckBox
    Friend WithEvents labStk As System.Windows.Forms.CheckBox
    Friend WithEvents labAcct As System.Windows.Forms.CheckBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents labAcctName As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlOrder))
        Me.btnSell = New System.Windows.Forms.Button
        Me.btnBuy = New System.Windows.Forms.Button
        Me.c1fgQty = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.spType = New System.Windows.Forms.Panel
        Me.rbtnA = New System.Windows.Forms.RadioButton
        Me.rbtnI = New System.Windows.Forms.RadioButton
        Me.rbtnS = New System.Windows.Forms.RadioButton
        Me.rbtnE = New System.Windows.Forms.RadioButton
        Me.labType = New System.Windows.Forms.Label
        Me.spInfo = New System.Windows.Forms.Panel
        Me.labW = New System.Windows.Forms.Label
        Me.labO = New System.Windows.Forms.Label
        Me.labWDS = New System.Windows.Forms.Label
        Me.labAmt = New System.Windows.Forms.Label
        Me.labAmtData = New System.Windows.Forms.Label
        Me.labAcctName = New System.Windows.Forms.Label
        Me.labQty = New System.Windows.Forms.CheckBox
        Me.labPrc = New System.Windows.Forms.CheckBox
        Me.labStk = New System.Windows.Forms.CheckBox
        Me.labAcct = New System.Windows.Forms.CheckBox
        Me.txtQty = New PELDEVIO.Net.ctlTextboxQuantity
        Me.cbbAccount = New PELDEVIO.Net.ctlComboBoxAccount
        Me.labF = New System.Windows.Forms.Label
        Me.labS = New System.Windows.Forms.Label
        Me.btnAcctS = New System.Windows.Forms.Button
        Me.btnQtyDn = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnQtyUp = New System.Windows.Forms.Button
        Me.btnPrcDn = New System.Windows.Forms.Button
        Me.btnPrcUp = New System.Windows.Forms.Button
        Me.btnStockS = New System.Windows.Forms.Button
        Me.txtPrice = New PELDEVIO.Net.ctlHighLightTextBox
        Me.txtStock = New PELDEVIO.Net.ctlHighLightTextBox
        Me.labMessage = New System.Windows.Forms.Label
        Me.cbStore = New System.Windows.Forms.CheckBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.c1fgQty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spType.SuspendLayout()
        Me.spInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSell
        '
        Me.btnSell.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSell.Location = New System.Drawing.Point(136, 168)
        Me.btnSell.Name = "btnSell"
        Me.btnSell.Size = New System.Drawing.Size(88, 32)
        Me.btnSell.TabIndex = 12
        '
        'btnBuy
        '
        Me.btnBuy.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuy.Location = New System.Drawing.Point(16, 168)
        Me.btnBuy.Name = "btnBuy"
        Me.btnBuy.Size = New System.Drawing.Size(88, 32)
        Me.btnBuy.TabIndex = 11
        '
        'c1fgQty
        '
        Me.c1fgQty.ColumnInfo = "5,0,0,0,0,95,Columns:0{Width:64;AllowSorting:False;AllowDragging:False;AllowRes" & _
            "izing:False;AllowEditing:False;Style:""TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:64;AllowSorting:False;A" & _
            "llowDragging:False;AllowResizing:False;AllowEditing:False;Style:""TextAlign:Ri" & _
            "ghtCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:64;AllowSorting:False;AllowDragging:False;AllowResizing:False;Al" & _
            "lowEditing:False;Style:""TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:64;AllowSorting:False;AllowDragging:False;A" & _
            "llowResizing:False;AllowEditing:False;Style:""TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:64;AllowSorti" & _
            "ng:False;AllowDragging:False;AllowResizing:False;AllowEditing:False;Style:""Tex" & _
            "tAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.c1fgQty.Dock = System.Windows.Forms.DockStyle.Top
        Me.c1fgQty.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgQty.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.Solid
        Me.c1fgQty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1fgQty.Location = New System.Drawing.Point(0, 122)
        Me.c1fgQty.Name = "c1fgQty"
        Me.c1fgQty.Rows.Count = 2
        Me.c1fgQty.Rows.DefaultSize = 19
        Me.c1fgQty.Rows.Fixed = 0
        Me.c1fgQty.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.c1fgQty.Size = New System.Drawing.Size(360, 42)
        Me.c1fgQty.StyleInfo = "Normal{Font:Arial, 9.75pt, style=Bold;TextAlign:RightCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixe" & _
            "d{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;Backgr" & _
            "oundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Window;ForeColor:WindowText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackC" & _
            "olor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor" & _
            ":AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{Bac" & _
            "kColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackC" & _
            "olor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackC" & _
            "olor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackC" & _
            "olor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Adjustment{BackColor:255, 255, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Money{BackColor:255, 192, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Absolute{Back" & _
            "Color:192, 255, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.c1fgQty.TabIndex = 4
        '
        'spType
        '
        Me.spType.Controls.Add(Me.rbtnA)
        Me.spType.Controls.Add(Me.rbtnI)
        Me.spType.Controls.Add(Me.rbtnS)
        Me.spType.Controls.Add(Me.rbtnE)
        Me.spType.Controls.Add(Me.labType)
        Me.spType.Dock = System.Windows.Forms.DockStyle.Top
        Me.spType.Location = New System.Drawing.Point(0, 100)
        Me.spType.Name = "spType"
        Me.spType.Size = New System.Drawing.Size(360, 22)
        Me.spType.TabIndex = 5
        '
        'rbtnA
        '
        Me.rbtnA.BackColor = System.Drawing.Color.Transparent
        Me.rbtnA.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnA.Location = New System.Drawing.Point(272, 0)
        Me.rbtnA.Name = "rbtnA"
        Me.rbtnA.Size = New System.Drawing.Size(72, 24)
        Me.rbtnA.TabIndex = 4
        Me.rbtnA.Text = "A"
        Me.rbtnA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbtnI
        '
        Me.rbtnI.BackColor = System.Drawing.Color.Transparent
        Me.rbtnI.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnI.Location = New System.Drawing.Point(200, 0)
        Me.rbtnI.Name = "rbtnI"
        Me.rbtnI.Size = New System.Drawing.Size(72, 24)
        Me.rbtnI.TabIndex = 3
        Me.rbtnI.Text = "I"
        Me.rbtnI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbtnS
        '
        Me.rbtnS.BackColor = System.Drawing.Color.Transparent
        Me.rbtnS.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnS.Location = New System.Drawing.Point(128, 0)
        Me.rbtnS.Name = "rbtnS"
        Me.rbtnS.Size = New System.Drawing.Size(72, 24)
        Me.rbtnS.TabIndex = 2
        Me.rbtnS.Text = "S"
        Me.rbtnS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbtnE
        '
        Me.rbtnE.BackColor = System.Drawing.Color.Transparent
        Me.rbtnE.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnE.Location = New System.Drawing.Point(56, 0)
        Me.rbtnE.Name = "rbtnE"
        Me.rbtnE.Size = New System.Drawing.Size(72, 24)
        Me.rbtnE.TabIndex = 0
        Me.rbtnE.Text = "E"
        Me.rbtnE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labType
        '
        Me.labType.BackColor = System.Drawing.Color.Transparent
        Me.labType.Dock = System.Windows.Forms.DockStyle.Left
        Me.labType.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labType.ForeColor = System.Drawing.Color.Crimson
        Me.labType.Location = New System.Drawing.Point(0, 0)
        Me.labType.Name = "labType"
        Me.labType.Size = New System.Drawing.Size(56, 22)
        Me.labType.TabIndex = 1
        Me.labType.Text = "E"
        Me.labType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'spInfo
        '
        Me.spInfo.Controls.Add(Me.labW)
        Me.spInfo.Controls.Add(Me.labO)
        Me.spInfo.Controls.Add(Me.labWDS)
        Me.spInfo.Controls.Add(Me.labAmt)
        Me.spInfo.Controls.Add(Me.labAmtData)
        Me.spInfo.Controls.Add(Me.labAcctName)
        Me.spInfo.Controls.Add(Me.labQty)
        Me.spInfo.Controls.Add(Me.labPrc)
        Me.spInfo.Controls.Add(Me.labStk)
        Me.spInfo.Controls.Add(Me.labAcct)
        Me.spInfo.Controls.Add(Me.txtQty)
        Me.spInfo.Controls.Add(Me.cbbAccount)
        Me.spInfo.Controls.Add(Me.labF)
        Me.spInfo.Controls.Add(Me.labS)
        Me.spInfo.Controls.Add(Me.btnAcctS)
        Me.spInfo.Controls.Add(Me.btnQtyDn)
        Me.spInfo.Controls.Add(Me.btnQtyUp)
        Me.spInfo.Controls.Add(Me.btnPrcDn)
        Me.spInfo.Controls.Add(Me.btnPrcUp)
        Me.spInfo.Controls.Add(Me.btnStockS)
        Me.spInfo.Controls.Add(Me.txtPrice)
        Me.spInfo.Controls.Add(Me.txtStock)
        Me.spInfo.Controls.Add(Me.labMessage)
        Me.spInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.spInfo.Location = New System.Drawing.Point(0, 0)
        Me.spInfo.Name = "spInfo"
        Me.spInfo.Size = New System.Drawing.Size(360, 100)
        Me.spInfo.TabIndex = 6
        '
        'labW
        '
        Me.labW.BackColor = System.Drawing.Color.White
        Me.labW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labW.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labW.ForeColor = System.Drawing.Color.Black
        Me.labW.Location = New System.Drawing.Point(256, 48)
        Me.labW.Name = "labW"
        Me.labW.Size = New System.Drawing.Size(16, 16)
        Me.labW.TabIndex = 34
        Me.labW.Text = "W"
        Me.labW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labO
        '
        Me.labO.BackColor = System.Drawing.Color.White
        Me.labO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labO.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labO.ForeColor = System.Drawing.Color.Black
        Me.labO.Location = New System.Drawing.Point(304, 48)
        Me.labO.Name = "labO"
        Me.labO.Size = New System.Drawing.Size(16, 16)
        Me.labO.TabIndex = 36
        Me.labO.Text = "O"
        Me.labO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labWDS
        '
        Me.labWDS.BackColor = System.Drawing.Color.Transparent
        Me.labWDS.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWDS.ForeColor = System.Drawing.Color.Red
        Me.labWDS.Location = New System.Drawing.Point(320, 48)
        Me.labWDS.Name = "labWDS"
        Me.labWDS.Size = New System.Drawing.Size(32, 16)
        Me.labWDS.TabIndex = 37
        Me.labWDS.Text = "239"
        Me.labWDS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labAmt
        '
        Me.labAmt.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAmt.Location = New System.Drawing.Point(168, 48)
        Me.labAmt.Name = "labAmt"
        Me.labAmt.Size = New System.Drawing.Size(48, 24)
        Me.labAmt.TabIndex = 15
        Me.labAmt.Text = "Amn't"
        '
        'labAmtData
        '
        Me.labAmtData.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAmtData.Location = New System.Drawing.Point(176, 72)
        Me.labAmtData.Name = "labAmtData"
        Me.labAmtData.Size = New System.Drawing.Size(176, 24)
        Me.labAmtData.TabIndex = 16
        '
        'labAcctName
        '
        Me.labAcctName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAcctName.Location = New System.Drawing.Point(232, 24)
        Me.labAcctName.Name = "labAcctName"
        Me.labAcctName.Size = New System.Drawing.Size(312, 16)
        Me.labAcctName.TabIndex = 45
        Me.labAcctName.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'labQty
        '
        Me.labQty.Appearance = System.Windows.Forms.Appearance.Button
        Me.labQty.BackColor = System.Drawing.SystemColors.Control
        Me.labQty.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQty.Location = New System.Drawing.Point(0, 64)
        Me.labQty.Name = "labQty"
        Me.labQty.Size = New System.Drawing.Size(56, 24)
        Me.labQty.TabIndex = 27
        Me.labQty.Text = "Qty"
        '
        'labPrc
        '
        Me.labPrc.Appearance = System.Windows.Forms.Appearance.Button
        Me.labPrc.BackColor = System.Drawing.SystemColors.Control
        Me.labPrc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPrc.Location = New System.Drawing.Point(0, 32)
        Me.labPrc.Name = "labPrc"
        Me.labPrc.Size = New System.Drawing.Size(56, 24)
        Me.labPrc.TabIndex = 26
        Me.labPrc.Text = "Price"
        '
        'labStk
        '
        Me.labStk.Appearance = System.Windows.Forms.Appearance.Button
        Me.labStk.BackColor = System.Drawing.SystemColors.Control
        Me.labStk.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStk.Location = New System.Drawing.Point(0, 0)
        Me.labStk.Name = "labStk"
        Me.labStk.Size = New System.Drawing.Size(56, 24)
        Me.labStk.TabIndex = 25
        Me.labStk.Text = "Stock"
        '
        'labAcct
        '
        Me.labAcct.Appearance = System.Windows.Forms.Appearance.Button
        Me.labAcct.BackColor = System.Drawing.SystemColors.Control
        Me.labAcct.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAcct.Location = New System.Drawing.Point(176, 0)
        Me.labAcct.Name = "labAcct"
        Me.labAcct.Size = New System.Drawing.Size(56, 24)
        Me.labAcct.TabIndex = 23
        Me.labAcct.Text = "Acct"
        '
        'txtQty
        '
        Me.txtQty.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQty.Location = New System.Drawing.Point(56, 64)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(88, 26)
        Me.txtQty.TabIndex = 5
        Me.txtQty.Text = ""
        '
        'cbbAccount
        '
        Me.cbbAccount.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbbAccount.Location = New System.Drawing.Point(232, 0)
        Me.cbbAccount.Name = "cbbAccount"
        Me.cbbAccount.Size = New System.Drawing.Size(104, 27)
        Me.cbbAccount.TabIndex = 2
        '
        'labF
        '
        Me.labF.BackColor = System.Drawing.Color.White
        Me.labF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labF.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labF.ForeColor = System.Drawing.Color.Black
        Me.labF.Location = New System.Drawing.Point(288, 48)
        Me.labF.Name = "labF"
        Me.labF.Size = New System.Drawing.Size(16, 16)
        Me.labF.TabIndex = 38
        Me.labF.Text = "F"
        Me.labF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labS
        '
        Me.labS.BackColor = System.Drawing.Color.White
        Me.labS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labS.ForeColor = System.Drawing.Color.Black
        Me.labS.Location = New System.Drawing.Point(272, 48)
        Me.labS.Name = "labS"
        Me.labS.Size = New System.Drawing.Size(16, 16)
        Me.labS.TabIndex = 35
        Me.labS.Text = "S"
        Me.labS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAcctS
        '
        Me.btnAcctS.Location = New System.Drawing.Point(336, 0)
        Me.btnAcctS.Name = "btnAcctS"
        Me.btnAcctS.Size = New System.Drawing.Size(24, 24)
        Me.btnAcctS.TabIndex = 22
        Me.btnAcctS.Text = "Button2"
        '
        'btnQtyDn
        '
        Me.btnQtyDn.BackColor = System.Drawing.SystemColors.Control
        Me.btnQtyDn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQtyDn.ImageIndex = 1
        Me.btnQtyDn.ImageList = Me.ImageList1
        Me.btnQtyDn.Location = New System.Drawing.Point(144, 80)
        Me.btnQtyDn.Name = "btnQtyDn"
        Me.btnQtyDn.Size = New System.Drawing.Size(24, 16)
        Me.btnQtyDn.TabIndex = 9
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(18, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnQtyUp
        '
        Me.btnQtyUp.BackColor = System.Drawing.SystemColors.Control
        Me.btnQtyUp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQtyUp.ImageIndex = 0
        Me.btnQtyUp.ImageList = Me.ImageList1
        Me.btnQtyUp.Location = New System.Drawing.Point(144, 64)
        Me.btnQtyUp.Name = "btnQtyUp"
        Me.btnQtyUp.Size = New System.Drawing.Size(24, 16)
        Me.btnQtyUp.TabIndex = 8
        '
        'btnPrcDn
        '
        Me.btnPrcDn.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrcDn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrcDn.ImageIndex = 1
        Me.btnPrcDn.ImageList = Me.ImageList1
        Me.btnPrcDn.Location = New System.Drawing.Point(144, 40)
        Me.btnPrcDn.Name = "btnPrcDn"
        Me.btnPrcDn.Size = New System.Drawing.Size(24, 16)
        Me.btnPrcDn.TabIndex = 7
        '
        'btnPrcUp
        '
        Me.btnPrcUp.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrcUp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrcUp.ImageIndex = 0
        Me.btnPrcUp.ImageList = Me.ImageList1
        Me.btnPrcUp.Location = New System.Drawing.Point(144, 24)
        Me.btnPrcUp.Name = "btnPrcUp"
        Me.btnPrcUp.Size = New System.Drawing.Size(24, 16)
        Me.btnPrcUp.TabIndex = 6
        '
        'btnStockS
        '
        Me.btnStockS.Location = New System.Drawing.Point(144, 0)
        Me.btnStockS.Name = "btnStockS"
        Me.btnStockS.Size = New System.Drawing.Size(24, 24)
        Me.btnStockS.TabIndex = 24
        Me.btnStockS.Text = "Button1"
        '
        'txtPrice
        '
        Me.txtPrice.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice.Location = New System.Drawing.Point(56, 32)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(88, 26)
        Me.txtPrice.TabIndex = 4
        Me.txtPrice.Text = ""
        '
        'txtStock
        '
        Me.txtStock.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock.Location = New System.Drawing.Point(56, 0)
        Me.txtStock.Name = "txtStock"
        Me.txtStock.Size = New System.Drawing.Size(88, 26)
        Me.txtStock.TabIndex = 3
        Me.txtStock.Text = ""
        '
        'labMessage
        '
        Me.labMessage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMessage.Location = New System.Drawing.Point(232, 40)
        Me.labMessage.Name = "labMessage"
        Me.labMessage.Size = New System.Drawing.Size(120, 16)
        Me.labMessage.TabIndex = 33
        Me.labMessage.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cbStore
        '
        Me.cbStore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbStore.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbStore.Location = New System.Drawing.Point(304, 176)
        Me.cbStore.Name = "cbStore"
        Me.cbStore.Size = New System.Drawing.Size(56, 16)
        Me.cbStore.TabIndex = 10
        Me.cbStore.Text = "Store"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Location = New System.Drawing.Point(232, 168)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(56, 32)
        Me.btnClear.TabIndex = 13
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 1500
        Me.ToolTip1.ReshowDelay = 1500
        '
        'ctlOrder
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.cbStore)
        Me.Controls.Add(Me.c1fgQty)
        Me.Controls.Add(Me.spType)
        Me.Controls.Add(Me.spInfo)
        Me.Controls.Add(Me.btnBuy)
        Me.Controls.Add(Me.btnSell)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlOrder"
        Me.Size = New System.Drawing.Size(360, 200)
        CType(Me.c1fgQty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spType.ResumeLayout(False)
        Me.spInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
