' Dialog for amending or cancelling an existing money withdrawal or transfer order, for either the
' same day or the next day. Show(ordNo) loads the order and splits its stored "->" route string
' into the source and destination radio buttons and account fields. It also fetches settlement
' cash figures from the SATSws service. The CheckedChanged handlers keep the source and
' destination types apart, and with the text handlers they call UpdateAccountData so that
' labAccountD holds the "from->to" account pair. Amend runs isValidWithdraw, rebuilds the route
' with prepareTransferString and sends a modify call, while Remove sends a delete call. Both then
' refresh the order book, hide the form and reset it, because the Closing handler cancels the
' close.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.ComponentModel
Public Class frmMoneyCancel
    Implements PELDEVIO.Net.iSetText
    ''' <summary>
    ''' Holds only its initial False in the code shown.
    ''' </summary>
    Private btnSubmitClicked As Boolean = False
    ''' <summary>
    ''' Keeps the typed amount while "all" is ticked, so that unticking can put it back. It is
    ''' cleared after the restore.
    ''' </summary>
    Private txtInAmountTextBak As String = ""
    Private Const MON_COL_KEY As Integer = 0
    Private Const MON_COL_ACCODE As Integer = 1
    Private Const MON_COL_AMOUNT As Integer = 2
    Private Const MON_COL_ALL As Integer = 3
    Private Const MON_COL_FROM_TYPE As Integer = 4
    Private Const MON_COL_TO_TYPE As Integer = 5
    Private Const MON_COL_FROM_ACCOUNT As Integer = 6
    Private Const MON_COL_TO_ACCOUNT As Integer = 7
    Private Const MON_COL_AECODE As Integer = 8

    Public Sub New()
        MyBase.New()
        'This call is required by the Win Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Called through iSetText with a language index. Each caption comes from a localized lookup
    ''' function indexed by langcode. Account-type radio captions are built as the type word, a
    ''' space, then the word for account.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        gbMoneyFrom.Text = lmoneyFrom(langcode)
        gbMoneyTo.Text = lmoneyTo(langcode)
        gbMoneyBank.Text = lmoneyBank(langcode)
        gbMoneyAccount.Text = laccode(langcode)
        rbtnFromStock.Text = lstock(langcode) + " " + laccount(langcode)
        rbtnFromFutures.Text = lfutures(langcode) + " " + laccount(langcode)
        rbtnFromStockOption.Text = lstockOption(langcode) + " " + laccount(langcode)
        rbtnFromForeignStock.Text = lforeignStock(langcode) + " " + laccount(langcode)
        rbtnFromForeignFutures.Text = lforeignFutures(langcode) + " " + laccount(langcode)
        rbtnFromLoan.Text = lloan(langcode) + " " + laccount(langcode)
        labFromACCode.Text = laccount(langcode)
        rbtnToBank.Text = lbank(langcode) + " " + laccount(langcode)
        rbtnToChequeClient.Text = lchequeClient(langcode)
        rbtnToChequeAE.Text = lchequeAE(langcode)
        rbtnToStock.Text = lstock(langcode) + " " + laccount(langcode)
        rbtnToFutures.Text = lfutures(langcode) + " " + laccount(langcode)
        rbtnToStockOption.Text = lstockOption(langcode) + " " + laccount(langcode)
        rbtnToForeignStock.Text = lforeignStock(langcode) + " " + laccount(langcode)
        rbtnToForeignFutures.Text = lforeignFutures(langcode) + " " + laccount(langcode)
        rbtnToLoan.Text = lloan(langcode) + " " + laccount(langcode)
        rbtnBankDefault.Text = ldefaultBankAccount(langcode)
        rbtnBankOther.Text = lotherBankAccount(langcode)
        labInACCode.Text = laccount(langcode)
        labInAmount.Text = lamount(langcode)
        cbInAll.Text = lallSettleCash(langcode)
        btnInModify.Text = lamend(langcode)
        btnInDelete.Text = lremove(langcode)
        labCutoff.Text = lcutOffTime(langcode)
        labACCode.Text = laccode(langcode)
        labName.Text = lname(langcode)
        labAECode.Text = laecode(langcode)
        labAccount.Text = laccount(langcode)
        labAvailable.Text = lequityAvailable(langcode)
        labT1Unsettled.Text = lt1Unsettle(langcode)
        labSettledMargin.Text = lsettleMargin(langcode)
    End Sub

    ''' <summary>
    ''' Turns a close into a hide so the same form instance, and its loaded order, can be shown
    ''' again by Show. Control returns to the owner form. If anything throws before e.Cancel is set,
    ''' the exception is swallowed and the close goes ahead normally.
    ''' </summary>
    Private Sub frmMoney_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            Me.Hide()
            If Not IsNothing(Owner) Then
                Owner.Show()
                Owner.BringToFront()
            End If
            e.Cancel = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Puts the controls back to their defaults after an amend or remove. Setting rbtnFromStock
    ''' first fires its handler, which hides the source account box and disables the stock
    ''' destination before the destination is forced back to bank.
    ''' </summary>
    Private Sub ResetMe()

        rbtnFromStock.Checked = True
        cbbInACCode.Text = ""
        txtInAmount.Text = ""
        cbInAll.Checked = False
        rbtnToBank.Checked = True
        cbNextDay.Checked = False
        labNextDay.Text = ""
    End Sub


    ''' <summary>
    ''' A stock source hides the source account entry, because isValidWithdraw copies the source
    ''' from the main account combo in that case. It also moves the destination off stock so both
    ''' sides are never stock through the radios.
    ''' </summary>
    Private Sub rbtnFromStock_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnFromStock.CheckedChanged
        If rbtnFromStock.Checked = True Then
            labFromACCode.Hide()
            txtFromACCode.Hide()
            If rbtnToStock.Checked Then rbtnToBank.Checked = True
            rbtnToStock.Enabled = False
        Else
            labFromACCode.Show()
            txtFromACCode.Show()
            rbtnToStock.Enabled = True
        End If
        UpdateAccountData()
    End Sub

    ''' <summary>
    ''' Chooses which destination box is visible. Bank shows the bank box, either cheque type shows
    ''' neither, and every account-type destination shows the account box. isValidWithdraw later
    ''' relies on gbMoneyAccount.Visible to decide whether a destination account code is required.
    ''' </summary>
    Private Sub ShowDestinateAccountBox()

        If rbtnToBank.Checked Then
            gbMoneyBank.Show()
            gbMoneyAccount.Hide()
        ElseIf rbtnToChequeClient.Checked OrElse rbtnToChequeAE.Checked Then
            gbMoneyBank.Hide()
            gbMoneyAccount.Hide()
        Else
            gbMoneyBank.Hide()
            gbMoneyAccount.Show()
        End If
    End Sub

    Private Sub rbtnToBank_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnToBank.CheckedChanged
        ShowDestinateAccountBox()
        UpdateAccountData()

    End Sub

    Private Sub rbtnToChequeClient_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnToChequeClient.CheckedChanged
        ShowDestinateAccountBox()
        UpdateAccountData()
    End Sub

    Private Sub rbtnToChequeAE_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnToChequeAE.CheckedChanged
        ShowDestinateAccountBox()
        UpdateAccountData()
    End Sub

    ''' <summary>
    ''' Ticking "all" stores the typed amount, shows 0 and locks the box. Show treats a stored price
    ''' of 0 as "all", and isValidWithdraw sends "0" in that case.
    ''' </summary>
    Private Sub cbInAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbInAll.CheckedChanged
        If cbInAll.Checked Then
            txtInAmountTextBak = txtInAmount.Text
            ' Under Option Strict Off the integer 0 is converted to the text "0".
            txtInAmount.Text = 0
            txtInAmount.Enabled = False
        Else
            txtInAmount.Text = txtInAmountTextBak
            txtInAmountTextBak = ""
            txtInAmount.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure. Each failure shows a
    ''' localized message, usually turns the matching label red and clears and focuses the field,
    ''' then returns False. Reaching the end returns True.
    ''' </summary>
    Private Function isValidWithdraw() As Boolean
        Try
            ' AndAlso binds tighter than OrElse. The account is rejected when moneyAcct is
            ' Nothing, the user type is 3 or 0 and GetAcctDetails2 returns an empty string. It is
            ' also rejected when the user type is 2 or 1 and the local account list has no entry
            ' for the code.
            If IsNothing(modGlobal.moneyAcct) AndAlso (modGlobal.userType = 3 OrElse modGlobal.userType = 0) AndAlso modGlobal.SATSws.GetAcctDetails2(cbbInACCode.Text) = "" OrElse _
               (modGlobal.userType = 2 OrElse modGlobal.userType = 1) AndAlso IsNothing(modGlobal.cAct.getAccount(cbbInACCode.Text)) Then
                Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                labInACCode.ForeColor = Color.Red
                cbbInACCode.Text = ""
                cbbInACCode.Select()
                Return False
            End If
        Catch ex As Exception
            ' Any failure during the account lookup, such as a service error, is treated the same
            ' as an unknown account.
            Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            labInACCode.ForeColor = Color.Red
            cbbInACCode.Text = ""
            cbbInACCode.Select()
            Return False
        End Try

        Try
            ' Check amount
            If cbInAll.Checked Then
                txtInAmount.Text = "0"
            Else
                ' The amount must be non-empty, numeric and above zero. For example "", "0" and
                ' "-5" are each rejected with the invalid-amount message.
                If txtInAmount.Text <> "" AndAlso IsNumeric(txtInAmount.Text) _
                AndAlso CDbl(txtInAmount.Text) > 0 Then
                Else
                    Msgbox(Me, linvalidWithdarwAmount(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    labInAmount.ForeColor = Color.Red
                    txtInAmount.Text = ""
                    txtInAmount.Select()
                    Return False
                End If
            End If

        Catch ex As Exception
            Msgbox(Me, linvalidWithdarwAmount(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            labInAmount.ForeColor = Color.Red
            txtInAmount.Text = ""
            txtInAmount.Select()
            Return False
        End Try

        Try
            ' Bank code and bank account are required only for a non-default bank. Default bank
            ' and cheque destinations take their target from elsewhere.
            If rbtnToBank.Checked AndAlso rbtnBankOther.Checked Then
                ' Check BankCode
                If txtToBankCode.Text = "" Then
                    Msgbox(Me, linvalidBankCode(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    rbtnBankOther.ForeColor = Color.Red
                    txtToBankCode.Select()
                    Return False
                End If
                ' Check BankAccount
                If txtToBankAccount.Text = "" Then
                    Msgbox(Me, linvalidBankAccount(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    rbtnBankOther.ForeColor = Color.Red
                    txtToBankAccount.Select()
                    Return False
                End If
            End If

        Catch ex As Exception
            ' This handler marks and clears the amount field rather than the bank fields.
            Msgbox(Me, linvalidBankCode(langCode) & linvalidBankAccount(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            labInAmount.ForeColor = Color.Red
            txtInAmount.Text = ""
            txtInAmount.Select()
            Return False
        End Try

        Try
            ' Checks that a source account type has been chosen at all.
            If rbtnFromForeignFutures.Checked = False _
            AndAlso rbtnFromForeignStock.Checked = False _
            AndAlso rbtnFromFutures.Checked = False _
            AndAlso rbtnFromLoan.Checked = False _
            AndAlso rbtnFromStock.Checked = False _
            AndAlso rbtnFromStockOption.Checked = False Then
                Msgbox(Me, lchooseSourceAccount(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, lchooseSourceAccount(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End Try

        Try
            ' Checks that a destination of any kind has been chosen.
            If rbtnToForeignFutures.Checked = False _
            AndAlso rbtnToForeignStock.Checked = False _
            AndAlso rbtnToFutures.Checked = False _
            AndAlso rbtnToLoan.Checked = False _
            AndAlso rbtnToStock.Checked = False _
            AndAlso rbtnToStockOption.Checked = False _
            AndAlso rbtnToBank.Checked = False _
            AndAlso rbtnToChequeAE.Checked = False _
            AndAlso rbtnToChequeClient.Checked = False Then
                Msgbox(Me, lchooseDetinationAccount(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, lchooseDetinationAccount(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End Try

        Try

            ' Stock to stock is the only same-type pair accepted, and only when the two account
            ' codes differ. For example, source "A1" and destination "A1" is rejected while "A1"
            ' and "A2" passes. Every other same-type pair is rejected outright.
            If rbtnFromStock.Checked = True AndAlso rbtnToStock.Checked = True Then
                ' Check the from account is same with the to account
                If txtFromACCode.Text = txtToACCode.Text Then
                    Msgbox(Me, ltransferSameAccount(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return False
                Else
                    ' Both non-failing branches jump to SkipChecking, which is also the next
                    ' statement, so the jump does not skip any check.
                    GoTo SkipChecking
                End If
            Else
                If rbtnFromForeignFutures.Checked = True AndAlso rbtnToForeignFutures.Checked = True _
                OrElse rbtnFromForeignStock.Checked = True AndAlso rbtnToForeignStock.Checked = True _
                OrElse rbtnFromFutures.Checked = True AndAlso rbtnToFutures.Checked = True _
                OrElse rbtnFromLoan.Checked = True AndAlso rbtnToLoan.Checked = True _
                OrElse rbtnFromStockOption.Checked = True AndAlso rbtnToStockOption.Checked = True Then
                    Msgbox(Me, ltransferSameAccount(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return False
                Else
                    GoTo SkipChecking
                End If
            End If


        Catch ex As Exception
            Msgbox(Me, ltransferSameAccount(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End Try

' The remaining checks swallow their own exceptions, so an error in them lets validation finish as
' successful.
SkipChecking:
        Try
            If rbtnFromStock.Checked = True Then
                ' A stock source always uses the order's main account code, written into the
                ' hidden source box so that labAccountD and the route string pick it up.
                txtFromACCode.Text = cbbInACCode.Text
            End If
            ' The source box is visible only for non-stock sources, so only those need a typed
            ' source account.
            If txtFromACCode.Visible Then
                If txtFromACCode.Text = "" Then
                    Msgbox(Me, linvalidSource(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    labFromACCode.ForeColor = Color.Red
                    txtFromACCode.Text = ""
                    txtFromACCode.Select()
                    Return False
                End If
            End If
        Catch ex As Exception
            ' do nothing
        End Try

        Try
            ' gbMoneyAccount is shown only for account-type destinations (see
            ' ShowDestinateAccountBox), so bank and cheque routes skip this check.
            If gbMoneyAccount.Visible Then
                If txtToACCode.Text = "" Then
                    Msgbox(Me, linvalidDestination(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    gbMoneyAccount.ForeColor = Color.Red
                    txtToACCode.Text = ""
                    txtToACCode.Select()
                    Return False
                End If
            End If

        Catch ex As Exception
            ' do nothing
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Writes its results through ByRef. withdrawType is "W" for bank or cheque destinations and
    ''' "T" for account-to-account transfers. transferstring is built as source letter, "-&gt;",
    ''' destination letter, "-&gt;", then labAccountD. For example, a futures source to the default
    ''' bank with labAccountD "A1-&gt;123" gives "F-&gt;D-&gt;A1-&gt;123". Show reads the same four
    ''' "-&gt;" parts back as type, type, from account and to part.
    ''' </summary>
    Private Sub prepareTransferString(ByRef withdrawType As String, ByRef transferstring As String)
        Try

            If rbtnToBank.Checked OrElse rbtnToChequeAE.Checked OrElse rbtnToChequeClient.Checked Then
                withdrawType = "W"
            Else
                withdrawType = "T"
            End If

            ' Starts empty so that an unmatched source leaves only the "->" segments.
            transferstring = ""
            If rbtnFromStock.Checked = True Then
                transferstring = "S"
            ElseIf rbtnFromFutures.Checked = True Then
                transferstring = "F"
            ElseIf rbtnFromStockOption.Checked = True Then
                transferstring = "O"
            ElseIf rbtnFromForeignFutures.Checked = True Then
                transferstring = "V"
            ElseIf rbtnFromForeignStock.Checked = True Then
                transferstring = "K"
            ElseIf rbtnFromLoan.Checked = True Then
                transferstring = "L"
            End If

            If rbtnToBank.Checked = True Then
                If rbtnBankDefault.Checked = True Then
                    ' D marks the default bank account and B a typed bank code and account. Show
                    ' later splits the B form's last part on "-".
                    transferstring = transferstring + "->D"
                Else
                    transferstring = transferstring + "->B"
                End If
            ElseIf rbtnToChequeClient.Checked = True Then
                transferstring = transferstring + "->C"
            ElseIf rbtnToChequeAE.Checked = True Then
                transferstring = transferstring + "->A"
            ElseIf rbtnToStock.Checked = True Then
                transferstring = transferstring + "->S"
            ElseIf rbtnToFutures.Checked = True Then
                transferstring = transferstring + "->F"
            ElseIf rbtnToStockOption.Checked = True Then
                transferstring = transferstring + "->O"
            ElseIf rbtnToForeignFutures.Checked = True Then
                transferstring = transferstring + "->V"
            ElseIf rbtnToForeignStock.Checked = True Then
                transferstring = transferstring + "->K"
            ElseIf rbtnToLoan.Checked = True Then
                transferstring = transferstring + "->L"
            End If
            ' labAccountD must already be current, which the change handlers ensure by calling
            ' UpdateAccountData. For a cheque it ends in "->" with nothing after it.
            transferstring = transferstring + "->" + labAccountD.Text



        Catch ex As Exception
            writeError("frmMoney:perpareTransferString - " & ex.Message, False)
        End Try

    End Sub

    ''' <summary>
    ''' Amend path: checks shouldActionBlock, runs validation, then sends the modified order under
    ''' the same order number (orderContent.inNum). Any exception is only logged, and the form stays
    ''' open with its inputs.
    ''' </summary>
    Private Sub btnInModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInModify.Click
        Try
            If shouldActionBlock() Then
                Msgbox(Nothing, lactionBlocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                Exit Sub
            End If

            If isValidWithdraw() Then
                Dim withdrawAmount As Double
                Dim transferstring As String = ""
                Dim withdrawType As String = ""
                ' Safe to parse here because isValidWithdraw has either confirmed a positive
                ' number or forced "0".
                withdrawAmount = CDbl(txtInAmount.Text)


                prepareTransferString(withdrawType, transferstring)
                If cbNextDay.Checked Then
                    ' Next-day orders also send the chosen calendar date as month/day/year built
                    ' from the plain numbers, without zero padding.
                    SATSws.ModifyNextDayWithdrawMoney(labACCodeD.Text, _
                      withdrawType, CType(withdrawAmount, String), userID, _
                      transferstring, orderContent.inNum, _
                      CType(MonthCalendar1.SelectionStart.Month, String) + "/" + _
                       CType(MonthCalendar1.SelectionStart.Day, String) + "/" + _
                       CType(MonthCalendar1.SelectionStart.Year, String))
                Else
                    SATSws.ModifyWithdrawMoney(labACCodeD.Text, _
                                withdrawType, CType(withdrawAmount, String), userID, _
                                transferstring, orderContent.inNum)
                End If

                ' displayType 1 selects the simple order book view, and any other value selects
                ' the full view. The refresh is made on both the next-day and the same-day path.
                If displayType = 1 Then
                    fSimpleOrderBook.CtlTrading1.RefreshNextDayMoneyOrder()
                Else
                    fFull.CtlTrading1.RefreshNextDayMoneyOrder()
                End If

                Msgbox(Me, linputWithdrawSuccess(langCode), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Me.Hide()
                ' Resetting after hiding leaves the form in its default state for the next Show
                ' call.
                ResetMe()
            End If
        Catch ex As Exception
            writeError("frmMoneyCancel:btnInModify_Click - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Each time the form becomes visible, focus moves to the account combo.
    ''' </summary>
    Private Sub frmMoney_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
            If Me.Visible Then
                cbbInACCode.Select()
            End If
    End Sub

    ''' <summary>
    ''' Same pattern as the stock source: the matching destination type is disabled, and if it was
    ''' selected the destination falls back to bank.
    ''' </summary>
    Private Sub rbtnFromFutures_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnFromFutures.CheckedChanged
        If rbtnFromFutures.Checked = True Then
            If rbtnToFutures.Checked Then rbtnToBank.Checked = True
            rbtnToFutures.Enabled = False
        Else
            rbtnToFutures.Enabled = True
        End If
        UpdateAccountData()
    End Sub

    Private Sub rbtnFromStockOption_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnFromStockOption.CheckedChanged
        If rbtnFromStockOption.Checked = True Then
            If rbtnToStockOption.Checked Then rbtnToBank.Checked = True
            rbtnToStockOption.Enabled = False
        Else
            rbtnToStockOption.Enabled = True
        End If
        UpdateAccountData()
    End Sub

    Private Sub rbtnFromForeignStock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnFromForeignStock.CheckedChanged
        If rbtnFromForeignStock.Checked = True Then
            If rbtnToForeignStock.Checked Then rbtnToBank.Checked = True
            rbtnToForeignStock.Enabled = False
        Else
            rbtnToForeignStock.Enabled = True
        End If
        UpdateAccountData()
    End Sub

    Private Sub rbtnFromForeignFutures_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnFromForeignFutures.CheckedChanged
        If rbtnFromForeignFutures.Checked = True Then
            If rbtnToForeignFutures.Checked Then rbtnToBank.Checked = True
            rbtnToForeignFutures.Enabled = False
        Else
            rbtnToForeignFutures.Enabled = True
        End If
        UpdateAccountData()
    End Sub

    Private Sub rbtnFromLoan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnFromLoan.CheckedChanged
        If rbtnFromLoan.Checked = True Then
            If rbtnToLoan.Checked Then rbtnToBank.Checked = True
            rbtnToLoan.Enabled = False
        Else
            rbtnToLoan.Enabled = True
        End If
        UpdateAccountData()
    End Sub

    ''' <summary>
    ''' A stock destination moves a stock source to loan, unlike the other destination handlers,
    ''' which move it to stock.
    ''' </summary>
    Private Sub rbtnToStock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnToStock.CheckedChanged
        If rbtnToStock.Checked = True Then
            If rbtnFromStock.Checked Then rbtnFromLoan.Checked = True
            rbtnFromStock.Enabled = False
        Else
            rbtnFromStock.Enabled = True
        End If
        UpdateAccountData()
    End Sub

    ''' <summary>
    ''' The source is re-enabled only for same-day orders. Show disables every non-stock source for
    ''' next-day orders, and this check keeps that restriction.
    ''' </summary>
    Private Sub rbtnToFutures_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnToFutures.CheckedChanged
        If rbtnToFutures.Checked = True Then
            If rbtnFromFutures.Checked Then rbtnFromStock.Checked = True
            rbtnFromFutures.Enabled = False
        Else
            If cbNextDay.Checked = False Then
                rbtnFromFutures.Enabled = True
            End If
        End If
        UpdateAccountData()
    End Sub

    Private Sub rbtnToStockOption_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnToStockOption.CheckedChanged
        If rbtnToStockOption.Checked = True Then
            If rbtnFromStockOption.Checked Then rbtnFromStock.Checked = True
            rbtnFromStockOption.Enabled = False
        Else
            If cbNextDay.Checked = False Then
                rbtnFromStockOption.Enabled = True
            End If
        End If
        UpdateAccountData()
    End Sub

    Private Sub rbtnToForeignStock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnToForeignStock.CheckedChanged
        If rbtnToForeignStock.Checked = True Then
            If rbtnFromForeignStock.Checked Then rbtnFromStock.Checked = True
            rbtnFromForeignStock.Enabled = False
        Else
            If cbNextDay.Checked = False Then
                rbtnFromForeignStock.Enabled = True
            End If
        End If
        UpdateAccountData()
    End Sub

    Private Sub rbtnToForeignFutures_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnToForeignFutures.CheckedChanged
        If rbtnToForeignFutures.Checked = True Then
            If rbtnFromForeignFutures.Checked Then rbtnFromStock.Checked = True
            rbtnFromForeignFutures.Enabled = False
        Else
            If cbNextDay.Checked = False Then
                rbtnFromForeignFutures.Enabled = True
            End If

        End If
        UpdateAccountData()
    End Sub

    Private Sub rbtnToLoan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnToLoan.CheckedChanged
        If rbtnToLoan.Checked = True Then
            If rbtnFromLoan.Checked Then rbtnFromStock.Checked = True
            rbtnFromLoan.Enabled = False
        Else
            If cbNextDay.Checked = False Then
                rbtnFromLoan.Enabled = True
            End If

        End If
        UpdateAccountData()
    End Sub
    ''' <summary>
    ''' The order being edited, set by Show. Its acCode, aeCode, ordPrc, inTime, msg and inNum drive
    ''' the form, and the modify and delete calls reuse inNum.
    ''' </summary>
    Private orderContent As clsSimpleOrder
    ''' <summary>
    ''' Only ever cleared in the code shown, when parsing the route fails.
    ''' </summary>
    Private thisMoneyAcct As clsDetailedAccount

    ''' <summary>
    ''' ordNo starting with "N" selects a next-day order, looked up by the number that follows. For
    ''' example "N12" uses 12 with cNextDayMoneyOrd, while "12" uses cMoneyOrd. The controls are
    ''' filled from that order and the form is shown only if an order was found.
    ''' </summary>
    Public Overloads Sub Show(ByVal ordNo As String)
        Try
            orderContent = Nothing
            If ordNo.StartsWith("N") Then
                orderContent = cNextDayMoneyOrd(CInt(ordNo.Substring(1)))
                ' For a next-day order the next-day checkbox is ticked and locked, and only the
                ' stock source stays selectable.
                cbNextDay.Checked = True
                cbNextDay.Visible = True
                cbNextDay.Enabled = False
                labNextDay.Visible = True
                cbNextDay.Text = lNextDay(langCode)
                labNextDay.Text = "(" + orderContent.inTime + ")"

                rbtnFromFutures.Enabled = False
                rbtnFromStockOption.Enabled = False
                rbtnFromForeignStock.Enabled = False
                rbtnFromForeignFutures.Enabled = False
                rbtnFromLoan.Enabled = False
            Else
                orderContent = cMoneyOrd(CType(ordNo, Integer))
                cbNextDay.Checked = False
                ' For a same-day order each source type is enabled unless the current destination
                ' has the same type.
                rbtnFromFutures.Enabled = Not rbtnToFutures.Checked
                rbtnFromStockOption.Enabled = Not rbtnToStockOption.Checked
                rbtnFromForeignStock.Enabled = Not rbtnToForeignStock.Checked
                rbtnFromForeignFutures.Enabled = Not rbtnToForeignFutures.Checked
                rbtnFromLoan.Enabled = Not rbtnToLoan.Checked
            End If
            With orderContent
                Me.cbbInACCode.Text = .acCode
                Me.labACCodeD.Text = .acCode
                Me.labAECodeD.Text = .aeCode
                ' A stored price of 0 means "all". Ticking the box first backs up and locks the
                ' amount field, and the next line still writes the formatted value, "0.00" in that
                ' case.
                If .ordPrc = 0.0# Then
                    cbInAll.Checked = True
                Else
                    cbInAll.Checked = False
                End If
                ' The format keeps thousands separators and two to three decimals. For example
                ' 1500 becomes "1,500.00" and 2.125 stays "2.125".
                txtInAmount.Text = Format(.ordPrc, "#,##0.00#")

                MonthCalendar1.Visible = False
                Try
                    ' The order time is used as the calendar selection when it converts to a date
                    ' the calendar accepts.
                    MonthCalendar1.SelectionStart = orderContent.inTime
                    MonthCalendar1.SelectionEnd = orderContent.inTime
                Catch ex As Exception
                    Dim timestring As String
                    timestring = SATSws.GetTimeString()


                    ' Otherwise the service time string is split on "~:~" and its tokens are read
                    ' as day, month and year in that order. The selection becomes the next day.
                    Dim tokens As String() = Split(timestring, "~:~")
                    Dim aDate As Date = New Date(tokens(2), tokens(1), tokens(0))
                    MonthCalendar1.SelectionStart = DateAdd("d", 1, aDate)
                    MonthCalendar1.SelectionEnd = DateAdd("d", 1, aDate)
                End Try
                ' Work out Money Status
                Try
                    ' msg holds the route written by prepareTransferString: source letter,
                    ' destination letter, from account and to part. A msg with fewer parts throws
                    ' here, which the inner Catch absorbs, leaving the remaining fields unchanged.
                    Dim tmpSplit() As String = Split(.msg, "->")

                    txtFromACCode.Text = tmpSplit(2)
                    labAccountD.Text = tmpSplit(2) + "->" + tmpSplit(3)


                    Dim aSetStr As String
                    ' Settlement figures and the name are loaded only for user types 3 and 0, or
                    ' when the account is in the local account list.
                    If userType = 3 _
                    OrElse userType = 0 _
                    OrElse Not IsNothing(cAct.getAccount(.acCode)) Then
                        aSetStr = SATSws.GetSettleCashDetails(.acCode)
                        Dim setCash() As String
                        If aSetStr.Equals("") Then
                            labAvailableD.Text = ""
                            labT1UnsettledD.Text = ""
                            labSettledMarginD.Text = ""

                            labToBankAccount.Text = ""
                            labToBankName.Text = ""
                        Else
                            ' The three-character delimiter is swapped for Chr(4) so the
                            ' single-character Split can break the fields apart. Fields 1 to 5 are
                            ' available equity, T+1 unsettled, settled margin, bank name and bank
                            ' account, and field 0 is not read.
                            aSetStr = aSetStr.Replace("~:~", Chr(4))
                            setCash = aSetStr.Split(Chr(4))

                            ' For example 1234.5 displays as "1,234.5" and 1000 as "1,000".
                            labAvailableD.Text = Format(CDbl(setCash(1)), "#,##0.##")
                            labT1UnsettledD.Text = Format(CDbl(setCash(2)), "#,##0.##")
                            labSettledMarginD.Text = Format(CDbl(setCash(3)), "#,##0.##")

                            labToBankName.Text = setCash(4)
                            ' This default bank account feeds labAccountD when the default bank
                            ' destination is chosen.
                            labToBankAccount.Text = setCash(5)
                        End If

                        ' Name
                        Dim aBasicAcct As PELDEVIO.Net.clsSimpleAccount

                        aBasicAcct = cAct.getAccount(.acCode)
                        If IsNothing(aBasicAcct) Then
                            Me.labNameD.Text = ""
                        Else
                            Me.labNameD.Text = aBasicAcct.DisplayName

                        End If
                    End If
                    ' Source Account Type
                    If tmpSplit(0) = "S" Then
                        rbtnFromStock.Checked = True
                    ElseIf tmpSplit(0) = "F" Then
                        rbtnFromFutures.Checked = True
                    ElseIf tmpSplit(0) = "O" Then
                        rbtnFromStockOption.Checked = True
                    ElseIf tmpSplit(0) = "K" Then
                        rbtnFromForeignStock.Checked = True
                    ElseIf tmpSplit(0) = "V" Then
                        rbtnFromForeignFutures.Checked = True
                    ElseIf tmpSplit(0) = "L" Then
                        rbtnFromLoan.Checked = True
                    End If

                    ' Destination Account Type
                    If tmpSplit(1) = "D" Then
                        rbtnToBank.Checked = True
                        rbtnBankDefault.Checked = True
                        txtToBankCode.Text = ""
                        txtToBankAccount.Text = ""
                        txtToACCode.Text = ""
                    ElseIf tmpSplit(1) = "B" Then
                        Dim tmpAcctSplit() As String
                        rbtnToBank.Checked = True
                        rbtnBankOther.Checked = True
                        tmpAcctSplit = Split(tmpSplit(3), "-")
                        txtToBankCode.Text = tmpAcctSplit(0)
                        txtToBankAccount.Text = tmpAcctSplit(1)
                        txtToACCode.Text = ""

                    ElseIf tmpSplit(1) = "C" Then
                        rbtnToChequeClient.Checked = True
                        rbtnBankDefault.Checked = True
                        txtToBankCode.Text = ""
                        txtToBankAccount.Text = ""
                        txtToACCode.Text = ""
                    ElseIf tmpSplit(1) = "A" Then
                        rbtnToChequeAE.Checked = True
                        rbtnBankDefault.Checked = True
                        txtToBankCode.Text = ""
                        txtToBankAccount.Text = ""
                        txtToACCode.Text = ""
                    ElseIf tmpSplit(1) = "S" Then
                        rbtnToStock.Checked = True
                        rbtnBankDefault.Checked = True
                        txtToBankCode.Text = ""
                        txtToBankAccount.Text = ""
                        txtToACCode.Text = tmpSplit(3)
                    ElseIf tmpSplit(1) = "F" Then
                        rbtnToFutures.Checked = True
                        rbtnBankDefault.Checked = True
                        txtToBankCode.Text = ""
                        txtToBankAccount.Text = ""
                        txtToACCode.Text = tmpSplit(3)
                    ElseIf tmpSplit(1) = "O" Then
                        rbtnToStockOption.Checked = True
                        rbtnBankDefault.Checked = True
                        txtToBankCode.Text = ""
                        txtToBankAccount.Text = ""
                        txtToACCode.Text = tmpSplit(3)
                    ElseIf tmpSplit(1) = "V" Then
                        rbtnToForeignFutures.Checked = True
                        rbtnBankDefault.Checked = True
                        txtToBankCode.Text = ""
                        txtToBankAccount.Text = ""
                        txtToACCode.Text = tmpSplit(3)
                    ElseIf tmpSplit(1) = "K" Then
                        rbtnToForeignStock.Checked = True
                        rbtnBankDefault.Checked = True
                        txtToBankCode.Text = ""
                        txtToBankAccount.Text = ""
                        txtToACCode.Text = tmpSplit(3)
                    ElseIf tmpSplit(1) = "L" Then
                        rbtnToLoan.Checked = True
                        rbtnBankDefault.Checked = True
                        txtToBankCode.Text = ""
                        txtToBankAccount.Text = ""
                        txtToACCode.Text = tmpSplit(3)
                    End If

                Catch ex As Exception
                    thisMoneyAcct = Nothing
                End Try
            End With
        Catch ex As Exception
            writeError("frmMoneyCancel:Show - " & ex.Message, False)
        Finally
            ' This runs even when loading failed; the dialog appears only when an order was
            ' found, and the failure only reaches the error log.
            If Not IsNothing(orderContent) Then MyBase.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds labAccountD as "from-&gt;to" from the current controls. Default bank uses the bank
    ''' account loaded in Show, a typed bank gives code-account, cheques leave the to part empty,
    ''' and account destinations use txtToACCode. For example, from "A1" with bank code "004" and
    ''' account "123" gives "A1-&gt;004-123". prepareTransferString appends this label, so every
    ''' handler that changes a source, destination or account field calls this method.
    ''' </summary>
    Private Sub UpdateAccountData()
        Try
            If rbtnToBank.Checked Then
                If rbtnBankDefault.Checked Then
                    labAccountD.Text = txtFromACCode.Text + "->" + labToBankAccount.Text
                Else
                    labAccountD.Text = txtFromACCode.Text + "->" + txtToBankCode.Text + "-" + txtToBankAccount.Text
                End If
            ElseIf rbtnToChequeAE.Checked OrElse rbtnToChequeClient.Checked Then
                labAccountD.Text = txtFromACCode.Text + "->"
            Else
                labAccountD.Text = txtFromACCode.Text + "->" + txtToACCode.Text
            End If
        Catch ex As Exception
            writeError("frmMoney:UpdateAccountData - " & ex.Message, False)
        End Try

    End Sub
    ''' <summary>
    ''' Remove path: deletes the order by its number through the next-day or same-day call. Unlike
    ''' Amend, a blocked action also hides and resets the form.
    ''' </summary>
    Private Sub btnInDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInDelete.Click
        Try
            If shouldActionBlock() Then
                Msgbox(Nothing, lactionBlocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Me.Hide()

                ResetMe()
                Exit Sub
            End If
            If cbNextDay.Checked Then
                SATSws.DeleteNextDayWithdrawMoney(labACCodeD.Text, userID, orderContent.inNum)
            Else
                SATSws.DeleteWithdrawMoney(labACCodeD.Text, userID, orderContent.inNum)
            End If
            If displayType = 1 Then
                fSimpleOrderBook.CtlTrading1.RefreshNextDayMoneyOrder()
            Else
                fFull.CtlTrading1.RefreshNextDayMoneyOrder()
            End If
            Msgbox(Me, linputWithdrawCancelled(langCode), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Me.Hide()

            ResetMe()

        Catch ex As Exception
            writeError("btnInDelete_Click - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Typing in either bank field clears the red mark set by validation and refreshes the account
    ''' pair label.
    ''' </summary>
    Private Sub txtToBankCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtToBankCode.TextChanged
        Try
            rbtnBankOther.ForeColor = Color.Black
            UpdateAccountData()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtToBankAccount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtToBankAccount.TextChanged
        Try
            rbtnBankOther.ForeColor = Color.Black
            UpdateAccountData()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears the red mark on the amount label once the amount is edited. The account pair label
    ''' does not depend on the amount.
    ''' </summary>
    Private Sub txtInAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInAmount.TextChanged
        Try
            labInAmount.ForeColor = Color.Black


        Catch ex As Exception

        End Try
    End Sub

    Private Sub rbtnBankOther_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnBankOther.CheckedChanged
        Try
            UpdateAccountData()

        Catch ex As Exception
            writeError("rbtnBankOther_CheckedChanged - " & ex.Message, False)
        End Try
    End Sub

    Private Sub rbtnBankDefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnBankDefault.CheckedChanged
        Try
            UpdateAccountData()
        Catch ex As Exception
            writeError("rbtnBankDefault_CheckedChanged - " & ex.Message, False)
        End Try
    End Sub

    Private Sub txtFromACCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFromACCode.TextChanged
        Try
            UpdateAccountData()

        Catch ex As Exception
            writeError("txtFromACCode_TextChanged - " & ex.Message, False)
        End Try
    End Sub

    Private Sub txtToACCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtToACCode.TextChanged
        Try
            UpdateAccountData()
        Catch ex As Exception
            writeError("txtToACCode_TextChanged - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Picking a date hides the calendar and shows the chosen date, converted to text with the
    ''' default date format, in the next-day label. btnInModify reads the date straight from the
    ''' calendar selection.
    ''' </summary>
    Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
        MonthCalendar1.Visible = False
        cbNextDay.Text = lNextDay(langCode)
        labNextDay.Text = "(" + CType(MonthCalendar1.SelectionStart, String) + ")"
    End Sub

    ''' <summary>
    ''' Clicking the next-day label opens the calendar. Its minimum date is set to the day after the
    ''' server date, whose tokens are read as day, month and year in that order, so today and
    ''' earlier days cannot be chosen.
    ''' </summary>
    Private Sub labNextDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labNextDay.Click
        MonthCalendar1.Visible = True

        Dim timestring As String
        timestring = SATSws.GetTimeString()


        Dim tokens As String() = Split(timestring, "~:~")
        Dim aDate As Date = New Date(tokens(2), tokens(1), tokens(0))
        MonthCalendar1.MinDate = DateAdd("d", 1, aDate)

    End Sub
End Class
