' Shows one existing order and lets the user step its price and quantity, then either amend it or
' withdraw it through SATSws. Show calls init, which loads the order from cOrd and fills the
' fields. It sets the shared fields ord, lotSize and lot that the step buttons, key handlers and
' validation all read. btnAmend_Click runs isValidAmend first and only then picks ModifyOrder or
' CancelOrder. Closing is cancelled and the form is only hidden, so the same instance is reused
' for the next order.
#Region " Imports "

Imports System.ComponentModel

#End Region


Public Class frmOrderCancel
    Inherits frmSimpleSlaveBase
    Implements iSetText

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Current quantity in lots. Each quantity handler recomputes it from txtQty before using it,
    ''' so a stale value does not carry over.
    ''' </summary>
    Private lot As Integer = 0
    ''' <summary>
    ''' Filled in init from the cached record under key "15" and used as the divisor in every
    ''' quantity handler. If it is zero, those handlers throw, and because their exceptions are
    ''' swallowed they simply do nothing.
    ''' </summary>
    Private lotSize As Integer = 0
    ''' <summary>
    ''' The order being edited. init sets it to Nothing on any failure, and Show relies on that to
    ''' decide whether to display the form.
    ''' </summary>
    Dim ord As clsSimpleOrder

    ''' <summary>
    ''' Overload that takes an order number. The base Show is reached only when init succeeded, so a
    ''' failed load never shows a half-filled form.
    ''' </summary>
    Public Sub Show(ByVal orderno As String)
        init(orderno)

        If Not IsNothing(ord) Then MyBase.Show()
    End Sub

    Private Sub init(ByVal orderno As String)
        ' Any failure is logged, and the form is hidden instead of shown.
        Try
            ord = cOrd(orderno)
            lotSize = cDCr.getRecord(Nothing, SEHKFeed, ord.stkCode, "15")
            ' Remaining quantity. For example, qty 10000, redQty 2000 and rejQty 0 give 8000. When
            ' includeDone is off, a dnQty of 3000 is also removed, leaving 5000, so txtQty then
            ' holds only the undone part.
            Dim qty As Long = CLng(ord.qty - ord.redQty - ord.rejQty)
            If Not includeDone Then
                qty -= CLng(ord.dnQty)
            End If
            ' The `/` gives a Double, which is rounded when stored in the Integer lot; for
            ' example, 5000 / 1000 gives 5.
            lot = qty / lotSize
            ' Old and new quantity start equal. btnAmend_Click compares the two to detect a
            ' quantity change, and likewise for the price fields.
            txtQty.Text = Format(qty, "#,##0")
            txtOldQty.Text = Format(qty, "#,##0")

            txtAcct.Text = ord.acCode
            txtOrdno.Text = ord.ordNum
            txtPrc.Text = Format(ord.ordPrc, "#,##0.00#")
            txtOldPrc.Text = Format(ord.ordPrc, "#,##0.00#")
            ' A zero price turns off price editing and stepping. The non-pending branch below
            ' reapplies the same rule, so the rule must change in both places.
            If ord.ordPrc = 0 Then
                txtPrc.Enabled = False
                btnPrcUp.Enabled = False
                btnPrcDn.Enabled = False
            Else
                txtPrc.Enabled = True
                btnPrcUp.Enabled = True
                btnPrcDn.Enabled = True
            End If
            txtSide.Text = ord.Side

            ' The background colour marks the side: "B" and "A" get their own colours and any
            ' other value gets a fixed fallback.
            If (ord.Side = "B") Then
                Me.BackColor = COLOR_BID
            ElseIf (ord.Side = "A") Then
                Me.BackColor = COLOR_ASK
            Else
                Me.BackColor = Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer)) 'Default Color
            End If

            txtStock.Text = ord.stkCode
            ' The counter button is usable only once some quantity is done.
            If (ord.dnQty > 0) Then
                btnCounter.Enabled = True
            Else
                btnCounter.Enabled = False
            End If
            ' A pending order is fully locked against editing. The order is fetched again from
            ' cOrd here rather than taken from ord.
            If cOrd.isPendingOrder(cOrd(orderno)) Then
                txtPrc.Enabled = False
                txtQty.Enabled = False
                btnAmend.Enabled = False
                btnPrcDn.Enabled = False
                btnPrcUp.Enabled = False
                btnQtyDn.Enabled = False
                btnQtyUp.Enabled = False
            Else
                txtPrc.Enabled = (ord.ordPrc <> 0)
                txtQty.Enabled = True
                btnAmend.Enabled = True
                btnPrcDn.Enabled = (ord.ordPrc <> 0)
                btnPrcUp.Enabled = (ord.ordPrc <> 0)
                btnQtyDn.Enabled = True
                btnQtyUp.Enabled = True
            End If

            txtPrc.Select()
        Catch ex As Exception
            ' On any error, ord is cleared and the form hidden, so Show skips displaying it.
            writeError("init - " & ex.Message, False)
            ord = Nothing
            Me.Hide()
        End Try
    End Sub


    ''' <summary>
    ''' Sets every caption from the per-language text lookups, indexed by langcode.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        labAcct.Text = laccount(langcode)
        labOrdNo.Text = lorderNo(langcode)
        labOldPrc.Text = loldPrc(langcode)
        labPrc.Text = lnewPrc(langcode)
        labSide.Text = lside(langcode)
        labStock.Text = lstock(langcode)
        labOldQty.Text = loldQty(langcode)
        labQty.Text = lnewQty(langcode)
        btnCounter.Text = lcounter(langcode)
        btnWithdraw.Text = lwithdraw(langcode)
        btnClose.Text = lclose(langcode)
        btnAmend.Text = lamend(langcode)
    End Sub

#End Region

#Region " Price Buttons "

    ''' <summary>
    ''' Adds the up-step from cSpd for the current price. If getUpSpread(1.5) returned 0.01, the
    ''' text would become 1.51. Non-numeric text is left alone, errors are swallowed, and actionLock
    ''' blocks the change.
    ''' </summary>
    Private Sub btnPrcUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrcUp.Click
        Try
            If actionLock = True Then Exit Sub
            If IsNumeric(txtPrc.Text) Then
                Dim prc As Double = CDbl(txtPrc.Text)
                txtPrc.Text = CStr(prc + cSpd.getUpSpread(prc))
                ' Keeps the caret at the end so repeated key steps do not disturb typing.
                txtPrc.SelectionStart = txtPrc.Text.Length
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnPrcDn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrcDn.Click
        Try
            If actionLock = True Then Exit Sub
            If IsNumeric(txtPrc.Text) Then
                Dim prc As Double = CDbl(txtPrc.Text)
                ' Subtracts the down-step for the current price; this mirrors btnPrcUp_Click.
                txtPrc.Text = CStr(prc - cSpd.getDownSpread(prc))
                txtPrc.SelectionStart = txtPrc.Text.Length
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Quantity Buttons "
    Private Sub btnQtyUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQtyUp.Click
        Try
            If actionLock = True Then Exit Sub
            If IsNumeric(txtQty.Text) Then
                ' Commas are stripped and `\` truncates. With lotSize 1000, "5,500" gives lot 5.
                lot = CLng(txtQty.Text.Replace(",", "")) \ lotSize

                If lot < maxOrderLot Then
                    ' Steps up only below maxOrderLot and while the quantity stays under outQty.
                    ' With includeDone, done quantity is first taken off. Example: lotSize 1000,
                    ' outQty 3000, dnQty 2000. Text 4000 gives 2000 < 3000, so it steps to 5000.
                    ' Text 5000 gives 3000, which is not below 3000, so it stays.
                    If (lot * lotSize < ord.outQty) OrElse (includeDone AndAlso (lot * lotSize - ord.dnQty < ord.outQty)) Then
                        lot += 1
                    Else
                        'Don't increment
                    End If
                End If

                ' The text is rewritten even when lot did not change, which snaps odd entries down
                ' to a whole number of lots.
                txtQty.Text = Format(lot * lotSize, "#,##0")
                txtQty.SelectionStart = txtQty.Text.Length
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub btnQtyDn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQtyDn.Click
        Try
            If actionLock = True Then Exit Sub
            If IsNumeric(txtQty.Text) Then
                lot = CLng(txtQty.Text.Replace(",", "")) \ lotSize
                ' Never goes below one lot; for example, 1000 stays 1000 when lotSize is 1000.
                If (lot > 1) Then lot -= 1
                txtQty.Text = Format(lot * lotSize, "#,##0")
                txtQty.SelectionStart = txtQty.Text.Length
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " Others "
    ''' <summary>
    ''' Cancelling the close keeps the instance alive for reuse, and the owner is brought back to
    ''' the front.
    ''' </summary>
    Private Sub frmOrderCancel_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            Me.Hide()
            If (Not IsNothing(Owner)) Then
                Owner.Show()
                Owner.BringToFront()
            End If
            e.Cancel = True
        Catch ex As Exception
        End Try
        ' This runs even if the Try block above failed, returning focus to fFull in display type
        ' 0.
        If displayType = 0 Then
            fFull.Focus()     'set the focus to the full detail form
            fFull.BringToFront()

        End If

    End Sub

    ''' <summary>
    ''' Places the form over fFull's trading control. deltaX is one border width: a window 400 wide
    ''' with a client area 392 wide gives 4. The y position adds the tab header height,
    ''' tabLStkComplete.Top, fFull's title bar and this form's border.
    ''' </summary>
    Public Sub setMyLocation()
        Dim deltaX As Integer = CInt((Width - ClientSize.Width) / 2)
        Dim titleHeight As Integer = Height - ClientSize.Height - 2 * deltaX

        Dim deltaX_Main As Integer = CInt((fFull.Width - fFull.ClientSize.Width) / 2)
        Dim titleHeight_Main As Integer = fFull.Height - fFull.ClientSize.Height - 2 * deltaX_Main

        Me.SetBounds(fFull.CtlTrading1.Left + fFull.Left + deltaX_Main + deltaX, fFull.CtlTrading1.Top + fFull.CtlTrading1.tabMain.ItemSize.Height + fFull.CtlTrading1.tabLStkComplete.Top + fFull.Top + titleHeight_Main + deltaX, Me.Width, Me.Height)

    End Sub

    Private Sub frmOrderCancel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Automatic placement happens only in display type 0. SetLayout then receives whichever
        ' bounds are current.
        If displayType = 0 Then
            setMyLocation()
        End If

        SetLayout(Me.Left, Me.Top, Me.Width, Me.Height, False)
    End Sub

    ''' <summary>
    ''' Hides rather than closes, like the Closing handler.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order. Each failure shows a message and returns False. An
    ''' exception in the second Try is logged, and the function then returns the Boolean default,
    ''' False.
    ''' </summary>
    Private Function isValidAmend() As Boolean
        Try
            ' Only checks that the text converts; the value itself is discarded.
            Dim q As Integer = CInt(txtQty.Text)
        Catch ex As Exception
            Msgbox(Me, lquantityMustBeInteger(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End Try

        ' Anything under one lot is rejected before the order-state checks run.
        If CLng(txtQty.Text) < lotSize Then
            Msgbox(Me, lquantityTooSmall(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End If

        If cOrd.isPendingOrder(ord) Then
            Msgbox(Me, lmodifyPendingError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End If

        If cOrd.isCompleteOrder(ord) Then
            Msgbox(Me, lorderWasCompleted(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End If

        ' With includeDone, txtQty includes the done quantity, so it cannot go below dnQty.
        If includeDone Then
            If CLng(txtQty.Text) < ord.dnQty Then
                Msgbox(Me, lnewQtySmallError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End If
        End If

        If Not (IsNumeric(txtPrc.Text)) Then
            Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End If

        Try
            Dim chkCode As Boolean = isValidCode(ord.stkCode)
            If Not chkCode Then
                Msgbox(Me, lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End If

            ' Lot size and reference price come from the cached records "15" and "5". If either is
            ' missing or zero, both are taken from GetLastPrice.
            Dim cached_lot As Integer = cDCr.getRecord(Nothing, SEHKFeed, CStr(ord.stkCode), "15")
            Dim cached_ref As Double = cDCr.getRecord(Nothing, SEHKFeed, CStr(ord.stkCode), "5")
            If IsNothing(cached_ref) OrElse cached_ref = 0 OrElse _
            IsNothing(cached_lot) OrElse cached_lot = 0 Then
                Dim priceStr As String = SATSws.GetLastPrice(ord.stkCode)
                ' The reply is split on "~:~": the first part is the reference price and the
                ' second the lot size. Only the lot size is written back to the cache.
                Dim priceAry() As String = Split(priceStr, "~:~")
                cached_ref = CType(priceAry(0), Double)
                cached_lot = CType(priceAry(1), Integer)
                cDCr.putRecord(Nothing, SEHKFeed, CStr(ord.stkCode), "15", cached_lot)
            End If

            ' A positive new price is required only when the original price was nonzero.
            If CDbl(txtOldPrc.Text) <> 0 Then
                If CDbl(txtPrc.Text) <= 0 Then
                    Msgbox(Me, lpriceTooSmall(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return False
                End If
            End If

            ' The quantity must be a whole number of lots, for example 5500 Mod 1000 = 500, which
            ' is rejected.
            If CLng(txtQty.Text) Mod cached_lot <> 0 Then
                Msgbox(Me, loddLot(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End If

            If ord.Side <> "B" AndAlso ord.Side <> "A" Then
                Msgbox(Me, lsideError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End If

            Dim errStr As String = ""
            ' A spread-limit breach is not a hard failure. The warning goes into a confirm dialog,
            ' and the user's answer becomes the result.
            If checkSpreadLimit Then
                If Not inSpreadLimit(cached_ref, CDbl(txtPrc.Text), ord.Side) Then
                    errStr &= loverSpreadLimit(langCode) & vbCrLf
                End If
            End If
            If errStr <> "" Then
                fOrderPriceConfirm.setContent(errStr, labStock.Text, txtPrc.Text, txtQty.Text, txtSide.Text)
                fOrderPriceConfirm.ShowDialog(Me)
                If fOrderPriceConfirm.isConfirmed Then
                    Return True
                Else
                    Return False
                End If
            End If

            Return True
        Catch ex As Exception
            writeError("isValidAmend - " & ex.Message, False)
        End Try
    End Function

    ''' <summary>
    ''' Price changes take priority: a new price sends ModifyOrder even if the quantity changed too.
    ''' If only the quantity changed, the difference is cancelled. Otherwise the user is asked
    ''' whether to close. When another inputer owns the order, confirmation is needed, and the
    ''' dialog defaults to No.
    ''' </summary>
    Private Sub btnAmend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAmend.Click
        Try
            If shouldActionBlock() Then
                Msgbox(Nothing, lactionBlocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            If CDbl(txtPrc.Text) <> CDbl(txtOldPrc.Text) Then
                If ord.inputer = userID OrElse Msgbox(Me, lotherInputer(langCode) & ord.inputer, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    Dim chk As Boolean = isValidAmend()
                    If chk Then
                        ' With includeDone, the done part is removed and the result capped at
                        ' outQty. Example: text 5000, dnQty 2000, outQty 4000 gives y = 3000. If
                        ' nothing remains, the outstanding quantity is cancelled instead of
                        ' modified.
                        Dim y As Long = CLng(txtQty.Text)
                        If includeDone Then
                            y -= ord.dnQty
                        End If
                        y = Math.Min(y, ord.outQty)
                        If y > 0 Then
                            Dim rtn As String = SATSws.ModifyOrder(CLng(ord.ordNum), CDbl(txtPrc.Text), y, userID, "PELDEVIO.NET")
                            ' An empty or false reply is reported as order not found and the form
                            ' stays open; otherwise the form hides.
                            If rtn = "" OrElse rtn = False Then
                                Msgbox(Me, lmodifyOrderNotFound(langCode) & ord.ordNum, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            Else
                                Me.Hide()
                            End If
                        Else
                            Dim rtn As String = SATSws.CancelOrder(CLng(ord.ordNum), ord.outQty, userID, 0, 0, "PELDEVIO.NET")
                            If rtn = "" OrElse rtn = False Then
                                Msgbox(Me, lmodifyOrderNotFound(langCode) & ord.ordNum, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            Else
                                Me.Hide()
                            End If
                        End If
                    Else    'invalid amend
                        Exit Sub
                    End If
                End If
            ElseIf CLng(txtQty.Text) <> CLng(txtOldQty.Text) Then
                If ord.inputer = userID OrElse Msgbox(Me, lotherInputer(langCode) & ord.inputer, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    Dim chk As Boolean = isValidAmend()
                    If chk Then
                        ' Only reductions are sent, as a cancel of the difference capped at
                        ' outQty. For example, old 5000 and new 3000 cancel 2000.
                        If CLng(txtQty.Text) < CLng(txtOldQty.Text) Then
                            Dim y As Long = Math.Min(CLng(txtOldQty.Text) - CLng(txtQty.Text), ord.outQty)
                            Dim rtn As String = SATSws.CancelOrder(CLng(ord.ordNum), CLng(y), userID, 0, 0, "PELDEVIO.NET")
                            If rtn = "" OrElse rtn = False Then
                                Msgbox(Me, lmodifyOrderNotFound(langCode) & ord.ordNum, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            Else
                                Me.Hide()
                            End If
                        Else
                            ' Quantity increases are refused on this path.
                            Msgbox(Me, lnewQtyLargeError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                        End If
                    Else    'invalid amend
                        Exit Sub
                    End If
                End If
            Else
                ' Nothing changed, so the user is only asked whether to close the form.
                If Msgbox(Me, lnoChange(langCode), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    Me.Hide()
                End If
            End If
        Catch ex As Exception
            writeError("btnAmend_Click - " & ex.Message, False)
        End Try
    End Sub


    ''' <summary>
    ''' Withdraws the order after the action-block and completion checks. A completed order also
    ''' hides the form.
    ''' </summary>
    Private Sub btnWithdraw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWithdraw.Click
        Try
            If shouldActionBlock() Then
                Msgbox(Nothing, lactionBlocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            If cOrd.isCompleteOrder(ord) Then
                Msgbox(Me, lorderWasCompleted(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.Hide()
                Exit Sub
            End If

            If ord.inputer = userID OrElse Msgbox(Me, lotherInputer(langCode) & ord.inputer, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Dim rtn As String

                ' The cancel quantity comes from the order's own fields (qty less redQty and
                ' rejQty), not from txtQty.
                rtn = SATSws.CancelOrder(CLng(ord.ordNum), (ord.qty - ord.redQty - ord.rejQty), userID, 0, 0, "PELDEVIO.NET")

                If rtn = "" OrElse rtn = False Then
                    Msgbox(Me, lmodifyOrderNotFound(langCode) & ord.ordNum, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
                Me.Hide()
            End If
        Catch ex As Exception
            writeError("btnWithdraw_Click - " & ex.Message, False)
        End Try
    End Sub


    ''' <summary>
    ''' Rounds the typed quantity to the nearest lot, with a minimum of one. Math.Round uses
    ''' banker's rounding, so 2500 with lotSize 1000 becomes 2000, while 2600 becomes 3000 and a
    ''' notice is shown.
    ''' </summary>
    Private Sub txtQty_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.LostFocus
        Try
            If actionLock = True Then Exit Sub
            If IsNumeric(txtQty.Text) Then
                lot = Math.Round(CLng(txtQty.Text) / lotSize, 0)
                If lot < 1 Then lot = 1
                If (lot * lotSize) <> CLng(txtQty.Text) Then
                    Msgbox(Me, lqtyCorrectTo(langCode) & Format(lot * lotSize, "#,##0"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                End If

                txtQty.Text = Format(lot * lotSize, "#,##0")
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Enter moves focus to the amend button. Up or + and Down or - reuse the step handlers, so
    ''' actionLock and the lot limits still apply.
    ''' </summary>
    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnAmend.Focus()
            e.Handled = True
        ElseIf e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Add Then
            btnQtyUp_Click(btnQtyUp, Nothing)
            e.Handled = True
        ElseIf e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Subtract Then
            btnQtyDn_Click(btnQtyDn, Nothing)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to the quantity field; the arrow and plus/minus keys step the price through
    ''' the same handlers as the buttons.
    ''' </summary>
    Private Sub txtPrc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPrc.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtQty.Focus()
            e.Handled = True
        ElseIf e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Add Then
            e.Handled = True
            btnPrcUp_Click(btnPrcUp, Nothing)
        ElseIf e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Subtract Then
            e.Handled = True
            btnPrcDn_Click(btnPrcDn, Nothing)
        End If
    End Sub


    ''' <summary>
    ''' Opens the detail form for this order number.
    ''' </summary>
    Private Sub btnCounter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCounter.Click
        fOrdDetails.Show(ord.ordNum)
    End Sub

    ''' <summary>
    ''' Setting Handled in KeyDown does not stop KeyPress, so the + and - characters used for
    ''' stepping are dropped here. That also stops a minus sign being typed into the field.
    ''' </summary>
    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        Try
            Select Case e.KeyChar
                Case "+"c, "-"c
                    e.Handled = True
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same suppression for the price field.
    ''' </summary>
    Private Sub txtPrc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrc.KeyPress
        Try
            Select Case e.KeyChar
                Case "+"c, "-"c
                    e.Handled = True
            End Select
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
