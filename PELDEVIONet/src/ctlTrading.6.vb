' Keeps the trading control's order grids in step with order updates, posts system messages, and
' fills next-day cash rows. updateOrder takes each incoming compound order. It first plays sounds
' or shows popups when the order is new to the complete grid. Then it uses cOrd to sort the order
' into pending, outstanding or complete, and moves its row into the matching main grid and, for
' short-sell orders, the matching SBL grid. It shares state across calls: the turnover total and
' order count behind labTurnover, the NeedPopup flag, and the cancel-mark count kept through
' UpdateCancelMark.
Option Strict Off
Option Explicit On 

Imports C1.Win.C1FlexGrid
Imports PELDEVIO.DataServiceBaseClass.ClientClasses

Partial Public Class ctlTrading
    Inherits System.Windows.Forms.UserControl
    Implements iSetText
    Implements iRequester

#Region " Windows Form Designer generated code "

#End Region


    ''' <summary>
    ''' Orders are found by ordNum, in column 14 of the pending grids and column 16 of the
    ''' outstanding and complete grids. The checks run in a fixed order: pending, then outstanding,
    ''' then complete. The first match wins, and that branch inserts or updates the row in its own
    ''' grid and removes the order from the other two.
    ''' </summary>
    Public Sub updateOrder(ByVal ord As clsCompoundOrder)

        ' A miss in the complete grid means this order has not yet been shown as complete. Only
        ' then do the sounds, popups and account refresh below run, so a repeated update for an
        ' order already listed as complete stays silent.
        Dim i As Integer = c1fgLStkComplete.FindRow(ord.ordNum, , 16)
        Dim r As C1.Win.C1FlexGrid.Row
        If i = -1 Then ' New Row
            ' NeedPopup is a field, not a local. The complete branch or the block after the grid
            ' updates clears it once it has been checked, so the rejection message appears at most
            ' once per call.
            NeedPopup = True
            'Popup a window for done orders
            Try
                If cOrd.isDoneOrder(ord) Then

                    'If sound is on and this order is done order, play sound
                    If cOrd.isCompleteOrder(ord) Then
                        ' The notification window is shown only for the user's own orders, but the
                        ' done sound below plays for every complete order while playSound is on.
                        If ord.inputer = userID Then
                            'If popup window is on, popup the window
                            If popDone Then
                                Dim wndOrderNotify As New frmOrderNotification
                                wndOrderNotify.Show(ord)
                                ' The window is owned by whichever main form the current display
                                ' mode uses, so it stays with that form.
                                If displayType = DisplayEnum.Full Then
                                    wndOrderNotify.Owner = fFull
                                Else
                                    wndOrderNotify.Owner = fSimple
                                End If
                            End If
                        End If
                        If playSound Then cSound.PlayDone()
                    Else
                        If playSound Then cSound.PlayPDone()
                    End If
                    ' If the account is operating account refresh account
                    If Not IsNothing(operatingAcct) Then
                        If operatingAcct.ACCode = ord.acCode Then
                            ' BeginInvoke runs setOperatingAccount on a thread-pool thread with no
                            ' callback, so updateOrder goes on with the grids without waiting for
                            ' the account refresh.
                            Dim changeAcctDelegate As New _setOperatingAccount(AddressOf setOperatingAccount)
                            changeAcctDelegate.BeginInvoke(ord.acCode, OperatingAccountType.OrderAccount, Nothing, Nothing)
                        End If
                    End If
                End If
            Catch ex As Exception
                ' A failure in the sound or popup logic is only logged. Execution then falls
                ' through to the grid update so the order is still placed.
                writeError("UpdateCompleteOrder:ShowPopup - " & ex.Message & "[" & ord.ToString & "]", False)
            End Try
        End If
        ' Both view filters are applied after the popups. An order hidden by the account or
        ' my-order filter still triggers sounds and windows but never reaches the grids.
        If cbAcct.Checked AndAlso (txtAccount.Text <> ord.acCode) Then  'Check if this account is activated
            Exit Sub
        End If
        If cbMyOrder.Checked AndAlso ord.inputer <> userID Then Exit Sub 'Check if this is my order
        ' Update Grid according the Blocks it should go
        If cOrd.isPendingOrder(ord) Then
            Try
                i = c1fgLStkPending.FindRow(ord.ordNum, , 14)
                If i <> -1 Then
                    ' Update pending grid data
                    r = c1fgLStkPending.Rows(i)
                    setPendingRowData(ord, r, 0)
                Else
                    'Create a new row
                    r = c1fgLStkPending.Rows.Insert(1)
                    setPendingRowData(ord, r, 0)
                End If

                ' Delete this row in Outstanding grid
                i = c1fgLStkOutstanding.FindRow(ord.ordNum, , 16)
                If i <> -1 Then 'Something is in the grid
                    ' When maxCancelNum is above zero, column 0 holds a boolean cancel mark.
                    ' Removing a marked row must lower the mark count through
                    ' UpdateCancelMark(-1), or the count would stay above the number of rows still
                    ' marked.
                    If maxCancelNum > 0 Then
                        If CBool(c1fgLStkOutstanding(i, 0)) = True Then
                            'Decrease the marked count
                            UpdateCancelMark(-1)
                        End If
                    End If
                    c1fgLStkOutstanding.Rows.Remove(i)
                End If

                'Delete this row in complete grid
                i = c1fgLStkComplete.FindRow(ord.ordNum, , 16)
                If i <> -1 Then
                    ' An order occupies one row in the complete grid, or a parent row and one row
                    ' a suborder when it has more than one suborder.

                    c1fgLStkComplete.Rows.RemoveRange(i, IIf(ord.suborders.Count > 1, ord.suborders.Count + 1, 1))
                    ordCnt = ordCnt - 1
                    ' This reverses the amount the complete branch added to the running totals.
                    ' For dnQty 1000 and dnPrc 12.5, turnover drops by 12,500 and the order count
                    ' drops by one, and the label is rebuilt from the new totals.
                    turnover = turnover - (ord.dnQty * ord.dnPrc)
                    labTurnover.Text = "Turnover: " & Format(turnover, "#,##0") & " (" & ordCnt & ")"
                End If

                ' The SBL grids go through the same insert-or-update and remove steps as the main
                ' grids, but they keep no cancel marks and no turnover.
                If cOrd.isShortSellPendingOrder(ord) Then
                    i = c1fgSBLPending.FindRow(ord.ordNum, , 14)
                    If i <> -1 Then
                        ' Update pending grid data
                        r = c1fgSBLPending.Rows(i)
                        setPendingRowData(ord, r, 0)
                    Else
                        'Create a new row
                        r = c1fgSBLPending.Rows.Insert(1)
                        setPendingRowData(ord, r, 0)
                    End If

                    i = c1fgSBLOutstanding.FindRow(ord.ordNum, , 16)
                    If i <> -1 Then
                        c1fgSBLOutstanding.Rows.Remove(i)
                    End If

                    i = c1fgSBLComplete.FindRow(ord.ordNum, , 16)
                    If i <> -1 Then
                        c1fgSBLComplete.Rows.RemoveRange(i, IIf(ord.suborders.Count > 1, ord.suborders.Count + 1, 1))
                    End If
                End If

            Catch ex As Exception
                writeError("Error in updating panding order - " & ex.Message & "[" & ord.ToString & "]", False)
            End Try
        ElseIf cOrd.isOutstandingOrder(ord) Then
            Try
                'Delete this row in Pending Grid
                i = c1fgLStkPending.FindRow(ord.ordNum, , 14)
                ' An order that became outstanding no longer belongs in the pending grid, so its
                ' row there is simply dropped.
                If i <> -1 Then c1fgLStkPending.Rows.Remove(i)

                'Update the row data in Outstanding grid
                i = c1fgLStkOutstanding.FindRow(ord.ordNum, , 16)
                If i <> -1 Then
                    ' Update Outstanding Grid
                    r = c1fgLStkOutstanding.Rows(i)
                    setOutstandingRowData(ord, r, 0)
                Else
                    r = c1fgLStkOutstanding.Rows.Insert(1)
                    setOutstandingRowData(ord, r, 0)
                End If

                'Delete this row in complete grid
                i = c1fgLStkComplete.FindRow(ord.ordNum, , 16)
                If i <> -1 Then
                    c1fgLStkComplete.Rows.RemoveRange(i, IIf(ord.suborders.Count > 1, ord.suborders.Count + 1, 1))
                    ' This is the same turnover and count reversal as in the pending branch, for
                    ' an order that leaves the complete grid.
                    ordCnt = ordCnt - 1
                    turnover = turnover - (ord.dnQty * ord.dnPrc)
                    labTurnover.Text = "Turnover: " & Format(turnover, "#,##0") & " (" & ordCnt & ")"
                End If

                If cOrd.isShortSellOutstandingOrder(ord) Then
                    i = c1fgSBLPending.FindRow(ord.ordNum, , 14)
                    If i <> -1 Then c1fgSBLPending.Rows.Remove(i)

                    'Update the row data in Outstanding grid
                    i = c1fgSBLOutstanding.FindRow(ord.ordNum, , 16)
                    If i <> -1 Then
                        r = c1fgSBLOutstanding.Rows(i)
                        setOutstandingRowData(ord, r, 0)
                    Else
                        r = c1fgSBLOutstanding.Rows.Insert(1)
                        setOutstandingRowData(ord, r, 0)
                    End If

                    'Delete this row in complete grid
                    i = c1fgSBLComplete.FindRow(ord.ordNum, , 16)
                    If i <> -1 Then c1fgSBLComplete.Rows.RemoveRange(i, IIf(ord.suborders.Count > 1, ord.suborders.Count + 1, 1))
                End If
            Catch ex As Exception
                writeError("Error in updating Outstanding order. - " & ex.Message & "[" & ord.ToString & "]", False)
            End Try
        ElseIf cOrd.isCompleteOrder(ord) Then
            Try
                ' Each removal step has its own Try, so a failure while clearing the pending grids
                ' is logged and the outstanding grids are still cleared.
                Try
                    'Delete this row in Pending Grid
                    i = c1fgLStkPending.FindRow(ord.ordNum, , 14)
                    If i <> -1 Then c1fgLStkPending.Rows.Remove(i)

                    If cOrd.isShortSellCompleteOrder(ord) Then
                        i = c1fgSBLPending.FindRow(ord.ordNum, , 14)
                        If i <> -1 Then c1fgSBLPending.Rows.Remove(i)
                    End If
                Catch ex As Exception
                    writeError("UpdateCompleteOrder:FindPendingRow - " & ex.Message, False)
                End Try

                Try
                    'Delete the row in Outstanding Grid
                    i = c1fgLStkOutstanding.FindRow(ord.ordNum, , 16)
                    If i <> -1 Then
                        ' As in the pending branch, a marked outstanding row must lower the
                        ' cancel-mark count before it is removed.
                        If maxCancelNum > 0 Then
                            If CBool(c1fgLStkOutstanding(i, 0)) = True Then
                                'Decrease the marked count
                                UpdateCancelMark(-1)
                            End If
                        End If
                        c1fgLStkOutstanding.Rows.Remove(i)
                    End If

                    If cOrd.isShortSellCompleteOrder(ord) Then
                        i = c1fgSBLOutstanding.FindRow(ord.ordNum, , 16)
                        If i <> -1 Then c1fgSBLOutstanding.Rows.Remove(i)
                    End If
                Catch ex As Exception
                    writeError("UpdateCompleteOrder:FindOutstandingRow - " & ex.Message, False)
                End Try


                ' Check Whether this order should show on the panel
                If cbDone.Checked AndAlso ord.dnQty <= 0 Then
                    If NeedPopup Then
                        NeedPopup = False
                        'Popup message for cancel or reject order
                        Try
                            ' Only the first matching case is shown: plain reject, then cancel
                            ' reject, then modify reject. Each case needs popReject on and the
                            ' order to be the user's own. After the modal box closes, focus goes
                            ' back to the form for the current display mode.
                            If cOrd.isCompleteOrder(ord) AndAlso cOrd.isRejectOrder(ord) AndAlso popReject AndAlso _
                            ord.inputer = userID Then
                                Dim m As String = lorderRejected(langCode) & vbCrLf & "Accode = " & ord.acCode & vbCrLf & _
                                                    "Sctycode = " & ord.stkCode & vbCrLf & _
                                                    "Side = " & ord.Side & vbCrLf & _
                                                    "Price = " & ord.ordPrc & vbCrLf & _
                                                    "Qty = " & ord.qty & vbCrLf & _
                                                    "inputer = " & ord.inputer
                                Msgbox(Me, m & vbCrLf & ord.msg, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                If displayType = DisplayEnum.Full Then
                                    fFull.Focus()
                                Else
                                    fSimpleOrder.Focus()
                                End If
                            ElseIf cOrd.isCompleteOrder(ord) AndAlso cOrd.isCancelRejectOrder(ord) AndAlso popReject AndAlso _
                            ord.inputer = userID Then
                                Dim m As String = lorderCancelRejected(langCode) & vbCrLf & "Accode = " & ord.acCode & vbCrLf & _
                                                    "Sctycode = " & ord.stkCode & vbCrLf & _
                                                    "Side = " & ord.Side & vbCrLf & _
                                                    "Price = " & ord.ordPrc & vbCrLf & _
                                                    "Qty = " & ord.qty & vbCrLf & _
                                                    "inputer = " & ord.inputer
                                Msgbox(Me, m & vbCrLf & ord.msg, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                If displayType = DisplayEnum.Full Then
                                    fFull.Focus()
                                Else
                                    fSimpleOrder.Focus()
                                End If
                            ElseIf cOrd.isCompleteOrder(ord) AndAlso cOrd.isModifyRejectOrder(ord) AndAlso popReject AndAlso _
                            ord.inputer = userID Then
                                Dim m As String = lorderModifyRejected(langCode) & vbCrLf & "Accode = " & ord.acCode & vbCrLf & _
                                                    "Sctycode = " & ord.stkCode & vbCrLf & _
                                                    "Side = " & ord.Side & vbCrLf & _
                                                    "Price = " & ord.ordPrc & vbCrLf & _
                                                    "Qty = " & ord.qty & vbCrLf & _
                                                    "inputer = " & ord.inputer
                                Msgbox(Me, m & vbCrLf & ord.msg, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                If displayType = DisplayEnum.Full Then
                                    fFull.Focus()
                                Else
                                    fSimpleOrder.Focus()
                                End If
                            End If
                        Catch

                        End Try

                    End If
                    Exit Sub
                End If

                'Update the row data in complete grid
                i = c1fgLStkComplete.FindRow(ord.ordNum, , 16)
                ' Rows are only inserted here. An order already in the complete grid keeps its
                ' existing row data and adds nothing more to the turnover.
                If i = -1 Then
                    'Create a new row
                    r = c1fgLStkComplete.Rows.Insert(c1fgLStkComplete.Rows.Fixed)
                    setCompleteRowData(ord, r, 0)
                    'As clsSimpleOrders are stored in a Dictionary we need to add them according to the time inputted
                    Try
                        ' Suborder rows are filled starting just below the parent, with node level
                        ' 1 against the parent's 0. With the parent at index 1 and three
                        ' suborders, the suborders fill indexes 2, 3 and 4, in the order the
                        ' dictionary enumerates them.
                        Dim j As Integer = r.Index + 1
                        Dim subEnum As System.Collections.IEnumerator = CType(ord.suborders.Values, System.Collections.IEnumerable).GetEnumerator
                        If ord.suborders.Count > 1 Then ' Suborders to be added
                            c1fgLStkComplete.Rows.InsertRange(2, ord.suborders.Count)
                            While subEnum.MoveNext
                                Dim subRow As C1.Win.C1FlexGrid.Row = c1fgLStkComplete.Rows(j)
                                Dim sord As clsSimpleOrder = subEnum.Current
                                setCompleteRowData(sord, subRow, 1)
                                j += 1
                            End While
                            ' set grid row as expandable
                            r.Node.Collapsed = True
                        ElseIf ord.suborders.Count = 1 Then
                            ' A single suborder gets no child row. Its time is written onto the
                            ' parent row instead, which is why the removal code deletes just one
                            ' row in this case.
                            While subEnum.MoveNext
                                Dim sord As clsSimpleOrder = subEnum.Current
                                'Set the complete row parent time
                                setCompleteRowDataAddTime(sord, r, 0)
                            End While
                        End If
                        ' Turnover calculation only includes complete orders
                        ordCnt = ordCnt + 1
                        ' Turnover is added only when the order first enters the complete grid.
                        ' The pending and outstanding branches subtract the same dnQty × dnPrc if
                        ' the order later leaves it.
                        turnover = turnover + (ord.dnQty * ord.dnPrc)
                        labTurnover.Text = "Turnover: " & Format(turnover, "#,##0") & " (" & ordCnt & ")"
                    Catch ex As Exception
                        writeError("UpdateCompleteOrder:NewRowUpdateSuborder - " & ex.Message, False)
                    End Try
                End If

                ' The SBL complete grid gets the same parent and suborder layout, but it takes no
                ' part in the turnover or order count.
                If cOrd.isShortSellCompleteOrder(ord) Then
                    i = c1fgSBLComplete.FindRow(ord.ordNum, , 16)
                    If i = -1 Then
                        'Create a new row
                        r = c1fgSBLComplete.Rows.Insert(c1fgSBLComplete.Rows.Fixed)
                        setCompleteRowData(ord, r, 0)
                        'As clsSimpleOrders are stored in a Dictionary we need to add them according to the time inputted
                        Try
                            Dim j As Integer = r.Index + 1
                            Dim subEnum As System.Collections.IEnumerator = CType(ord.suborders.Values, System.Collections.IEnumerable).GetEnumerator
                            If ord.suborders.Count > 1 Then ' Suborders to be added
                                c1fgSBLComplete.Rows.InsertRange(2, ord.suborders.Count)
                                While subEnum.MoveNext
                                    Dim subRow As C1.Win.C1FlexGrid.Row = c1fgSBLComplete.Rows(j)
                                    Dim sord As clsSimpleOrder = subEnum.Current
                                    setCompleteRowData(sord, subRow, 1)
                                    j += 1
                                End While
                                ' set grid row as expandable
                                r.Node.Collapsed = True
                            ElseIf ord.suborders.Count = 1 Then
                                While subEnum.MoveNext
                                    Dim sord As clsSimpleOrder = subEnum.Current
                                    'Set the complete row parent time
                                    setCompleteRowDataAddTime(sord, r, 0)
                                End While
                            End If
                        Catch ex As Exception
                            writeError("UpdateCompleteOrder:NewRowUpdateSuborder - " & ex.Message, False)
                        End Try
                    End If
                End If
            Catch ex As Exception
                writeError("UpdateCompleteOrder - " & ex.Message & "[" & ord.ToString & "]", False)
            End Try ' Update the complete grid
        End If



        ' This block handles new complete orders that reached the grids. NeedPopup is still set
        ' only if the order was absent from the complete grid at the start of this call and the
        ' cbDone early exit did not clear it.
        If NeedPopup Then
            NeedPopup = False
            'Popup message for cancel or reject order
            Try
                If cOrd.isCompleteOrder(ord) AndAlso cOrd.isRejectOrder(ord) AndAlso popReject AndAlso _
                ord.inputer = userID Then
                    Dim m As String = lorderRejected(langCode) & vbCrLf & "Accode = " & ord.acCode & vbCrLf & _
                                        "Sctycode = " & ord.stkCode & vbCrLf & _
                                        "Side = " & ord.Side & vbCrLf & _
                                        "Price = " & ord.ordPrc & vbCrLf & _
                                        "Qty = " & ord.qty & vbCrLf & _
                                        "inputer = " & ord.inputer
                    Msgbox(Me, m & vbCrLf & ord.msg, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    If displayType = DisplayEnum.Full Then
                        fFull.Focus()
                    Else
                        fSimpleOrder.Focus()
                    End If
                ElseIf cOrd.isCompleteOrder(ord) AndAlso cOrd.isCancelRejectOrder(ord) AndAlso popReject AndAlso _
                ord.inputer = userID Then
                    Dim m As String = lorderCancelRejected(langCode) & vbCrLf & "Accode = " & ord.acCode & vbCrLf & _
                                        "Sctycode = " & ord.stkCode & vbCrLf & _
                                        "Side = " & ord.Side & vbCrLf & _
                                        "Price = " & ord.ordPrc & vbCrLf & _
                                        "Qty = " & ord.qty & vbCrLf & _
                                        "inputer = " & ord.inputer
                    Msgbox(Me, m & vbCrLf & ord.msg, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    If displayType = DisplayEnum.Full Then
                        fFull.Focus()
                    Else
                        fSimpleOrder.Focus()
                    End If
                ElseIf cOrd.isCompleteOrder(ord) AndAlso cOrd.isModifyRejectOrder(ord) AndAlso popReject AndAlso _
                ord.inputer = userID Then
                    Dim m As String = lorderModifyRejected(langCode) & vbCrLf & "Accode = " & ord.acCode & vbCrLf & _
                                        "Sctycode = " & ord.stkCode & vbCrLf & _
                                        "Side = " & ord.Side & vbCrLf & _
                                        "Price = " & ord.ordPrc & vbCrLf & _
                                        "Qty = " & ord.qty & vbCrLf & _
                                        "inputer = " & ord.inputer
                    Msgbox(Me, m & vbCrLf & ord.msg, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    If displayType = DisplayEnum.Full Then
                        fFull.Focus()
                    Else
                        fSimpleOrder.Focus()
                    End If
                End If
            Catch

            End Try

        End If


        Try
            If cOrd.isShortSellOrder(ord) Then
                'Positions are updated elsewhere, so all positions can be cleared from this table.
                c1fgSBLPosition.Rows.Count = c1fgSBLPosition.Rows.Fixed
                Dim recoverSBLDelegate As New _recoverSBL(AddressOf recoverSBL)
                ' The delegate itself is passed as the async state, so recoverSBLCallback can
                ' reach the delegate that started the call.
                recoverSBLDelegate.BeginInvoke(AddressOf recoverSBLCallback, recoverSBLDelegate)
            End If
        Catch ex As Exception
            writeError("UpdateCompleteOrder - RecoverSBL: " & ex.Message & "[" & ord.ToString & "]", False)
        End Try

        Refresh()

    End Sub

    ''' <summary>
    ''' Each call opens its own notification window, owned by the main form for the current display
    ''' mode.
    ''' </summary>
    Public Sub updatePopMessage(ByVal sysMsg As String)
        Dim wndMessageNotify As New frmMessageNotification
        wndMessageNotify.Show(sysMsg)
        If displayType = DisplayEnum.Full Then
            wndMessageNotify.Owner = fFull
        Else
            wndMessageNotify.Owner = fSimple
        End If
    End Sub

    ''' <summary>
    ''' Adds a system message after the earlier ones in the Message tab, which the simple mode's
    ''' message window shows below the message of the day.
    ''' </summary>
    Public Sub updateSysMessage(ByVal sysMsg As String)
        fFull.txtAlertMsg.AppendText(sysMsg & vbCrLf)
        ' The simple-mode message window rebuilds its text for the current language, so the newly
        ' appended line appears there too.
        fSimpleMessage.setText(langCode)
    End Sub

    ''' <summary>
    ''' Fills one next-day cash grid row from a simple order. ord.msg must split on "-&gt;" into at
    ''' least four parts. The first two are turned into account types and the last two are stored as
    ''' they are. With fewer parts, the index error is logged, and the row keeps only the columns
    ''' already set before the split.
    ''' </summary>
    Private Sub setNextDayCashData(ByVal ord As clsSimpleOrder, ByVal row As C1.Win.C1FlexGrid.Row)
        Try
            row(0) = ord.acCode
            ' The display name is written only when cAct knows the account. Otherwise column 1
            ' keeps whatever it held before.
            If Not IsNothing(cAct.getAccount(ord.acCode)) Then
                row(1) = cAct.getAccount(ord.acCode).DisplayName
            End If
            row(11) = ord.aeCode
            ' The right-hand "=" is a comparison, so column 4 gets True exactly when the order
            ' price is zero.
            row(4) = ord.ordPrc = 0
            row(2) = Format(ord.ordPrc, "#,##0.00")
            row(3) = ord.ordProg
            row(15) = ord.inNum
            row(12) = ord.inputer
            row(14) = ord.withdrawBy
            row(13) = ord.ordTime
            Dim m() As String = Split(ord.msg, "->")
            ' Identify the original accounts and destination accounts
            row(7) = getAccountType(m(0))
            row(8) = getAccountType(m(1))
            row(9) = m(2)
            row(10) = m(3)
            row(5) = ord.inTime
            ' The cancel check comes first, so an order that passes both checks shows the cancel
            ' label. Orders that pass neither check show their raw progress value.
            If cNextDayMoneyOrd.isNextDayCancelOrder(ord) Then
                row(6) = lcancel(langCode)
            ElseIf cNextDayMoneyOrd.isNextDayOrder(ord) Then
                row(6) = lNextDay(langCode)
            Else
                row(6) = ord.ordProg
            End If

        Catch ex As Exception
            writeError("setNextDayCashData - " & ex.Message, False)
        End Try
    End Sub


End Class
