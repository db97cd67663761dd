' Edits or withdraws one stored order from cSOrd. init loads the order by key, fills the controls,
' reads the lot size and, for a sell, uses the account's positions from SATSws to decide whether
' the DSI checkbox is offered. The step buttons and focus handlers keep the quantity on whole lots
' and move the price by spreads. btnAmend validates through isValidAmend, writes the fields back
' into the order and notifies the iStoredOrderInputer passed to init, while btnWithdraw removes
' the order. The form is hidden rather than closed, so init must run before each use, because the
' buttons act on the order and inputer from the last init.
Option Strict Off
Option Explicit On

Public Class frmStoredOrderAmend
    Implements iSetText

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Number of lots in the quantity field; the step buttons and txtQty_LostFocus recompute it
    ''' from the text each time.
    ''' </summary>
    Private lot As Integer = 0
    ''' <summary>
    ''' Shares per lot, read in init; zero when no record was found, which makes the integer
    ''' divisions in the quantity handlers throw into their empty Catch blocks.
    ''' </summary>
    Private lotSize As Integer = 0
    Shadows storedord As clsAStoredOrder
    ''' <summary>
    ''' Holdings keyed by stock code and built in init only for a sell; it stays Nothing when the
    ''' account does not qualify or has no positions.
    ''' </summary>
    Private acctPosition As Hashtable
    Private inputObject As iStoredOrderInputer


    ''' <summary>
    ''' Must be called before showing the form; any exception is swallowed, leaving the controls
    ''' partly filled.
    ''' </summary>
    Public Overloads Sub init(ByVal key As Integer, ByVal inputer As iStoredOrderInputer)
        Try
            inputObject = inputer
            storedord = cSOrd(key)
            lotSize = cDCr.getRecord(Nothing, SEHKFeed, storedord.stock, "15")
            Dim vol As Int64 = storedord.quantity
            ' The division yields a Double that is implicitly rounded to Integer with banker's
            ' rounding, so 2,500 shares in lots of 1,000 gives 2.5, which becomes 2.
            If lotSize <> 0 Then lot = vol / lotSize

            txtQty.Text = Format(vol, "#,##0")
            txtAcct.Text = storedord.accode
            txtPrc.Text = Format(storedord.price, "#,##0.00#")

            ' A zero price locks the price controls, matching what
            ' cbOrderType_SelectedIndexChanged does for type "A".
            If storedord.price = 0 Then
                txtPrc.Enabled = False
                btnPrcUp.Enabled = False
                btnPrcDn.Enabled = False
            Else
                txtPrc.Enabled = True
                btnPrcUp.Enabled = True
                btnPrcDn.Enabled = True
            End If

            If storedord.side = "B" Then
                rbtnBid.Checked = True
                cbDSI.Hide()
                storedord.DSI = "F"
            ElseIf storedord.side = "A" Then
                rbtnAsk.Checked = True
                acctPosition = Nothing
                Try
                    ' AndAlso binds tighter than OrElse, so positions are fetched for either
                    ' stock-account types that have non-empty details or the other two types that
                    ' exist in cAct.
                    If (userType = clsAccount.PELDEVIOAccountType.StockTradingStockAccount OrElse _
                        userType = clsAccount.PELDEVIOAccountType.FuturesStockAccount) AndAlso _
                            SATSws.GetAcctDetails2(storedord.accode) <> "" OrElse _
                            (userType = clsAccount.PELDEVIOAccountType.FuturesAccount OrElse _
                            userType = clsAccount.PELDEVIOAccountType.StockTradingAccount) AndAlso _
                            Not IsNothing(cAct.getAccount(storedord.accode)) Then
                        Dim tmpStr As String = SATSws.GetPositions(storedord.accode)
                        If Not tmpStr.Equals("") Then
                            ' "~:~" is turned into a single Chr(4) so Split(Char) can cut it;
                            ' entries then come in triples of stock code, quantity and a Double.
                            tmpStr = tmpStr.Replace("~:~", Chr(4))
                            Dim tmp_list() As String = tmpStr.Split(Chr(4))
                            acctPosition = New Hashtable(tmp_list.Length \ 3)
                            For l As Integer = 0 To tmp_list.Length - 1 Step 3
                                ' A duplicate stock code or a list whose length is not a multiple
                                ' of three throws here, and the handler below decides DSI
                                ' visibility from the user type alone.
                                acctPosition.Add(tmp_list(l), New clsSimplePosition(tmp_list(l), CType(tmp_list(l + 1), Int64), CType(tmp_list(l + 2), Double)))
                            Next
                        End If
                    End If
                    ' DSI is offered unless the user is a StockTradingAccount and the holding
                    ' covers the order; with 1,000 shares held and 2,000 to sell the box is shown,
                    ' while with 3,000 held it is hidden and DSI is forced to "F".
                    If userType <> clsAccount.PELDEVIOAccountType.StockTradingAccount AndAlso _
                    (IsNothing(acctPosition) OrElse _
                    IsNothing(acctPosition(storedord.stock)) OrElse _
                    acctPosition(storedord.stock).Quantity < vol) Then
                        cbDSI.Show()
                    Else
                        storedord.DSI = "F"
                        cbDSI.Hide()
                    End If
                Catch NoPosEx As Exception
                    If userType <> clsAccount.PELDEVIOAccountType.StockTradingAccount Then
                        cbDSI.Show()
                    Else
                        cbDSI.Hide()
                    End If
                End Try
            End If
            ' If the box was unchecked, setting Checked to True raises cbDSI_CheckedChanged, which
            ' opens the agreement dialog during init.
            If storedord.DSI = "T" Then
                cbDSI.Checked = True
            Else
                cbDSI.Checked = False
            End If
            cbOrderType.Text = storedord.type
            txtStock.Text = storedord.stock
            setMyLocation()
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Looks up each caption by langcode; called by whoever switches language through iSetText.
    ''' </summary>
    Public Overloads Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        labAcct.Text = laccount(langcode)
        labPrc.Text = lprice(langcode)
        labStock.Text = lstock(langcode)
        labQty.Text = lquantity(langcode)
        rbtnAsk.Text = lask(langcode)
        rbtnBid.Text = lbid(langcode)
        cbDSI.Text = ldsi(langcode)
        labOrderType.Text = lOrderType(langcode)
        btnWithdraw.Text = lwithdraw(langcode)
        btnClose.Text = lclose(langcode)
        btnAmend.Text = lamend(langcode)
    End Sub

    Private Sub btnPrcUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrcUp.Click
        Try
            ' actionLock blocks all step and correction handlers while it is set.
            If actionLock OrElse Not IsNumeric(txtPrc.Text) Then
                Exit Sub
            End If
            Dim price As Double = CDbl(txtPrc.Text)
            ' The new price is written back unformatted through implicit Double-to-String
            ' conversion.
            txtPrc.Text = price + cSpd.getUpSpread(price)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnPrcDn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrcDn.Click
        Try
            If actionLock OrElse Not IsNumeric(txtPrc.Text) Then
                Exit Sub
            End If
            Dim price As Double = CDbl(txtPrc.Text)
            ' Uses the down spread for the current price, which may differ from the up spread at
            ' the same price.
            txtPrc.Text = price - cSpd.getDownSpread(price)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnQtyUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQtyUp.Click
        Try
            If actionLock OrElse Not IsNumeric(txtQty.Text) Then
                Exit Sub
            End If
            ' Integer division truncates, so 2,500 with a lot of 1,000 becomes 2 lots and then 3,
            ' giving 3,000; the count never goes past maxOrderLot.
            lot = CLng(txtQty.Text.Replace(",", "")) \ lotSize
            If lot < maxOrderLot Then lot = lot + 1
            txtQty.Text = Format(CInt(lot * lotSize), "#,##0")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnQtyDn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQtyDn.Click
        Try
            If actionLock OrElse Not IsNumeric(txtQty.Text) Then
                Exit Sub
            End If
            lot = CLng(txtQty.Text.Replace(",", "")) \ lotSize
            ' The count never drops below one lot.
            If lot > 1 Then lot = lot - 1
            txtQty.Text = Format(CInt(lot * lotSize), "#,##0")

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Cancelling the close keeps this instance alive for reuse; the owner is brought back in place
    ''' of the hidden form.
    ''' </summary>
    Private Sub frmOrderCancel_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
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

    Public Sub setMyLocation()
        ' Border width is half the width difference, and the caption height is what remains of the
        ' height difference: Width 400 with client 384 gives 8, and Height 300 with client 262
        ' gives 300-262-16 = 22.
        Dim borderwdt As Integer = (Width - ClientSize.Width) / 2
        Dim borderhgt As Integer = Height - ClientSize.Height - 2 * borderwdt
        Dim fborder As Integer = (fFull.Width - fFull.ClientSize.Width) / 2
        Dim fhborder As Integer = fFull.Height - fFull.ClientSize.Height - 2 * fborder
        'put at top left corner of the main tab
        Me.Left = fFull.tabMain.Left + fFull.Left + fborder + borderwdt
        ' Places the form just below the tab headers of fFull.tabMain, in screen coordinates.
        Me.Top = fFull.tabMain.Top + fFull.tabMain.ItemSize.Height + fFull.Top + fhborder + borderwdt
    End Sub

    Private Sub frmOrderCancel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setMyLocation()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Unlike closing from the frame, this does not re-show the Owner.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure shows its message and returns False; an exception
    ''' in the later block is logged and the function falls through to its default of False.
    ''' </summary>
    Private Function isValidAmend() As Boolean
        Dim tmpLong As Integer

        Try
            tmpLong = CInt(txtQty.Text)
        Catch ex As Exception
            Msgbox(Me, lquantityMustBeInteger(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End Try

        ' Rejects any quantity below one lot, for example 500 when the lot is 1,000.
        If CLng(txtQty.Text) < lotSize Then
            Msgbox(Me, lquantityTooSmall(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        ElseIf Not IsNumeric(txtPrc.Text) Then
            Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End If

        Try
            If Not isValidCode(storedord.stock) Then
                Msgbox(Me, lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End If

            Dim tmplotsize As Integer
            Dim tmpLastPx As Double

            ' Lot size and last price come from the local cache first; a zero in either triggers
            ' the server lookup below.
            tmplotsize = cDCr.getRecord(Nothing, SEHKFeed, storedord.stock, "15")
            tmpLastPx = cDCr.getRecord(Nothing, SEHKFeed, storedord.stock, "5")

            If IsNothing(tmpLastPx) OrElse tmpLastPx = 0 OrElse IsNothing(tmplotsize) OrElse tmplotsize = 0 Then
                'get last price data from server
                Dim tmp As String
                Dim la() As String

                ' The reply is split on "~:~" into last price and lot size, and only the lot size
                ' is written back to the cache.
                tmp = SATSws.GetLastPrice(CInt(storedord.stock))
                la = Split(tmp, "~:~")
                tmpLastPx = CDbl(la(0))
                tmplotsize = CInt(la(1))
                cDCr.putRecord(0, SEHKFeed, storedord.stock, "15", tmplotsize)
            End If
            ' Type "A" is exempt from the price check because its price is held at zero.
            If cbOrderType.Text <> "A" AndAlso CDbl(txtPrc.Text) <= 0 Then
                Msgbox(Me, lpriceTooSmall(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            ElseIf CLng(txtQty.Text) Mod tmplotsize <> 0 Then
                Msgbox(Me, loddLot(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            ElseIf Not (rbtnBid.Checked OrElse rbtnAsk.Checked) Then
                Msgbox(Me, lsideError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End If

            Return True
        Catch ex As Exception
            writeError("isValidAmend - " & ex.Message, False)
        End Try

    End Function

    Private Sub btnAmend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAmend.Click
        Try
            'faster way
            If (rbtnBid.Checked AndAlso storedord.side = "B") OrElse (rbtnAsk.Checked AndAlso storedord.side = "A") Then
                'same direction
                If (cbDSI.Checked AndAlso storedord.DSI = "T") OrElse (Not cbDSI.Checked AndAlso storedord.DSI = "F") Then
                    'same DSI
                    If storedord.price = CDbl(txtPrc.Text) AndAlso storedord.quantity = CLng(txtQty.Text) AndAlso storedord.type = cbOrderType.Text Then
                        'everything the same
                        If Msgbox(Me, lnoChange(langCode), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                            Me.Hide()
                        End If
                        Exit Sub
                    End If
                End If
            End If
            ' The stored order is changed only after validation. For a buy, DSI is set to "F".
            If isValidAmend() Then
                If rbtnBid.Checked Then
                    storedord.side = "B"
                    storedord.DSI = "F"
                Else
                    storedord.side = "A"
                    If cbDSI.Checked Then
                        storedord.DSI = "T"
                    Else
                        storedord.DSI = "F"
                    End If
                End If
                storedord.price = CDbl(txtPrc.Text)
                storedord.quantity = CLng(txtQty.Text)
                storedord.type = cbOrderType.Text
                ' Fields are written into the order object before the callback so the inputer sees
                ' the amended values by key.
                inputObject.StoredOrderChangedCallback(StoredOrderChangedEnum.Amended, storedord.key)
                Me.Hide()
            End If
        Catch ex As Exception
            writeError("btnAmend_Click - " & ex.Message, False)
        End Try
    End Sub

    Private Sub btnWithdraw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWithdraw.Click
        Try
            ' Withdrawal asks for no confirmation; the key is removed, and then the inputer is
            ' told it was removed.
            cSOrd.Remove(storedord.key)
            inputObject.StoredOrderChangedCallback(StoredOrderChangedEnum.Removed, storedord.key)
            Me.Hide()
        Catch ex As Exception
            writeError("btnWithdraw_Click - " & ex.Message, False)
        End Try
    End Sub

    Private Sub txtQty_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.LostFocus
        Try
            If actionLock OrElse Not IsNumeric(txtQty.Text) Then
                Exit Sub
            End If
            ' Math.Round uses banker's rounding, so 1,500 with a lot of 1,000 rounds to 2 lots and
            ' 1,400 rounds to 1; anything that rounds to zero becomes one lot.
            lot = Math.Round(CLng(txtQty.Text) / lotSize, 0)
            If lot < 1 Then
                lot = 1
            End If
            ' The user is told only when the typed amount was actually changed.
            If lot * lotSize <> CLng(txtQty.Text) Then
                Msgbox(Me, lqtyCorrectTo(langCode) & Format(CInt(lot * lotSize), "#,##0"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End If
            txtQty.Text = Format(CInt(lot * lotSize), "#,##0")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        ' handles the return key hit in txtQty
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Enter only moves focus, so the amend runs only when the button is pressed; together
            ' with txtPrc_KeyDown this gives price, then quantity, then amend.
            btnAmend.Focus()
        End If
    End Sub

    Private Sub txtPrc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPrc.KeyDown
        ' handles the return key hit in txtPrc
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            txtQty.Focus()
        End If
    End Sub

    Private Sub rbtnAsk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnAsk.CheckedChanged
        ' Switching to Ask always shows the box, even when init hid it because the holding covered
        ' the order.
        cbDSI.Visible = rbtnAsk.Checked
    End Sub

    Private Sub cbOrderType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOrderType.SelectedIndexChanged
        If cbOrderType.Text = "A" Then
            txtPrc.Text = "0.0"
            txtPrc.Enabled = False
            btnPrcDn.Enabled = False
            btnPrcUp.Enabled = False
        Else
            ' Leaving type "A" restores the price loaded in init, not the last typed price,
            ' unformatted.
            txtPrc.Text = storedord.price
            txtPrc.Enabled = True
            btnPrcDn.Enabled = True
            btnPrcUp.Enabled = True
        End If
    End Sub

    Private Sub cbDSI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDSI.CheckedChanged
        Dim errDetail As String
        ' Only ticking the box needs the agreement; unticking it, including the resets below,
        ' re-enters here with Checked False and does nothing.
        If cbDSI.Checked Then
            Dim frmAgr As frmAgreement = Nothing
            Try
                frmAgr = New frmAgreement
                frmAgr.setText(langCode)
                Dim dgr As DialogResult = frmAgr.ShowDialog(Me)
                ' Yes records acceptance through SATSws.WriteErrorLog with account, stock, price,
                ' quantity and side; Cancel records refusal and unticks the box, and any other
                ' result unticks it without a record.
                If dgr = Windows.Forms.DialogResult.Yes Then
                    'accept
                    If rbtnBid.Checked Then
                        SATSws.WriteErrorLog(userID, "Accepted DSI Agreement,StoredOrderAmend,Acct:" & txtAcct.Text & ",Stk:" & txtStock.Text & ", Price:" & txtPrc.Text & ",Qty:" & txtQty.Text & ",Side:B")
                    Else
                        SATSws.WriteErrorLog(userID, "Accepted DSI Agreement,StoredOrderAmend,Acct:" & txtAcct.Text & ",Stk:" & txtStock.Text & ", Price:" & txtPrc.Text & ",Qty:" & txtQty.Text & ",Side:A")
                    End If
                ElseIf dgr = Windows.Forms.DialogResult.Cancel Then
                    'reject
                    If rbtnBid.Checked Then
                        SATSws.WriteErrorLog(userID, "Refused DSI Agreement,StoredOrderAmend,Acct:" & txtAcct.Text & ",Stk:" & txtStock.Text & ", Price:" & txtPrc.Text & ",Qty:" & txtQty.Text & ",Side:B")
                    Else
                        SATSws.WriteErrorLog(userID, "Refused DSI Agreement,StoredOrderAmend,Acct:" & txtAcct.Text & ",Stk:" & txtStock.Text & ", Price:" & txtPrc.Text & ",Qty:" & txtQty.Text & ",Side:A")
                    End If
                    cbDSI.Checked = False
                Else
                    cbDSI.Checked = False
                End If
            Catch ex As Exception
                cbDSI.Checked = False
                writeError("frmMessage_Load - " & ex.Message & vbCrLf & errDetail, False)
            Finally
                ' A form shown with ShowDialog is not disposed on close, so it is disposed here on
                ' every path.
                If frmAgr IsNot Nothing Then frmAgr.Dispose()
            End Try
        End If
    End Sub
End Class
