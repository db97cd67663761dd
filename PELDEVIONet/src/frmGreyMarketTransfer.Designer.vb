Partial Class frmGreyMarketTransfer
    Inherits PELDEVIO.Net.frmTransparentMoveResize

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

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

    Friend WithEvents btnInACSearch As System.Windows.Forms.Button
    Friend WithEvents btnInSubmit As System.Windows.Forms.Button
    Friend WithEvents labInQuantity As System.Windows.Forms.Label
    Friend WithEvents labInStock As System.Windows.Forms.Label
    Friend WithEvents labInACCode As System.Windows.Forms.Label
    Friend WithEvents labAvailable As System.Windows.Forms.Label
    Friend WithEvents labAmount As System.Windows.Forms.Label
    Friend WithEvents labQuantity As System.Windows.Forms.Label
    Friend WithEvents labAECode As System.Windows.Forms.Label
    Friend WithEvents labName As System.Windows.Forms.Label
    Friend WithEvents labACCode As System.Windows.Forms.Label
    Friend WithEvents labAvailableD As System.Windows.Forms.Label
    Friend WithEvents labAmountD As System.Windows.Forms.Label
    Friend WithEvents labQuantityD As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents labAECodeD As System.Windows.Forms.Label
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents labTransStockD As System.Windows.Forms.Label
    Friend WithEvents labNameD As System.Windows.Forms.Label
    Friend WithEvents gbGANData As System.Windows.Forms.GroupBox
    Friend WithEvents labGANStock As System.Windows.Forms.Label
    Friend WithEvents labGANStockName As System.Windows.Forms.Label
    Friend WithEvents labGANLot As System.Windows.Forms.Label
    Friend WithEvents labACCodeD As System.Windows.Forms.Label
    Friend WithEvents labInterestRateNote As System.Windows.Forms.Label
    Friend WithEvents cbbInAccount As PELDEVIO.Net.ctlComboBoxAccount
    Friend WithEvents cbbInStock As System.Windows.Forms.ComboBox
    Friend WithEvents labGANStockNameD As System.Windows.Forms.Label
    Friend WithEvents labGANLotD As System.Windows.Forms.Label
    Friend WithEvents btnTranMoney As System.Windows.Forms.Button
    Friend WithEvents txtMoney As System.Windows.Forms.TextBox
    Friend WithEvents labInMoney As System.Windows.Forms.Label
    Friend WithEvents gbGANInput As System.Windows.Forms.GroupBox
    Friend WithEvents tpGANInput As System.Windows.Forms.TabPage
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tpGANInput = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.labNameD = New System.Windows.Forms.Label
        Me.labACCodeD = New System.Windows.Forms.Label
        Me.labInterestRateNote = New System.Windows.Forms.Label
        Me.labAvailable = New System.Windows.Forms.Label
        Me.labAmount = New System.Windows.Forms.Label
        Me.labQuantity = New System.Windows.Forms.Label
        Me.labAECode = New System.Windows.Forms.Label
        Me.labName = New System.Windows.Forms.Label
        Me.labACCode = New System.Windows.Forms.Label
        Me.labAvailableD = New System.Windows.Forms.Label
        Me.labAmountD = New System.Windows.Forms.Label
        Me.labQuantityD = New System.Windows.Forms.Label
        Me.labAECodeD = New System.Windows.Forms.Label
        Me.gbGANInput = New System.Windows.Forms.GroupBox
        Me.txtMoney = New System.Windows.Forms.TextBox
        Me.labInMoney = New System.Windows.Forms.Label
        Me.btnTranMoney = New System.Windows.Forms.Button
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.btnInACSearch = New System.Windows.Forms.Button
        Me.cbbInStock = New System.Windows.Forms.ComboBox
        Me.cbbInAccount = New PELDEVIO.Net.ctlComboBoxAccount
        Me.btnInSubmit = New System.Windows.Forms.Button
        Me.labInQuantity = New System.Windows.Forms.Label
        Me.labInStock = New System.Windows.Forms.Label
        Me.labInACCode = New System.Windows.Forms.Label
        Me.gbGANData = New System.Windows.Forms.GroupBox
        Me.labGANLotD = New System.Windows.Forms.Label
        Me.labGANStockNameD = New System.Windows.Forms.Label
        Me.labTransStockD = New System.Windows.Forms.Label
        Me.labGANLot = New System.Windows.Forms.Label
        Me.labGANStockName = New System.Windows.Forms.Label
        Me.labGANStock = New System.Windows.Forms.Label
        Me.tabMain.SuspendLayout()
        Me.tpGANInput.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.gbGANInput.SuspendLayout()
        Me.gbGANData.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tpGANInput)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(536, 302)
        Me.tabMain.TabIndex = 0
        '
        'tpGANInput
        '
        Me.tpGANInput.Controls.Add(Me.Panel1)
        Me.tpGANInput.Controls.Add(Me.gbGANInput)
        Me.tpGANInput.Controls.Add(Me.gbGANData)
        Me.tpGANInput.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpGANInput.Location = New System.Drawing.Point(4, 25)
        Me.tpGANInput.Name = "tpGANInput"
        Me.tpGANInput.Size = New System.Drawing.Size(528, 273)
        Me.tpGANInput.TabIndex = 0
        Me.tpGANInput.Text = "IPO Input"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.labNameD)
        Me.Panel1.Controls.Add(Me.labACCodeD)
        Me.Panel1.Controls.Add(Me.labInterestRateNote)
        Me.Panel1.Controls.Add(Me.labAvailable)
        Me.Panel1.Controls.Add(Me.labAmount)
        Me.Panel1.Controls.Add(Me.labQuantity)
        Me.Panel1.Controls.Add(Me.labAECode)
        Me.Panel1.Controls.Add(Me.labName)
        Me.Panel1.Controls.Add(Me.labACCode)
        Me.Panel1.Controls.Add(Me.labAvailableD)
        Me.Panel1.Controls.Add(Me.labAmountD)
        Me.Panel1.Controls.Add(Me.labQuantityD)
        Me.Panel1.Controls.Add(Me.labAECodeD)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(320, 176)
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
        'labInterestRateNote
        '
        Me.labInterestRateNote.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInterestRateNote.Location = New System.Drawing.Point(8, 152)
        Me.labInterestRateNote.Name = "labInterestRateNote"
        Me.labInterestRateNote.Size = New System.Drawing.Size(248, 16)
        Me.labInterestRateNote.TabIndex = 21
        Me.labInterestRateNote.Text = "*Subject to change. For reference only."
        '
        'labAvailable
        '
        Me.labAvailable.Location = New System.Drawing.Point(8, 128)
        Me.labAvailable.Name = "labAvailable"
        Me.labAvailable.Size = New System.Drawing.Size(96, 24)
        Me.labAvailable.TabIndex = 20
        Me.labAvailable.Text = "Available"
        Me.labAvailable.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labAmount
        '
        Me.labAmount.Location = New System.Drawing.Point(8, 104)
        Me.labAmount.Name = "labAmount"
        Me.labAmount.Size = New System.Drawing.Size(96, 24)
        Me.labAmount.TabIndex = 18
        Me.labAmount.Text = "Amount"
        Me.labAmount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labQuantity
        '
        Me.labQuantity.Location = New System.Drawing.Point(8, 80)
        Me.labQuantity.Name = "labQuantity"
        Me.labQuantity.Size = New System.Drawing.Size(96, 24)
        Me.labQuantity.TabIndex = 15
        Me.labQuantity.Text = "Quantity"
        Me.labQuantity.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.labAvailableD.Location = New System.Drawing.Point(112, 128)
        Me.labAvailableD.Name = "labAvailableD"
        Me.labAvailableD.Size = New System.Drawing.Size(208, 24)
        Me.labAvailableD.TabIndex = 33
        '
        'labAmountD
        '
        Me.labAmountD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAmountD.Location = New System.Drawing.Point(112, 104)
        Me.labAmountD.Name = "labAmountD"
        Me.labAmountD.Size = New System.Drawing.Size(208, 24)
        Me.labAmountD.TabIndex = 31
        '
        'labQuantityD
        '
        Me.labQuantityD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQuantityD.Location = New System.Drawing.Point(112, 80)
        Me.labQuantityD.Name = "labQuantityD"
        Me.labQuantityD.Size = New System.Drawing.Size(208, 24)
        Me.labQuantityD.TabIndex = 28
        '
        'labAECodeD
        '
        Me.labAECodeD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAECodeD.Location = New System.Drawing.Point(112, 56)
        Me.labAECodeD.Name = "labAECodeD"
        Me.labAECodeD.Size = New System.Drawing.Size(208, 24)
        Me.labAECodeD.TabIndex = 25
        '
        'gbGANInput
        '
        Me.gbGANInput.Controls.Add(Me.txtMoney)
        Me.gbGANInput.Controls.Add(Me.labInMoney)
        Me.gbGANInput.Controls.Add(Me.btnTranMoney)
        Me.gbGANInput.Controls.Add(Me.txtQty)
        Me.gbGANInput.Controls.Add(Me.btnInACSearch)
        Me.gbGANInput.Controls.Add(Me.cbbInStock)
        Me.gbGANInput.Controls.Add(Me.cbbInAccount)
        Me.gbGANInput.Controls.Add(Me.btnInSubmit)
        Me.gbGANInput.Controls.Add(Me.labInQuantity)
        Me.gbGANInput.Controls.Add(Me.labInStock)
        Me.gbGANInput.Controls.Add(Me.labInACCode)
        Me.gbGANInput.Location = New System.Drawing.Point(320, 0)
        Me.gbGANInput.Name = "gbGANInput"
        Me.gbGANInput.Size = New System.Drawing.Size(208, 272)
        Me.gbGANInput.TabIndex = 8
        Me.gbGANInput.TabStop = False
        Me.gbGANInput.Text = "IPO Input"
        '
        'txtMoney
        '
        Me.txtMoney.Location = New System.Drawing.Point(72, 200)
        Me.txtMoney.Name = "txtMoney"
        Me.txtMoney.Size = New System.Drawing.Size(128, 22)
        Me.txtMoney.TabIndex = 20
        Me.txtMoney.Text = ""
        '
        'labInMoney
        '
        Me.labInMoney.Location = New System.Drawing.Point(8, 200)
        Me.labInMoney.Name = "labInMoney"
        Me.labInMoney.Size = New System.Drawing.Size(64, 24)
        Me.labInMoney.TabIndex = 19
        Me.labInMoney.Text = "Quantity"
        Me.labInMoney.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnTranMoney
        '
        Me.btnTranMoney.Location = New System.Drawing.Point(16, 240)
        Me.btnTranMoney.Name = "btnTranMoney"
        Me.btnTranMoney.Size = New System.Drawing.Size(176, 24)
        Me.btnTranMoney.TabIndex = 18
        Me.btnTranMoney.Text = "Submit"
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(72, 120)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(128, 22)
        Me.txtQty.TabIndex = 17
        Me.txtQty.Text = ""
        '
        'btnInACSearch
        '
        Me.btnInACSearch.Location = New System.Drawing.Point(184, 24)
        Me.btnInACSearch.Name = "btnInACSearch"
        Me.btnInACSearch.Size = New System.Drawing.Size(16, 24)
        Me.btnInACSearch.TabIndex = 13
        Me.btnInACSearch.Text = "S"
        '
        'cbbInStock
        '
        Me.cbbInStock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbInStock.Location = New System.Drawing.Point(72, 72)
        Me.cbbInStock.Name = "cbbInStock"
        Me.cbbInStock.Size = New System.Drawing.Size(128, 24)
        Me.cbbInStock.TabIndex = 10
        '
        'cbbInAccount
        '
        Me.cbbInAccount.Location = New System.Drawing.Point(72, 24)
        Me.cbbInAccount.Name = "cbbInAccount"
        Me.cbbInAccount.Size = New System.Drawing.Size(112, 24)
        Me.cbbInAccount.TabIndex = 9
        '
        'btnInSubmit
        '
        Me.btnInSubmit.Location = New System.Drawing.Point(16, 160)
        Me.btnInSubmit.Name = "btnInSubmit"
        Me.btnInSubmit.Size = New System.Drawing.Size(176, 24)
        Me.btnInSubmit.TabIndex = 8
        Me.btnInSubmit.Text = "Submit"
        '
        'labInQuantity
        '
        Me.labInQuantity.Location = New System.Drawing.Point(8, 120)
        Me.labInQuantity.Name = "labInQuantity"
        Me.labInQuantity.Size = New System.Drawing.Size(64, 24)
        Me.labInQuantity.TabIndex = 3
        Me.labInQuantity.Text = "Quantity"
        Me.labInQuantity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labInStock
        '
        Me.labInStock.Location = New System.Drawing.Point(8, 72)
        Me.labInStock.Name = "labInStock"
        Me.labInStock.Size = New System.Drawing.Size(64, 24)
        Me.labInStock.TabIndex = 1
        Me.labInStock.Text = "Stock"
        Me.labInStock.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labInACCode
        '
        Me.labInACCode.Location = New System.Drawing.Point(8, 24)
        Me.labInACCode.Name = "labInACCode"
        Me.labInACCode.Size = New System.Drawing.Size(64, 24)
        Me.labInACCode.TabIndex = 0
        Me.labInACCode.Text = "ACCode"
        Me.labInACCode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gbGANData
        '
        Me.gbGANData.Controls.Add(Me.labGANLotD)
        Me.gbGANData.Controls.Add(Me.labGANStockNameD)
        Me.gbGANData.Controls.Add(Me.labTransStockD)
        Me.gbGANData.Controls.Add(Me.labGANLot)
        Me.gbGANData.Controls.Add(Me.labGANStockName)
        Me.gbGANData.Controls.Add(Me.labGANStock)
        Me.gbGANData.Location = New System.Drawing.Point(0, 176)
        Me.gbGANData.Name = "gbGANData"
        Me.gbGANData.Size = New System.Drawing.Size(320, 96)
        Me.gbGANData.TabIndex = 7
        Me.gbGANData.TabStop = False
        Me.gbGANData.Text = "Description"
        '
        'labGANLotD
        '
        Me.labGANLotD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGANLotD.Location = New System.Drawing.Point(88, 64)
        Me.labGANLotD.Name = "labGANLotD"
        Me.labGANLotD.Size = New System.Drawing.Size(224, 24)
        Me.labGANLotD.TabIndex = 17
        Me.labGANLotD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labGANStockNameD
        '
        Me.labGANStockNameD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGANStockNameD.Location = New System.Drawing.Point(88, 40)
        Me.labGANStockNameD.Name = "labGANStockNameD"
        Me.labGANStockNameD.Size = New System.Drawing.Size(224, 24)
        Me.labGANStockNameD.TabIndex = 15
        Me.labGANStockNameD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labTransStockD
        '
        Me.labTransStockD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTransStockD.Location = New System.Drawing.Point(88, 16)
        Me.labTransStockD.Name = "labTransStockD"
        Me.labTransStockD.Size = New System.Drawing.Size(224, 24)
        Me.labTransStockD.TabIndex = 14
        Me.labTransStockD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labGANLot
        '
        Me.labGANLot.Location = New System.Drawing.Point(8, 64)
        Me.labGANLot.Name = "labGANLot"
        Me.labGANLot.Size = New System.Drawing.Size(72, 24)
        Me.labGANLot.TabIndex = 10
        Me.labGANLot.Text = "Lot Size"
        Me.labGANLot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labGANStockName
        '
        Me.labGANStockName.Location = New System.Drawing.Point(8, 40)
        Me.labGANStockName.Name = "labGANStockName"
        Me.labGANStockName.Size = New System.Drawing.Size(72, 24)
        Me.labGANStockName.TabIndex = 8
        Me.labGANStockName.Text = "Scty Name"
        Me.labGANStockName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labGANStock
        '
        Me.labGANStock.Location = New System.Drawing.Point(8, 16)
        Me.labGANStock.Name = "labGANStock"
        Me.labGANStock.Size = New System.Drawing.Size(72, 24)
        Me.labGANStock.TabIndex = 7
        Me.labGANStock.Text = "Scty Code"
        Me.labGANStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmGreyMarketTransfer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(536, 302)
        Me.Controls.Add(Me.tabMain)
        Me.Name = "frmGreyMarketTransfer"
        Me.ShowInTaskbar = False
        Me.Text = "PELDEVIO.NET 1.0.0.0"
        Me.tabMain.ResumeLayout(False)
        Me.tpGANInput.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.gbGANInput.ResumeLayout(False)
        Me.gbGANData.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
