''' <summary>
''' Lets the user move stock or money between the main and grey-market side for one account, with
''' the direction set by periodType: a weekend period transfers back to main, any other period
''' transfers to grey. Show fills the stock list from the grey-market status string, sets captions
''' and starts an asynchronous account lookup. setOperatingAccountCallback brings the lookup result
''' onto the UI thread through postSetOperatingAccountCallback, and that fills the detail labels the
''' submit handlers later read. Each submit handler validates, checks shouldActionBlock, calls a
''' SATSws web method, reports the outcome, then clears and hides the form. Closing is cancelled, so
''' the same instance is hidden and shown again.
''' </summary>
Public Class frmGreyMarketTransfer
    Inherits frmTransparentMoveResize
    Implements iSetText

    ''' <summary>
    ''' Public delegate type that setOperatingAccountCallbackEnd expects to find in the AsyncState
    ''' of the IAsyncResult it is given.
    ''' </summary>
    Public Delegate Sub _setOperatingAccountCallback()
    Private Delegate Sub _postSetOperatingAccountCallback()
    ''' <summary>
    ''' Sets every caption from language tables indexed by langcode. The input group, tab and both
    ''' buttons take "to main" text in a weekend period and "to grey" text otherwise, so a later
    ''' change of periodType shows up only when Show runs the same branch again.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        labACCode.Text = laccode(langcode)
        labName.Text = lname(langcode)
        labAECode.Text = laecode(langcode)
        labQuantity.Text = lquantity(langcode)
        labAmount.Text = lamount(langcode)
        labAvailable.Text = lavailable(langcode)
        labInACCode.Text = laccode(langcode)
        labInStock.Text = lstock(langcode)
        labInQuantity.Text = lquantity(langcode)
        labInMoney.Text = lMoney(langcode)

        If periodType = TranPeriod.WeekEnd Then
            gbGANInput.Text = ltranToMain(langcode)
            tpGANInput.Text = ltranToMain(langcode)
            btnInSubmit.Text = ltranStockToMain(langcode)
            btnTranMoney.Text = ltranMoneytoMain(langcode)
        Else
            gbGANInput.Text = ltranToGrey(langcode)
            tpGANInput.Text = ltranToGrey(langcode)
            btnInSubmit.Text = ltranStockToGrey(langcode)
            btnTranMoney.Text = ltranMoneytoGrey(langcode)
        End If
        gbGANData.Text = ldescription(langcode)
        labGANStock.Text = lstock(langcode)
        labGANStockName.Text = lstock(langcode) & " " & lname(langcode)
        labGANLot.Text = llot(langcode)
    End Sub

    Private Sub cbbInAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbInAccount.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                cbbInStock.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Leaving the account box starts an asynchronous lookup of whatever text was typed.
    ''' </summary>
    Private Sub cbbInAccount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbInAccount.LostFocus
        GetAcct()
    End Sub
    ''' <summary>
    ''' Runs on the UI thread and does nothing if the form's handle was never created. It copies
    ''' operatingAcct into the account box and detail labels, formatting equity as "#,##0.00#"
    ''' (12345.6 becomes "12,345.60"). labACCodeD is the value the money transfer later compares
    ''' against the typed account. Errors are logged, not rethrown.
    ''' </summary>
    Private Sub postSetOperatingAccountCallback()
        If Me.Created Then
            Try
                If Not IsNothing(operatingAcct) Then
                    With operatingAcct
                        cbbInAccount.Text = operatingAcct.ACCode
                        labACCodeD.Text = operatingAcct.ACCode
                        labNameD.Text = operatingAcct.DisplayName
                        labAECodeD.Text = operatingAcct.AECode
                        labAvailableD.Text = Format(operatingAcct.Equity, "#,##0.00#")
                    End With 'operatingAcct
                End If
            Catch ex As Exception
                writeError("frmGreyTran:postSetOperatingAccountCallback - " & ex.Message, False)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' BeginInvoke queues postSetOperatingAccountCallback on the form's UI thread and EndInvoke
    ''' waits for it, so the caller returns only after the labels are updated.
    ''' </summary>
    Public Sub setOperatingAccountCallback()
        Dim _postSetOperatingAccount As New _postSetOperatingAccountCallback(AddressOf postSetOperatingAccountCallback)
        Me.EndInvoke(Me.BeginInvoke(_postSetOperatingAccount))
    End Sub
    ''' <summary>
    ''' AsyncCallback-shaped completer: it casts AsyncState to _setOperatingAccountCallback and ends
    ''' that call. Any exception, including a wrong AsyncState type, is swallowed.
    ''' </summary>
    Public Sub setOperatingAccountCallbackEnd(ByVal iresult As System.IAsyncResult)
        Try
            CType(iresult.AsyncState, _setOperatingAccountCallback).EndInvoke(iresult)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs the checks in order; the first failure shows its message and returns False.
    ''' labTransStockD is filled only when a stock is picked from the list, and labQuantityD is
    ''' filled only by the txtQty KeyUp/LostFocus previews, so CLng on an empty label fails before
    ''' the raw quantity is checked.
    ''' </summary>
    Private Function verifyStockTrans() As Boolean
        Try
            ' AndAlso binds tighter than OrElse, so this reads as (IPO account missing or not
            ' active) and (dealer/supervisor account lookup empty), or (AE/client account not
            ' in cAct). An empty IPO status counts as active.
            If (IsNothing(ipoAcct) OrElse ipoAcct.Status <> "A" AndAlso ipoAcct.Status <> "") AndAlso ((userType = USER_DEALER OrElse userType = USER_SUPER) AndAlso SATSws.GetAcctDetails2(cbbInAccount.Text) = "") OrElse (userType = USER_AE OrElse userType = USER_CLIENT) AndAlso IsNothing(cAct.getAccount(cbbInAccount.Text)) Then
                Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End If
            If (labTransStockD.Text = "") Then
                Msgbox(Me, lnotValidCode(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End If
            Try
                Dim qty As Long = CLng(labQuantityD.Text)
            Catch exQty As Exception
                Msgbox(Me, lquantityMustBeInteger(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End Try
            Try
                ' Rejects non-numeric text and any "." after the first character, so "12.5" fails
                ' here. Or evaluates both sides.
                If Not IsNumeric(txtQty.Text) Or txtQty.Text.IndexOf(".") > 0 Then
                    Msgbox(Me, linvalidQuantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return False
                End If
            Catch exQty As Exception
                Msgbox(Me, linvalidQuantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End Try
            Try
                ' CLng rounds, and values under 1 or too large for Long are rejected with the same
                ' message.
                If CLng(txtQty.Text) < 1 Then
                    Msgbox(Me, linvalidQuantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return False
                End If
            Catch exQty As Exception
                Msgbox(Me, linvalidQuantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End Try
            Try
                ' An empty status string lets the transfer go ahead. Any other status must start
                ' with "T", and a failing service call counts as not ready.
                Dim gms As String = SATSws.GetGreyMarketStatus()
                If gms <> "" AndAlso Microsoft.VisualBasic.Left(gms, 1) <> "T" Then
                    Msgbox(Me, lcyrirelMartNotReady(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return False
                End If
            Catch exQty As Exception
                Msgbox(Me, lcyrirelMartNotReady(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End Try
            Return True
        Catch ex As Exception
            writeError("verifyStockTrans - " & ex.ToString, False)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Clears the stock selection, quantity, money and all detail labels but keeps the account box
    ''' text. Because labACCodeD is emptied, a money transfer fails the account-match check until a
    ''' new lookup refills it.
    ''' </summary>
    Private Sub ResetMe()
        Try
            cbbInStock.Text = ""
            cbbInStock.SelectedIndex = -1
            txtQty.Text = ""
            labACCodeD.Text = ""
            labNameD.Text = ""
            labAECodeD.Text = ""
            labQuantityD.Text = ""
            labAmountD.Text = ""
            labAvailableD.Text = ""
            labTransStockD.Text = ""
            labGANStockNameD.Text = ""
            labGANLotD.Text = ""

            txtQty.Text = ""
            txtMoney.Text = ""
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the account search window with this form as its owner.
    ''' </summary>
    Private Sub btnInACSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInACSearch.Click
        fAccounts.Show(Me)
        fAccounts.BringToFront()
    End Sub
    ''' <summary>
    ''' The button stays disabled until Finally runs, and Finally also runs on each Exit Try path.
    ''' After validation and the block check, the typed account must match labACCodeD ignoring case.
    ''' That label is set only by the asynchronous lookup, so a transfer cannot go to an account
    ''' whose details are not displayed.
    ''' </summary>
    Private Sub btnTranMoney_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTranMoney.Click
        Dim btn As Button = CType(sender, Button)
        Try
            btn.Enabled = False
            If verifyMoneyTrans() Then
                If shouldActionBlock() Then
                    Msgbox(Nothing, lactionBlocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Exit Try
                End If
                If String.Compare(labACCodeD.Text, cbbInAccount.Text, True) <> 0 Then
                    Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Exit Try
                End If
                ' The amount is sent as CDbl of the raw text, so decimals entered by the user are
                ' kept. A reply of exactly "T" is success.
                Dim ret As String = SATSws.InputWithdrawMoney(labACCodeD.Text, CDbl(txtMoney.Text), "X", labAECodeD.Text, userID, "-")
                If ret <> "T" Then
                    Msgbox(Me, ltranMoneyFail(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Else
                    Msgbox(Me, ltranMoneySuccess(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                End If
                ' The form is reset and hidden after both success and failure.
                ResetMe()
                Me.Hide()
            End If
        Catch ex As Exception
            writeError("btnInSubmit_Click - " & ex.Message, False)
        Finally
            btn.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same account and market-status checks as verifyStockTrans. The amount check only
    ''' requires CLng of the text to be at least 1: "0.4" rounds to 0 and is rejected, while "0.6"
    ''' rounds to 1 and passes, and the full 0.6 is then sent. The quantity message is reused for
    ''' amount errors.
    ''' </summary>
    Private Function verifyMoneyTrans() As Boolean
        Try
            If (IsNothing(ipoAcct) OrElse ipoAcct.Status <> "A" AndAlso ipoAcct.Status <> "") AndAlso ((userType = USER_DEALER OrElse userType = USER_SUPER) AndAlso SATSws.GetAcctDetails2(cbbInAccount.Text) = "") OrElse (userType = USER_AE OrElse userType = USER_CLIENT) AndAlso IsNothing(cAct.getAccount(cbbInAccount.Text)) Then
                Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End If
            Try
                If Not IsNumeric(txtMoney.Text) Then
                    Msgbox(Me, linvalidQuantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return False
                End If
            Catch exQty As Exception
                Msgbox(Me, linvalidQuantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End Try
            Try
                If CLng(txtMoney.Text) < 1 Then
                    Msgbox(Me, linvalidQuantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return False
                End If
            Catch exQty As Exception
                Msgbox(Me, linvalidQuantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End Try
            Try
                Dim gms As String = SATSws.GetGreyMarketStatus()
                If gms <> "" AndAlso Microsoft.VisualBasic.Left(gms, 1) <> "T" Then
                    Msgbox(Me, lcyrirelMartNotReady(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return False
                End If
            Catch exQty As Exception
                Msgbox(Me, lcyrirelMartNotReady(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End Try
            Return True
        Catch ex As Exception
            writeError("verifyMoneyTrans - " & ex.ToString, False)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sends the stock transfer with the period flag "W" for weekend or "T" otherwise. It uses the
    ''' combo box texts directly rather than the detail labels, and the web method reports success
    ''' as a Boolean.
    ''' </summary>
    Private Sub btnInSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInSubmit.Click
        Dim btn As Button = CType(sender, Button)
        Try
            btn.Enabled = False
            If verifyStockTrans() Then
                If shouldActionBlock() Then
                    Msgbox(Nothing, lactionBlocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Exit Try
                End If
                Dim ps As String
                If periodType = TranPeriod.WeekEnd Then
                    ps = "W"
                Else
                    ps = "T"
                End If
                If Not SATSws.InputGreymarketStockTransfer(cbbInAccount.Text, cbbInStock.Text, CLng(txtQty.Text), ps, userID) Then
                    Msgbox(Me, ltranStockFail(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Else
                    Msgbox(Me, ltranStockSuccess(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                End If
                ResetMe()
                Me.Hide()
            End If
        Catch ex As Exception
            writeError("btnInSubmit_Click - " & ex.Message, False)
        Finally
            btn.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Starts setOperatingAccount on a thread-pool thread through delegate BeginInvoke, with no
    ''' callback or state, and discards the IAsyncResult. It runs on lost focus, both selection
    ''' events and Show, so one user action can start several lookups.
    ''' </summary>
    Private Sub GetAcct()
        Dim _soa As New _setOperatingAccount(AddressOf setOperatingAccount)
        _soa.BeginInvoke(cbbInAccount.Text, OperatingAccountType.OrderAccount, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Shadows the base Show to refresh period-dependent captions and the stock list first. The
    ''' status string is split on "~:~", and every odd index that has a following element is added.
    ''' For "T~:~A~:~x~:~B~:~y" (length 5), i=1 adds A, i=3 adds B, and i=5 stops. An empty status
    ''' adds nothing.
    ''' </summary>
    Overloads Sub Show()
        If periodType = TranPeriod.WeekEnd Then
            gbGANInput.Text = ltranToMain(langCode)
            tpGANInput.Text = ltranToMain(langCode)
            btnInSubmit.Text = ltranStockToMain(langCode)
            btnTranMoney.Text = ltranMoneytoMain(langCode)
        Else
            gbGANInput.Text = ltranToGrey(langCode)
            tpGANInput.Text = ltranToGrey(langCode)
            btnInSubmit.Text = ltranStockToGrey(langCode)
            btnTranMoney.Text = ltranMoneytoGrey(langCode)
        End If
        Dim arrGMS() As String
        Dim i As Integer
        Dim gms As String = SATSws.GetGreyMarketStatus()
        arrGMS = Split(gms, "~:~")
        i = 1
        cbbInStock.Items.Clear()
        If gms <> "" And i < arrGMS.Length Then
            While i < arrGMS.Length - 1
                cbbInStock.Items.Add(arrGMS(i))
                i = i + 2
            End While
        End If
        cbbInStock.SelectedIndex = -1
        labTransStockD.Text = ""
        labGANStockNameD.Text = ""
        labGANLotD.Text = ""
        ' The base form is shown before the account box is filled from operatingAcct and a fresh
        ' lookup starts.
        MyBase.Show()
        If Not IsNothing(operatingAcct) Then
            cbbInAccount.Text = operatingAcct.ACCode
        End If
        GetAcct()
    End Sub

    ''' <summary>
    ''' Copies the committed item into Text before the lookup, because GetAcct reads
    ''' cbbInAccount.Text.
    ''' </summary>
    Private Sub cbbInAccount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbInAccount.SelectionChangeCommitted
        cbbInAccount.Text = cbbInAccount.SelectedItem
        GetAcct()
    End Sub

    ''' <summary>
    ''' Closing is cancelled and turned into a hide, bringing the owner back to the front, so this
    ''' instance and its state survive for the next Show.
    ''' </summary>
    Private Sub frmGreyMarketTransfer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            Me.Hide()
            If Not IsNothing(Me.Owner) Then
                Me.Owner.Show()
                Me.Owner.BringToFront()
            End If
            e.Cancel = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbbInAccount_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbInAccount.SelectedIndexChanged
        GetAcct()
    End Sub

    Private Sub cbbInStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbInStock.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                txtQty.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Picking a stock fills labTransStockD, which verifyStockTrans requires, and reads name and
    ''' lot fields for that code from the SEHKFeed records.
    ''' </summary>
    Private Sub cbbInStock_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbInStock.SelectionChangeCommitted
        labTransStockD.Text = cbbInStock.Text
        labGANStockNameD.Text = cDCr.getRecord(Nothing, SEHKFeed, cbbInStock.Text, "320")
        labGANLotD.Text = cDCr.getRecord(Nothing, SEHKFeed, cbbInStock.Text, "15")
    End Sub

    Private Sub txtMoney_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMoney.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                btnTranMoney.Focus()
        End Select
    End Sub

    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                btnInSubmit.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Recomputes the preview on every key. The price comes from feed field "5"; if that is missing
    ''' or 0, it falls back to the first "~:~" field of GetLastPrice, which needs a numeric stock
    ''' code for CInt. The amount is quantity × price × 1.25, so 1000 at 2.5 shows "3,125.00". On
    ''' any error both preview labels are set to "0".
    ''' </summary>
    Private Sub txtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyUp
        Try
            If IsNumeric(txtQty.Text) Then
                Dim price As Double
                Dim iPrice As Object
                iPrice = cDCr.getRecord(Nothing, SEHKFeed, cbbInStock.Text, "5")
                If IsNothing(iPrice) OrElse iPrice = 0 Then
                    price = CDbl(Split(SATSws.GetLastPrice(CInt(cbbInStock.Text)), "~:~")(0))
                Else
                    price = CDbl(iPrice)
                End If
                labQuantityD.Text = Format(CInt(txtQty.Text), "#,##0")
                labAmountD.Text = Format(CInt(txtQty.Text) * price * 1.25, "#,##0.00#")
            End If
        Catch ex As Exception
            writeError("txtQty_LostFocus - " & ex.Message, False)
            labQuantityD.Text = "0"
            labAmountD.Text = "0"
        End Try
    End Sub

    ''' <summary>
    ''' Same computation as KeyUp, so labQuantityD is up to date when focus leaves the box, for
    ''' example after Enter moves focus to the submit button.
    ''' </summary>
    Private Sub txtQty_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.LostFocus
        Try
            If IsNumeric(txtQty.Text) Then
                Dim price As Double
                Dim iPrice As Object
                iPrice = cDCr.getRecord(Nothing, SEHKFeed, cbbInStock.Text, "5")
                If IsNothing(iPrice) OrElse iPrice = 0 Then
                    price = CDbl(Split(SATSws.GetLastPrice(CInt(cbbInStock.Text)), "~:~")(0))
                Else
                    price = CDbl(iPrice)
                End If
                labQuantityD.Text = Format(CInt(txtQty.Text), "#,##0")
                labAmountD.Text = Format(CInt(txtQty.Text) * price * 1.25, "#,##0.00#")
            End If
        Catch ex As Exception
            writeError("txtQty_LostFocus - " & ex.Message, False)
            labQuantityD.Text = "0"
            labAmountD.Text = "0"
        End Try
    End Sub
End Class
