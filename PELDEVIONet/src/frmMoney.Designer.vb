Option Strict Off
Option Explicit On

Partial Public Class frmMoney
    Inherits PELDEVIO.Net.frmTransparentMoveResize

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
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
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tpMoneyWithdarw As System.Windows.Forms.TabPage
    Friend WithEvents tpStoredMoneyWithdraw As System.Windows.Forms.TabPage
    Friend WithEvents gbMoneyFrom As System.Windows.Forms.GroupBox
    Friend WithEvents gbMoneyTo As System.Windows.Forms.GroupBox
    Friend WithEvents gbMoneyBank As System.Windows.Forms.GroupBox
    Friend WithEvents gbMoneyAccount As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtToACCode As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents labAECode As System.Windows.Forms.Label
    Friend WithEvents labName As System.Windows.Forms.Label
    Friend WithEvents labACCode As System.Windows.Forms.Label
    Friend WithEvents txtInAmount As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents cbbInACCode As PELDEVIO.Net.ctlComboBoxAccount
    Friend WithEvents labToBankAccount As System.Windows.Forms.Label
    Friend WithEvents labToBankName As System.Windows.Forms.Label
    Friend WithEvents txtToBankAccount As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents rbtnBankOther As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnBankDefault As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnToLoan As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnToForeignFutures As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnToForeignStock As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnToStockOption As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnToFutures As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnToStock As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnToChequeAE As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnToChequeClient As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnToBank As System.Windows.Forms.RadioButton
    Friend WithEvents labFromACCode As System.Windows.Forms.Label
    Friend WithEvents rbtnFromLoan As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFromForeignFutures As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFromForeignStock As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFromStockOption As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFromFutures As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFromStock As System.Windows.Forms.RadioButton
    Friend WithEvents txtToBankCode As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents labToBankHyphant As System.Windows.Forms.Label
    Friend WithEvents labInAmount As System.Windows.Forms.Label
    Friend WithEvents btnInSubmit As System.Windows.Forms.Button
    Friend WithEvents btnInStore As System.Windows.Forms.Button
    Friend WithEvents cbInAll As System.Windows.Forms.CheckBox
    Friend WithEvents labCutoff As System.Windows.Forms.Label
    Friend WithEvents labAccount As System.Windows.Forms.Label
    Friend WithEvents labAvailable As System.Windows.Forms.Label
    Friend WithEvents labSettledMargin As System.Windows.Forms.Label
    Friend WithEvents labSettledMarginD As System.Windows.Forms.Label
    Friend WithEvents labT1UnsettledD As System.Windows.Forms.Label
    Friend WithEvents labAvailableD As System.Windows.Forms.Label
    Friend WithEvents labAccountD As System.Windows.Forms.Label
    Friend WithEvents labAECodeD As System.Windows.Forms.Label
    Friend WithEvents labNameD As System.Windows.Forms.Label
    Friend WithEvents labACCodeD As System.Windows.Forms.Label
    Friend WithEvents labT1Unsettled As System.Windows.Forms.Label
    Friend WithEvents c1fgStoredMoney As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnStoredSubmit As System.Windows.Forms.Button
    Friend WithEvents btnStoredDelete As System.Windows.Forms.Button
    Friend WithEvents txtFromACCode As PELDEVIO.Net.ctlHighLightTextBox
    Friend WithEvents labInACCode As System.Windows.Forms.Button
    Friend WithEvents gbSubmitData As System.Windows.Forms.GroupBox
    Friend WithEvents cbNextDay As System.Windows.Forms.CheckBox
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tpMoneyWithdarw = New System.Windows.Forms.TabPage
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar
        Me.cbNextDay = New System.Windows.Forms.CheckBox
        Me.gbSubmitData = New System.Windows.Forms.GroupBox
        Me.labAECode = New System.Windows.Forms.Label
        Me.labT1Unsettled = New System.Windows.Forms.Label
        Me.labName = New System.Windows.Forms.Label
        Me.labACCode = New System.Windows.Forms.Label
        Me.labSettledMarginD = New System.Windows.Forms.Label
        Me.labT1UnsettledD = New System.Windows.Forms.Label
        Me.labAvailableD = New System.Windows.Forms.Label
        Me.labAccountD = New System.Windows.Forms.Label
        Me.labAECodeD = New System.Windows.Forms.Label
        Me.labNameD = New System.Windows.Forms.Label
        Me.labACCodeD = New System.Windows.Forms.Label
        Me.labSettledMargin = New System.Windows.Forms.Label
        Me.labAccount = New System.Windows.Forms.Label
        Me.labAvailable = New System.Windows.Forms.Label
        Me.labInACCode = New System.Windows.Forms.Button
        Me.gbMoneyAccount = New System.Windows.Forms.GroupBox
        Me.txtToACCode = New PELDEVIO.Net.ctlHighLightTextBox
        Me.labCutoff = New System.Windows.Forms.Label
        Me.labInAmount = New System.Windows.Forms.Label
        Me.btnInSubmit = New System.Windows.Forms.Button
        Me.btnInStore = New System.Windows.Forms.Button
        Me.cbInAll = New System.Windows.Forms.CheckBox
        Me.txtInAmount = New PELDEVIO.Net.ctlHighLightTextBox
        Me.cbbInACCode = New PELDEVIO.Net.ctlComboBoxAccount
        Me.gbMoneyBank = New System.Windows.Forms.GroupBox
        Me.labToBankHyphant = New System.Windows.Forms.Label
        Me.txtToBankCode = New PELDEVIO.Net.ctlHighLightTextBox
        Me.labToBankAccount = New System.Windows.Forms.Label
        Me.labToBankName = New System.Windows.Forms.Label
        Me.txtToBankAccount = New PELDEVIO.Net.ctlHighLightTextBox
        Me.rbtnBankOther = New System.Windows.Forms.RadioButton
        Me.rbtnBankDefault = New System.Windows.Forms.RadioButton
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
        Me.tpStoredMoneyWithdraw = New System.Windows.Forms.TabPage
        Me.c1fgStoredMoney = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnStoredSubmit = New System.Windows.Forms.Button
        Me.btnStoredDelete = New System.Windows.Forms.Button
        Me.tabMain.SuspendLayout()
        Me.tpMoneyWithdarw.SuspendLayout()
        Me.gbSubmitData.SuspendLayout()
        Me.gbMoneyAccount.SuspendLayout()
        Me.gbMoneyBank.SuspendLayout()
        Me.gbMoneyTo.SuspendLayout()
        Me.gbMoneyFrom.SuspendLayout()
        Me.tpStoredMoneyWithdraw.SuspendLayout()
        CType(Me.c1fgStoredMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tpMoneyWithdarw)
        Me.tabMain.Controls.Add(Me.tpStoredMoneyWithdraw)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(658, 479)
        Me.tabMain.TabIndex = 0
        '
        'tpMoneyWithdarw
        '
        Me.tpMoneyWithdarw.Controls.Add(Me.MonthCalendar1)
        Me.tpMoneyWithdarw.Controls.Add(Me.cbNextDay)
        Me.tpMoneyWithdarw.Controls.Add(Me.gbSubmitData)
        Me.tpMoneyWithdarw.Controls.Add(Me.labInACCode)
        Me.tpMoneyWithdarw.Controls.Add(Me.gbMoneyAccount)
        Me.tpMoneyWithdarw.Controls.Add(Me.labCutoff)
        Me.tpMoneyWithdarw.Controls.Add(Me.labInAmount)
        Me.tpMoneyWithdarw.Controls.Add(Me.btnInSubmit)
        Me.tpMoneyWithdarw.Controls.Add(Me.btnInStore)
        Me.tpMoneyWithdarw.Controls.Add(Me.cbInAll)
        Me.tpMoneyWithdarw.Controls.Add(Me.txtInAmount)
        Me.tpMoneyWithdarw.Controls.Add(Me.cbbInACCode)
        Me.tpMoneyWithdarw.Controls.Add(Me.gbMoneyBank)
        Me.tpMoneyWithdarw.Controls.Add(Me.gbMoneyTo)
        Me.tpMoneyWithdarw.Controls.Add(Me.gbMoneyFrom)
        Me.tpMoneyWithdarw.Location = New System.Drawing.Point(4, 25)
        Me.tpMoneyWithdarw.Name = "tpMoneyWithdarw"
        Me.tpMoneyWithdarw.Size = New System.Drawing.Size(650, 450)
        Me.tpMoneyWithdarw.TabIndex = 0
        Me.tpMoneyWithdarw.Text = "Money Withdraw"
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Location = New System.Drawing.Point(112, 88)
        Me.MonthCalendar1.MaxSelectionCount = 1
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.ShowTodayCircle = False
        Me.MonthCalendar1.TabIndex = 29
        Me.MonthCalendar1.Visible = False
        '
        'cbNextDay
        '
        Me.cbNextDay.Location = New System.Drawing.Point(8, 336)
        Me.cbNextDay.Name = "cbNextDay"
        Me.cbNextDay.Size = New System.Drawing.Size(208, 24)
        Me.cbNextDay.TabIndex = 28
        Me.cbNextDay.Text = "Delay Order"
        '
        'gbSubmitData
        '
        Me.gbSubmitData.Controls.Add(Me.labAECode)
        Me.gbSubmitData.Controls.Add(Me.labT1Unsettled)
        Me.gbSubmitData.Controls.Add(Me.labName)
        Me.gbSubmitData.Controls.Add(Me.labACCode)
        Me.gbSubmitData.Controls.Add(Me.labSettledMarginD)
        Me.gbSubmitData.Controls.Add(Me.labT1UnsettledD)
        Me.gbSubmitData.Controls.Add(Me.labAvailableD)
        Me.gbSubmitData.Controls.Add(Me.labAccountD)
        Me.gbSubmitData.Controls.Add(Me.labAECodeD)
        Me.gbSubmitData.Controls.Add(Me.labNameD)
        Me.gbSubmitData.Controls.Add(Me.labACCodeD)
        Me.gbSubmitData.Controls.Add(Me.labSettledMargin)
        Me.gbSubmitData.Controls.Add(Me.labAccount)
        Me.gbSubmitData.Controls.Add(Me.labAvailable)
        Me.gbSubmitData.Location = New System.Drawing.Point(216, 248)
        Me.gbSubmitData.Name = "gbSubmitData"
        Me.gbSubmitData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbSubmitData.Size = New System.Drawing.Size(432, 200)
        Me.gbSubmitData.TabIndex = 27
        Me.gbSubmitData.TabStop = False
        '
        'labAECode
        '
        Me.labAECode.Location = New System.Drawing.Point(8, 72)
        Me.labAECode.Name = "labAECode"
        Me.labAECode.Size = New System.Drawing.Size(120, 24)
        Me.labAECode.TabIndex = 11
        Me.labAECode.Text = "AE Code"
        Me.labAECode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labT1Unsettled
        '
        Me.labT1Unsettled.Location = New System.Drawing.Point(8, 144)
        Me.labT1Unsettled.Name = "labT1Unsettled"
        Me.labT1Unsettled.Size = New System.Drawing.Size(120, 24)
        Me.labT1Unsettled.TabIndex = 16
        Me.labT1Unsettled.Text = "T+1 unsettle"
        Me.labT1Unsettled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labName
        '
        Me.labName.Location = New System.Drawing.Point(8, 48)
        Me.labName.Name = "labName"
        Me.labName.Size = New System.Drawing.Size(120, 24)
        Me.labName.TabIndex = 10
        Me.labName.Text = "Name"
        Me.labName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labACCode
        '
        Me.labACCode.Location = New System.Drawing.Point(8, 24)
        Me.labACCode.Name = "labACCode"
        Me.labACCode.Size = New System.Drawing.Size(120, 24)
        Me.labACCode.TabIndex = 9
        Me.labACCode.Text = "AC Code"
        Me.labACCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labSettledMarginD
        '
        Me.labSettledMarginD.Location = New System.Drawing.Point(128, 168)
        Me.labSettledMarginD.Name = "labSettledMarginD"
        Me.labSettledMarginD.Size = New System.Drawing.Size(296, 24)
        Me.labSettledMarginD.TabIndex = 25
        Me.labSettledMarginD.Text = "-"
        Me.labSettledMarginD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labT1UnsettledD
        '
        Me.labT1UnsettledD.Location = New System.Drawing.Point(128, 144)
        Me.labT1UnsettledD.Name = "labT1UnsettledD"
        Me.labT1UnsettledD.Size = New System.Drawing.Size(296, 24)
        Me.labT1UnsettledD.TabIndex = 24
        Me.labT1UnsettledD.Text = "-"
        Me.labT1UnsettledD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAvailableD
        '
        Me.labAvailableD.Location = New System.Drawing.Point(128, 120)
        Me.labAvailableD.Name = "labAvailableD"
        Me.labAvailableD.Size = New System.Drawing.Size(296, 24)
        Me.labAvailableD.TabIndex = 23
        Me.labAvailableD.Text = "-"
        Me.labAvailableD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAccountD
        '
        Me.labAccountD.Location = New System.Drawing.Point(128, 96)
        Me.labAccountD.Name = "labAccountD"
        Me.labAccountD.Size = New System.Drawing.Size(296, 24)
        Me.labAccountD.TabIndex = 22
        Me.labAccountD.Text = "-"
        Me.labAccountD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAECodeD
        '
        Me.labAECodeD.Location = New System.Drawing.Point(128, 72)
        Me.labAECodeD.Name = "labAECodeD"
        Me.labAECodeD.Size = New System.Drawing.Size(296, 24)
        Me.labAECodeD.TabIndex = 21
        Me.labAECodeD.Text = "-"
        Me.labAECodeD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labNameD
        '
        Me.labNameD.Location = New System.Drawing.Point(128, 48)
        Me.labNameD.Name = "labNameD"
        Me.labNameD.Size = New System.Drawing.Size(296, 24)
        Me.labNameD.TabIndex = 20
        Me.labNameD.Text = "-"
        Me.labNameD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labACCodeD
        '
        Me.labACCodeD.Location = New System.Drawing.Point(128, 24)
        Me.labACCodeD.Name = "labACCodeD"
        Me.labACCodeD.Size = New System.Drawing.Size(296, 24)
        Me.labACCodeD.TabIndex = 19
        Me.labACCodeD.Text = "-"
        Me.labACCodeD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSettledMargin
        '
        Me.labSettledMargin.Location = New System.Drawing.Point(8, 168)
        Me.labSettledMargin.Name = "labSettledMargin"
        Me.labSettledMargin.Size = New System.Drawing.Size(120, 24)
        Me.labSettledMargin.TabIndex = 17
        Me.labSettledMargin.Text = "Settle Margin"
        Me.labSettledMargin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labAccount
        '
        Me.labAccount.Location = New System.Drawing.Point(8, 96)
        Me.labAccount.Name = "labAccount"
        Me.labAccount.Size = New System.Drawing.Size(120, 24)
        Me.labAccount.TabIndex = 12
        Me.labAccount.Text = "Bank A/C"
        Me.labAccount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labAvailable
        '
        Me.labAvailable.Location = New System.Drawing.Point(8, 120)
        Me.labAvailable.Name = "labAvailable"
        Me.labAvailable.Size = New System.Drawing.Size(120, 24)
        Me.labAvailable.TabIndex = 15
        Me.labAvailable.Text = "Settle Balance"
        Me.labAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labInACCode
        '
        Me.labInACCode.Location = New System.Drawing.Point(0, 264)
        Me.labInACCode.Name = "labInACCode"
        Me.labInACCode.Size = New System.Drawing.Size(64, 24)
        Me.labInACCode.TabIndex = 26
        Me.labInACCode.Text = "A/C"
        '
        'gbMoneyAccount
        '
        Me.gbMoneyAccount.Controls.Add(Me.txtToACCode)
        Me.gbMoneyAccount.Location = New System.Drawing.Point(432, 200)
        Me.gbMoneyAccount.Name = "gbMoneyAccount"
        Me.gbMoneyAccount.Size = New System.Drawing.Size(216, 48)
        Me.gbMoneyAccount.TabIndex = 18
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
        'labCutoff
        '
        Me.labCutoff.Location = New System.Drawing.Point(8, 400)
        Me.labCutoff.Name = "labCutoff"
        Me.labCutoff.Size = New System.Drawing.Size(208, 48)
        Me.labCutoff.TabIndex = 14
        Me.labCutoff.Text = "cut off time"
        '
        'labInAmount
        '
        Me.labInAmount.Location = New System.Drawing.Point(0, 288)
        Me.labInAmount.Name = "labInAmount"
        Me.labInAmount.Size = New System.Drawing.Size(64, 24)
        Me.labInAmount.TabIndex = 13
        Me.labInAmount.Text = "Amount"
        '
        'btnInSubmit
        '
        Me.btnInSubmit.Location = New System.Drawing.Point(128, 368)
        Me.btnInSubmit.Name = "btnInSubmit"
        Me.btnInSubmit.Size = New System.Drawing.Size(72, 24)
        Me.btnInSubmit.TabIndex = 7
        Me.btnInSubmit.Text = "Submit"
        '
        'btnInStore
        '
        Me.btnInStore.Location = New System.Drawing.Point(24, 368)
        Me.btnInStore.Name = "btnInStore"
        Me.btnInStore.Size = New System.Drawing.Size(72, 24)
        Me.btnInStore.TabIndex = 6
        Me.btnInStore.Text = "Store"
        '
        'cbInAll
        '
        Me.cbInAll.Location = New System.Drawing.Point(8, 312)
        Me.cbInAll.Name = "cbInAll"
        Me.cbInAll.Size = New System.Drawing.Size(208, 24)
        Me.cbInAll.TabIndex = 5
        Me.cbInAll.Text = "All settle cash baclance"
        '
        'txtInAmount
        '
        Me.txtInAmount.Location = New System.Drawing.Point(64, 288)
        Me.txtInAmount.Name = "txtInAmount"
        Me.txtInAmount.Size = New System.Drawing.Size(152, 22)
        Me.txtInAmount.TabIndex = 4
        Me.txtInAmount.Text = ""
        '
        'cbbInACCode
        '
        Me.cbbInACCode.Location = New System.Drawing.Point(64, 264)
        Me.cbbInACCode.Name = "cbbInACCode"
        Me.cbbInACCode.Size = New System.Drawing.Size(152, 24)
        Me.cbbInACCode.TabIndex = 3
        '
        'gbMoneyBank
        '
        Me.gbMoneyBank.Controls.Add(Me.labToBankHyphant)
        Me.gbMoneyBank.Controls.Add(Me.txtToBankCode)
        Me.gbMoneyBank.Controls.Add(Me.labToBankAccount)
        Me.gbMoneyBank.Controls.Add(Me.labToBankName)
        Me.gbMoneyBank.Controls.Add(Me.txtToBankAccount)
        Me.gbMoneyBank.Controls.Add(Me.rbtnBankOther)
        Me.gbMoneyBank.Controls.Add(Me.rbtnBankDefault)
        Me.gbMoneyBank.Location = New System.Drawing.Point(432, 0)
        Me.gbMoneyBank.Name = "gbMoneyBank"
        Me.gbMoneyBank.Size = New System.Drawing.Size(216, 152)
        Me.gbMoneyBank.TabIndex = 2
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
        'rbtnBankOther
        '
        Me.rbtnBankOther.Location = New System.Drawing.Point(8, 96)
        Me.rbtnBankOther.Name = "rbtnBankOther"
        Me.rbtnBankOther.Size = New System.Drawing.Size(200, 24)
        Me.rbtnBankOther.TabIndex = 3
        Me.rbtnBankOther.Text = "Other"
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
        Me.gbMoneyTo.TabIndex = 1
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
        Me.gbMoneyFrom.TabIndex = 0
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
        'tpStoredMoneyWithdraw
        '
        Me.tpStoredMoneyWithdraw.Controls.Add(Me.c1fgStoredMoney)
        Me.tpStoredMoneyWithdraw.Controls.Add(Me.Panel1)
        Me.tpStoredMoneyWithdraw.Location = New System.Drawing.Point(4, 25)
        Me.tpStoredMoneyWithdraw.Name = "tpStoredMoneyWithdraw"
        Me.tpStoredMoneyWithdraw.Size = New System.Drawing.Size(650, 450)
        Me.tpStoredMoneyWithdraw.TabIndex = 1
        Me.tpStoredMoneyWithdraw.Text = "Stored Money Withdraw"
        '
        'c1fgStoredMoney
        '
        Me.c1fgStoredMoney.ColumnInfo = "9,0,0,0,0,95,Columns:0{Width:69;Visible:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:73;Caption:""ACCode"";AllowDragging:False;AllowEditing:False;Styl" & _
            "e:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:101;Caption:""Amount"";AllowDragging:False;AllowEditing:False;Style:""Fo" & _
            "rmat:""""#,##0.00"""";DataType:System.Double;TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:23;Capt" & _
            "ion:""All"";AllowDragging:False;AllowEditing:False;Style:""DataType:System.Boolea" & _
            "n;TextAlign:LeftCenter;ImageAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:65;Cap" & _
            "tion:""From"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter" & _
            ";"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:66;Caption:""To"";AllowDragging:False;AllowEditing:False;Style:""" & _
            "TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:119;Caption:""From A/C"";AllowDragging:Fa" & _
            "lse;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:108;Caption:""To" & _
            " A/C"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Width:7" & _
            "3;Caption:""AECode"";AllowDragging:False;AllowEditing:False;Style:""TextAlign:Lef" & _
            "tCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.c1fgStoredMoney.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1fgStoredMoney.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.c1fgStoredMoney.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.c1fgStoredMoney.Location = New System.Drawing.Point(0, 0)
        Me.c1fgStoredMoney.Name = "c1fgStoredMoney"
        Me.c1fgStoredMoney.Rows.Count = 1
        Me.c1fgStoredMoney.Rows.DefaultSize = 19
        Me.c1fgStoredMoney.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.c1fgStoredMoney.Size = New System.Drawing.Size(650, 410)
        Me.c1fgStoredMoney.StyleInfo = "Normal{Font:Arial, 9.75pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Control;ForeColor:Co" & _
            "ntrolText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{Bac" & _
            "kColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColo" & _
            "r:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "New" & _
            "Row{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Selected" & _
            "ColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "" & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeCo" & _
            "lor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{Back" & _
            "Color:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "S" & _
            "ubtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.c1fgStoredMoney.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnStoredSubmit)
        Me.Panel1.Controls.Add(Me.btnStoredDelete)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 410)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(650, 40)
        Me.Panel1.TabIndex = 1
        '
        'btnStoredSubmit
        '
        Me.btnStoredSubmit.Location = New System.Drawing.Point(520, 8)
        Me.btnStoredSubmit.Name = "btnStoredSubmit"
        Me.btnStoredSubmit.Size = New System.Drawing.Size(120, 24)
        Me.btnStoredSubmit.TabIndex = 1
        Me.btnStoredSubmit.Text = "Submit"
        '
        'btnStoredDelete
        '
        Me.btnStoredDelete.Location = New System.Drawing.Point(24, 8)
        Me.btnStoredDelete.Name = "btnStoredDelete"
        Me.btnStoredDelete.Size = New System.Drawing.Size(120, 24)
        Me.btnStoredDelete.TabIndex = 0
        Me.btnStoredDelete.Text = "Delete"
        '
        'frmMoney
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(658, 479)
        Me.Controls.Add(Me.tabMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMoney"
        Me.ShowInTaskbar = False
        Me.Text = "PELDEVIO.NET 1.0.0.0"
        Me.TopMost = True
        Me.tabMain.ResumeLayout(False)
        Me.tpMoneyWithdarw.ResumeLayout(False)
        Me.gbSubmitData.ResumeLayout(False)
        Me.gbMoneyAccount.ResumeLayout(False)
        Me.gbMoneyBank.ResumeLayout(False)
        Me.gbMoneyTo.ResumeLayout(False)
        Me.gbMoneyFrom.ResumeLayout(False)
        Me.tpStoredMoneyWithdraw.ResumeLayout(False)
        CType(Me.c1fgStoredMoney, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
