''' <summary>
''' Presents a buy or sell order for final confirmation, checks it, and then either stores it or
''' submits it. Show fills the labels from its arguments and from account details, taken from the
''' shared operating account when its code matches and otherwise fetched through SATSws. It also
''' records the side and the order inputer to notify after submission. The side stored by
''' SetBackColor drives the sell-side checks: a quantity above the on-hand amount needs DSI or short
''' sell, which the CheckedChanged handlers keep mutually exclusive, and ticking DSI needs an
''' accepted agreement dialog. setOperatingAccountCallback lets other threads refresh the account
''' section on the UI thread, and ResetMe blanks the slip and hides the confirm controls until Show
''' runs again.
''' </summary>
Public Class frmSimpleOrderSlip
    Implements iSetText

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Side of the order on the slip; only SetBackColor writes it, and "A" turns on the on-hand and
    ''' DSI checks in btnConfirm_Click, postSetOperatingAccountCallback and the audit log text.
    ''' </summary>
    Private side As String = ""
    ''' <summary>
    ''' Receives the submit result after a direct submission; it is not called when the order is
    ''' stored.
    ''' </summary>
    Private OrderInputer As iOrderInputer


    Public Sub setParent(ByVal iParent As frmSimple)

    End Sub


    ''' <summary>
    ''' The side parameter hides the field of the same name, so the field changes only through
    ''' SetBackColor further down.
    ''' </summary>
    Public Overloads Sub Show(ByVal accode As String, ByVal stkcode As Integer, ByVal prc As Double, ByVal qty As Long, ByVal side As String, ByVal type As String, ByVal netQ As Long, ByVal DSIneeded As Boolean, ByVal qtyExcessLimit As Boolean, ByVal isstoredOrder As Boolean, ByVal ordInputer As iOrderInputer)
        labAccountD.Text = accode
        'Must check is it same AcictOkay
        '30 Apr 2010
        Try
            ' Uses the cached operating account only when it is the same account; any other
            ' account is looked up afresh.
            If IsNothing(operatingAcct) OrElse operatingAcct.ACCode <> accode Then
                Me.labAvailableD.Text = "$"
                Me.labName.Text = ""

                '30 Apr 2010
                If userType = 3 OrElse userType = 0 OrElse (Not IsNothing(cAct.getAccount(accode))) Then

                    ' The reply is one string whose fields are separated by "~:~"; an empty reply
                    ' leaves the balance as "$" with no name.
                    Dim details As String = SATSws.GetAcctDetails2(accode)
                    If Not details.Equals("") Then
                        ' The multi-character separator is swapped for Chr(4) so that a
                        ' single-character Split can break the reply into fields.
                        details = details.Replace("~:~", Chr(4))
                        Dim aryResult() As String = details.Split(Chr(4))

                        ' Needs at least 33 fields and numeric text at every position passed
                        ' through CDbl; a short or non-numeric reply throws and falls into the
                        ' Catch below.
                        Dim detailsAcct As clsDetailedAccount = New clsDetailedAccount(accode.ToUpper, aryResult(0), aryResult(1), CDbl(aryResult(2)), aryResult(3), CDbl(aryResult(4)), CDbl(aryResult(5)), CDbl(aryResult(6)), CDbl(aryResult(7)), CDbl(aryResult(8)), _
                                    CDbl(aryResult(9)), CDbl(aryResult(10)), CDbl(aryResult(11)), CDbl(aryResult(12)), CDbl(aryResult(13)), CDbl(aryResult(14)), CDbl(aryResult(15)), CDbl(aryResult(16)), CDbl(aryResult(17)), CDbl(aryResult(18)), CDbl(aryResult(19)), _
                                    aryResult(20), aryResult(21), aryResult(22), aryResult(23), CDbl(aryResult(24)), CDbl(aryResult(25)), CDbl(aryResult(26)), CDbl(aryResult(27)), CDbl(aryResult(28)), CDbl(aryResult(29)), CDbl(aryResult(30)), CDbl(aryResult(31)), CDbl(aryResult(32)))
                        ' "#,##0.00#" keeps two to three decimals, so 1234.5 shows as "$1,234.50"
                        ' and 0.125 as "$0.125".
                        Me.labAvailableD.Text = "$" & Format(detailsAcct.Equity, "#,##0.00#")
                        Me.labName.Text = detailsAcct.DisplayName
                    End If
                End If
            Else
                Me.labAvailableD.Text = "$" & Format(operatingAcct.Equity, "#,##0.00#")
                Me.labName.Text = operatingAcct.DisplayName

            End If


        Catch ex As Exception
            ' Any failure in the lookup blanks the account section but still lets the slip open.
            Me.labAvailableD.Text = "$"
            Me.labName.Text = ""
        End Try
        labStockD.Text = stkcode
        'Nov 15, 2011 stock name
        Me.labStockNameD.Text = cDCr.getRecord(Nothing, SEHKFeed, stkcode, "320")
        'Nov 15, 2011 stock name end
        labPriceD.Text = Format(prc, "#,##0.00#")
        labQuantityD.Text = Format(qty, "#,##0")
        ' Amount is price times quantity, for example 12.5 × 2000 gives "$25,000.00".
        labAmountD.Text = "$" & Format(prc * qty, "#,##0.00#")
        labTypeD.Text = type
        ' SetBackColor hides DSI and short sell for "A" and "B", so the DSI visibility must be set
        ' after this call.
        Me.SetBackColor(side)
        cbDSI.Checked = False
        cbDSI.Visible = DSIneeded
        cbShortSell.Checked = False
        txtConfirmQty.Text = ""
        ' An over-limit quantity makes the user retype it; btnConfirm_Click compares the two
        ' values.
        txtConfirmQty.Visible = qtyExcessLimit

        labConfirmQty.Visible = qtyExcessLimit
        labStore.Visible = isstoredOrder
        btnConfirm.Show()
        btnCancel.Show()

        MyBase.Show()
        MyBase.BringToFront()
        ' Quantity turns red and takes focus only when it must be retyped; otherwise Enter on the
        ' focused confirm button submits.
        If txtConfirmQty.Visible Then
            labQuantityD.ForeColor = Color.Red
        Else
            labQuantityD.ForeColor = Color.Black
        End If
        If txtConfirmQty.Visible Then
            txtConfirmQty.Focus()
        Else
            btnConfirm.Focus()
        End If
        labOnHandD.Text = Format(netQ, "#,##0")
        ' Stored last, so the inputer from the most recent Show receives the callback.
        OrderInputer = ordInputer
    End Sub

    ''' <summary>
    ''' Each label array is indexed by the language code, which must be within their bounds.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        labAccount.Text = laccount(langcode)
        labStock.Text = lstock(langcode)
        labPrice.Text = lprice(langcode)
        labQuantity.Text = lquantity(langcode)
        labAmount.Text = lamount(langcode)
        labAvailable.Text = lavailable(langcode)
        labType.Text = ltype(langcode)
        labOnHand.Text = lonHand(langcode)
        labConfirmQty.Text = lqtyConfirm(langcode)
        cbDSI.Text = ldsi(langcode)
        cbShortSell.Text = lshortSell(langcode)
        btnConfirm.Text = lconfirm(langcode)
        btnCancel.Text = lcancel(langcode)
    End Sub

    Private Delegate Sub _postSetOperatingAccountCallback()
    Public Delegate Sub _setOperatingAccountCallback()

    ''' <summary>
    ''' Buy and sell colours also hide and uncheck DSI and short sell; any other side, including "",
    ''' only restores the default colour.
    ''' </summary>
    Public Sub SetBackColor(ByVal side As String)
        If side = "B" Then
            Me.BackColor = COLOR_BID
            cbDSI.Checked = False
            cbDSI.Visible = False
            cbShortSell.Checked = False
            cbShortSell.Visible = False
        ElseIf side = "A" Then
            Me.BackColor = COLOR_ASK
            cbDSI.Checked = False
            cbDSI.Visible = False
            cbShortSell.Checked = False
            cbShortSell.Visible = False
        Else
            Me.BackColor = Control.DefaultBackColor
        End If
        Me.side = side
    End Sub

    ''' <summary>
    ''' Runs on the UI thread through setOperatingAccountCallback and exits if the form's handle is
    ''' not created.
    ''' </summary>
    Private Sub postSetOperatingAccountCallback()
        If Not Me.Created Then Exit Sub
        Try
            If IsNothing(operatingAcct) Then
                labAccountD.Text = lacctNotFind(langCode)
                labName.Text = ""
                labAvailableD.Text = ""
                labOnHandD.Text = ""
            ElseIf fSimpleOrder.cbbO1Account.Text <> operatingAcct.ACCode Then
                labAccountD.Text = ""
                labName.Text = ""
                labAvailableD.Text = ""
                labOnHandD.Text = ""
            Else
                Dim quantity As Double = 0
                Dim stocknum As String = ""
                'STLO
                Dim netQuantity As Long = 0

                ' Unparsable labels leave quantity 0 and the stock number empty, which skips the
                ' net-quantity lookup below.
                Try
                    quantity = CDbl(labQuantityD.Text)
                    stocknum = labStockD.Text
                Catch ex As Exception

                End Try
                ' DSI is offered only on a sell with "D" in the permissions and too little on
                ' hand, for example 1000 held against a 2000 order.
                Try
                    'Apr 27, 2011
                    If IsNumeric(stocknum) Then
                        netQuantity = SATSws.GetNetQuantity(operatingAcct.ACCode, CInt(stocknum))
                    End If

                    'STLO
                    If side = "A" AndAlso permission.IndexOf("D") <> -1 AndAlso netQuantity < quantity Then
                        cbDSI.Checked = False
                        cbDSI.Visible = True
                    Else
                        cbDSI.Checked = False
                        cbDSI.Visible = False
                    End If
                    cbShortSell.Checked = False
                    cbShortSell.Visible = False
                    labAccountD.Text = operatingAcct.ACCode
                    labName.Text = operatingAcct.DisplayName
                    labAvailableD.Text = "$" & Format(operatingAcct.Equity, "#,##0.00#")
                    labOnHandD.Text = Format(netQuantity, "#,##0")
                Catch ex As Exception
                    cbDSI.Checked = False
                    cbDSI.Visible = False
                    cbShortSell.Checked = False
                    cbShortSell.Visible = False
                    labAccountD.Text = ""
                    labName.Text = ""
                    labAvailableD.Text = "$"
                    labOnHandD.Text = ""
                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' EndInvoke blocks the calling thread until the UI thread has run the refresh; any exception
    ''' is swallowed.
    ''' </summary>
    Public Sub setOperatingAccountCallback()
        Try
            Me.EndInvoke(Me.BeginInvoke(New _postSetOperatingAccountCallback(AddressOf postSetOperatingAccountCallback)))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Completion callback for an asynchronous _setOperatingAccountCallback call whose AsyncState
    ''' holds the delegate itself; errors are ignored.
    ''' </summary>
    Public Sub setOperatingAccountCallbackEnd(ByVal iresult As IAsyncResult)
        Try
            DirectCast(iresult.AsyncState, _setOperatingAccountCallback).EndInvoke(iresult)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only the confirm controls are hidden; the order details stay on screen until ResetMe or the
    ''' next Show.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        btnConfirm.Hide()
        btnCancel.Hide()
        labConfirmQty.Hide()
        txtConfirmQty.Hide()
        cbDSI.Hide()
        cbShortSell.Hide()
        txtConfirmQty.Text = ""
        cbDSI.Checked = False
    End Sub

    Private Sub labTypeD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labTypeD.TextChanged

    End Sub

    ''' <summary>
    ''' When keepAccount is set, the account, name, balance and on-hand labels survive the reset.
    ''' </summary>
    Public Sub ResetMe()
        If Not keepAccount Then
            labAccountD.Text = ""
            labAvailableD.Text = ""
            labName.Text = ""
            labOnHandD.Text = ""
        End If
        labAmountD.Text = ""
        labPriceD.Text = ""
        labQuantityD.Text = ""
        labStockD.Text = ""
        labTypeD.Text = ""
        ' Also resets the stored side to "", so no sell-side rule applies until the next Show.
        SetBackColor("")
        cbDSI.Checked = False
        cbShortSell.Checked = False
        btnConfirm.Visible = False
        btnCancel.Visible = False
        cbDSI.Visible = False
        cbShortSell.Visible = False
        txtConfirmQty.Visible = False
        txtConfirmQty.Text = ""
        labConfirmQty.Visible = False
        labStore.Visible = False
        labQuantityD.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Validation runs in order (retyped quantity, sell cover, short-sell account), and each
    ''' failure exits without storing or submitting.
    ''' </summary>
    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        'Check Confirm Qty if visible
        If txtConfirmQty.Visible Then
            ' Commas are removed from the displayed quantity, so "2,000" requires "2000" to be
            ' typed.
            If Not IsNumeric(txtConfirmQty.Text) OrElse CLng(txtConfirmQty.Text) <> CLng(labQuantityD.Text.Replace(",", "")) Then
                Msgbox(Me, linvalidQtyConfirm(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                ' Clearing fires txtConfirmQty_TextChanged, which sets the label black, so the red
                ' colour has to be set after Clear.
                txtConfirmQty.Clear()
                txtConfirmQty.Focus()
                labConfirmQty.ForeColor = Color.Red
                Exit Sub
            End If
        End If
        labConfirmQty.ForeColor = Color.Black

        ' A non-numeric on-hand label counts as 0, so any sell needs DSI or short sell unless the
        ' holding is known to cover it.
        If side = "A" AndAlso CLng(labQuantityD.Text) > CLng(IIf(IsNumeric(labOnHandD.Text), labOnHandD.Text, "0")) AndAlso Not cbDSI.Checked And Not cbShortSell.Checked Then
            Msgbox(Me, lDSINotChecked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            btnConfirm.Focus()
            Exit Sub
        End If
        ' DSI travels as "T" or "F", and short sell as "Y" only when the account passes the
        ' CheckSBLAcct check.
        Dim checkedString As String = "F"
        Dim shortSell As String = "N"
        If cbDSI.Checked Then
            checkedString = "T"
        End If

        If cbShortSell.Checked Then
            If SATSws.CheckSBLAcct(labAccountD.Text) = "Y" Then
                shortSell = "Y"
            Else
                Msgbox(Me, lShortSellNoAcct(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
        End If

        ' A visible store label means the order is queued locally, as an array of label texts,
        ' instead of being sent.
        If labStore.Visible Then
            'store order
            Dim order() As String = {labAccountD.Text, labStockD.Text, labPriceD.Text, labQuantityD.Text, side, labTypeD.Text, checkedString}
            fSimpleStore.CtlStoredOrder1.AddOrder(cSOrd.Add(order).key)

            fSimpleOrder.ResetMe()
            ResetMe()
            fSimpleOrder.FocusNextField(Nothing)
        Else
            ' On failure the details stay visible but the confirm controls are hidden, so the same
            ' slip cannot be resent without a new Show.
            Dim retVal As Boolean = submitOrder(labAccountD.Text, labStockD.Text, CDbl(labPriceD.Text), CLng(labQuantityD.Text), side, labTypeD.Text, "", userID, checkedString, shortSell, "N", "N", "B", "N")

            If retVal Then
                ResetMe()
            Else
                cbDSI.Checked = False
                cbShortSell.Checked = False
                btnConfirm.Visible = False
                btnCancel.Visible = False

                cbDSI.Visible = False
                cbShortSell.Visible = False
                txtConfirmQty.Visible = False
                txtConfirmQty.Text = ""
                labConfirmQty.Visible = False
            End If
            ' The inputer is told the result whether the submission succeeded or failed.
            If Not IsNothing(OrderInputer) Then OrderInputer.OrderSubmitCallback(retVal, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Starts with every confirm control hidden, so nothing can be confirmed before Show.
    ''' </summary>
    Private Sub frmSimpleOrderSlip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ResetMe()
    End Sub

    Private Sub btnConfirm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnConfirm.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim b As Button = CType(sender, Button)
            b.PerformClick()
        End If
    End Sub

    Private Sub txtConfirmQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtConfirmQty.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnConfirm.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The first Enter ticks DSI, which opens the agreement dialog; Enter on an already ticked box
    ''' confirms the order.
    ''' </summary>
    Private Sub cbDSI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbDSI.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cbDSI.Checked Then
                btnConfirm.PerformClick()
            Else
                cbDSI.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escape abandons the slip, hands focus back to the main order form, and returns True so the
    ''' key goes no further.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As System.Boolean
        If keyData = Keys.Escape Then
            ResetMe()
            fSimpleOrder.FocusNextField(Nothing)
            Return True
        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function


    ''' <summary>
    ''' Clears the red warning that a failed quantity check left on the label.
    ''' </summary>
    Private Sub txtConfirmQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConfirmQty.TextChanged
        labConfirmQty.ForeColor = Color.Black
    End Sub


    ''' <summary>
    ''' Short sell disables and unticks DSI; unticking it re-enables DSI but leaves it unticked.
    ''' </summary>
    Private Sub cbShortSell_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbShortSell.CheckedChanged
        If cbShortSell.Checked Then
            cbDSI.Checked = False
            cbDSI.Enabled = False
        Else
            cbDSI.Checked = False
            cbDSI.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Ticking DSI needs an accepted agreement; any other dialog result unticks it again, which
    ''' re-enters this handler through the Else branch.
    ''' </summary>
    Private Sub cbDSI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDSI.CheckedChanged

        Dim optName As String
        Dim optRes As DialogResult
        Dim fAgreement As frmAgreement = Nothing
        If cbDSI.Checked Then
            Try


                fAgreement = New frmAgreement
                fAgreement.setText(langCode)
                optRes = fAgreement.ShowDialog(Me)

                ' Only Yes and Cancel are written to the log with the order details; any other
                ' result unticks silently.
                If optRes = DialogResult.Yes Then
                    SATSws.WriteErrorLog(userID, "Accepted DSI Agreement,SimpleOrderSlip,Acct:" + labAccountD.Text + ",Stk:" + labStockD.Text + ", Price:" + labPriceD.Text + ",Qty:" + labQuantityD.Text + ",Side:" + side)
                    cbShortSell.Checked = False
                    cbShortSell.Enabled = False
                ElseIf optRes = DialogResult.Cancel Then
                    SATSws.WriteErrorLog(userID, "Refused DSI Agreement,SimpleOrderSlip,Acct:" + labAccountD.Text + ",Stk:" + labStockD.Text + ", Price:" + labPriceD.Text + ",Qty:" + labQuantityD.Text + ",Side:" + side)
                    cbDSI.Checked = False
                    cbShortSell.Checked = False
                    cbShortSell.Enabled = True
                Else
                    cbDSI.Checked = False

                    cbShortSell.Checked = False
                    cbShortSell.Enabled = True
                End If
                ' The dialog is disposed on both the normal path and the error path.
                fAgreement.Dispose()
            Catch ex As Exception
                cbDSI.Checked = False
                cbShortSell.Checked = False
                cbShortSell.Enabled = True

                If Not IsNothing(fAgreement) Then fAgreement.Dispose()
                writeError("frmMessage_Load - " & ex.Message & vbCrLf & optName, False)
            End Try
            ' After the dialog, short sell stays unticked and is enabled only if DSI ended up
            ' unticked.
            cbShortSell.Checked = False
            cbShortSell.Enabled = Not cbDSI.Checked



        Else
            cbShortSell.Checked = False
            cbShortSell.Enabled = True
        End If

    End Sub
End Class
