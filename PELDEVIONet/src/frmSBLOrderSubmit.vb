' Pops up a small window for submitting a securities-lending order: a short sell ("S"), a buy back
' ("B") or a resell ("N"). The caller first calls init with the account, stock, reference price
' and quantity, then shows the form. Confirm validates the typed price and quantity, then takes
' one of two routes. It either hands the order to the shared fOrdConfirm screen, with this form as
' the iOrderInputer that gets called back, or it pre-checks, submits and, on failure, cancels the
' reservation through SATSws directly. ResetMe clears the per-order fields and hides the form, so
' the same instance is reused for the next order.
Imports System.Runtime.Remoting.Messaging

Public Class frmSBLOrderSubmit
    Inherits frmTransparentMoveResize
    Implements iSetText, iOrderInputer
    ''' <summary>
    ''' Passed to submitOrder; the buy-back box handler sets it to "B" when checked and "F" when
    ''' unchecked.
    ''' </summary>
    Private dsi As String = "F"
    ''' <summary>
    ''' "Y" or "N", set by the short-sell box handler and passed to submitOrder; Confirm also sets
    ''' it to "Y" after the account check passes.
    ''' </summary>
    Private ShortSell As String = "Y"
    Private acCode As String = ""
    Private aeCode As String = ""
    Private stkCode As Integer = 0
    Private price As Double = 0
    Private qty As Integer = 0
    ''' <summary>
    ''' "A" goes with the ask colour and "B" with the bid colour; init chooses it and it is passed
    ''' on unchanged to the confirmation screen and to submitOrder.
    ''' </summary>
    Private side As String = "A"
    Private type As String = "E"
    Private sellPrice As Double = 0
    Private sellQty As Double = 0
    ''' <summary>
    ''' Net position for this account and stock, fetched on Confirm and passed only to the
    ''' confirmation screen.
    ''' </summary>
    Private netQ As Long = 0
    ''' <summary>
    ''' Set True when Confirm takes the confirmation-screen route; ResetMe clears it.
    ''' </summary>
    Private initiateByMe As Boolean = False
    ''' <summary>
    ''' The mode chosen by init; setText and Confirm branch on it, and ResetMe leaves it in place.
    ''' </summary>
    Private orderType As String = ""
    ''' <summary>
    ''' SBLOrdertype picks the mode, and the form becomes usable only when the global permission
    ''' string contains "N". Any other type, or missing permission, greys the form and disables
    ''' Confirm, though the labels are still filled in. For "B" the stored quantity is negated, so a
    ''' qty of 2000 is shown as "-2,000".
    ''' </summary>
    Public Sub init(ByVal stkCode As Integer, ByVal acCode As String, ByVal aeCode As String, _
                    ByVal price As Double, ByVal qty As Integer, ByVal SBLOrdertype As String)
        Try
            Me.acCode = acCode
            Me.aeCode = aeCode
            Me.stkCode = stkCode
            Me.price = price
            Me.orderType = SBLOrdertype
            If SBLOrdertype = "S" Then
                If permission.IndexOf("N") <> -1 Then
                    Me.qty = qty
                    Me.side = "A"
                    Me.BackColor = COLOR_ASK
                    Me.cbShortSell.Show()
                    Me.cbBuyBack.Show()
                    ' The other box is cleared before this one is checked because each
                    ' CheckedChanged handler unchecks the opposite box. Checking this box last
                    ' leaves it checked, and its handler sets ShortSell to "Y". The boxes are then
                    ' locked so the mode cannot be changed by hand.
                    Me.cbBuyBack.Checked = False
                    Me.cbShortSell.Checked = True
                    Me.cbShortSell.Enabled = False
                    Me.cbBuyBack.Enabled = False
                    btnConfirm.Enabled = True
                Else
                    Me.BackColor = Color.FromArgb(120, 120, 120)
                    btnConfirm.Enabled = False
                End If
            ElseIf SBLOrdertype = "B" Then
                If permission.IndexOf("N") <> -1 Then
                    Me.qty = 0 - qty
                    Me.side = "B"
                    Me.BackColor = COLOR_BID
                    Me.cbShortSell.Show()
                    Me.cbBuyBack.Show()
                    ' Same ordering as above: short sell is cleared first, then buy back is
                    ' checked, and its handler sets dsi to "B".
                    Me.cbShortSell.Checked = False
                    Me.cbBuyBack.Checked = True
                    Me.cbShortSell.Enabled = False
                    Me.cbBuyBack.Enabled = False
                    btnConfirm.Enabled = True
                Else
                    Me.BackColor = Color.FromArgb(120, 120, 120)
                    btnConfirm.Enabled = False
                End If
            ElseIf SBLOrdertype = "N" Then
                If permission.IndexOf("N") <> -1 Then
                    Me.qty = qty
                    Me.side = "A"
                    Me.BackColor = COLOR_ASK
                    Me.cbShortSell.Show()
                    Me.cbBuyBack.Show()
                    ' Both boxes end unchecked. The handlers only run if a box actually changes
                    ' state, so dsi and ShortSell keep whatever values they had unless a box flips
                    ' here.
                    Me.cbShortSell.Checked = False
                    Me.cbBuyBack.Checked = False
                    Me.cbShortSell.Enabled = False
                    Me.cbBuyBack.Enabled = False
                    btnConfirm.Enabled = True
                Else
                    Me.BackColor = Color.FromArgb(120, 120, 120)
                    btnConfirm.Enabled = False
                End If
            Else
                Me.BackColor = Color.FromArgb(120, 120, 120)
                btnConfirm.Enabled = False
            End If

            labAccountD.Text = Me.acCode
            labStockD.Text = Me.stkCode
            ' The format keeps at least two decimals and allows a third, so 12.5 shows as "12.50"
            ' and 12.125 as "12.125".
            labPriceD.Text = Format(Me.price, "#,##0.00#")
            labQuantityD.Text = Format(Me.qty, "#,##0")

            labPrice.ForeColor = Color.Black
            labQuantity.ForeColor = Color.Black
            ' The entry boxes are emptied so a previous order's typed values are never reused.
            txtPrice.Text = ""
            txtQuantity.Text = ""
        Catch ex As Exception
            writeError("frmSBL:postSetOperatingAccountCallback - " & ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' Places the form over fFull.CtlTrading1 in screen coordinates. Each border width is half the
    ''' difference between the outer and client widths. The top offset is what remains of the height
    ''' difference after two border widths are removed. For example, a main form 800 high with a 762
    ''' client area and 8-pixel borders gives SborderH = 22.
    ''' </summary>
    Public Sub setMyLocation()
        Dim borderW As Integer = (Me.Width - Me.ClientSize.Width) / 2
        Dim borderH As Integer = Me.Height - Me.ClientSize.Height - 2 * borderW
        Dim SborderW As Integer = (fFull.Width - fFull.ClientSize.Width) / 2
        Dim SborderH As Integer = fFull.Height - fFull.ClientSize.Height - 2 * SborderW


        Me.Left = fFull.CtlTrading1.Left + fFull.Left + SborderW + borderW
        Me.Top = fFull.CtlTrading1.Top + fFull.Top + SborderH + borderW
    End Sub
    ''' <summary>
    ''' The caption pairs change with the mode. The reference pair shows booked, short-sell or
    ''' buy-back figures, and the entry pair shows the next step's price and quantity. orderType
    ''' must already be set by init, otherwise only the shared captions are updated.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        If orderType = "S" Then
            labReason.Text = lshortSell(langcode)
            labPrice.Text = lBookedPrice(langcode)
            labQuantity.Text = lBookedQty(langcode)
            labSellPrice.Text = lShortSellPrice(langcode)
            labSellQuantity.Text = lShortSellQty(langcode)
        ElseIf orderType = "B" Then
            labReason.Text = lBuyBack(langcode)
            labPrice.Text = lShortSellPrice(langcode)
            labQuantity.Text = lShortSellQty(langcode)
            labSellPrice.Text = lBuyBackPrice(langcode)
            labSellQuantity.Text = lBuyBackQty(langcode)
        ElseIf orderType = "N" Then
            labReason.Text = lReSell(langcode)
            labPrice.Text = lBuyBackPrice(langcode)
            labQuantity.Text = lBuyBackQty(langcode)
            labSellPrice.Text = lprice(langcode)
            labSellQuantity.Text = lquantity(langcode)
        End If
        labAccount.Text = laccount(langcode)
        labStock.Text = lstock(langcode)
        btnConfirm.Text = lconfirm(langcode)
        btnCancel.Text = lcancel(langcode)
        cbBuyBack.Text = lBuyBack(langcode)
        cbShortSell.Text = lshortSell(langcode)
    End Sub
    ''' <summary>
    ''' The success flag is ignored: both outcomes just clear and hide the form.
    ''' </summary>
    Public Sub OrderSubmitCallback(ByVal success As Boolean, Optional ByVal StoredOrderKey As Object = Nothing) Implements iOrderInputer.OrderSubmitCallback
        ResetMe()
    End Sub
    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        If Not IsNumeric(txtPrice.Text) Then
            Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            txtPrice.Clear()
            txtPrice.Focus()
            labPrice.ForeColor = Color.Red
            Exit Sub
        End If
        labPrice.ForeColor = Color.Black
        ' The quantity must be a positive whole multiple of the value cDCr.getRecord returns for
        ' this stock. For example, if that value is 1000, then 3000 passes and 2500 fails because
        ' 2500 Mod 1000 = 500.
        If Not IsNumeric(txtQuantity.Text) OrElse CLng(txtQuantity.Text) <= 0 OrElse CLng(txtQuantity.Text) Mod CLng(cDCr.getRecord(Nothing, SEHKFeed, labStockD.Text, "15")) <> 0 Then
            Msgbox(Me, linvalidQuantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            txtQuantity.Clear()
            txtQuantity.Focus()
            labQuantity.ForeColor = Color.Red
            Exit Sub
        End If
        labQuantity.ForeColor = Color.Black

        Dim strOriRefNum As String = ""
        'check short sell or not
        If cbShortSell.Checked = True Then
            ' A short sell is allowed only when the web service reports that the account has a
            ' lending account; otherwise Confirm stops with the form still open.
            If SATSws.CheckSBLAcctNew(Me.acCode) = "Y" Then
                ShortSell = "Y"
            Else
                Msgbox(Me, lShortSellNoAcct(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
        End If

        sellPrice = CDbl(txtPrice.Text)
        sellQty = CDbl(txtQuantity.Text)

        netQ = 0
        ' The stock label holds the numeric code written by init; if it is not numeric, netQ stays
        ' 0.
        If IsNumeric(labStockD.Text) Then
            netQ = SATSws.GetNetQuantity(acCode, labStockD.Text)
        End If
        If sellPrice = 0 Then
            ' A price of 0 passes validation. Only the first "~:~"-separated field of the
            ' last-price reply is used, so a reply beginning "12.5~:~" gives 12.5.
            Dim lastPrice As Double = CDbl(Split(SATSws.GetLastPrice(labStockD.Text), "~:~")(0))
            sellPrice = lastPrice
        End If

        ' This path opens the confirmation screen, which makes the final check on Confirm. The limit test
        ' uses sellPrice after any last-price substitution. For example, 12.5 × 4,000 = 50,000 is
        ' compared with TradeLimit.
        If orderReconfirm OrElse (checkTradeLimit AndAlso TradeLimit < sellPrice * sellQty) Then
            Try
                initiateByMe = True
                ' The operating and lending accounts are switched asynchronously, and only when
                ' they are missing or belong to another account. The confirmation screen is shown
                ' straight away without waiting for these calls to finish.
                If IsNothing(operatingAcct) OrElse operatingAcct.ACCode <> Me.acCode Then
                    Dim asyncDelegate As New _setOperatingAccount(AddressOf setOperatingAccount)
                    asyncDelegate.BeginInvoke(Me.acCode, OperatingAccountType.OrderAccount, AddressOf setOperatingAcctCallback, asyncDelegate)
                End If
                If IsNothing(SBLAcct) OrElse SBLAcct.ACCode <> Me.acCode Then
                    Dim asyncDelegate As New _setOperatingAccount(AddressOf setOperatingAccount)
                    asyncDelegate.BeginInvoke(Me.acCode, OperatingAccountType.SBLAccount, AddressOf setSBLAcctCallback, asyncDelegate)
                End If
                If orderType = "S" Then
                    ' The raw text of the price and quantity boxes is passed along with Me, so
                    ' fOrdConfirm can later call OrderSubmitCallback on this form.
                    fOrdConfirm.Show2(Me.acCode, labStockD.Text, txtPrice.Text, txtQuantity.Text, _
                            Me.side, Me.type, netQ, False, Me, orderType)
                    fOrdConfirm.BringToFront()
                    ' Show2 has already received the values, so hiding and clearing this form does
                    ' not affect the pending confirmation.
                    ResetMe()
                    Exit Sub
                ElseIf orderType = "B" Then
                    fOrdConfirm.Show2(Me.acCode, labStockD.Text, txtPrice.Text, txtQuantity.Text, _
                            Me.side, Me.type, netQ, False, Me, orderType)
                    fOrdConfirm.BringToFront()
                    ResetMe()
                    Exit Sub
                ElseIf orderType = "N" Then
                    fOrdConfirm.Show2(Me.acCode, labStockD.Text, txtPrice.Text, txtQuantity.Text, _
                            Me.side, Me.type, netQ, False, Me, orderType)
                    fOrdConfirm.BringToFront()
                    ResetMe()
                    Exit Sub
                End If
            Catch ex As Exception
                writeError("frmSBLOrderSubmit: btnConfirm_Click - " & ex.Message, False)
            End Try
        Else
            If orderType = "S" Then
                'Finally Check Order
                If SATSws.CheckSBLOrder(acCode, stkCode, CDbl(txtPrice.Text), CLng(txtQuantity.Text), userID, "PELDEVIO.NET") = "Y" Then
                    If Not submitOrder(acCode, stkCode, CDbl(txtPrice.Text), _
                        CLng(txtQuantity.Text), side, strOriRefNum, aeCode, userID, dsi, ShortSell, "N", "N", "N", "N") Then
                        ' A failed submission releases the reservation with the same arguments the
                        ' pre-check used.
                        SATSws.CancelSBLOrder(0, acCode, stkCode, CDbl(txtPrice.Text), CLng(txtQuantity.Text), userID, "PELDEVIO.NET")
                        OrderSubmitCallback(False)
                    Else
                        OrderSubmitCallback(True)
                    End If
                Else
                    ' A refused pre-check leaves the form open with the entered values so the user
                    ' can adjust them.
                    Msgbox(Me, lBookedQtyNotEnough(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
                ResetMe()
            ElseIf orderType = "B" Then
                'Finally Check Order
                If SATSws.CheckSBLOrder(acCode, stkCode, CDbl(txtPrice.Text), 0 - CLng(txtQuantity.Text), userID, "PELDEVIO.NET") = "Y" Then
                    If Not submitOrder(acCode, stkCode, CDbl(txtPrice.Text), _
                         CLng(txtQuantity.Text), side, strOriRefNum, aeCode, userID, dsi, ShortSell, "N", "N", "N", "N") Then
                        SATSws.CancelSBLOrder(0, acCode, stkCode, CDbl(txtPrice.Text), 0 - CLng(txtQuantity.Text), userID, "PELDEVIO.NET")
                        OrderSubmitCallback(False)
                    Else
                        OrderSubmitCallback(True)
                    End If
                Else
                    Msgbox(Me, lBookedQtyNotEnough(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
                ResetMe()
            ElseIf orderType = "N" Then
                'Finally Check Order
                If SATSws.CheckSBLReSellOrder(acCode, stkCode, CDbl(txtPrice.Text), 0 - CLng(txtQuantity.Text), userID, "PELDEVIO.NET") = "Y" Then
                    If Not submitOrder(acCode, stkCode, CDbl(txtPrice.Text), _
                         CLng(txtQuantity.Text), side, strOriRefNum, aeCode, userID, dsi, ShortSell, "N", "N", "N", "N") Then
                        SATSws.CancelReSellOrder(0, acCode, stkCode, CDbl(txtPrice.Text), 0 - CLng(txtQuantity.Text), userID, "PELDEVIO.NET")
                        OrderSubmitCallback(False)
                    Else
                        OrderSubmitCallback(True)
                    End If
                Else
                    Msgbox(Me, lBookedQtyNotEnough(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
                ResetMe()
            End If
        End If

    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ResetMe()
    End Sub
    ''' <summary>
    ''' Pressing Enter moves focus from price to quantity, and from quantity to Confirm, so an order
    ''' can be keyed without a mouse.
    ''' </summary>
    Private Sub txtPrice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPrice.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtQuantity.Focus()
        End If
    End Sub
    Private Sub txtQuantity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQuantity.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnConfirm.Focus()
        End If
    End Sub
    ''' <summary>
    ''' This runs on every show and every hide, so the form is repositioned whenever it becomes
    ''' visible.
    ''' </summary>
    Private Sub frmSBLOrderSubmit_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        txtPrice.Focus()
        setMyLocation()
    End Sub
    ''' <summary>
    ''' The close is always cancelled, and the form is hidden instead, so the instance survives for
    ''' the next init. Its owner is brought back to the front, and any exception here is discarded.
    ''' </summary>
    Private Sub frmSBLOrderSubmit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            Me.Hide()
            Reset()

            If Not IsNothing(Owner) Then
                Owner.Show()
                Owner.BringToFront()
            End If

            e.Cancel = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Buy back and short sell exclude each other: checking one clears and disables the other, and
    ''' unchecking it re-enables the other. Because each handler can trigger the other one, init
    ''' sets the box that should stay checked last.
    ''' </summary>
    Private Sub cbBuyBack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbBuyBack.CheckedChanged
        If cbBuyBack.Checked Then
            dsi = "B"
            cbShortSell.Checked = False
            cbShortSell.Enabled = False
        Else
            dsi = "F"
            cbShortSell.Checked = False
            cbShortSell.Enabled = True
        End If
    End Sub
    Private Sub cbShortSell_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShortSell.CheckedChanged
        If cbShortSell.Checked Then
            ShortSell = "Y"
            cbBuyBack.Checked = False
            cbBuyBack.Enabled = False
        Else
            ShortSell = "N"
            cbBuyBack.Checked = False
            cbBuyBack.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Recovers the delegate from the AsyncResult and completes the call for the lending account.
    ''' Any error is discarded, so a failed switch is not reported from here.
    ''' </summary>
    Private Sub setSBLAcctCallback(ByVal iResult As IAsyncResult)
        Try
            Dim caller As _setOperatingAccount = CType(iResult, AsyncResult).AsyncDelegate
            caller.EndInvoke(OperatingAccountType.SBLAccount, iResult)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same completion step as the lending-account callback, this time for the order account.
    ''' </summary>
    Private Sub setOperatingAcctCallback(ByVal iResult As IAsyncResult)
        Try
            Dim caller As _setOperatingAccount = CType(iResult, AsyncResult).AsyncDelegate
            caller.EndInvoke(OperatingAccountType.OrderAccount, iResult)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clears only the per-order values. orderType, dsi, ShortSell, side and the text boxes stay
    ''' until the next init and its checkbox changes replace them.
    ''' </summary>
    Private Sub ResetMe()
        acCode = ""
        aeCode = ""
        stkCode = 0
        price = 0
        qty = 0

        sellPrice = 0
        sellQty = 0
        netQ = 0
        initiateByMe = False

        Me.Hide()
    End Sub

End Class
