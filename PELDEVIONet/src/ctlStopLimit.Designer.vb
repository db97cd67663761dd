<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlStopLimit
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents gbInput As System.Windows.Forms.GroupBox
    Friend WithEvents gbOrder As System.Windows.Forms.GroupBox
    Friend WithEvents labStock As System.Windows.Forms.Label
    Friend WithEvents labPrice As System.Windows.Forms.Label
    Friend WithEvents txtPrice As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents txtStock As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents c1fgMain As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnAcctSearch As System.Windows.Forms.Button
    Friend WithEvents gbComparator As System.Windows.Forms.GroupBox
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents cbbInSide As System.Windows.Forms.ComboBox
    Friend WithEvents txtInPrice As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents cbbInType As System.Windows.Forms.ComboBox
    Friend WithEvents txtInQuantity As PELDEVIO.Net.ctlTextboxQuantity
    Friend WithEvents labInType As System.Windows.Forms.Label
    Friend WithEvents labInSide As System.Windows.Forms.Label
    Friend WithEvents labInQuantity As System.Windows.Forms.Label
    Friend WithEvents labInPrice As System.Windows.Forms.Label
    Friend WithEvents labAccount As System.Windows.Forms.Label
    Friend WithEvents cbbComparator As System.Windows.Forms.ComboBox
#Region "Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlStopLimit))
        Me.gbInput = New System.Windows.Forms.GroupBox
        Me.gbOrder = New System.Windows.Forms.GroupBox
        Me.cbbInSide = New System.Windows.Forms.ComboBox
        Me.labInStock = New System.Windows.Forms.Label
        Me.labInPrice = New System.Windows.Forms.Label
        Me.btnInPrcUp = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnInPrcDn = New System.Windows.Forms.Button
        Me.labInQuantity = New System.Windows.Forms.Label
        Me.labInSide = New System.Windows.Forms.Label
        Me.labInType = New System.Windows.Forms.Label
        Me.cbbInType = New System.Windows.Forms.ComboBox
        Me.txtInPrice = New PELDEVIO.Net.ctlHighLightTextBox
        Me.txtInQuantity = New PELDEVIO.Net.ctlTextboxQuantity
        Me.txtInStock = New PELDEVIO.Net.ctlHighLightTextBox
        Me.gbComparator = New System.Windows.Forms.GroupBox
        Me.txtStock = New PELDEVIO.Net.ctlHighLightTextBox
        Me.txtPrice = New PELDEVIO.Net.ctlHighLightTextBox
        Me.cbbComparator = New System.Windows.Forms.ComboBox
        Me.cbbType = New System.Windows.Forms.ComboBox
        Me.labPrice = New System.Windows.Forms.Label
        Me.labComparator = New System.Windows.Forms.Label
        Me.labType = New System.Windows.Forms.Label
        Me.labStock = New System.Windows.Forms.Label
        Me.btnPrcDn = New System.Windows.Forms.Button
        Me.btnPrcUp = New System.Windows.Forms.Button
        Me.cbbAccount = New PELDEVIO.Net.ctlComboBoxAccount
        Me.labName = New System.Windows.Forms.Label
        Me.btnAcctSearch = New System.Windows.Forms.Button
        Me.labAccount = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.c1fgMain = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.labStop = New System.Windows.Forms.Label
        Me.gbInput.SuspendLayout()
        Me.gbOrder.SuspendLayout()
        Me.gbComparator.SuspendLayout()
        CType(Me.c1fgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbInput
        '
        Me.gbInput.Controls.Add(Me.gbOrder)
        Me.gbInput.Controls.Add(Me.gbComparator)
        Me.gbInput.Controls.Add(Me.cbbAccount)
        Me.gbInput.Controls.Add(Me.labName)
        Me.gbInput.Controls.Add(Me.btnAcctSearch)
        Me.gbInput.Controls.Add(Me.labAccount)
        Me.gbInput.Location = New System.Drawing.Point(0, 0)
        Me.gbInput.Name = "gbInput"
        Me.gbInput.Size = New System.Drawing.Size(464, 192)
        Me.gbInput.TabIndex = 0
        Me.gbInput.TabStop = False
        '
        'gbOrder
        '
        Me.gbOrder.Controls.Add(Me.cbbInSide)
        Me.gbOrder.Controls.Add(Me.labInStock)
        Me.gbOrder.Controls.Add(Me.labInPrice)
        Me.gbOrder.Controls.Add(Me.btnInPrcUp)
        Me.gbOrder.Controls.Add(Me.btnInPrcDn)
        Me.gbOrder.Controls.Add(Me.labInQuantity)
        Me.gbOrder.Controls.Add(Me.labInSide)
        Me.gbOrder.Controls.Add(Me.labInType)
        Me.gbOrder.Controls.Add(Me.cbbInType)
        Me.gbOrder.Controls.Add(Me.txtInPrice)
        Me.gbOrder.Controls.Add(Me.txtInQuantity)
        Me.gbOrder.Controls.Add(Me.txtInStock)
        Me.gbOrder.Location = New System.Drawing.Point(232, 40)
        Me.gbOrder.Name = "gbOrder"
        Me.gbOrder.Size = New System.Drawing.Size(224, 152)
        Me.gbOrder.TabIndex = 32
        Me.gbOrder.TabStop = False
        '
        'cbbInSide
        '
        Me.cbbInSide.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbInSide.Items.AddRange(New Object() {"B", "A"})
        Me.cbbInSide.Location = New System.Drawing.Point(56, 112)
        Me.cbbInSide.Name = "cbbInSide"
        Me.cbbInSide.Size = New System.Drawing.Size(56, 24)
        Me.cbbInSide.TabIndex = 25
        '
        'labInStock
        '
        Me.labInStock.Location = New System.Drawing.Point(16, 16)
        Me.labInStock.Name = "labInStock"
        Me.labInStock.Size = New System.Drawing.Size(72, 24)
        Me.labInStock.TabIndex = 18
        Me.labInStock.Text = "Stock"
        Me.labInStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labInPrice
        '
        Me.labInPrice.Location = New System.Drawing.Point(16, 48)
        Me.labInPrice.Name = "labInPrice"
        Me.labInPrice.Size = New System.Drawing.Size(72, 24)
        Me.labInPrice.TabIndex = 20
        Me.labInPrice.Text = "Price"
        Me.labInPrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnInPrcUp
        '
        Me.btnInPrcUp.BackColor = System.Drawing.SystemColors.Control
        Me.btnInPrcUp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInPrcUp.ImageIndex = 0
        Me.btnInPrcUp.ImageList = Me.ImageList1
        Me.btnInPrcUp.Location = New System.Drawing.Point(184, 48)
        Me.btnInPrcUp.Name = "btnInPrcUp"
        Me.btnInPrcUp.Size = New System.Drawing.Size(24, 16)
        Me.btnInPrcUp.TabIndex = 29
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(18, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnInPrcDn
        '
        Me.btnInPrcDn.BackColor = System.Drawing.SystemColors.Control
        Me.btnInPrcDn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInPrcDn.ImageIndex = 1
        Me.btnInPrcDn.ImageList = Me.ImageList1
        Me.btnInPrcDn.Location = New System.Drawing.Point(184, 64)
        Me.btnInPrcDn.Name = "btnInPrcDn"
        Me.btnInPrcDn.Size = New System.Drawing.Size(24, 16)
        Me.btnInPrcDn.TabIndex = 30
        '
        'labInQuantity
        '
        Me.labInQuantity.Location = New System.Drawing.Point(16, 80)
        Me.labInQuantity.Name = "labInQuantity"
        Me.labInQuantity.Size = New System.Drawing.Size(72, 24)
        Me.labInQuantity.TabIndex = 22
        Me.labInQuantity.Text = "Quantity"
        Me.labInQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labInSide
        '
        Me.labInSide.Location = New System.Drawing.Point(16, 112)
        Me.labInSide.Name = "labInSide"
        Me.labInSide.Size = New System.Drawing.Size(48, 24)
        Me.labInSide.TabIndex = 24
        Me.labInSide.Text = "Side"
        Me.labInSide.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labInType
        '
        Me.labInType.Location = New System.Drawing.Point(128, 112)
        Me.labInType.Name = "labInType"
        Me.labInType.Size = New System.Drawing.Size(40, 24)
        Me.labInType.TabIndex = 26
        Me.labInType.Text = "Type"
        Me.labInType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbbInType
        '
        Me.cbbInType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbInType.Items.AddRange(New Object() {"E", "S", "I", "A"})
        Me.cbbInType.Location = New System.Drawing.Point(168, 112)
        Me.cbbInType.Name = "cbbInType"
        Me.cbbInType.Size = New System.Drawing.Size(40, 24)
        Me.cbbInType.TabIndex = 27
        '
        'txtInPrice
        '
        Me.txtInPrice.Location = New System.Drawing.Point(88, 48)
        Me.txtInPrice.Name = "txtInPrice"
        Me.txtInPrice.Size = New System.Drawing.Size(96, 22)
        Me.txtInPrice.TabIndex = 21
        Me.txtInPrice.Text = ""
        '
        'txtInQuantity
        '
        Me.txtInQuantity.Location = New System.Drawing.Point(88, 80)
        Me.txtInQuantity.Name = "txtInQuantity"
        Me.txtInQuantity.Size = New System.Drawing.Size(120, 22)
        Me.txtInQuantity.TabIndex = 28
        Me.txtInQuantity.Text = ""
        '
        'txtInStock
        '
        Me.txtInStock.Location = New System.Drawing.Point(88, 16)
        Me.txtInStock.Name = "txtInStock"
        Me.txtInStock.Size = New System.Drawing.Size(120, 22)
        Me.txtInStock.TabIndex = 19
        Me.txtInStock.Text = ""
        '
        'gbComparator
        '
        Me.gbComparator.Controls.Add(Me.txtStock)
        Me.gbComparator.Controls.Add(Me.txtPrice)
        Me.gbComparator.Controls.Add(Me.cbbComparator)
        Me.gbComparator.Controls.Add(Me.cbbType)
        Me.gbComparator.Controls.Add(Me.labPrice)
        Me.gbComparator.Controls.Add(Me.labComparator)
        Me.gbComparator.Controls.Add(Me.labType)
        Me.gbComparator.Controls.Add(Me.labStock)
        Me.gbComparator.Controls.Add(Me.btnPrcDn)
        Me.gbComparator.Controls.Add(Me.btnPrcUp)
        Me.gbComparator.Location = New System.Drawing.Point(8, 40)
        Me.gbComparator.Name = "gbComparator"
        Me.gbComparator.Size = New System.Drawing.Size(224, 152)
        Me.gbComparator.TabIndex = 31
        Me.gbComparator.TabStop = False
        '
        'txtStock
        '
        Me.txtStock.Location = New System.Drawing.Point(96, 16)
        Me.txtStock.Name = "txtStock"
        Me.txtStock.Size = New System.Drawing.Size(112, 22)
        Me.txtStock.TabIndex = 8
        Me.txtStock.Text = ""
        '
        'txtPrice
        '
        Me.txtPrice.Location = New System.Drawing.Point(96, 112)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(88, 22)
        Me.txtPrice.TabIndex = 7
        Me.txtPrice.Text = ""
        '
        'cbbComparator
        '
        Me.cbbComparator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbComparator.Items.AddRange(New Object() {">=", "<="})
        Me.cbbComparator.Location = New System.Drawing.Point(96, 80)
        Me.cbbComparator.Name = "cbbComparator"
        Me.cbbComparator.Size = New System.Drawing.Size(112, 24)
        Me.cbbComparator.TabIndex = 6
        '
        'cbbType
        '
        Me.cbbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbType.Items.AddRange(New Object() {"Bid", "Ask", "Nominal"})
        Me.cbbType.Location = New System.Drawing.Point(96, 48)
        Me.cbbType.Name = "cbbType"
        Me.cbbType.Size = New System.Drawing.Size(112, 24)
        Me.cbbType.TabIndex = 5
        '
        'labPrice
        '
        Me.labPrice.Location = New System.Drawing.Point(16, 112)
        Me.labPrice.Name = "labPrice"
        Me.labPrice.Size = New System.Drawing.Size(104, 24)
        Me.labPrice.TabIndex = 3
        Me.labPrice.Text = "Target Price"
        Me.labPrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labComparator
        '
        Me.labComparator.Location = New System.Drawing.Point(16, 80)
        Me.labComparator.Name = "labComparator"
        Me.labComparator.Size = New System.Drawing.Size(104, 24)
        Me.labComparator.TabIndex = 2
        Me.labComparator.Text = "Comparator"
        Me.labComparator.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labType
        '
        Me.labType.Location = New System.Drawing.Point(16, 48)
        Me.labType.Name = "labType"
        Me.labType.Size = New System.Drawing.Size(104, 24)
        Me.labType.TabIndex = 1
        Me.labType.Text = "B/A/N"
        Me.labType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labStock
        '
        Me.labStock.Location = New System.Drawing.Point(16, 16)
        Me.labStock.Name = "labStock"
        Me.labStock.Size = New System.Drawing.Size(104, 24)
        Me.labStock.TabIndex = 0
        Me.labStock.Text = "Stock"
        Me.labStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPrcDn
        '
        Me.btnPrcDn.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrcDn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrcDn.ImageIndex = 1
        Me.btnPrcDn.ImageList = Me.ImageList1
        Me.btnPrcDn.Location = New System.Drawing.Point(184, 128)
        Me.btnPrcDn.Name = "btnPrcDn"
        Me.btnPrcDn.Size = New System.Drawing.Size(24, 16)
        Me.btnPrcDn.TabIndex = 14
        '
        'btnPrcUp
        '
        Me.btnPrcUp.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrcUp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrcUp.ImageIndex = 0
        Me.btnPrcUp.ImageList = Me.ImageList1
        Me.btnPrcUp.Location = New System.Drawing.Point(184, 112)
        Me.btnPrcUp.Name = "btnPrcUp"
        Me.btnPrcUp.Size = New System.Drawing.Size(24, 16)
        Me.btnPrcUp.TabIndex = 13
        '
        'cbbAccount
        '
        Me.cbbAccount.Location = New System.Drawing.Point(80, 16)
        Me.cbbAccount.Name = "cbbAccount"
        Me.cbbAccount.Size = New System.Drawing.Size(112, 24)
        Me.cbbAccount.TabIndex = 17
        '
        'labName
        '
        Me.labName.Location = New System.Drawing.Point(216, 8)
        Me.labName.Name = "labName"
        Me.labName.Size = New System.Drawing.Size(240, 32)
        Me.labName.TabIndex = 15
        Me.labName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAcctSearch
        '
        Me.btnAcctSearch.Location = New System.Drawing.Point(192, 16)
        Me.btnAcctSearch.Name = "btnAcctSearch"
        Me.btnAcctSearch.Size = New System.Drawing.Size(24, 24)
        Me.btnAcctSearch.TabIndex = 12
        Me.btnAcctSearch.Text = "S"
        '
        'labAccount
        '
        Me.labAccount.Location = New System.Drawing.Point(8, 16)
        Me.labAccount.Name = "labAccount"
        Me.labAccount.Size = New System.Drawing.Size(80, 24)
        Me.labAccount.TabIndex = 9
        Me.labAccount.Text = "Account"
        Me.labAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(512, 96)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(96, 32)
        Me.btnAdd.TabIndex = 11
        Me.btnAdd.Text = "Add"
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(512, 144)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(96, 32)
        Me.btnRemove.TabIndex = 13
        Me.btnRemove.Text = "Remove"
        '
        'c1fgMain
        '
        Me.c1fgMain.ColumnInfo = "13,1,0,0,0,95,Columns:0{Width:28;Visible:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:51;Caption:""ACCode"";AllowDragging:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:4;AllowDragging:False;AllowResizing:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:41;Caption:""Stock"";AllowDragging:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:40;Caption:""CompareType"";AllowDragging:False;Sty" & _
            "le:""ComboList:""""|B|A|L"""";"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:35;Caption:""Comparator"";AllowDragging:False;Style:""ComboList:""""|>=|<="""";"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:57;Caption:""Targt Price"";AllowDragging:Fa" & _
            "lse;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:4;AllowDragging:False;AllowResizing:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Width:42;Caption:""Stock"";AllowDragging:False;Style:""TextAlign:GeneralCenter;ImageAlign:Ce" & _
            "nterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Width:42;Caption:""Price"";AllowDragging:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "10{Width:70;Caption:""Quantity"";AllowDragging:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "11{Width:38;Capti" & _
            "on:""Side"";AllowDragging:False;Style:""ComboList:""""|B|A"""";"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "12{Width:38;Caption:""Type"";AllowDragging:False;Style:""ComboList:""""|E|S|I|A"""";"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgMain.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgMain.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.c1fgMain.Location = New System.Drawing.Point(0, 192)
        Me.c1fgMain.Name = "c1fgMain"
        Me.c1fgMain.Rows.Count = 1
        Me.c1fgMain.Rows.DefaultSize = 19
        Me.c1fgMain.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgMain.Size = New System.Drawing.Size(648, 192)
        Me.c1fgMain.StyleInfo = "Normal{Font:Arial, 9.75pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:172, 208, 208;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDar" & _
            "k,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,Co" & _
            "ntrolDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Sub" & _
            "total0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            ""
        Me.c1fgMain.TabIndex = 1
        '
        'labStop
        '
        Me.labStop.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStop.Location = New System.Drawing.Point(472, 0)
        Me.labStop.Name = "labStop"
        Me.labStop.Size = New System.Drawing.Size(168, 88)
        Me.labStop.TabIndex = 14
        Me.labStop.Text = "Stop Limit"
        Me.labStop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ctlStopLimit
        '
        Me.Controls.Add(Me.labStop)
        Me.Controls.Add(Me.c1fgMain)
        Me.Controls.Add(Me.gbInput)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnAdd)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlStopLimit"
        Me.Size = New System.Drawing.Size(648, 384)
        Me.gbInput.ResumeLayout(False)
        Me.gbOrder.ResumeLayout(False)
        Me.gbComparator.ResumeLayout(False)
        CType(Me.c1fgMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents labComparator As System.Windows.Forms.Label
    Friend WithEvents labName As System.Windows.Forms.Label
    Friend WithEvents cbbType As System.Windows.Forms.ComboBox
    Friend WithEvents btnPrcDn As System.Windows.Forms.Button
    Friend WithEvents btnPrcUp As System.Windows.Forms.Button
    Friend WithEvents labType As System.Windows.Forms.Label
    Friend WithEvents cbbAccount As PELDEVIO.Net.ctlComboBoxAccount
    Friend WithEvents txtInStock As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents labInStock As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents labStop As System.Windows.Forms.Label
    Friend WithEvents btnInPrcUp As System.Windows.Forms.Button
    Friend WithEvents btnInPrcDn As System.Windows.Forms.Button
#End Region

End Class
