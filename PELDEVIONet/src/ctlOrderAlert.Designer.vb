Partial Class ctlOrderAlert
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents gbInput As System.Windows.Forms.GroupBox
    Friend WithEvents labStock As System.Windows.Forms.Label
    Friend WithEvents labPrice As System.Windows.Forms.Label
    Friend WithEvents txtPrice As ctlHighLightTextBox
    Friend WithEvents txtStock As ctlHighLightTextBox
    Friend WithEvents c1fgMain As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnAmend As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnAcctSearch As System.Windows.Forms.Button
    Friend WithEvents labAccount As System.Windows.Forms.Label
    Friend WithEvents labAlert As System.Windows.Forms.Label
    Friend WithEvents cbbComparator As System.Windows.Forms.ComboBox
    Friend WithEvents labComparator As System.Windows.Forms.Label
    Friend WithEvents labName As System.Windows.Forms.Label
    Friend WithEvents cbbType As System.Windows.Forms.ComboBox
    Friend WithEvents btnPrcDn As System.Windows.Forms.Button
    Friend WithEvents btnPrcUp As System.Windows.Forms.Button
    Friend WithEvents labType As System.Windows.Forms.Label
    Friend WithEvents cbbAccount As ctlComboBoxAccount

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlOrderAlert))
        Me.gbInput = New System.Windows.Forms.GroupBox
        Me.cbbAccount = New ctlComboBoxAccount
        Me.labName = New System.Windows.Forms.Label
        Me.btnPrcDn = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnPrcUp = New System.Windows.Forms.Button
        Me.btnAcctSearch = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.labAccount = New System.Windows.Forms.Label
        Me.txtStock = New ctlHighLightTextBox
        Me.txtPrice = New ctlHighLightTextBox
        Me.cbbComparator = New System.Windows.Forms.ComboBox
        Me.cbbType = New System.Windows.Forms.ComboBox
        Me.labPrice = New System.Windows.Forms.Label
        Me.labComparator = New System.Windows.Forms.Label
        Me.labType = New System.Windows.Forms.Label
        Me.labStock = New System.Windows.Forms.Label
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btnAmend = New System.Windows.Forms.Button
        Me.c1fgMain = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.labAlert = New System.Windows.Forms.Label
        Me.gbInput.SuspendLayout()
        CType(Me.c1fgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbInput
        '
        Me.gbInput.Controls.Add(Me.cbbAccount)
        Me.gbInput.Controls.Add(Me.labName)
        Me.gbInput.Controls.Add(Me.btnPrcDn)
        Me.gbInput.Controls.Add(Me.btnPrcUp)
        Me.gbInput.Controls.Add(Me.btnAcctSearch)
        Me.gbInput.Controls.Add(Me.btnAdd)
        Me.gbInput.Controls.Add(Me.labAccount)
        Me.gbInput.Controls.Add(Me.txtStock)
        Me.gbInput.Controls.Add(Me.txtPrice)
        Me.gbInput.Controls.Add(Me.cbbComparator)
        Me.gbInput.Controls.Add(Me.cbbType)
        Me.gbInput.Controls.Add(Me.labPrice)
        Me.gbInput.Controls.Add(Me.labComparator)
        Me.gbInput.Controls.Add(Me.labType)
        Me.gbInput.Controls.Add(Me.labStock)
        Me.gbInput.Location = New System.Drawing.Point(424, 104)
        Me.gbInput.Name = "gbInput"
        Me.gbInput.Size = New System.Drawing.Size(216, 272)
        Me.gbInput.TabIndex = 0
        Me.gbInput.TabStop = False
        '
        'cbbAccount
        '
        Me.cbbAccount.Location = New System.Drawing.Point(72, 16)
        Me.cbbAccount.Name = "cbbAccount"
        Me.cbbAccount.Size = New System.Drawing.Size(112, 24)
        Me.cbbAccount.TabIndex = 17
        '
        'labName
        '
        Me.labName.Location = New System.Drawing.Point(8, 48)
        Me.labName.Name = "labName"
        Me.labName.Size = New System.Drawing.Size(200, 32)
        Me.labName.TabIndex = 15
        Me.labName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPrcDn
        '
        Me.btnPrcDn.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrcDn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrcDn.ImageIndex = 0
        Me.btnPrcDn.ImageList = Me.ImageList1
        Me.btnPrcDn.Location = New System.Drawing.Point(184, 200)
        Me.btnPrcDn.Name = "btnPrcDn"
        Me.btnPrcDn.Size = New System.Drawing.Size(24, 16)
        Me.btnPrcDn.TabIndex = 14
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(18, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        '
        'btnPrcUp
        '
        Me.btnPrcUp.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrcUp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrcUp.ImageIndex = 1
        Me.btnPrcUp.ImageList = Me.ImageList1
        Me.btnPrcUp.Location = New System.Drawing.Point(184, 184)
        Me.btnPrcUp.Name = "btnPrcUp"
        Me.btnPrcUp.Size = New System.Drawing.Size(24, 16)
        Me.btnPrcUp.TabIndex = 13
        '
        'btnAcctSearch
        '
        Me.btnAcctSearch.Location = New System.Drawing.Point(184, 16)
        Me.btnAcctSearch.Name = "btnAcctSearch"
        Me.btnAcctSearch.Size = New System.Drawing.Size(24, 24)
        Me.btnAcctSearch.TabIndex = 12
        Me.btnAcctSearch.Text = "S"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(60, 224)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(96, 32)
        Me.btnAdd.TabIndex = 11
        Me.btnAdd.Text = "Add"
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
        'txtStock
        '
        Me.txtStock.Location = New System.Drawing.Point(96, 80)
        Me.txtStock.Name = "txtStock"
        Me.txtStock.Size = New System.Drawing.Size(112, 22)
        Me.txtStock.TabIndex = 8
        Me.txtStock.Text = ""
        '
        'txtPrice
        '
        Me.txtPrice.Location = New System.Drawing.Point(96, 184)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(88, 22)
        Me.txtPrice.TabIndex = 7
        Me.txtPrice.Text = ""
        '
        'cbbComparator
        '
        Me.cbbComparator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbComparator.Items.AddRange(New Object() {">=", "<="})
        Me.cbbComparator.Location = New System.Drawing.Point(96, 152)
        Me.cbbComparator.Name = "cbbComparator"
        Me.cbbComparator.Size = New System.Drawing.Size(112, 24)
        Me.cbbComparator.TabIndex = 6
        '
        'cbbType
        '
        Me.cbbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbType.Items.AddRange(New Object() {"Bid", "Ask", "Last"})
        Me.cbbType.Location = New System.Drawing.Point(96, 120)
        Me.cbbType.Name = "cbbType"
        Me.cbbType.Size = New System.Drawing.Size(112, 24)
        Me.cbbType.TabIndex = 5
        '
        'labPrice
        '
        Me.labPrice.Location = New System.Drawing.Point(8, 184)
        Me.labPrice.Name = "labPrice"
        Me.labPrice.Size = New System.Drawing.Size(104, 24)
        Me.labPrice.TabIndex = 3
        Me.labPrice.Text = "Target Price"
        Me.labPrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labComparator
        '
        Me.labComparator.Location = New System.Drawing.Point(8, 152)
        Me.labComparator.Name = "labComparator"
        Me.labComparator.Size = New System.Drawing.Size(104, 24)
        Me.labComparator.TabIndex = 2
        Me.labComparator.Text = "Comparator"
        Me.labComparator.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labType
        '
        Me.labType.Location = New System.Drawing.Point(8, 120)
        Me.labType.Name = "labType"
        Me.labType.Size = New System.Drawing.Size(104, 24)
        Me.labType.TabIndex = 1
        Me.labType.Text = "B/A/L"
        Me.labType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labStock
        '
        Me.labStock.Location = New System.Drawing.Point(8, 88)
        Me.labStock.Name = "labStock"
        Me.labStock.Size = New System.Drawing.Size(104, 24)
        Me.labStock.TabIndex = 0
        Me.labStock.Text = "Stock"
        Me.labStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(8, 344)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(96, 32)
        Me.btnRemove.TabIndex = 13
        Me.btnRemove.Text = "Remove"
        '
        'btnAmend
        '
        Me.btnAmend.Location = New System.Drawing.Point(232, 344)
        Me.btnAmend.Name = "btnAmend"
        Me.btnAmend.Size = New System.Drawing.Size(96, 32)
        Me.btnAmend.TabIndex = 12
        Me.btnAmend.Text = "Amend"
        Me.btnAmend.Visible = False
        '
        'c1fgMain
        '
        Me.c1fgMain.ColumnInfo = "7,1,0,0,0,95,Columns:0{Width:28;Visible:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:66;Caption:""ACCode"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:74;Caption:""Stoc" & _
            "k"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:71;Caption:""Type"";Style:""ComboList:""""|B|A|L"""";"";}" & _
            Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:75;Caption:""Comparator"";Style:""ComboList:""""|>=|<=""""" & _
            ";"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:74;Caption:""Targt Price"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:42;Caption:""Activ" & _
            "e"";Style:""DataType:System.Boolean;TextAlign:LeftCenter;ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.c1fgMain.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.c1fgMain.Location = New System.Drawing.Point(0, 0)
        Me.c1fgMain.Name = "c1fgMain"
        Me.c1fgMain.Rows.Count = 1
        Me.c1fgMain.Rows.DefaultSize = 19
        Me.c1fgMain.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgMain.Size = New System.Drawing.Size(416, 336)
        Me.c1fgMain.StyleInfo = "Normal{Font:Arial, 9.75pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:172, 208, 208;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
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
        Me.c1fgMain.TabIndex = 1
        '
        'labAlert
        '
        Me.labAlert.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAlert.Location = New System.Drawing.Point(424, 0)
        Me.labAlert.Name = "labAlert"
        Me.labAlert.Size = New System.Drawing.Size(216, 104)
        Me.labAlert.TabIndex = 14
        Me.labAlert.Text = "Stop Alert"
        Me.labAlert.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ctlOrderAlert
        '
        Me.Controls.Add(Me.labAlert)
        Me.Controls.Add(Me.c1fgMain)
        Me.Controls.Add(Me.gbInput)
        Me.Controls.Add(Me.btnAmend)
        Me.Controls.Add(Me.btnRemove)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlOrderAlert"
        Me.Size = New System.Drawing.Size(648, 384)
        Me.gbInput.ResumeLayout(False)
        CType(Me.c1fgMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
