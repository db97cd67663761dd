Option Strict Off
Option Explicit On

Partial Class frmMoneyCancel
    Inherits PELDEVIO.Net.frmTransparentMoveResize

    Friend WithEvents rbtnToChequeClient As System.Windows.Forms.RadioButton
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents cbNextDay As System.Windows.Forms.CheckBox
    Friend WithEvents txtFromACCode As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents labName As System.Windows.Forms.Label
    Friend WithEvents labT1Unsettled As System.Windows.Forms.Label
    Friend WithEvents labAccount As System.Windows.Forms.Label
    Friend WithEvents labAccountD As System.Windows.Forms.Label
    Friend WithEvents labT1UnsettledD As System.Windows.Forms.Label
    Friend WithEvents labSettledMarginD As System.Windows.Forms.Label
    Friend WithEvents labSettledMargin As System.Windows.Forms.Label
    Friend WithEvents labCutoff As System.Windows.Forms.Label
    Friend WithEvents cbInAll As System.Windows.Forms.CheckBox
    Friend WithEvents rbtnToChequeAE As System.Windows.Forms.RadioButton
    Friend WithEvents labInAmount As System.Windows.Forms.Label
    Friend WithEvents labAvailable As System.Windows.Forms.Label
    Friend WithEvents rbtnToStock As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnToBank As System.Windows.Forms.RadioButton
    Friend WithEvents labAECode As System.Windows.Forms.Label
    Friend WithEvents btnInModify As System.Windows.Forms.Button
    Friend WithEvents labNextDay As System.Windows.Forms.Label
    Friend WithEvents btnInDelete As System.Windows.Forms.Button
    Friend WithEvents labInACCode As System.Windows.Forms.Label
    Friend WithEvents rbtnToFutures As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnToStockOption As System.Windows.Forms.RadioButton
    Friend WithEvents labFromACCode As System.Windows.Forms.Label
    Friend WithEvents labACCode As System.Windows.Forms.Label
    Friend WithEvents labToBankHyphant As System.Windows.Forms.Label
    Friend WithEvents rbtnToForeignStock As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnToForeignFutures As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnToLoan As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnBankDefault As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFromLoan As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnBankOther As System.Windows.Forms.RadioButton
    Friend WithEvents txtToBankAccount As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents gbMoneyFrom As System.Windows.Forms.GroupBox
    Friend WithEvents gbMoneyTo As System.Windows.Forms.GroupBox
    Friend WithEvents gbMoneyBank As System.Windows.Forms.GroupBox
    Friend WithEvents gbMoneyAccount As System.Windows.Forms.GroupBox
    Friend WithEvents labToBankName As System.Windows.Forms.Label
    Friend WithEvents labAvailableD As System.Windows.Forms.Label
    Friend WithEvents labToBankAccount As System.Windows.Forms.Label
    Friend WithEvents rbtnFromForeignFutures As System.Windows.Forms.RadioButton
    Friend WithEvents txtToBankCode As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents rbtnFromForeignStock As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFromStockOption As System.Windows.Forms.RadioButton
    Friend WithEvents labAECodeD As System.Windows.Forms.Label
    Friend WithEvents labACCodeD As System.Windows.Forms.Label
    Friend WithEvents rbtnFromFutures As System.Windows.Forms.RadioButton
    Friend WithEvents labNameD As System.Windows.Forms.Label
    Friend WithEvents cbbInACCode As System.Windows.Forms.Label
    Friend WithEvents txtInAmount As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents txtToACCode As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents rbtnFromStock As System.Windows.Forms.RadioButton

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.gbMoneyAccount = New System.Windows.Forms.GroupBox
        Me.txtToACCode = New PELDEVIO.Net.ctlHighLightTextBox
        Me.gbMoneyBank = New System.Windows.Forms.GroupBox
        Me.labToBankHyphant = New System.Windows.Forms.Label
        Me.txtToBankCode = New PELDEVIO.Net.ctlHighLightTextBox
        Me.labToBankAccount = New System.Windows.Forms.Label
        Me.labToBankName = New System.Windows.Forms.Label
        Me.txtToBankAccount = New PELDEVIO.Net.ctlHighLightTextBox
        Me.rbtnBankDefault = New System.Windows.Forms.RadioButton
        Me.rbtnBankOther = New System.Windows.Forms.RadioButton
        Me.gbMoneyTo = New System.Windows.Forms.GroupBox
        Me.rbtnToLoan = New System.Windows.Forms.RadioButton
        Me.rbtnToForeignFutures = New System.Windows.Forms.RadioButton
        Me.rbtnToForeignStock = New System.Windows.Forms.RadioButton
        Me.rbtnToStockOption = New System.Windows.Forms.RadioButton
        Me.rbtnToFutures = New System.Windows.Forms.RadioButton
        Me.rbtnToStock = New System.Windows.Forms.RadioButton
        Me.rbtnToChequeAE = New System.Windows.Forms.RadioButton
        Me.rbtnToChequeClient = New System.Windows.Forms.RadioButton
        Me.rbtnToBank = New System.Windows.Forms.RadioButton
        Me.gbMoneyFrom = New System.Windows.Forms.GroupBox
        Me.txtFromACCode = New PELDEVIO.Net.ctlHighLightTextBox
        Me.labFromACCode = New System.Windows.Forms.Label
        Me.rbtnFromLoan = New System.Windows.Forms.RadioButton
        Me.rbtnFromForeignFutures = New System.Windows.Forms.RadioButton
        Me.rbtnFromForeignStock = New System.Windows.Forms.RadioButton
        Me.rbtnFromStockOption = New System.Windows.Forms.RadioButton
        Me.rbtnFromFutures = New System.Windows.Forms.RadioButton
        Me.rbtnFromStock = New System.Windows.Forms.RadioButton
        Me.labSettledMarginD = New System.Windows.Forms.Label
        Me.labT1UnsettledD = New System.Windows.Forms.Label
        Me.labAvailableD = New System.Windows.Forms.Label
        Me.labAccountD = New System.Windows.Forms.Label
        Me.labAECodeD = New System.Windows.Forms.Label
        Me.labNameD = New System.Windows.Forms.Label
        Me.labACCodeD = New System.Windows.Forms.Label
        Me.labSettledMargin = New System.Windows.Forms.Label
        Me.labT1Unsettled = New System.Windows.Forms.Label
        Me.labAvailable = New System.Windows.Forms.Label
        Me.labInAmount = New System.Windows.Forms.Label
        Me.labAccount = New System.Windows.Forms.Label
        Me.labAECode = New System.Windows.Forms.Label
        Me.labName = New System.Windows.Forms.Label
        Me.labACCode = New System.Windows.Forms.Label
        Me.btnInDelete = New System.Windows.Forms.Button
        Me.btnInModify = New System.Windows.Forms.Button
        Me.cbInAll = New System.Windows.Forms.CheckBox
        Me.txtInAmount = New PELDEVIO.Net.ctlHighLightTextBox
        Me.labInACCode = New System.Windows.Forms.Label
        Me.cbbInACCode = New System.Windows.Forms.Label
        Me.labCutoff = New System.Windows.Forms.Label
        Me.cbNextDay = New System.Windows.Forms.CheckBox
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar
        Me.labNextDay = New System.Windows.Forms.Label
        Me.gbMoneyAccount.SuspendLayout()
        Me.gbMoneyBank.SuspendLayout()
        Me.gbMoneyTo.SuspendLayout()
        Me.gbMoneyFrom.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbMoneyAccount
        '
        Me.gbMoneyAccount.Controls.Add(Me.txtToACCode)
        Me.gbMoneyAccount.Location = New System.Drawing.Point(432, 200)
        Me.gbMoneyAccount.Name = "gbMoneyAccount"
        Me.gbMoneyAccount.Size = New System.Drawing.Size(216, 48)
        Me.gbMoneyAccount.TabIndex = 22
        Me.gbMoneyAccount.TabStop = False
        Me.gbMoneyAccount.Text = "Account Code"
        '
        'txtToACCode
        '
        Me.txtToACCode.Location = New System.Drawing.Point(8, 16)
        Me.txtToACCode.Name = "txtToACCode"
        Me.txtToACCode.Size = New System.Drawing.Size(200, 22)
        Me.txtToACCode.TabIndex = 12
        Me.txtToACCode.Text = ""
        '
        'gbMoneyBank
        '
        Me.gbMoneyBank.Controls.Add(Me.labToBankHyphant)
        Me.gbMoneyBank.Controls.Add(Me.txtToBankCode)
        Me.gbMoneyBank.Controls.Add(Me.labToBankAccount)
        Me.gbMoneyBank.Controls.Add(Me.labToBankName)
        Me.gbMoneyBank.Controls.Add(Me.txtToBankAccount)
        Me.gbMoneyBank.Controls.Add(Me.rbtnBankDefault)
        Me.gbMoneyBank.Controls.Add(Me.rbtnBankOther)
        Me.gbMoneyBank.Location = New System.Drawing.Point(432, 0)
        Me.gbMoneyBank.Name = "gbMoneyBank"
        Me.gbMoneyBank.Size = New System.Drawing.Size(216, 152)
        Me.gbMoneyBank.TabIndex = 21
        Me.gbMoneyBank.TabStop = False
        Me.gbMoneyBank.Text = "Bank Details"
        '
        'labToBankHyphant
        '
        Me.labToBankHyphant.Location = New System.Drawing.Point(48, 120)
        Me.labToBankHyphant.Name = "labToBankHyphant"
        Me.labToBankHyphant.Size = New System.Drawing.Size(8, 24)
        Me.labToBankHyphant.TabIndex = 8
        Me.labToBankHyphant.Text = "-"
        '
        'txtToBankCode
        '
        Me.txtToBankCode.Location = New System.Drawing.Point(8, 120)
        Me.txtToBankCode.Name = "txtToBankCode"
        Me.txtToBankCode.Size = New System.Drawing.Size(40, 22)
        Me.txtToBankCode.TabIndex = 7
        Me.txtToBankCode.Text = ""
        '
        'labToBankAccount
        '
        Me.labToBankAccount.Location = New System.Drawing.Point(8, 64)
        Me.labToBankAccount.Name = "labToBankAccount"
        Me.labToBankAccount.Size = New System.Drawing.Size(200, 24)
        Me.labToBankAccount.TabIndex = 6
        Me.labToBankAccount.Text = "-"
        '
        'labToBankName
        '
        Me.labToBankName.Location = New System.Drawing.Point(8, 40)
        Me.labToBankName.Name = "labToBankName"
        Me.labToBankName.Size = New System.Drawing.Size(200, 24)
        Me.labToBankName.TabIndex = 5
        Me.labToBankName.Text = "-"
        '
        'txtToBankAccount
        '
        Me.txtToBankAccount.Location = New System.Drawing.Point(56, 120)
        Me.txtToBankAccount.Name = "txtToBankAccount"
        Me.txtToBankAccount.Size = New System.Drawing.Size(152, 22)
        Me.txtToBankAccount.TabIndex = 8
        Me.txtToBankAccount.Text = ""
        '
        'rbtnBankDefault
        '
        Me.rbtnBankDefault.Checked = True
        Me.rbtnBankDefault.Location = New System.Drawing.Point(8, 16)
        Me.rbtnBankDefault.Name = "rbtnBankDefault"
        Me.rbtnBankDefault.Size = New System.Drawing.Size(200, 24)
        Me.rbtnBankDefault.TabIndex = 2
        Me.rbtnBankDefault.TabStop = True
        Me.rbtnBankDefault.Text = "Default"
        '
        'rbtnBankOther
        '
        Me.rbtnBankOther.Location = New System.Drawing.Point(8, 88)
        Me.rbtnBankOther.Name = "rbtnBankOther"
        Me.rbtnBankOther.Size = New System.Drawing.Size(200, 24)
        Me.rbtnBankOther.TabIndex = 3
        Me.rbtnBankOther.Text = "Other"
        '
        'gbMoneyTo
        '
        Me.gbMoneyTo.Controls.Add(Me.rbtnToLoan)
        Me.gbMoneyTo.Controls.Add(Me.rbtnToForeignFutures)
        Me.gbMoneyTo.Controls.Add(Me.rbtnToForeignStock)
        Me.gbMoneyTo.Controls.Add(Me.rbtnToStockOption)
        Me.gbMoneyTo.Controls.Add(Me.rbtnToFutures)
        Me.gbMoneyTo.Controls.Add(Me.rbtnToStock)
        Me.gbMoneyTo.Controls.Add(Me.rbtnToChequeAE)
        Me.gbMoneyTo.Controls.Add(Me.rbtnToChequeClient)
        Me.gbMoneyTo.Controls.Add(Me.rbtnToBank)
        Me.gbMoneyTo.Location = New System.Drawing.Point(216, 0)
        Me.gbMoneyTo.Name = "gbMoneyTo"
        Me.gbMoneyTo.Size = New System.Drawing.Size(216, 248)
        Me.gbMoneyTo.TabIndex = 20
        Me.gbMoneyTo.TabStop = False
        Me.gbMoneyTo.Text = "To"
        '
        'rbtnToLoan
        '
        Me.rbtnToLoan.Location = New System.Drawing.Point(8, 216)
        Me.rbtnToLoan.Name = "rbtnToLoan"
        Me.rbtnToLoan.Size = New System.Drawing.Size(200, 24)
        Me.rbtnToLoan.TabIndex = 9
        Me.rbtnToLoan.Text = "Loan"
        '
        'rbtnToForeignFutures
        '
        Me.rbtnToForeignFutures.Location = New System.Drawing.Point(8, 192)
        Me.rbtnToForeignFutures.Name = "rbtnToForeignFutures"
        Me.rbtnToForeignFutures.Size = New System.Drawing.Size(200, 24)
        Me.rbtnToForeignFutures.TabIndex = 8
        Me.rbtnToForeignFutures.Text = "Foreign Futures"
        '
        'rbtnToForeignStock
        '
        Me.rbtnToForeignStock.Location = New System.Drawing.Point(8, 168)
        Me.rbtnToForeignStock.Name = "rbtnToForeignStock"
        Me.rbtnToForeignStock.Size = New System.Drawing.Size(200, 24)
        Me.rbtnToForeignStock.TabIndex = 7
        Me.rbtnToForeignStock.Text = "Foreign Stock"
        '
        'rbtnToStockOption
        '
        Me.rbtnToStockOption.Location = New System.Drawing.Point(8, 144)
        Me.rbtnToStockOption.Name = "rbtnToStockOption"
        Me.rbtnToStockOption.Size = New System.Drawing.Size(200, 24)
        Me.rbtnToStockOption.TabIndex = 6
        Me.rbtnToStockOption.Text = "Stock Option"
        '
        'rbtnToFutures
        '
        Me.rbtnToFutures.Location = New System.Drawing.Point(8, 120)
        Me.rbtnToFutures.Name = "rbtnToFutures"
        Me.rbtnToFutures.Size = New System.Drawing.Size(200, 24)
        Me.rbtnToFutures.TabIndex = 5
        Me.rbtnToFutures.Text = "Futures"
        '
        'rbtnToStock
        '
        Me.rbtnToStock.Location = New System.Drawing.Point(8, 96)
        Me.rbtnToStock.Name = "rbtnToStock"
        Me.rbtnToStock.Size = New System.Drawing.Size(200, 24)
        Me.rbtnToStock.TabIndex = 4
        Me.rbtnToStock.Text = "Stock"
        '
        'rbtnToChequeAE
        '
        Me.rbtnToChequeAE.Location = New System.Drawing.Point(8, 64)
        Me.rbtnToChequeAE.Name = "rbtnToChequeAE"
        Me.rbtnToChequeAE.Size = New System.Drawing.Size(200, 24)
        Me.rbtnToChequeAE.TabIndex = 3
        Me.rbtnToChequeAE.Text = "Cheque(AE)"
        '
        'rbtnToChequeClient
        '
        Me.rbtnToChequeClient.Location = New System.Drawing.Point(8, 40)
        Me.rbtnToChequeClient.Name = "rbtnToChequeClient"
        Me.rbtnToChequeClient.Size = New System.Drawing.Size(200, 24)
        Me.rbtnToChequeClient.TabIndex = 2
        Me.rbtnToChequeClient.Text = "Cheque(Client)"
        '
        'rbtnToBank
        '
        Me.rbtnToBank.Checked = True
        Me.rbtnToBank.Location = New System.Drawing.Point(8, 16)
        Me.rbtnToBank.Name = "rbtnToBank"
        Me.rbtnToBank.Size = New System.Drawing.Size(200, 24)
        Me.rbtnToBank.TabIndex = 1
        Me.rbtnToBank.TabStop = True
        Me.rbtnToBank.Text = "Bank"
        '
        'gbMoneyFrom
        '
        Me.gbMoneyFrom.Controls.Add(Me.txtFromACCode)
        Me.gbMoneyFrom.Controls.Add(Me.labFromACCode)
        Me.gbMoneyFrom.Controls.Add(Me.rbtnFromLoan)
        Me.gbMoneyFrom.Controls.Add(Me.rbtnFromForeignFutures)
        Me.gbMoneyFrom.Controls.Add(Me.rbtnFromForeignStock)
        Me.gbMoneyFrom.Controls.Add(Me.rbtnFromStockOption)
        Me.gbMoneyFrom.Controls.Add(Me.rbtnFromFutures)
        Me.gbMoneyFrom.Controls.Add(Me.rbtnFromStock)
        Me.gbMoneyFrom.Location = New System.Drawing.Point(0, 0)
        Me.gbMoneyFrom.Name = "gbMoneyFrom"
        Me.gbMoneyFrom.Size = New System.Drawing.Size(216, 264)
        Me.gbMoneyFrom.TabIndex = 19
        Me.gbMoneyFrom.TabStop = False
        Me.gbMoneyFrom.Text = "From"
        '
        'txtFromACCode
        '
        Me.txtFromACCode.Location = New System.Drawing.Point(8, 232)
        Me.txtFromACCode.Name = "txtFromACCode"
        Me.txtFromACCode.Size = New System.Drawing.Size(200, 22)
        Me.txtFromACCode.TabIndex = 11
        Me.txtFromACCode.Text = ""
        '
        'labFromACCode
        '
        Me.labFromACCode.Location = New System.Drawing.Point(8, 216)
        Me.labFromACCode.Name = "labFromACCode"
        Me.labFromACCode.Size = New System.Drawing.Size(104, 16)
        Me.labFromACCode.TabIndex = 10
        Me.labFromACCode.Text = "Account Code"
        '
        'rbtnFromLoan
        '
        Me.rbtnFromLoan.Location = New System.Drawing.Point(8, 176)
        Me.rbtnFromLoan.Name = "rbtnFromLoan"
        Me.rbtnFromLoan.Size = New System.Drawing.Size(200, 24)
        Me.rbtnFromLoan.TabIndex = 5
        Me.rbtnFromLoan.Text = "Loan"
        '
        'rbtnFromForeignFutures
        '
        Me.rbtnFromForeignFutures.Location = New System.Drawing.Point(8, 144)
        Me.rbtnFromForeignFutures.Name = "rbtnFromForeignFutures"
        Me.rbtnFromForeignFutures.Size = New System.Drawing.Size(200, 24)
        Me.rbtnFromForeignFutures.TabIndex = 4
        Me.rbtnFromForeignFutures.Text = "Foreign Futures"
        '
        'rbtnFromForeignStock
        '
        Me.rbtnFromForeignStock.Location = New System.Drawing.Point(8, 112)
        Me.rbtnFromForeignStock.Name = "rbtnFromForeignStock"
        Me.rbtnFromForeignStock.Size = New System.Drawing.Size(200, 24)
        Me.rbtnFromForeignStock.TabIndex = 3
        Me.rbtnFromForeignStock.Text = "Foreign Stock"
        '
        'rbtnFromStockOption
        '
        Me.rbtnFromStockOption.Location = New System.Drawing.Point(8, 80)
        Me.rbtnFromStockOption.Name = "rbtnFromStockOption"
        Me.rbtnFromStockOption.Size = New System.Drawing.Size(200, 24)
        Me.rbtnFromStockOption.TabIndex = 2
        Me.rbtnFromStockOption.Text = "Stock Option"
        '
        'rbtnFromFutures
        '
        Me.rbtnFromFutures.Location = New System.Drawing.Point(8, 48)
        Me.rbtnFromFutures.Name = "rbtnFromFutures"
        Me.rbtnFromFutures.Size = New System.Drawing.Size(200, 24)
        Me.rbtnFromFutures.TabIndex = 1
        Me.rbtnFromFutures.Text = "Futures"
        '
        'rbtnFromStock
        '
        Me.rbtnFromStock.Checked = True
        Me.rbtnFromStock.Location = New System.Drawing.Point(8, 16)
        Me.rbtnFromStock.Name = "rbtnFromStock"
        Me.rbtnFromStock.Size = New System.Drawing.Size(200, 24)
        Me.rbtnFromStock.TabIndex = 0
        Me.rbtnFromStock.TabStop = True
        Me.rbtnFromStock.Text = "Stock"
        '
        'labSettledMarginD
        '
        Me.labSettledMarginD.Location = New System.Drawing.Point(344, 408)
        Me.labSettledMarginD.Name = "labSettledMarginD"
        Me.labSettledMarginD.Size = New System.Drawing.Size(296, 24)
        Me.labSettledMarginD.TabIndex = 47
        Me.labSettledMarginD.Text = "-"
        Me.labSettledMarginD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labT1UnsettledD
        '
        Me.labT1UnsettledD.Location = New System.Drawing.Point(344, 384)
        Me.labT1UnsettledD.Name = "labT1UnsettledD"
        Me.labT1UnsettledD.Size = New System.Drawing.Size(296, 24)
        Me.labT1UnsettledD.TabIndex = 46
        Me.labT1UnsettledD.Text = "-"
        Me.labT1UnsettledD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAvailableD
        '
        Me.labAvailableD.Location = New System.Drawing.Point(344, 360)
        Me.labAvailableD.Name = "labAvailableD"
        Me.labAvailableD.Size = New System.Drawing.Size(296, 24)
        Me.labAvailableD.TabIndex = 45
        Me.labAvailableD.Text = "-"
        Me.labAvailableD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAccountD
        '
        Me.labAccountD.Location = New System.Drawing.Point(344, 336)
        Me.labAccountD.Name = "labAccountD"
        Me.labAccountD.Size = New System.Drawing.Size(296, 24)
        Me.labAccountD.TabIndex = 44
        Me.labAccountD.Text = "-"
        Me.labAccountD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAECodeD
        '
        Me.labAECodeD.Location = New System.Drawing.Point(344, 312)
        Me.labAECodeD.Name = "labAECodeD"
        Me.labAECodeD.Size = New System.Drawing.Size(296, 24)
        Me.labAECodeD.TabIndex = 43
        Me.labAECodeD.Text = "-"
        Me.labAECodeD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labNameD
        '
        Me.labNameD.Location = New System.Drawing.Point(344, 288)
        Me.labNameD.Name = "labNameD"
        Me.labNameD.Size = New System.Drawing.Size(296, 24)
        Me.labNameD.TabIndex = 42
        Me.labNameD.Text = "-"
        Me.labNameD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labACCodeD
        '
        Me.labACCodeD.Location = New System.Drawing.Point(344, 264)
        Me.labACCodeD.Name = "labACCodeD"
        Me.labACCodeD.Size = New System.Drawing.Size(296, 24)
        Me.labACCodeD.TabIndex = 41
        Me.labACCodeD.Text = "-"
        Me.labACCodeD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSettledMargin
        '
        Me.labSettledMargin.Location = New System.Drawing.Point(216, 408)
        Me.labSettledMargin.Name = "labSettledMargin"
        Me.labSettledMargin.Size = New System.Drawing.Size(120, 24)
        Me.labSettledMargin.TabIndex = 40
        Me.labSettledMargin.Text = "Settle Margin"
        Me.labSettledMargin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labT1Unsettled
        '
        Me.labT1Unsettled.Location = New System.Drawing.Point(216, 384)
        Me.labT1Unsettled.Name = "labT1Unsettled"
        Me.labT1Unsettled.Size = New System.Drawing.Size(120, 24)
        Me.labT1Unsettled.TabIndex = 39
        Me.labT1Unsettled.Text = "T+1 unsettle"
        Me.labT1Unsettled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labAvailable
        '
        Me.labAvailable.Location = New System.Drawing.Point(216, 360)
        Me.labAvailable.Name = "labAvailable"
        Me.labAvailable.Size = New System.Drawing.Size(120, 24)
        Me.labAvailable.TabIndex = 38
        Me.labAvailable.Text = "Settle Balance"
        Me.labAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labInAmount
        '
        Me.labInAmount.Location = New System.Drawing.Point(0, 288)
        Me.labInAmount.Name = "labInAmount"
        Me.labInAmount.Size = New System.Drawing.Size(64, 24)
        Me.labInAmount.TabIndex = 36
        Me.labInAmount.Text = "Amount"
        '
        'labAccount
        '
        Me.labAccount.Location = New System.Drawing.Point(216, 336)
        Me.labAccount.Name = "labAccount"
        Me.labAccount.Size = New System.Drawing.Size(120, 24)
        Me.labAccount.TabIndex = 35
        Me.labAccount.Text = "Bank A/C"
        Me.labAccount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labAECode
        '
        Me.labAECode.Location = New System.Drawing.Point(216, 312)
        Me.labAECode.Name = "labAECode"
        Me.labAECode.Size = New System.Drawing.Size(120, 24)
        Me.labAECode.TabIndex = 34
        Me.labAECode.Text = "AE Code"
        Me.labAECode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labName
        '
        Me.labName.Location = New System.Drawing.Point(216, 288)
        Me.labName.Name = "labName"
        Me.labName.Size = New System.Drawing.Size(120, 24)
        Me.labName.TabIndex = 33
        Me.labName.Text = "Name"
        Me.labName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labACCode
        '
        Me.labACCode.Location = New System.Drawing.Point(216, 264)
        Me.labACCode.Name = "labACCode"
        Me.labACCode.Size = New System.Drawing.Size(120, 24)
        Me.labACCode.TabIndex = 32
        Me.labACCode.Text = "AC Code"
        Me.labACCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnInDelete
        '
        Me.btnInDelete.BackColor = System.Drawing.SystemColors.Control
        Me.btnInDelete.Location = New System.Drawing.Point(120, 360)
        Me.btnInDelete.Name = "btnInDelete"
        Me.btnInDelete.Size = New System.Drawing.Size(72, 32)
        Me.btnInDelete.TabIndex = 31
        Me.btnInDelete.Text = "Delete"
        '
        'btnInModify
        '
        Me.btnInModify.BackColor = System.Drawing.SystemColors.Control
        Me.btnInModify.Location = New System.Drawing.Point(24, 360)
        Me.btnInModify.Name = "btnInModify"
        Me.btnInModify.Size = New System.Drawing.Size(72, 32)
        Me.btnInModify.TabIndex = 30
        Me.btnInModify.Text = "Modify"
        '
        'cbInAll
        '
        Me.cbInAll.Location = New System.Drawing.Point(8, 312)
        Me.cbInAll.Name = "cbInAll"
        Me.cbInAll.Size = New System.Drawing.Size(208, 24)
        Me.cbInAll.TabIndex = 29
        Me.cbInAll.Text = "All settle cash baclance"
        '
        'txtInAmount
        '
        Me.txtInAmount.Location = New System.Drawing.Point(64, 288)
        Me.txtInAmount.Name = "txtInAmount"
        Me.txtInAmount.Size = New System.Drawing.Size(152, 22)
        Me.txtInAmount.TabIndex = 28
        Me.txtInAmount.Text = ""
        '
        'labInACCode
        '
        Me.labInACCode.Location = New System.Drawing.Point(0, 264)
        Me.labInACCode.Name = "labInACCode"
        Me.labInACCode.Size = New System.Drawing.Size(64, 24)
        Me.labInACCode.TabIndex = 49
        Me.labInACCode.Text = "AC Code"
        '
        'cbbInACCode
        '
        Me.cbbInACCode.BackColor = System.Drawing.Color.DarkGray
        Me.cbbInACCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cbbInACCode.Location = New System.Drawing.Point(64, 264)
        Me.cbbInACCode.Name = "cbbInACCode"
        Me.cbbInACCode.Size = New System.Drawing.Size(152, 24)
        Me.cbbInACCode.TabIndex = 50
        Me.cbbInACCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labCutoff
        '
        Me.labCutoff.Location = New System.Drawing.Point(8, 392)
        Me.labCutoff.Name = "labCutoff"
        Me.labCutoff.Size = New System.Drawing.Size(208, 48)
        Me.labCutoff.TabIndex = 51
        Me.labCutoff.Text = "cut off time"
        '
        'cbNextDay
        '
        Me.cbNextDay.Enabled = False
        Me.cbNextDay.Location = New System.Drawing.Point(8, 336)
        Me.cbNextDay.Name = "cbNextDay"
        Me.cbNextDay.Size = New System.Drawing.Size(96, 24)
        Me.cbNextDay.TabIndex = 52
        Me.cbNextDay.Text = "Delay Order"
        Me.cbNextDay.Visible = False
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Location = New System.Drawing.Point(144, 88)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.ShowTodayCircle = False
        Me.MonthCalendar1.TabIndex = 53
        Me.MonthCalendar1.Visible = False
        '
        'labNextDay
        '
        Me.labNextDay.Location = New System.Drawing.Point(104, 336)
        Me.labNextDay.Name = "labNextDay"
        Me.labNextDay.Size = New System.Drawing.Size(96, 24)
        Me.labNextDay.TabIndex = 54
        Me.labNextDay.Text = "Date"
        Me.labNextDay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labNextDay.Visible = False
        '
        'frmMoneyCancel
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.ClientSize = New System.Drawing.Size(650, 439)
        Me.Controls.Add(Me.labNextDay)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.Controls.Add(Me.cbNextDay)
        Me.Controls.Add(Me.txtInAmount)
        Me.Controls.Add(Me.cbbInACCode)
        Me.Controls.Add(Me.labInACCode)
        Me.Controls.Add(Me.labSettledMarginD)
        Me.Controls.Add(Me.labT1UnsettledD)
        Me.Controls.Add(Me.labAvailableD)
        Me.Controls.Add(Me.labAccountD)
        Me.Controls.Add(Me.labAECodeD)
        Me.Controls.Add(Me.labNameD)
        Me.Controls.Add(Me.labACCodeD)
        Me.Controls.Add(Me.labSettledMargin)
        Me.Controls.Add(Me.labT1Unsettled)
        Me.Controls.Add(Me.labAvailable)
        Me.Controls.Add(Me.labInAmount)
        Me.Controls.Add(Me.labAccount)
        Me.Controls.Add(Me.labAECode)
        Me.Controls.Add(Me.labName)
        Me.Controls.Add(Me.labACCode)
        Me.Controls.Add(Me.btnInDelete)
        Me.Controls.Add(Me.btnInModify)
        Me.Controls.Add(Me.cbInAll)
        Me.Controls.Add(Me.gbMoneyAccount)
        Me.Controls.Add(Me.gbMoneyBank)
        Me.Controls.Add(Me.gbMoneyTo)
        Me.Controls.Add(Me.gbMoneyFrom)
        Me.Controls.Add(Me.labCutoff)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMoneyCancel"
        Me.ShowInTaskbar = False
        Me.Text = "PELDEVIO.NET 1.0.0.0"
        Me.TopMost = True
        Me.gbMoneyAccount.ResumeLayout(False)
        Me.gbMoneyBank.ResumeLayout(False)
        Me.gbMoneyTo.ResumeLayout(False)
        Me.gbMoneyFrom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
