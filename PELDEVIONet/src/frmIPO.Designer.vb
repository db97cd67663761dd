<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmIPO
    Inherits frmTransparentMoveResize

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents AxWebBrowser1 As AxSHDocVw.AxWebBrowser

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents c1fgIPO As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents gbIpoInput As System.Windows.Forms.GroupBox
    Friend WithEvents btnInACSearch As System.Windows.Forms.Button
    Friend WithEvents btnInSubmit As System.Windows.Forms.Button
    Friend WithEvents rbtnIn95 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnIn90 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnInFull As System.Windows.Forms.RadioButton
    Friend WithEvents labInType As System.Windows.Forms.Label
    Friend WithEvents labInQuantity As System.Windows.Forms.Label
    Friend WithEvents labInPrice As System.Windows.Forms.Label
    Friend WithEvents labInStock As System.Windows.Forms.Label
    Friend WithEvents labInACCode As System.Windows.Forms.Label
    Friend WithEvents gbIpoData As System.Windows.Forms.GroupBox
    Friend WithEvents labIpoDeadline As System.Windows.Forms.Label
    Friend WithEvents labIpoPrice As System.Windows.Forms.Label
    Friend WithEvents labIpoLot As System.Windows.Forms.Label
    Friend WithEvents labIpoStockName As System.Windows.Forms.Label
    Friend WithEvents labIpoStock As System.Windows.Forms.Label
    Friend WithEvents txtIpoDescription As ctlHighLightTextBox
    Friend WithEvents labIpoStockChiName As System.Windows.Forms.Label
    Friend WithEvents labIpoDeadlineD As System.Windows.Forms.Label
    Friend WithEvents labIpoPriceD As System.Windows.Forms.Label
    Friend WithEvents labIpoLotD As System.Windows.Forms.Label
    Friend WithEvents labIpoStockChiNameD As System.Windows.Forms.Label
    Friend WithEvents labIpoStockNameD As System.Windows.Forms.Label
    Friend WithEvents labIpoStockD As System.Windows.Forms.Label
    Friend WithEvents labAvailable As System.Windows.Forms.Label
    Friend WithEvents labRequirement As System.Windows.Forms.Label
    Friend WithEvents labAmount As System.Windows.Forms.Label
    Friend WithEvents labInterestRate As System.Windows.Forms.Label
    Friend WithEvents labHandlingFee As System.Windows.Forms.Label
    Friend WithEvents labQuantity As System.Windows.Forms.Label
    Friend WithEvents labPrice As System.Windows.Forms.Label
    Friend WithEvents labStock As System.Windows.Forms.Label
    Friend WithEvents labAECode As System.Windows.Forms.Label
    Friend WithEvents labName As System.Windows.Forms.Label
    Friend WithEvents labACCode As System.Windows.Forms.Label
    Friend WithEvents labAvailableD As System.Windows.Forms.Label
    Friend WithEvents labRequirementD As System.Windows.Forms.Label
    Friend WithEvents labAmountD As System.Windows.Forms.Label
    Friend WithEvents labInterestRateD As System.Windows.Forms.Label
    Friend WithEvents labHandlingFeeD As System.Windows.Forms.Label
    Friend WithEvents labQuantityD As System.Windows.Forms.Label
    Friend WithEvents labPriceD As System.Windows.Forms.Label
    Friend WithEvents labStockD As System.Windows.Forms.Label
    Friend WithEvents labAECodeD As System.Windows.Forms.Label
    Friend WithEvents labNameD As System.Windows.Forms.Label
    Friend WithEvents labACCodeD As System.Windows.Forms.Label
    Friend WithEvents labRequirementNote As System.Windows.Forms.Label
    Friend WithEvents labInterestRateNote As System.Windows.Forms.Label
    Friend WithEvents cbbInAccount As ctlComboBoxAccount
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents cbbInStock As System.Windows.Forms.ComboBox
    Friend WithEvents tpIPOInput As System.Windows.Forms.TabPage
    Friend WithEvents tpIpoDetails As System.Windows.Forms.TabPage
    Friend WithEvents btnDetailsComingIPO As System.Windows.Forms.Button
    Friend WithEvents cbbDetailsStock As System.Windows.Forms.ComboBox
    Friend WithEvents labDetailsStock As System.Windows.Forms.Label
    Friend WithEvents panDetails As System.Windows.Forms.Panel
    Friend WithEvents labIpoInterestDayD As System.Windows.Forms.Label
    Friend WithEvents labIpoInterestDay As System.Windows.Forms.Label
    Friend WithEvents rbtnIn100 As System.Windows.Forms.RadioButton
    Friend WithEvents txtInQuantityNum As System.Windows.Forms.TextBox
    Friend WithEvents btnShowAgreement As System.Windows.Forms.Button
    Friend WithEvents rbtnIn70 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnIn50 As System.Windows.Forms.RadioButton
    Friend WithEvents txtInQuantity As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtInPrice As ctlHighLightTextBox
    Friend WithEvents labLoading As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmIPO))
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tpIPOInput = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.labNameD = New System.Windows.Forms.Label
        Me.labACCodeD = New System.Windows.Forms.Label
        Me.labRequirementNote = New System.Windows.Forms.Label
        Me.labInterestRateNote = New System.Windows.Forms.Label
        Me.labAvailable = New System.Windows.Forms.Label
        Me.labRequirement = New System.Windows.Forms.Label
        Me.labAmount = New System.Windows.Forms.Label
        Me.labInterestRate = New System.Windows.Forms.Label
        Me.labHandlingFee = New System.Windows.Forms.Label
        Me.labQuantity = New System.Windows.Forms.Label
        Me.labPrice = New System.Windows.Forms.Label
        Me.labStock = New System.Windows.Forms.Label
        Me.labAECode = New System.Windows.Forms.Label
        Me.labName = New System.Windows.Forms.Label
        Me.labACCode = New System.Windows.Forms.Label
        Me.labAvailableD = New System.Windows.Forms.Label
        Me.labRequirementD = New System.Windows.Forms.Label
        Me.labAmountD = New System.Windows.Forms.Label
        Me.labInterestRateD = New System.Windows.Forms.Label
        Me.labHandlingFeeD = New System.Windows.Forms.Label
        Me.labQuantityD = New System.Windows.Forms.Label
        Me.labPriceD = New System.Windows.Forms.Label
        Me.labStockD = New System.Windows.Forms.Label
        Me.labAECodeD = New System.Windows.Forms.Label
        Me.c1fgIPO = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.gbIpoInput = New System.Windows.Forms.GroupBox
        Me.rbtnIn50 = New System.Windows.Forms.RadioButton
        Me.rbtnIn70 = New System.Windows.Forms.RadioButton
        Me.txtInQuantityNum = New System.Windows.Forms.TextBox
        Me.rbtnIn100 = New System.Windows.Forms.RadioButton
        Me.labLoading = New System.Windows.Forms.Label
        Me.txtInQuantity = New System.Windows.Forms.ComboBox
        Me.btnInACSearch = New System.Windows.Forms.Button
        Me.txtInPrice = New ctlHighLightTextBox
        Me.cbbInStock = New System.Windows.Forms.ComboBox
        Me.cbbInAccount = New ctlComboBoxAccount
        Me.btnInSubmit = New System.Windows.Forms.Button
        Me.rbtnIn95 = New System.Windows.Forms.RadioButton
        Me.rbtnIn90 = New System.Windows.Forms.RadioButton
        Me.rbtnInFull = New System.Windows.Forms.RadioButton
        Me.labInType = New System.Windows.Forms.Label
        Me.labInQuantity = New System.Windows.Forms.Label
        Me.labInPrice = New System.Windows.Forms.Label
        Me.labInStock = New System.Windows.Forms.Label
        Me.labInACCode = New System.Windows.Forms.Label
        Me.gbIpoData = New System.Windows.Forms.GroupBox
        Me.labIpoInterestDayD = New System.Windows.Forms.Label
        Me.labIpoDeadlineD = New System.Windows.Forms.Label
        Me.labIpoPriceD = New System.Windows.Forms.Label
        Me.labIpoLotD = New System.Windows.Forms.Label
        Me.labIpoStockChiNameD = New System.Windows.Forms.Label
        Me.labIpoStockNameD = New System.Windows.Forms.Label
        Me.labIpoStockD = New System.Windows.Forms.Label
        Me.labIpoInterestDay = New System.Windows.Forms.Label
        Me.labIpoDeadline = New System.Windows.Forms.Label
        Me.labIpoPrice = New System.Windows.Forms.Label
        Me.labIpoLot = New System.Windows.Forms.Label
        Me.labIpoStockChiName = New System.Windows.Forms.Label
        Me.labIpoStockName = New System.Windows.Forms.Label
        Me.labIpoStock = New System.Windows.Forms.Label
        Me.txtIpoDescription = New ctlHighLightTextBox
        Me.tpIpoDetails = New System.Windows.Forms.TabPage
        Me.AxWebBrowser1 = New AxSHDocVw.AxWebBrowser
        Me.panDetails = New System.Windows.Forms.Panel
        Me.btnDetailsComingIPO = New System.Windows.Forms.Button
        Me.cbbDetailsStock = New System.Windows.Forms.ComboBox
        Me.labDetailsStock = New System.Windows.Forms.Label
        Me.btnShowAgreement = New System.Windows.Forms.Button
        Me.tabMain.SuspendLayout()
        Me.tpIPOInput.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.c1fgIPO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbIpoInput.SuspendLayout()
        Me.gbIpoData.SuspendLayout()
        Me.tpIpoDetails.SuspendLayout()
        CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tpIPOInput)
        Me.tabMain.Controls.Add(Me.tpIpoDetails)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(776, 533)
        Me.tabMain.TabIndex = 0
        '
        'tpIPOInput
        '
        Me.tpIPOInput.Controls.Add(Me.Panel1)
        Me.tpIPOInput.Controls.Add(Me.c1fgIPO)
        Me.tpIPOInput.Controls.Add(Me.gbIpoInput)
        Me.tpIPOInput.Controls.Add(Me.gbIpoData)
        Me.tpIPOInput.Controls.Add(Me.txtIpoDescription)
        Me.tpIPOInput.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpIPOInput.Location = New System.Drawing.Point(4, 25)
        Me.tpIPOInput.Name = "tpIPOInput"
        Me.tpIPOInput.Size = New System.Drawing.Size(768, 504)
        Me.tpIPOInput.TabIndex = 0
        Me.tpIPOInput.Text = "IPO Input"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.labNameD)
        Me.Panel1.Controls.Add(Me.labACCodeD)
        Me.Panel1.Controls.Add(Me.labRequirementNote)
        Me.Panel1.Controls.Add(Me.labInterestRateNote)
        Me.Panel1.Controls.Add(Me.labAvailable)
        Me.Panel1.Controls.Add(Me.labRequirement)
        Me.Panel1.Controls.Add(Me.labAmount)
        Me.Panel1.Controls.Add(Me.labInterestRate)
        Me.Panel1.Controls.Add(Me.labHandlingFee)
        Me.Panel1.Controls.Add(Me.labQuantity)
        Me.Panel1.Controls.Add(Me.labPrice)
        Me.Panel1.Controls.Add(Me.labStock)
        Me.Panel1.Controls.Add(Me.labAECode)
        Me.Panel1.Controls.Add(Me.labName)
        Me.Panel1.Controls.Add(Me.labACCode)
        Me.Panel1.Controls.Add(Me.labAvailableD)
        Me.Panel1.Controls.Add(Me.labRequirementD)
        Me.Panel1.Controls.Add(Me.labAmountD)
        Me.Panel1.Controls.Add(Me.labInterestRateD)
        Me.Panel1.Controls.Add(Me.labHandlingFeeD)
        Me.Panel1.Controls.Add(Me.labQuantityD)
        Me.Panel1.Controls.Add(Me.labPriceD)
        Me.Panel1.Controls.Add(Me.labStockD)
        Me.Panel1.Controls.Add(Me.labAECodeD)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(320, 304)
        Me.Panel1.TabIndex = 34
        '
        'labNameD
        '
        Me.labNameD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labNameD.Location = New System.Drawing.Point(112, 32)
        Me.labNameD.Name = "labNameD"
        Me.labNameD.Size = New System.Drawing.Size(208, 24)
        Me.labNameD.TabIndex = 24
        '
        'labACCodeD
        '
        Me.labACCodeD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labACCodeD.Location = New System.Drawing.Point(112, 8)
        Me.labACCodeD.Name = "labACCodeD"
        Me.labACCodeD.Size = New System.Drawing.Size(208, 24)
        Me.labACCodeD.TabIndex = 23
        '
        'labRequirementNote
        '
        Me.labRequirementNote.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRequirementNote.Location = New System.Drawing.Point(8, 288)
        Me.labRequirementNote.Name = "labRequirementNote"
        Me.labRequirementNote.Size = New System.Drawing.Size(256, 16)
        Me.labRequirementNote.TabIndex = 22
        Me.labRequirementNote.Text = "#Include handling fee only. Not include interest."
        '
        'labInterestRateNote
        '
        Me.labInterestRateNote.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInterestRateNote.Location = New System.Drawing.Point(8, 272)
        Me.labInterestRateNote.Name = "labInterestRateNote"
        Me.labInterestRateNote.Size = New System.Drawing.Size(248, 16)
        Me.labInterestRateNote.TabIndex = 21
        Me.labInterestRateNote.Text = "*Subject to change. For reference only."
        '
        'labAvailable
        '
        Me.labAvailable.Location = New System.Drawing.Point(8, 248)
        Me.labAvailable.Name = "labAvailable"
        Me.labAvailable.Size = New System.Drawing.Size(96, 24)
        Me.labAvailable.TabIndex = 20
        Me.labAvailable.Text = "Available"
        Me.labAvailable.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labRequirement
        '
        Me.labRequirement.Location = New System.Drawing.Point(8, 224)
        Me.labRequirement.Name = "labRequirement"
        Me.labRequirement.Size = New System.Drawing.Size(96, 24)
        Me.labRequirement.TabIndex = 19
        Me.labRequirement.Text = "Requirement#"
        Me.labRequirement.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labAmount
        '
        Me.labAmount.Location = New System.Drawing.Point(8, 200)
        Me.labAmount.Name = "labAmount"
        Me.labAmount.Size = New System.Drawing.Size(96, 24)
        Me.labAmount.TabIndex = 18
        Me.labAmount.Text = "Amount"
        Me.labAmount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labInterestRate
        '
        Me.labInterestRate.Location = New System.Drawing.Point(8, 176)
        Me.labInterestRate.Name = "labInterestRate"
        Me.labInterestRate.Size = New System.Drawing.Size(96, 24)
        Me.labInterestRate.TabIndex = 17
        Me.labInterestRate.Text = "Interest rate*"
        Me.labInterestRate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labHandlingFee
        '
        Me.labHandlingFee.Location = New System.Drawing.Point(8, 152)
        Me.labHandlingFee.Name = "labHandlingFee"
        Me.labHandlingFee.Size = New System.Drawing.Size(96, 24)
        Me.labHandlingFee.TabIndex = 16
        Me.labHandlingFee.Text = "Handling Fee"
        Me.labHandlingFee.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labQuantity
        '
        Me.labQuantity.Location = New System.Drawing.Point(8, 128)
        Me.labQuantity.Name = "labQuantity"
        Me.labQuantity.Size = New System.Drawing.Size(96, 24)
        Me.labQuantity.TabIndex = 15
        Me.labQuantity.Text = "Quantity"
        Me.labQuantity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labPrice
        '
        Me.labPrice.Location = New System.Drawing.Point(8, 104)
        Me.labPrice.Name = "labPrice"
        Me.labPrice.Size = New System.Drawing.Size(96, 24)
        Me.labPrice.TabIndex = 14
        Me.labPrice.Text = "Price"
        Me.labPrice.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labStock
        '
        Me.labStock.Location = New System.Drawing.Point(8, 80)
        Me.labStock.Name = "labStock"
        Me.labStock.Size = New System.Drawing.Size(96, 24)
        Me.labStock.TabIndex = 13
        Me.labStock.Text = "Scty Code"
        Me.labStock.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labAECode
        '
        Me.labAECode.Location = New System.Drawing.Point(8, 56)
        Me.labAECode.Name = "labAECode"
        Me.labAECode.Size = New System.Drawing.Size(96, 24)
        Me.labAECode.TabIndex = 12
        Me.labAECode.Text = "AECode"
        Me.labAECode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labName
        '
        Me.labName.Location = New System.Drawing.Point(8, 32)
        Me.labName.Name = "labName"
        Me.labName.Size = New System.Drawing.Size(96, 24)
        Me.labName.TabIndex = 11
        Me.labName.Text = "Name"
        Me.labName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labACCode
        '
        Me.labACCode.Location = New System.Drawing.Point(8, 8)
        Me.labACCode.Name = "labACCode"
        Me.labACCode.Size = New System.Drawing.Size(96, 24)
        Me.labACCode.TabIndex = 10
        Me.labACCode.Text = "ACCode"
        Me.labACCode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labAvailableD
        '
        Me.labAvailableD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAvailableD.Location = New System.Drawing.Point(112, 248)
        Me.labAvailableD.Name = "labAvailableD"
        Me.labAvailableD.Size = New System.Drawing.Size(208, 24)
        Me.labAvailableD.TabIndex = 33
        '
        'labRequirementD
        '
        Me.labRequirementD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRequirementD.Location = New System.Drawing.Point(112, 224)
        Me.labRequirementD.Name = "labRequirementD"
        Me.labRequirementD.Size = New System.Drawing.Size(208, 24)
        Me.labRequirementD.TabIndex = 32
        '
        'labAmountD
        '
        Me.labAmountD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAmountD.Location = New System.Drawing.Point(112, 200)
        Me.labAmountD.Name = "labAmountD"
        Me.labAmountD.Size = New System.Drawing.Size(208, 24)
        Me.labAmountD.TabIndex = 31
        '
        'labInterestRateD
        '
        Me.labInterestRateD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInterestRateD.Location = New System.Drawing.Point(112, 176)
        Me.labInterestRateD.Name = "labInterestRateD"
        Me.labInterestRateD.Size = New System.Drawing.Size(208, 24)
        Me.labInterestRateD.TabIndex = 30
        '
        'labHandlingFeeD
        '
        Me.labHandlingFeeD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHandlingFeeD.Location = New System.Drawing.Point(112, 152)
        Me.labHandlingFeeD.Name = "labHandlingFeeD"
        Me.labHandlingFeeD.Size = New System.Drawing.Size(208, 24)
        Me.labHandlingFeeD.TabIndex = 29
        '
        'labQuantityD
        '
        Me.labQuantityD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQuantityD.Location = New System.Drawing.Point(112, 128)
        Me.labQuantityD.Name = "labQuantityD"
        Me.labQuantityD.Size = New System.Drawing.Size(208, 24)
        Me.labQuantityD.TabIndex = 28
        '
        'labPriceD
        '
        Me.labPriceD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPriceD.Location = New System.Drawing.Point(112, 104)
        Me.labPriceD.Name = "labPriceD"
        Me.labPriceD.Size = New System.Drawing.Size(208, 24)
        Me.labPriceD.TabIndex = 27
        '
        'labStockD
        '
        Me.labStockD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStockD.Location = New System.Drawing.Point(112, 80)
        Me.labStockD.Name = "labStockD"
        Me.labStockD.Size = New System.Drawing.Size(208, 24)
        Me.labStockD.TabIndex = 26
        '
        'labAECodeD
        '
        Me.labAECodeD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAECodeD.Location = New System.Drawing.Point(112, 56)
        Me.labAECodeD.Name = "labAECodeD"
        Me.labAECodeD.Size = New System.Drawing.Size(208, 24)
        Me.labAECodeD.TabIndex = 25
        '
        'c1fgIPO
        '
        Me.c1fgIPO.AllowEditing = False
        Me.c1fgIPO.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.c1fgIPO.ColumnInfo = "2,0,0,0,0,95,Columns:0{Width:100;Style:""TextAlign:RightCenter;"";}" & Microsoft.VisualBasic.ChrW(9) & "1{Width:120;Style:""TextAlign:LeftCenter;"";}" & Microsoft.VisualBasic.ChrW(9)
        Me.c1fgIPO.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgIPO.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.c1fgIPO.Location = New System.Drawing.Point(528, 0)
        Me.c1fgIPO.Name = "c1fgIPO"
        Me.c1fgIPO.Rows.Count = 1
        Me.c1fgIPO.Rows.DefaultSize = 19
        Me.c1fgIPO.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.c1fgIPO.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgIPO.Size = New System.Drawing.Size(240, 504)
        Me.c1fgIPO.StyleInfo = "Normal{Font:Arial, 9.75pt;}" & Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Microsoft.VisualBasic.ChrW(9) & _
            "Editor{}" & Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & _
            "Quantity{BackColor:255, 255, 221;}" & Microsoft.VisualBasic.ChrW(9)
        Me.c1fgIPO.TabIndex = 9
        '
        'gbIpoInput
        '
        Me.gbIpoInput.Controls.Add(Me.rbtnIn50)
        Me.gbIpoInput.Controls.Add(Me.rbtnIn70)
        Me.gbIpoInput.Controls.Add(Me.txtInQuantityNum)
        Me.gbIpoInput.Controls.Add(Me.rbtnIn100)
        Me.gbIpoInput.Controls.Add(Me.labLoading)
        Me.gbIpoInput.Controls.Add(Me.txtInQuantity)
        Me.gbIpoInput.Controls.Add(Me.btnInACSearch)
        Me.gbIpoInput.Controls.Add(Me.txtInPrice)
        Me.gbIpoInput.Controls.Add(Me.cbbInStock)
        Me.gbIpoInput.Controls.Add(Me.cbbInAccount)
        Me.gbIpoInput.Controls.Add(Me.btnInSubmit)
        Me.gbIpoInput.Controls.Add(Me.rbtnIn95)
        Me.gbIpoInput.Controls.Add(Me.rbtnIn90)
        Me.gbIpoInput.Controls.Add(Me.rbtnInFull)
        Me.gbIpoInput.Controls.Add(Me.labInType)
        Me.gbIpoInput.Controls.Add(Me.labInQuantity)
        Me.gbIpoInput.Controls.Add(Me.labInPrice)
        Me.gbIpoInput.Controls.Add(Me.labInStock)
        Me.gbIpoInput.Controls.Add(Me.labInACCode)
        Me.gbIpoInput.Location = New System.Drawing.Point(320, 0)
        Me.gbIpoInput.Name = "gbIpoInput"
        Me.gbIpoInput.Size = New System.Drawing.Size(208, 256)
        Me.gbIpoInput.TabIndex = 8
        Me.gbIpoInput.TabStop = False
        Me.gbIpoInput.Text = "IPO Input"
        '
        'rbtnIn50
        '
        Me.rbtnIn50.Location = New System.Drawing.Point(48, 184)
        Me.rbtnIn50.Name = "rbtnIn50"
        Me.rbtnIn50.TabIndex = 19
        Me.rbtnIn50.Text = "50% Margin"
        '
        'rbtnIn70
        '
        Me.rbtnIn70.Location = New System.Drawing.Point(48, 160)
        Me.rbtnIn70.Name = "rbtnIn70"
        Me.rbtnIn70.TabIndex = 18
        Me.rbtnIn70.Text = "70% Margin"
        '
        'txtInQuantityNum
        '
        Me.txtInQuantityNum.Location = New System.Drawing.Point(72, 88)
        Me.txtInQuantityNum.Name = "txtInQuantityNum"
        Me.txtInQuantityNum.Size = New System.Drawing.Size(128, 22)
        Me.txtInQuantityNum.TabIndex = 17
        Me.txtInQuantityNum.Text = ""
        '
        'rbtnIn100
        '
        Me.rbtnIn100.Location = New System.Drawing.Point(48, 208)
        Me.rbtnIn100.Name = "rbtnIn100"
        Me.rbtnIn100.TabIndex = 16
        Me.rbtnIn100.Text = "100% Margin"
        '
        'labLoading
        '
        Me.labLoading.BackColor = System.Drawing.Color.Transparent
        Me.labLoading.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLoading.ForeColor = System.Drawing.Color.Red
        Me.labLoading.Location = New System.Drawing.Point(136, 176)
        Me.labLoading.Name = "labLoading"
        Me.labLoading.Size = New System.Drawing.Size(72, 14)
        Me.labLoading.TabIndex = 15
        '
        'txtInQuantity
        '
        Me.txtInQuantity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtInQuantity.Location = New System.Drawing.Point(72, 88)
        Me.txtInQuantity.Name = "txtInQuantity"
        Me.txtInQuantity.Size = New System.Drawing.Size(128, 24)
        Me.txtInQuantity.TabIndex = 14
        '
        'btnInACSearch
        '
        Me.btnInACSearch.Location = New System.Drawing.Point(184, 16)
        Me.btnInACSearch.Name = "btnInACSearch"
        Me.btnInACSearch.Size = New System.Drawing.Size(16, 24)
        Me.btnInACSearch.TabIndex = 13
        Me.btnInACSearch.Text = "S"
        '
        'txtInPrice
        '
        Me.txtInPrice.ForeColor = System.Drawing.Color.Black
        Me.txtInPrice.Location = New System.Drawing.Point(72, 64)
        Me.txtInPrice.Name = "txtInPrice"
        Me.txtInPrice.ReadOnly = True
        Me.txtInPrice.Size = New System.Drawing.Size(128, 22)
        Me.txtInPrice.TabIndex = 11
        Me.txtInPrice.Text = ""
        '
        'cbbInStock
        '
        Me.cbbInStock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbInStock.Location = New System.Drawing.Point(72, 40)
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
        Me.btnInSubmit.Location = New System.Drawing.Point(144, 112)
        Me.btnInSubmit.Name = "btnInSubmit"
        Me.btnInSubmit.Size = New System.Drawing.Size(56, 56)
        Me.btnInSubmit.TabIndex = 8
        Me.btnInSubmit.Text = "Submit"
        '
        'rbtnIn95
        '
        Me.rbtnIn95.Location = New System.Drawing.Point(48, 112)
        Me.rbtnIn95.Name = "rbtnIn95"
        Me.rbtnIn95.Size = New System.Drawing.Size(96, 24)
        Me.rbtnIn95.TabIndex = 7
        Me.rbtnIn95.Text = "95% Margin"
        '
        'rbtnIn90
        '
        Me.rbtnIn90.Location = New System.Drawing.Point(48, 136)
        Me.rbtnIn90.Name = "rbtnIn90"
        Me.rbtnIn90.Size = New System.Drawing.Size(96, 24)
        Me.rbtnIn90.TabIndex = 6
        Me.rbtnIn90.Text = "90% Margin"
        '
        'rbtnInFull
        '
        Me.rbtnInFull.Location = New System.Drawing.Point(48, 232)
        Me.rbtnInFull.Name = "rbtnInFull"
        Me.rbtnInFull.Size = New System.Drawing.Size(72, 24)
        Me.rbtnInFull.TabIndex = 5
        Me.rbtnInFull.Text = "Full Pay"
        '
        'labInType
        '
        Me.labInType.Location = New System.Drawing.Point(8, 112)
        Me.labInType.Name = "labInType"
        Me.labInType.Size = New System.Drawing.Size(40, 24)
        Me.labInType.TabIndex = 4
        Me.labInType.Text = "Type"
        Me.labInType.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        'labInPrice
        '
        Me.labInPrice.Location = New System.Drawing.Point(8, 64)
        Me.labInPrice.Name = "labInPrice"
        Me.labInPrice.Size = New System.Drawing.Size(64, 24)
        Me.labInPrice.TabIndex = 2
        Me.labInPrice.Text = "Price"
        Me.labInPrice.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labInStock
        '
        Me.labInStock.Location = New System.Drawing.Point(8, 40)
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
        'gbIpoData
        '
        Me.gbIpoData.Controls.Add(Me.labIpoInterestDayD)
        Me.gbIpoData.Controls.Add(Me.labIpoDeadlineD)
        Me.gbIpoData.Controls.Add(Me.labIpoPriceD)
        Me.gbIpoData.Controls.Add(Me.labIpoLotD)
        Me.gbIpoData.Controls.Add(Me.labIpoStockChiNameD)
        Me.gbIpoData.Controls.Add(Me.labIpoStockNameD)
        Me.gbIpoData.Controls.Add(Me.labIpoStockD)
        Me.gbIpoData.Controls.Add(Me.labIpoInterestDay)
        Me.gbIpoData.Controls.Add(Me.labIpoDeadline)
        Me.gbIpoData.Controls.Add(Me.labIpoPrice)
        Me.gbIpoData.Controls.Add(Me.labIpoLot)
        Me.gbIpoData.Controls.Add(Me.labIpoStockChiName)
        Me.gbIpoData.Controls.Add(Me.labIpoStockName)
        Me.gbIpoData.Controls.Add(Me.labIpoStock)
        Me.gbIpoData.Location = New System.Drawing.Point(0, 312)
        Me.gbIpoData.Name = "gbIpoData"
        Me.gbIpoData.Size = New System.Drawing.Size(320, 192)
        Me.gbIpoData.TabIndex = 7
        Me.gbIpoData.TabStop = False
        Me.gbIpoData.Text = "Description"
        '
        'labIpoInterestDayD
        '
        Me.labIpoInterestDayD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labIpoInterestDayD.Location = New System.Drawing.Point(88, 160)
        Me.labIpoInterestDayD.Name = "labIpoInterestDayD"
        Me.labIpoInterestDayD.Size = New System.Drawing.Size(224, 24)
        Me.labIpoInterestDayD.TabIndex = 20
        Me.labIpoInterestDayD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labIpoDeadlineD
        '
        Me.labIpoDeadlineD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labIpoDeadlineD.Location = New System.Drawing.Point(88, 136)
        Me.labIpoDeadlineD.Name = "labIpoDeadlineD"
        Me.labIpoDeadlineD.Size = New System.Drawing.Size(224, 24)
        Me.labIpoDeadlineD.TabIndex = 19
        Me.labIpoDeadlineD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labIpoPriceD
        '
        Me.labIpoPriceD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labIpoPriceD.Location = New System.Drawing.Point(88, 112)
        Me.labIpoPriceD.Name = "labIpoPriceD"
        Me.labIpoPriceD.Size = New System.Drawing.Size(224, 24)
        Me.labIpoPriceD.TabIndex = 18
        Me.labIpoPriceD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labIpoLotD
        '
        Me.labIpoLotD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labIpoLotD.Location = New System.Drawing.Point(88, 88)
        Me.labIpoLotD.Name = "labIpoLotD"
        Me.labIpoLotD.Size = New System.Drawing.Size(224, 24)
        Me.labIpoLotD.TabIndex = 17
        Me.labIpoLotD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labIpoStockChiNameD
        '
        Me.labIpoStockChiNameD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labIpoStockChiNameD.Location = New System.Drawing.Point(88, 64)
        Me.labIpoStockChiNameD.Name = "labIpoStockChiNameD"
        Me.labIpoStockChiNameD.Size = New System.Drawing.Size(224, 24)
        Me.labIpoStockChiNameD.TabIndex = 16
        Me.labIpoStockChiNameD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labIpoStockNameD
        '
        Me.labIpoStockNameD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labIpoStockNameD.Location = New System.Drawing.Point(88, 40)
        Me.labIpoStockNameD.Name = "labIpoStockNameD"
        Me.labIpoStockNameD.Size = New System.Drawing.Size(224, 24)
        Me.labIpoStockNameD.TabIndex = 15
        Me.labIpoStockNameD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labIpoStockD
        '
        Me.labIpoStockD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labIpoStockD.Location = New System.Drawing.Point(88, 16)
        Me.labIpoStockD.Name = "labIpoStockD"
        Me.labIpoStockD.Size = New System.Drawing.Size(224, 24)
        Me.labIpoStockD.TabIndex = 14
        Me.labIpoStockD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labIpoInterestDay
        '
        Me.labIpoInterestDay.Location = New System.Drawing.Point(8, 160)
        Me.labIpoInterestDay.Name = "labIpoInterestDay"
        Me.labIpoInterestDay.Size = New System.Drawing.Size(72, 24)
        Me.labIpoInterestDay.TabIndex = 13
        Me.labIpoInterestDay.Text = "Int. Day"
        Me.labIpoInterestDay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labIpoDeadline
        '
        Me.labIpoDeadline.Location = New System.Drawing.Point(8, 136)
        Me.labIpoDeadline.Name = "labIpoDeadline"
        Me.labIpoDeadline.Size = New System.Drawing.Size(72, 24)
        Me.labIpoDeadline.TabIndex = 12
        Me.labIpoDeadline.Text = "Deadline"
        Me.labIpoDeadline.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labIpoPrice
        '
        Me.labIpoPrice.Location = New System.Drawing.Point(8, 112)
        Me.labIpoPrice.Name = "labIpoPrice"
        Me.labIpoPrice.Size = New System.Drawing.Size(72, 24)
        Me.labIpoPrice.TabIndex = 11
        Me.labIpoPrice.Text = "Price"
        Me.labIpoPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labIpoLot
        '
        Me.labIpoLot.Location = New System.Drawing.Point(8, 88)
        Me.labIpoLot.Name = "labIpoLot"
        Me.labIpoLot.Size = New System.Drawing.Size(72, 24)
        Me.labIpoLot.TabIndex = 10
        Me.labIpoLot.Text = "Lot Size"
        Me.labIpoLot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labIpoStockChiName
        '
        Me.labIpoStockChiName.Location = New System.Drawing.Point(8, 64)
        Me.labIpoStockChiName.Name = "labIpoStockChiName"
        Me.labIpoStockChiName.Size = New System.Drawing.Size(72, 24)
        Me.labIpoStockChiName.TabIndex = 9
        Me.labIpoStockChiName.Text = "Chi. Name"
        Me.labIpoStockChiName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labIpoStockName
        '
        Me.labIpoStockName.Location = New System.Drawing.Point(8, 40)
        Me.labIpoStockName.Name = "labIpoStockName"
        Me.labIpoStockName.Size = New System.Drawing.Size(72, 24)
        Me.labIpoStockName.TabIndex = 8
        Me.labIpoStockName.Text = "Scty Name"
        Me.labIpoStockName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labIpoStock
        '
        Me.labIpoStock.Location = New System.Drawing.Point(8, 16)
        Me.labIpoStock.Name = "labIpoStock"
        Me.labIpoStock.Size = New System.Drawing.Size(72, 24)
        Me.labIpoStock.TabIndex = 7
        Me.labIpoStock.Text = "Scty Code"
        Me.labIpoStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIpoDescription
        '
        Me.txtIpoDescription.BackColor = System.Drawing.Color.White
        Me.txtIpoDescription.ForeColor = System.Drawing.Color.Black
        Me.txtIpoDescription.Location = New System.Drawing.Point(320, 256)
        Me.txtIpoDescription.Multiline = True
        Me.txtIpoDescription.Name = "txtIpoDescription"
        Me.txtIpoDescription.ReadOnly = True
        Me.txtIpoDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIpoDescription.Size = New System.Drawing.Size(208, 248)
        Me.txtIpoDescription.TabIndex = 0
        Me.txtIpoDescription.Text = ""
        '
        'tpIpoDetails
        '
        Me.tpIpoDetails.Controls.Add(Me.AxWebBrowser1)
        Me.tpIpoDetails.Controls.Add(Me.panDetails)
        Me.tpIpoDetails.Location = New System.Drawing.Point(4, 25)
        Me.tpIpoDetails.Name = "tpIpoDetails"
        Me.tpIpoDetails.Size = New System.Drawing.Size(768, 504)
        Me.tpIpoDetails.TabIndex = 1
        Me.tpIpoDetails.Text = "IPO Details"
        '
        'AxWebBrowser1
        '
        Me.AxWebBrowser1.ContainingControl = Me
        Me.AxWebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxWebBrowser1.Enabled = True
        Me.AxWebBrowser1.Location = New System.Drawing.Point(0, 40)
        Me.AxWebBrowser1.OcxState = CType(resources.GetObject("AxWebBrowser1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWebBrowser1.Size = New System.Drawing.Size(768, 464)
        Me.AxWebBrowser1.TabIndex = 0
        '
        'panDetails
        '
        Me.panDetails.Controls.Add(Me.btnDetailsComingIPO)
        Me.panDetails.Controls.Add(Me.cbbDetailsStock)
        Me.panDetails.Controls.Add(Me.labDetailsStock)
        Me.panDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.panDetails.Location = New System.Drawing.Point(0, 0)
        Me.panDetails.Name = "panDetails"
        Me.panDetails.Size = New System.Drawing.Size(768, 40)
        Me.panDetails.TabIndex = 4
        '
        'btnDetailsComingIPO
        '
        Me.btnDetailsComingIPO.Location = New System.Drawing.Point(384, 8)
        Me.btnDetailsComingIPO.Name = "btnDetailsComingIPO"
        Me.btnDetailsComingIPO.Size = New System.Drawing.Size(184, 24)
        Me.btnDetailsComingIPO.TabIndex = 1
        Me.btnDetailsComingIPO.Text = "Coming IPO"
        '
        'cbbDetailsStock
        '
        Me.cbbDetailsStock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbDetailsStock.Location = New System.Drawing.Point(120, 8)
        Me.cbbDetailsStock.Name = "cbbDetailsStock"
        Me.cbbDetailsStock.Size = New System.Drawing.Size(128, 24)
        Me.cbbDetailsStock.TabIndex = 2
        '
        'labDetailsStock
        '
        Me.labDetailsStock.Location = New System.Drawing.Point(8, 8)
        Me.labDetailsStock.Name = "labDetailsStock"
        Me.labDetailsStock.Size = New System.Drawing.Size(112, 24)
        Me.labDetailsStock.TabIndex = 3
        Me.labDetailsStock.Text = "Stock"
        Me.labDetailsStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnShowAgreement
        '
        Me.btnShowAgreement.Enabled = False
        Me.btnShowAgreement.Location = New System.Drawing.Point(216, 330)
        Me.btnShowAgreement.Name = "btnShowAgreement"
        Me.btnShowAgreement.Size = New System.Drawing.Size(104, 52)
        Me.btnShowAgreement.TabIndex = 1
        Me.btnShowAgreement.Text = "Re-show Agreement"
        Me.btnShowAgreement.Visible = False
        '
        'frmIPO
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(776, 533)
        Me.Controls.Add(Me.btnShowAgreement)
        Me.Controls.Add(Me.tabMain)
        Me.Name = "frmIPO"
        Me.ShowInTaskbar = False
        Me.Text = "PELDEVIO.NET 1.0.0.0"
        Me.tabMain.ResumeLayout(False)
        Me.tpIPOInput.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.c1fgIPO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbIpoInput.ResumeLayout(False)
        Me.gbIpoData.ResumeLayout(False)
        Me.tpIpoDetails.ResumeLayout(False)
        CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panDetails.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
