' Lets a user withdraw or transfer money for one client account, either sending it at once
' (optionally as a next-day order) or storing it in a list to send later. Typing or picking an
' account code starts an account lookup through SetAcct; postSetOperatingAccountCallback fills the
' detail labels and replays any Submit or Store click made while the lookup was pending. The
' source and destination radio-button handlers stop both sides from naming the same account type,
' and they call UpdateAccountData, which builds the route text in labAccountD. isValidWithdraw
' gates both buttons and prepareTransferString encodes the choices. Stored entries live in
' cSMoney, keyed by the value in column 0 of the stored-money grid.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid

Partial Public Class frmMoney
    Implements PELDEVIO.Net.iSetText
    ''' <summary>
    ''' True from the moment SetAcct asks for an account until postSetOperatingAccountCallback
    ''' handles the answer. While it is set, Submit and Store only record that they were clicked and
    ''' then return.
    ''' </summary>
    Dim accountUpdating As Boolean = False

    '2011-07-08 add courtesy time
    Dim btnSubmitClicked As Boolean = False
    ''' <summary>
    ''' Together with btnSubmitClicked, remembers a Store or Submit click made while accountUpdating
    ''' was true. postSetOperatingAccountCallback replays the click with PerformClick once the
    ''' account details arrive, or drops it if the account is not found.
    ''' </summary>
    Dim btnStoreClicked As Boolean = False
    ' cash balance set as 0 before all cash button is clicked
    ' if all cash button is unchecked, restore cash balance back
    Dim txtInAmountTextBak As String = ""

    ''' <summary>
    ''' Column layout of c1fgStoredMoney. Column 0 holds the cSMoney key of each stored entry, which
    ''' delete and submit read back from the selected row to find the entry. Row 0 is the header,
    ''' and setText writes its captions.
    ''' </summary>
    Private Const MON_COL_KEY = 0
    Private Const MON_COL_ACCODE = 1
    Private Const MON_COL_AMOUNT = 2
    Private Const MON_COL_ALL = 3
    Private Const MON_COL_FROM_TYPE = 4
    Private Const MON_COL_TO_TYPE = 5
    Private Const MON_COL_FROM_ACCOUNT = 6
    Private Const MON_COL_TO_ACCOUNT = 7
    Private Const MON_COL_AECODE = 8

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Each caption comes from a lookup function indexed by langcode. Account-type radio buttons
    ''' join the type word and the account word with a space. Any text set elsewhere, such as the
    ''' date appended to cbNextDay, is replaced by the plain caption.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        tpMoneyWithdarw.Text = ltabMoneyWithdraw(langcode)
        tpStoredMoneyWithdraw.Text = ltabStoredMoneyWithdraw(langcode)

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
        cbNextDay.Text = lNextDay(langcode)
        btnInStore.Text = lstore(langcode)
        btnInSubmit.Text = lsubmit(langcode)
        labCutoff.Text = lcutOffTime(langcode)

        labACCode.Text = laccode(langcode)
        labName.Text = lname(langcode)
        labAECode.Text = laecode(langcode)
        labAccount.Text = laccount(langcode)
        labAvailable.Text = lequityAvailable(langcode)
        labT1Unsettled.Text = lt1Unsettle(langcode)
        labSettledMargin.Text = lsettleMargin(langcode)

        ' Header captions live in fixed row 0. The key column 0 gets no caption.
        c1fgStoredMoney.Item(0, MON_COL_ACCODE) = laccode(langcode)
        c1fgStoredMoney.Item(0, MON_COL_AECODE) = laecode(langcode)
        c1fgStoredMoney.Item(0, MON_COL_ALL) = lall(langcode)
        c1fgStoredMoney.Item(0, MON_COL_AMOUNT) = lamount(langcode)
        c1fgStoredMoney.Item(0, MON_COL_FROM_ACCOUNT) = lmoneyFrom(langcode)
        c1fgStoredMoney.Item(0, MON_COL_FROM_TYPE) = lfrom(langcode)
        c1fgStoredMoney.Item(0, MON_COL_TO_ACCOUNT) = lmoneyTo(langcode)
        c1fgStoredMoney.Item(0, MON_COL_TO_TYPE) = lto(langcode)

        btnStoredSubmit.Text = lsubmit(langcode)
        btnStoredDelete.Text = lremove(langcode)
    End Sub

    ' cancel the form closure when the user clicks the close icon on the upper right corner of the form
    Private Sub frmMoney_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Saves the grid column widths into c1fgLayout under this form's key. The form is then
        ' hidden rather than closed, so the same instance and its grid rows survive, and the owner
        ' form is brought back to the front.
        Try
            c1fgLayout.Item("fMoney~:~~:~c1fgStoredMoney~:~") = GetColumnWidthString(c1fgStoredMoney)
            Me.Hide()
            If Not IsNothing(Me.Owner) Then
                Me.Owner.Show()
                Me.Owner.BringToFront()
            End If
            e.Cancel = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the entry panel to its starting state: Stock source, Bank destination, blank fields,
    ''' and all-cash and next-day off. Setting the radio buttons raises their CheckedChanged
    ''' handlers, which reapply the enabling rules and rebuild the route text. The cbNextDay caption
    ''' is reset because MonthCalendar1_DateSelected appends the chosen date to it. cbbInACCode is
    ''' left alone; callers clear it themselves.
    ''' </summary>
    Private Sub ResetMe()
        labACCodeD.Text = ""
        labNameD.Text = ""
        labAECodeD.Text = ""
        labAccountD.Text = ""
        labAvailableD.Text = ""
        labT1UnsettledD.Text = ""
        labSettledMarginD.Text = ""

        rbtnFromStock.Checked = True
        rbtnToBank.Checked = True
        txtFromACCode.Text = ""
        txtToACCode.Text = ""
        labToBankName.Text = ""
        labToBankAccount.Text = ""
        txtToBankCode.Text = ""
        txtToBankAccount.Text = ""
        txtInAmount.Text = ""
        cbInAll.Checked = False
        ' The bank code and account boxes start disabled; rbtnBankOther_CheckedChanged enables
        ' them.
        txtToBankCode.Enabled = False
        txtToBankAccount.Enabled = False

        cbNextDay.Checked = False
        cbNextDay.Text = lNextDay(langCode)
    End Sub

    Private Sub rbtnFromStock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnFromStock.CheckedChanged
        ' A stock source always uses the main account code, so the separate source box is hidden
        ' and filled from cbbInACCode. A stock destination is moved to Bank and disabled. The Else
        ' branch runs when another source takes over, because unchecking a radio button also
        ' raises this event.
        If rbtnFromStock.Checked Then
            labFromACCode.Hide()
            txtFromACCode.Hide()
            txtFromACCode.Text = cbbInACCode.Text
            If rbtnToStock.Checked Then
                rbtnToBank.Checked = True
            End If
            rbtnToStock.Enabled = False
        Else
            labFromACCode.Show()
            txtFromACCode.Show()
            rbtnToStock.Enabled = True
        End If
        UpdateAccountData()
    End Sub

    ''' <summary>
    ''' Shows the panel each destination needs: bank details for Bank, nothing for either cheque,
    ''' and an account code box for every account-type destination. isValidWithdraw uses
    ''' gbMoneyAccount.Visible to decide whether a destination code is required.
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

    ''' <summary>
    ''' A destination switch raises CheckedChanged for both the unchecked and the checked button, so
    ''' these calls run twice. The second run sees the final state.
    ''' </summary>
    Private Sub rbtnToBank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnToBank.CheckedChanged
        ShowDestinateAccountBox()
        UpdateAccountData()
    End Sub

    Private Sub rbtnToChequeClient_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnToChequeClient.CheckedChanged
        ShowDestinateAccountBox()
        UpdateAccountData()
    End Sub

    Private Sub rbtnToChequeAE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnToChequeAE.CheckedChanged
        ShowDestinateAccountBox()
        UpdateAccountData()
    End Sub

    Private Sub labInACCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labInACCode.Click
        fAccounts.Show(Me)
        fAccounts.BringToFront()
    End Sub

    Private Sub cbbInACCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbInACCode.KeyDown
        Try
            ' Enter moves focus to the amount box. The code box then raises LostFocus, which
            ' starts the account lookup through SetAcct.
            If e.KeyCode = Keys.Enter Then
                txtInAmount.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetAcct()
        ' An empty code starts no lookup and leaves accountUpdating as it was.
        If cbbInACCode.Text = "" Then
            Exit Sub
        End If
        ' The flag is set before the request, so a Submit or Store click arriving before the
        ' answer is deferred instead of being checked against missing or old details.
        accountUpdating = True
        setOperatingAccount(cbbInACCode.Text, OperatingAccountType.MoneyAccount)

    End Sub

    Private Sub cbbInACCode_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbInACCode.LostFocus
        SetAcct()
    End Sub

    Public Delegate Sub _setOperatingAccountCallback()
    Private Delegate Sub _postSetOperatingAccountCallback()

    ''' <summary>
    ''' BeginInvoke queues postSetOperatingAccountCallback on the thread that owns the form.
    ''' EndInvoke then blocks the caller until it has finished, so the control updates run on the UI
    ''' thread and this method returns only after they are done.
    ''' </summary>
    Public Sub setOperatingAccountCallback()
        Dim tempB As _postSetOperatingAccountCallback
        tempB = New _postSetOperatingAccountCallback(AddressOf postSetOperatingAccountCallback)
        EndInvoke(BeginInvoke(tempB))
    End Sub
    ''' <summary>
    ''' Completion routine for an asynchronous call of a _setOperatingAccountCallback delegate.
    ''' iresult.AsyncState must be that delegate, and its EndInvoke finishes the call. Any
    ''' exception, including one thrown by the delegate's target, is discarded.
    ''' </summary>
    Public Sub setOperatingAccountCallbackEnd(ByVal iresult As IAsyncResult)
        Try
            CType(iresult.AsyncState, _setOperatingAccountCallback).EndInvoke(iresult)
        Catch ex As Exception
        End Try
    End Sub

    ' reason : copied from frmTrading
    Private Sub postSetOperatingAccountCallback()
        ' Returns without touching any control if the form's window does not exist.
        If Not Me.Created Then Return
        Try
            ' When moneyAcct is present, its details fill the labels and any deferred click is
            ' replayed. Otherwise a pending lookup is reported as unavailable.
            If Not IsNothing(moneyAcct) Then
                With moneyAcct
                    labACCodeD.Text = .ACCode
                    labNameD.Text = .DisplayName
                    labAECodeD.Text = .AECode
                    ' "#,##0.00#" groups thousands and shows two or three decimals, so 1234.5
                    ' shows as 1,234.50. Below, this label is overwritten with settleCash, which
                    ' is the value that stays on screen.
                    labAvailableD.Text = Format(.Equity, "#,##0.00#")
                    labToBankName.Text = .bankName
                    labToBankAccount.Text = .bankAccount

                    ' With no default bank account on file, Default cannot be used. Other is
                    ' selected instead, and rbtnBankOther_CheckedChanged enables its code and
                    ' account boxes.
                    If .bankAccount = "" Then
                        rbtnBankDefault.Enabled = False
                        rbtnBankOther.Checked = True
                    Else
                        rbtnBankDefault.Enabled = True
                        rbtnBankDefault.Checked = True
                    End If

                    ' Rebuilds the route text now that labToBankAccount holds this account's
                    ' default bank account.
                    UpdateAccountData()

                    ' "#,##0.##" drops trailing zeros, so 1234.5 shows as 1,234.5 and 1000 as
                    ' 1,000.
                    labAvailableD.Text = Format(.settleCash, "#,##0.##")
                    labT1UnsettledD.Text = Format(.T1Unsettle, "#,##0.##")
                    labSettledMarginD.Text = Format(.settleMargin, "#,##0.##")
                End With

                ' The flag must be cleared before the replay; otherwise the replayed click would
                ' see accountUpdating still set and defer itself again. Each click flag is reset
                ' before its PerformClick for the same reason.
                accountUpdating = False
                ' 2011-07-08 add courtesy time
                If btnSubmitClicked Then
                    btnSubmitClicked = False
                    btnInSubmit.PerformClick()
                End If
                If btnStoreClicked Then
                    btnStoreClicked = False
                    btnInStore.PerformClick()
                End If

            Else
                ' A missing account is reported only when a lookup was pending. Pending clicks are
                ' discarded, not replayed.
                If accountUpdating Then
                    accountUpdating = False
                    btnSubmitClicked = False
                    btnStoreClicked = False
                    Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                End If
            End If
        Catch ex As Exception
            writeError("frmMoney:postSetOperatingAccountCallback - " + ex.Message, False)
        End Try
    End Sub

    Private Sub cbInAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbInAll.CheckedChanged
        ' Ticking all-cash saves the typed amount in txtInAmountTextBak, shows 0 and locks the
        ' box; unticking restores it, so "5000" becomes "0" and then "5000" again. With Option
        ' Strict Off, the integer 0 is converted to the string "0". An amount of 0 is what
        ' btnInStore records as all-cash.
        If cbInAll.Checked = True Then
            ' handle previous cash balance
            txtInAmountTextBak = txtInAmount.Text
            txtInAmount.Text = 0
            txtInAmount.Enabled = False
        Else
            ' handle previous cash balance
            txtInAmount.Text = txtInAmountTextBak
            txtInAmountTextBak = ""

            txtInAmount.Enabled = True
        End If
        UpdateAccountData()
    End Sub

    Private Sub btnStoredDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStoredDelete.Click
        Try

            ' A RowSel below Rows.Fixed is a header row, and one at or past Rows.Count is no row
            ' at all. In either case the user is asked to choose an entry.
            If c1fgStoredMoney.RowSel < c1fgStoredMoney.Rows.Fixed OrElse c1fgStoredMoney.RowSel >= c1fgStoredMoney.Rows.Count Then
                Msgbox(Me, lpleaseSelectMoney(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return
            End If
            ' The entry is removed from cSMoney, found by the key in column 0, before its grid row
            ' is removed. If the collection call throws, the row stays.
            cSMoney.Remove(c1fgStoredMoney.Item(c1fgStoredMoney.RowSel, 0))
            c1fgStoredMoney.Rows.Remove(c1fgStoredMoney.RowSel)

        Catch ex As System.Exception
            writeError("btnStoredDelete_Click - " + ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' Checks the panel in a fixed order and stops at the first problem: account, amount, custom
    ''' bank details, source chosen, destination chosen, same-type transfer, source code,
    ''' destination code. On failure it shows a message, marks the related control red where it
    ''' applies, and clears and focuses the field. It also writes to the form: all-cash sets the
    ''' amount to "0", and a stock source copies the main code into txtFromACCode. The TextChanged
    ''' handlers reset the red colours.
    ''' </summary>
    Private Function isValidWithdraw() As Boolean
        Try
            ' AndAlso binds tighter than OrElse. The account is rejected when moneyAcct is Nothing
            ' and GetAcctDetails2 returns an empty result for user types 3 or 0. It is also
            ' rejected for user types 2 or 1 when cAct has no such account, whatever moneyAcct
            ' holds.
            If IsNothing(moneyAcct) AndAlso ((userType = 3 _
            OrElse userType = 0 _
            ) AndAlso SATSws.GetAcctDetails2(cbbInACCode.Text) = "") _
            OrElse ((userType = 2 _
            OrElse userType = 1 _
            ) AndAlso IsNothing(cAct.getAccount(cbbInACCode.Text))) _
            Then
                If Not accountUpdating Then
                    Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    labInACCode.ForeColor = Color.Red
                    cbbInACCode.Text = ""
                    cbbInACCode.Select()
                End If
                Return False
            End If
        Catch ex As Exception
            ' Any exception while checking the account is treated the same as an unknown account.
            Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            labInACCode.ForeColor = Color.Red
            cbbInACCode.Text = ""
            cbbInACCode.Select()
            Return False
        End Try
        Try
            If cbInAll.Checked = False Then
                ' Without "all", the amount must be non-empty, numeric and above zero, because
                ' zero is reserved for the all-cash case.
                If txtInAmount.Text <> "" AndAlso IsNumeric(txtInAmount.Text) AndAlso CDbl(txtInAmount.Text) > 0 Then
                Else
                    Msgbox(Me, linvalidWithdarwAmount(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    labInAmount.ForeColor = Color.Red
                    txtInAmount.Text = ""
                    txtInAmount.Select()
                    Return False
                End If
            Else
                ' All-cash sends an amount of 0. btnInSubmit converts it with CDbl, and btnInStore
                ' turns it into the all flag.
                txtInAmount.Text = "0"
            End If
        Catch ex As Exception
            Msgbox(Me, linvalidWithdarwAmount(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            labInAmount.ForeColor = Color.Red
            txtInAmount.Text = ""
            txtInAmount.Select()
            Return False
        End Try
        Try
            ' A custom bank needs both a bank code and an account number. The default bank needs
            ' nothing typed here.
            If rbtnToBank.Checked AndAlso rbtnBankOther.Checked Then
                If txtToBankCode.Text = "" OrElse txtToBankAccount.Text = "" Then
                    Msgbox(Me, linvalidBankCode(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    rbtnBankOther.ForeColor = Color.Red
                    Return False
                End If
            End If
        Catch ex As Exception
            Msgbox(Me, linvalidBankCode(langCode) + linvalidBankAccount(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            rbtnBankOther.ForeColor = Color.Red
            Return False
        End Try
        Try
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
            ' A stock-to-stock transfer passes only between different codes: A1 to A2 passes, A1
            ' to A1 is refused. Every other same-type pair is refused outright.
            If rbtnFromStock.Checked AndAlso rbtnToStock.Checked Then
                If txtFromACCode.Text = txtToACCode.Text Then
                    Msgbox(Me, ltransferSameAccount(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return False
                End If
            ElseIf (rbtnFromForeignFutures.Checked AndAlso rbtnToForeignFutures.Checked) _
            OrElse (rbtnFromForeignStock.Checked AndAlso rbtnToForeignStock.Checked) _
            OrElse (rbtnFromFutures.Checked AndAlso rbtnToFutures.Checked) _
            OrElse (rbtnFromLoan.Checked AndAlso rbtnToLoan.Checked) _
            OrElse (rbtnFromStockOption.Checked AndAlso rbtnToStockOption.Checked) _
            Then
                Msgbox(Me, ltransferSameAccount(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, ltransferSameAccount(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End Try
        Try
            ' The stock source box is hidden, so the main code is copied in again in case it
            ' changed after the radio button was set.
            If rbtnFromStock.Checked Then
                txtFromACCode.Text = cbbInACCode.Text
            End If
            ' Only a visible source box, meaning a non-stock source, must hold a code. Exceptions
            ' in this check and the next are ignored, and validation carries on.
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
        End Try
        Try
            ' gbMoneyAccount is visible only for account-type destinations, so only those need a
            ' destination code.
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
        End Try

        Return True
    End Function

    ''' <summary>
    ''' withdrawType is W when money leaves to a bank or by cheque, and T for a transfer between
    ''' account types. transferstring is the source letter, "-&gt;", the destination letter,
    ''' "-&gt;", then labAccountD's route text, which contains its own "-&gt;". Stock code A1 to
    ''' default bank account 123 gives "S-&gt;D-&gt;A1(HKD)-&gt;123". Futures F1 to stock option O1
    ''' gives "F-&gt;O-&gt;F1-&gt;O1".
    ''' </summary>
    Private Sub prepareTransferString(ByRef withdrawType As String, ByRef transferstring As String)
        Try
            If rbtnToBank.Checked _
            OrElse rbtnToChequeAE.Checked _
            OrElse rbtnToChequeClient.Checked Then
                withdrawType = "W"
            Else
                withdrawType = "T"
            End If
            transferstring = ""
            If rbtnFromStock.Checked Then
                transferstring = "S"
            ElseIf rbtnFromFutures.Checked Then
                transferstring = "F"
            ElseIf rbtnFromStockOption.Checked Then
                transferstring = "O"
            ElseIf rbtnFromForeignFutures.Checked Then
                transferstring = "V"
            ElseIf rbtnFromForeignStock.Checked Then
                transferstring = "K"
            ElseIf rbtnFromLoan.Checked Then
                transferstring = "L"
            End If

            If rbtnToBank.Checked Then
                If rbtnBankDefault.Checked Then
                    transferstring &= "->D"
                Else
                    transferstring &= "->B"
                End If
            ElseIf rbtnToChequeClient.Checked Then
                transferstring &= "->C"
            ElseIf rbtnToChequeAE.Checked Then
                transferstring &= "->A"
            ElseIf rbtnToStock.Checked Then
                transferstring &= "->S"
            ElseIf rbtnToFutures.Checked Then
                transferstring &= "->F"
            ElseIf rbtnToStockOption.Checked Then
                transferstring &= "->O"
            ElseIf rbtnToForeignFutures.Checked Then
                transferstring &= "->V"
            ElseIf rbtnToForeignStock.Checked Then
                transferstring &= "->K"
            ElseIf rbtnToLoan.Checked Then
                transferstring &= "->L"
            End If
            ' labAccountD is kept current by the CheckedChanged and TextChanged handlers, each of
            ' which calls UpdateAccountData.
            transferstring &= "->" + labAccountD.Text
        Catch ex As Exception
            writeError("frmMoney:perpareTransferString - " + ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the withdrawal to the service at once. A click during an account lookup is deferred,
    ''' and a blocked session clears the form. Validation then runs before the amount is read,
    ''' because isValidWithdraw leaves either a positive number or "0" in the box. "F" means
    ''' failure; any other result counts as success, clears the form and refreshes the next-day
    ''' money orders in fSimpleOrderBook when displayType is 1, otherwise in fFull.
    ''' </summary>
    Private Sub btnInSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInSubmit.Click
        ' Modified on 2005-1-31 - add the checking on the acount button before submitting.
        Try

            ' 2011-07-08 add courtesy time
            If accountUpdating Then
                btnSubmitClicked = True
                Return
            End If

            ' A blocked action clears the panel and the account code before the message, which has
            ' no owner form.
            If shouldActionBlock() Then
                ResetMe()
                cbbInACCode.Text = ""
                Msgbox(Nothing, lactionBlocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                cbbInACCode.Select()
                Return
            End If

            If isValidWithdraw() = False Then Return

            Dim wAmount As Double
            wAmount = CDbl(txtInAmount.Text)

            Dim wAEcode As String = ""
            Dim withdrawType As String = ""
            Dim wres As String = ""

            ' The transfer string goes in as the sixth argument of both service calls.
            prepareTransferString(withdrawType, wAEcode)

            ' A next-day order also sends the calendar date as month/day/year without zero
            ' padding, so month 3 and day 7 give "3/7/" followed by the year.
            If cbNextDay.Checked Then
                wres = SATSws.InputNextDayWithdrawMoney( _
                    labACCodeD.Text, _
                    wAmount, _
                    withdrawType, _
                    labAECodeD.Text, _
                    userID, _
                    wAEcode, _
                    MonthCalendar1.SelectionStart.Month & "/" & MonthCalendar1.SelectionStart.Day & "/" & MonthCalendar1.SelectionStart.Year)
            Else
                wres = SATSws.InputWithdrawMoney( _
                   labACCodeD.Text, _
                   wAmount, _
                   withdrawType, _
                   labAECodeD.Text, _
                   userID, _
                   wAEcode)
            End If

            If wres = "F" Then
                Msgbox(Me, linputWithdrawFail(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Else
                ResetMe()
                ' This refresh runs after every successful submit, next-day or not.
                If displayType = 1 Then
                    fSimpleOrderBook.CtlTrading1.RefreshNextDayMoneyOrder()
                Else
                    fFull.CtlTrading1.RefreshNextDayMoneyOrder()
                End If

                cbbInACCode.Text = ""
                Msgbox(Me, linputWithdrawSuccess(langCode), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                cbbInACCode.Select()
            End If
        Catch ex As Exception
            writeError("frmMoney:btnInSubmit_Click - " + ex.Message, False)
            Msgbox(Me, linputWithdrawFail(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Adds the entry to the stored list instead of sending it. Deferral and validation work as in
    ''' btnInSubmit. There is no action-block check here; btnStoredSubmit makes that check when the
    ''' entry is sent.
    ''' </summary>
    Private Sub btnInStore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInStore.Click
        Try

            ' 2011-07-08 add courtesy time
            If accountUpdating Then
                btnStoreClicked = True
                Return
            End If

            If isValidWithdraw() = False Then Return

            Dim wAmount As Double
            wAmount = CDbl(txtInAmount.Text)
            Dim tstring As String = ""
            Dim withdrawType As String = ""
            Dim wres As String = ""

            prepareTransferString(withdrawType, tstring)
            Dim streturn() As String
            ' Splitting on "->" gives the source letter, the destination letter, the source route
            ' text and the destination route text. "S->D->A1(HKD)->123" yields S, D, A1(HKD) and
            ' 123. For a cheque the route text ends in "->", so the fourth piece is empty. With
            ' fewer than four pieces, reading streturn(3) throws and the failure message is shown.
            streturn = Split(tstring, "->")

            Try
                Dim m As clsAStoredMoney
                ' In order: account code, amount, all flag, from type, to type, from account, to
                ' account, and labAECodeD's text. Under Option Strict Off the Boolean is stored as
                ' "True" or "False". An amount of 0 marks an all-cash entry.
                Dim astr() As String = New String() { _
                labACCodeD.Text, _
                CStr(wAmount), _
                CBool(wAmount = 0), _
                streturn(0), _
                streturn(1), _
                streturn(2), _
                streturn(3), _
                labAECodeD.Text}

                ' The grid row is filled from the object cSMoney returns, including its key, so
                ' column 0 can find this entry again later.
                m = cSMoney.Add(astr)
                Dim r As Row
                r = c1fgStoredMoney.Rows.Add

                r.Item(MON_COL_ACCODE) = m.accode
                r.Item(MON_COL_AECODE) = m.aecode
                r.Item(MON_COL_ALL) = m.all
                r.Item(MON_COL_AMOUNT) = m.amount
                r.Item(MON_COL_FROM_ACCOUNT) = m.fromAccount
                r.Item(MON_COL_FROM_TYPE) = m.fromType
                r.Item(MON_COL_KEY) = m.key
                r.Item(MON_COL_TO_ACCOUNT) = m.toAccount
                r.Item(MON_COL_TO_TYPE) = m.toType
                Msgbox(Me, linputWithdrawStored(langCode), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Catch ex As System.Exception
                Msgbox(Me, linputWithdrawFail(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Finally
                cbbInACCode.Text = ""
                ResetMe()
                cbbInACCode.Select()
            End Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmMoney_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Each time the form becomes visible, the cursor goes to the account code box.
        If Me.Visible Then
            cbbInACCode.Select()
        End If
    End Sub

    ''' <summary>
    ''' A futures source disables the futures destination and moves a futures destination to Bank.
    ''' The Else branch re-enables it when another source is picked. The next four handlers apply
    ''' the same rule to their own types.
    ''' </summary>
    Private Sub rbtnFromFutures_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnFromFutures.CheckedChanged
        If rbtnFromFutures.Checked Then
            If rbtnToFutures.Checked Then
                rbtnToBank.Checked = True
            End If
            rbtnToFutures.Enabled = False
        Else
            rbtnToFutures.Enabled = True
        End If
        UpdateAccountData()
    End Sub

    Private Sub rbtnFromStockOption_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnFromStockOption.CheckedChanged
        If rbtnFromStockOption.Checked Then
            If rbtnToStockOption.Checked Then
                rbtnToBank.Checked = True
            End If
            rbtnToStockOption.Enabled = False
        Else
            rbtnToStockOption.Enabled = True
        End If
        UpdateAccountData()
    End Sub

    Private Sub rbtnFromForeignStock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnFromForeignStock.CheckedChanged
        If rbtnFromForeignStock.Checked Then
            If rbtnToForeignStock.Checked Then
                rbtnToBank.Checked = True
            End If
            rbtnToForeignStock.Enabled = False
        Else
            rbtnToForeignStock.Enabled = True
        End If
        UpdateAccountData()
    End Sub

    Private Sub rbtnFromForeignFutures_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnFromForeignFutures.CheckedChanged
        If rbtnFromForeignFutures.Checked Then
            If rbtnToForeignFutures.Checked Then
                rbtnToBank.Checked = True
            End If
            rbtnToForeignFutures.Enabled = False
        Else
            rbtnToForeignFutures.Enabled = True
        End If
        UpdateAccountData()
    End Sub

    Private Sub rbtnFromLoan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnFromLoan.CheckedChanged
        If rbtnFromLoan.Checked Then
            If rbtnToLoan.Checked Then
                rbtnToBank.Checked = True
            End If
            rbtnToLoan.Enabled = False
        Else
            rbtnToLoan.Enabled = True
        End If
        UpdateAccountData()
    End Sub

    ''' <summary>
    ''' A stock destination forbids a stock source, so the source moves to Loan rather than to
    ''' Stock, the button being disabled. Unchecking re-enables Stock without testing next-day mode,
    ''' because Stock stays allowed in that mode.
    ''' </summary>
    Private Sub rbtnToStock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnToStock.CheckedChanged
        If rbtnToStock.Checked Then
            If rbtnFromStock.Checked Then
                rbtnFromLoan.Checked = True
            End If
            rbtnFromStock.Enabled = False
        Else
            rbtnFromStock.Enabled = True
        End If
        UpdateAccountData()
    End Sub

    ''' <summary>
    ''' A futures destination disables the futures source and moves a futures source to Stock. On
    ''' uncheck, the source comes back only when next-day is off, because next-day mode keeps every
    ''' non-stock source disabled. The later destination handlers apply the same rule.
    ''' </summary>
    Private Sub rbtnToFutures_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnToFutures.CheckedChanged
        If rbtnToFutures.Checked Then
            If rbtnFromFutures.Checked Then
                rbtnFromStock.Checked = True
            End If
            rbtnFromFutures.Enabled = False
        Else
            If cbNextDay.Checked = False Then
                rbtnFromFutures.Enabled = True
            End If
        End If
        UpdateAccountData()
    End Sub

    Private Sub rbtnToStockOption_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnToStockOption.CheckedChanged
        If rbtnToStockOption.Checked Then
            If rbtnFromStockOption.Checked Then
                rbtnFromStock.Checked = True
            End If
            rbtnFromStockOption.Enabled = False
        Else
            If cbNextDay.Checked = False Then
                rbtnFromStockOption.Enabled = True
            End If
        End If
        UpdateAccountData()
    End Sub

    Private Sub rbtnToForeignStock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnToForeignStock.CheckedChanged
        If rbtnToForeignStock.Checked Then
            If rbtnFromForeignStock.Checked Then
                rbtnFromStock.Checked = True
            End If
            rbtnFromForeignStock.Enabled = False
        Else
            If cbNextDay.Checked = False Then
                rbtnFromForeignStock.Enabled = True
            End If
        End If
        UpdateAccountData()
    End Sub

    Private Sub rbtnToForeignFutures_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnToForeignFutures.CheckedChanged
        If rbtnToForeignFutures.Checked Then
            If rbtnFromForeignFutures.Checked Then
                rbtnFromStock.Checked = True
            End If
            rbtnFromForeignFutures.Enabled = False
        Else
            If cbNextDay.Checked = False Then
                rbtnFromForeignFutures.Enabled = True
            End If
        End If
        UpdateAccountData()
    End Sub

    Private Sub rbtnToLoan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnToLoan.CheckedChanged
        If rbtnToLoan.Checked Then
            If rbtnFromLoan.Checked Then
                rbtnFromStock.Checked = True
            End If
            rbtnFromLoan.Enabled = False
        Else
            If cbNextDay.Checked = False Then
                rbtnFromLoan.Enabled = True
            End If
        End If
        UpdateAccountData()
    End Sub

    Private Sub cbbInACCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbInACCode.TextChanged
        Try
            ' Editing the code clears the red colour that isValidWithdraw puts on its label.
            labInACCode.ForeColor = Color.Black
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Editing a custom bank field clears its error colour and rebuilds the route text, so
    ''' prepareTransferString sees the new values.
    ''' </summary>
    Private Sub txtToBankCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtToBankCode.TextChanged
        Try
            rbtnBankOther.ForeColor = Color.Black
            UpdateAccountData()
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub txtToBankAccount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtToBankAccount.TextChanged
        Try
            rbtnBankOther.ForeColor = Color.Black
            UpdateAccountData()
        Catch ex As System.Exception
        End Try
    End Sub
    Private Sub txtInAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInAmount.TextChanged
        Try
            labInAmount.ForeColor = Color.Black
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' The bank boxes are enabled here and disabled by rbtnBankDefault_CheckedChanged. On the
    ''' uncheck run, each handler only refreshes the route text.
    ''' </summary>
    Private Sub rbtnBankOther_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnBankOther.CheckedChanged
        Try
            If rbtnBankOther.Checked Then
                txtToBankCode.Enabled = True
                txtToBankAccount.Enabled = True
            End If
            UpdateAccountData()
        Catch ex As System.Exception
            writeError("rbtnBankOther_CheckedChanged - " + ex.Message, False)
        End Try
    End Sub

    Private Sub rbtnBankDefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnBankDefault.CheckedChanged
        Try
            If rbtnBankDefault.Checked Then
                txtToBankCode.Enabled = False
                txtToBankAccount.Enabled = False
            End If
            UpdateAccountData()
        Catch ex As System.Exception
            writeError("rbtnBankDefault_CheckedChanged - " + ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the route text: the source code, "-&gt;", then the default bank account, the typed
    ''' bank code and account joined by "-", nothing for a cheque, or the destination code. A stock
    ''' source adds "(HKD)" after its code. Stock A1 to bank 004 account 789 gives
    ''' "A1(HKD)-&gt;004-789". Loan L1 by cheque gives "L1-&gt;".
    ''' </summary>
    Private Sub UpdateAccountData()
        Try

            If rbtnFromStock.Checked Then
                If rbtnToBank.Checked Then
                    If rbtnBankDefault.Checked Then
                        labAccountD.Text = txtFromACCode.Text + "(HKD)->" + labToBankAccount.Text
                    Else
                        labAccountD.Text = txtFromACCode.Text + "(HKD)->" + txtToBankCode.Text + "-" + txtToBankAccount.Text
                    End If
                ElseIf rbtnToChequeAE.Checked OrElse rbtnToChequeClient.Checked Then
                    labAccountD.Text = txtFromACCode.Text + "(HKD)->"
                Else
                    labAccountD.Text = txtFromACCode.Text + "(HKD)->" + txtToACCode.Text
                End If
            Else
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
            End If
        Catch ex As Exception
            writeError("frmMoney:UpdateAccountData - " + ex.Message, False)
        End Try
    End Sub

    Private Sub txtFromACCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFromACCode.TextChanged
        Try
            UpdateAccountData()
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub txtToACCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtToACCode.TextChanged
        Try
            UpdateAccountData()
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sends the selected stored entry through the immediate withdraw call, never the next-day one,
    ''' since storing is disabled in next-day mode. After the block and selection checks, the entry
    ''' is fetched by its column 0 key. Its transfer string is rebuilt from the four stored pieces,
    ''' which reproduces the string btnInStore split. Only on success is it removed from cSMoney and
    ''' the grid; on "F" it stays for another try.
    ''' </summary>
    Private Sub btnStoredSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStoredSubmit.Click
        Try
            If shouldActionBlock() Then
                Msgbox(Nothing, lactionBlocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return
            End If


            If c1fgStoredMoney.RowSel < c1fgStoredMoney.Rows.Fixed OrElse c1fgStoredMoney.RowSel >= c1fgStoredMoney.Rows.Count Then
                Msgbox(Me, lpleaseSelectMoney(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return
            End If

            Dim wres As String
            Dim tstring As String = ""
            Dim withdrawType As String = ""

            Dim m As clsAStoredMoney
            m = cSMoney.Item(c1fgStoredMoney.Item(c1fgStoredMoney.RowSel, 0))
            If IsNothing(m) Then
                Msgbox(Me, lpleaseSelectMoney(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return
            End If
            tstring = m.fromType + "->" + m.toType + "->" + m.fromAccount + "->" + m.toAccount
            ' The destination letters A, B, C and D are the cheque and bank choices written by
            ' prepareTransferString, so they make a W withdrawal. Any other letter makes a T
            ' transfer, the same rule used when the entry was created.
            If "ABCD".IndexOf(m.toType) <> -1 Then
                withdrawType = "W"
            Else
                withdrawType = "T"
            End If
            ' For an all-cash entry m.amount is 0, the same value btnInSubmit would have sent.
            wres = SATSws.InputWithdrawMoney( _
                    m.accode, _
                    m.amount, _
                    withdrawType, _
                    m.aecode, _
                    userID, _
                    tstring)

            If wres = "F" Then
                Msgbox(Me, linputWithdrawFail(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Else
                cSMoney.Remove(c1fgStoredMoney.Item(c1fgStoredMoney.RowSel, 0))
                c1fgStoredMoney.Rows.Remove(c1fgStoredMoney.RowSel)
                Msgbox(Me, linputWithdrawSuccess(langCode), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End If

        Catch ex As Exception
            writeError("btnStoredSubmit_Click - " + ex.Message, False)
        End Try
    End Sub

    Private Sub frmMoney_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim m As clsAStoredMoney
            ' Adds a grid row for each entry already in cSMoney when the form loads, using the
            ' same column mapping as btnInStore.
            For Each m In cSMoney.Values
                Dim r As Row
                r = c1fgStoredMoney.Rows.Add

                r.Item(MON_COL_ACCODE) = m.accode
                r.Item(MON_COL_AECODE) = m.aecode
                r.Item(MON_COL_ALL) = m.all
                r.Item(MON_COL_AMOUNT) = m.amount
                r.Item(MON_COL_FROM_ACCOUNT) = m.fromAccount
                r.Item(MON_COL_FROM_TYPE) = m.fromType
                r.Item(MON_COL_KEY) = m.key
                r.Item(MON_COL_TO_ACCOUNT) = m.toAccount
                r.Item(MON_COL_TO_TYPE) = m.toType
            Next

        Catch ex As Exception
            writeError("frmMoney_Load - " + ex.Message, False)
        End Try
    End Sub

    ' OwnerDraw
    Private Sub c1fgStoredMoney_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgStoredMoney.OwnerDrawCell
        Try
            Dim fg As C1FlexGrid = CType(sender, C1FlexGrid)
            ' A data row gets the highlight style only when it is the selected row and both the
            ' grid and this form are active; otherwise it gets Normal. The selection therefore
            ' disappears while focus is elsewhere. Header rows keep their default drawing.
            If e.Row >= fg.Rows.Fixed Then
                If fg.RowSel = e.Row AndAlso Me.ActiveControl Is fg AndAlso System.Windows.Forms.Form.ActiveForm Is Me Then
                    e.Style = fg.Styles.Highlight
                Else
                    e.Style = fg.Styles.Normal
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub cbbInACCode_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbInACCode.SelectionChangeCommitted
        Try
            ' While actionLock is set, a list pick is ignored.
            If actionLock Then Return
            ' SelectedItem is an Object, and Option Strict Off lets it be assigned to Text
            ' directly. The lookup then starts at once instead of waiting for LostFocus, which
            ' calls SetAcct again later.
            cbbInACCode.Text = cbbInACCode.SelectedItem

            ' 2011-01-14 set account asap, instead of lost focus
            SetAcct()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shadows Form.Show by signature, so it runs only when called through a frmMoney reference. It
    ''' prefills the code from operatingAcct but starts no lookup. The lookup waits until the code
    ''' box loses focus or a list item is committed.
    ''' </summary>
    Public Overloads Sub Show()
        MyBase.Show()
        If Not IsNothing(operatingAcct) Then
            cbbInACCode.Text = operatingAcct.ACCode
        End If
        txtInAmount.Focus()
    End Sub

    Private Sub cbNextDay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbNextDay.CheckedChanged
        ' next day order can be place that time / date before dealing hour.
        ' BLL level filter placing too early / late time
        If cbNextDay.Checked = True Then
            ' - only stock allowing next day order
            btnInStore.Enabled = False
            ' Checking rbtnFromStock already unchecks its group siblings; the explicit unchecks
            ' follow anyway. The message tells the user why the source changed.
            If rbtnFromStock.Checked = False Then
                rbtnFromStock.Checked = True
                rbtnFromFutures.Checked = False
                rbtnFromStockOption.Checked = False
                rbtnFromForeignStock.Checked = False
                rbtnFromForeignFutures.Checked = False
                rbtnFromLoan.Checked = False
                Msgbox(Me, lNextDayStocksOnly(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End If
            rbtnFromFutures.Enabled = False
            rbtnFromStockOption.Enabled = False
            rbtnFromForeignStock.Enabled = False
            rbtnFromForeignFutures.Enabled = False
            rbtnFromLoan.Enabled = False

            ' - force tomorrow order
            MonthCalendar1.Visible = True
            ' The service returns the date as pieces separated by "~:~". The Date constructor
            ' reads piece 2 as the year, piece 1 as the month and piece 0 as the day. Setting
            ' MinDate one day later stops today or earlier from being picked.
            Dim wtimestring As String = SATSws.GetTimeString()
            Dim resCutoff() As String = Split(wtimestring, "~:~")
            Dim wtime As Date = New Date(CInt(resCutoff(2)), CInt(resCutoff(1)), CInt(resCutoff(0)))

            MonthCalendar1.MinDate = DateAdd("d", 1, wtime)
        Else
            ' - normal order
            cbNextDay.Text = lNextDay(langCode)
            btnInStore.Enabled = True
            rbtnFromFutures.Enabled = True
            rbtnFromStockOption.Enabled = True
            rbtnFromForeignStock.Enabled = True
            rbtnFromForeignFutures.Enabled = True
            rbtnFromLoan.Enabled = True
            MonthCalendar1.Visible = False
        End If

    End Sub

    Private Sub MonthCalendar1_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
        ' Picking a date closes the calendar and shows the date in the checkbox caption, formatted
        ' by CStr in the current culture. btnInSubmit reads SelectionStart, not this caption.
        MonthCalendar1.Visible = False
        cbNextDay.Text = lNextDay(langCode) & "(" & CStr(MonthCalendar1.SelectionStart) & ")"
    End Sub
End Class
