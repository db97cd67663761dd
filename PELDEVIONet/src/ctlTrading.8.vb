' Manages the trading control's order book grids: each refresh entry point disables the action
' controls, sets ctlUpdateBlocked, empties its grids and starts a loader or filter on a
' thread-pool thread through a delegate's BeginInvoke. The delegate is passed as the async state
' so its completion callback can call EndInvoke on it. For the filter path, FilterRowsCallback
' marshals back to the UI thread to re-enable the controls. ResumeBuffer replays updates queued in
' updateBuffer and clears ctlUpdateBlocked. The owner-draw handlers look up each row's order in
' cOrd by an order-number column and choose a cell style from its state.
Option Strict Off
Option Explicit On

Imports System.Collections.Specialized
Imports PELDEVIO.Net.modGlobal
Imports C1.Win.C1FlexGrid

Partial Public Class ctlTrading
    Inherits System.Windows.Forms.UserControl
    Implements iSetText, iRequester

#Region " Control functions "

#Region " Refresh checkers "
    ''' <summary>
    ''' Follows the same disable-and-load pattern as btnRefresh_Click, but only for the three cash
    ''' grids and with recoverCash as the loader. Nothing here re-enables the controls, so that
    ''' depends on recoverCashCallback or later code.
    ''' </summary>
    Public Sub RefreshNextDayMoneyOrder()
        btnRefresh.Enabled = False
        btnDetails.Enabled = False
        cbAcct.Enabled = False
        cbDone.Enabled = False
        cbMyOrder.Enabled = False
        txtAccount.Enabled = False
        btnSave.Enabled = False
        btnPrint.Enabled = False
        btnPrintO.Enabled = False
        btnIPOPrint.Enabled = False
        btnIPOPrintO.Enabled = False
        btnMoneyWithdrawPrint.Enabled = False
        btnMoneyWithdrawPrintO.Enabled = False
        ctlUpdateBlocked = True
        ' Setting Rows.Count to Rows.Fixed drops every data row but keeps the header rows. For
        ' example, with 1 fixed row and 40 orders, the count goes from 41 to 1.
        c1fgCashTrading.Rows.Count = c1fgCashTrading.Rows.Fixed
        c1fgCashNextDayTrading.Rows.Count = c1fgCashNextDayTrading.Rows.Fixed
        c1fgCashComplete.Rows.Count = c1fgCashComplete.Rows.Fixed

        ' Refresh repaints at once, so the emptied grids and disabled buttons are visible before
        ' the background load starts.
        Me.Refresh()
        Dim cs3 As New _recoverCash(AddressOf recoverCash)
        ' The delegate itself is the async state, so the callback can cast AsyncState back to
        ' _recoverCash and end the call.
        cs3.BeginInvoke(AddressOf recoverCashCallback, cs3)
    End Sub
    ''' <summary>
    ''' Covers four SBL grids, including c1fgSBLPosition and c1fgSBLReturn, which btnRefresh_Click
    ''' leaves untouched, and reloads them through recoverSBL.
    ''' </summary>
    Public Sub RefreshSBLOrder()
        btnRefresh.Enabled = False
        btnDetails.Enabled = False
        cbAcct.Enabled = False
        cbDone.Enabled = False
        cbMyOrder.Enabled = False
        txtAccount.Enabled = False
        btnSave.Enabled = False
        btnPrint.Enabled = False
        btnPrintO.Enabled = False
        btnIPOPrint.Enabled = False
        btnIPOPrintO.Enabled = False
        btnMoneyWithdrawPrint.Enabled = False
        btnMoneyWithdrawPrintO.Enabled = False
        ctlUpdateBlocked = True
        c1fgSBLOutstanding.Rows.Count = c1fgSBLOutstanding.Rows.Fixed
        c1fgSBLPosition.Rows.Count = c1fgSBLPosition.Rows.Fixed
        c1fgSBLReturn.Rows.Count = c1fgSBLReturn.Rows.Fixed
        c1fgSBLComplete.Rows.Count = c1fgSBLComplete.Rows.Fixed

        Me.Refresh()
        Dim cs3 As New _recoverSBL(AddressOf recoverSBL)
        cs3.BeginInvoke(AddressOf recoverSBLCallback, cs3)
    End Sub
    ''' <summary>
    ''' Reloads the order book from the server; the refilter at its end rebuilds the grids.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        btnRefresh.Enabled = False
        btnDetails.Enabled = False
        cbAcct.Enabled = False
        cbDone.Enabled = False
        cbMyOrder.Enabled = False
        txtAccount.Enabled = False
        btnSave.Enabled = False
        btnPrint.Enabled = False
        btnPrintO.Enabled = False
        btnIPOPrint.Enabled = False
        btnIPOPrintO.Enabled = False
        btnMoneyWithdrawPrint.Enabled = False
        btnMoneyWithdrawPrintO.Enabled = False
        ctlUpdateBlocked = True
        ' The order grids are emptied first, as their rows refer to the orders recoverOrders clears.
        c1fgLStkOutstanding.Rows.Count = c1fgLStkOutstanding.Rows.Fixed
        c1fgLStkPending.Rows.Count = c1fgLStkPending.Rows.Fixed
        c1fgLStkComplete.Rows.Count = c1fgLStkComplete.Rows.Fixed
        c1fgSBLOutstanding.Rows.Count = c1fgSBLOutstanding.Rows.Fixed
        c1fgSBLPending.Rows.Count = c1fgSBLPending.Rows.Fixed
        c1fgSBLComplete.Rows.Count = c1fgSBLComplete.Rows.Fixed

        Me.Refresh()
        Dim cs3 As New _recoverOrders(AddressOf recoverOrders)
        cs3.BeginInvoke(AddressOf recoverOrdersCallback, cs3)
    End Sub
    ''' <summary>
    ''' ctlTrading has no timer: the order feeds keep the book current. This loads the book and
    ''' subscribes to fid 1 of STKADV (and of MAIADV outside the extended session) for every
    ''' request key; updates that arrive before the load ends wait in the buffer.
    ''' </summary>
    Public Sub StartRefresh()
        ' The click handler returns as soon as recoverOrders is queued, so the subscriptions below
        ' are sent while the load is still running.
        btnRefresh_Click(btnRefresh, New System.EventArgs)
        Try
            If Not IsNothing(cDCr) Then
                ' An exception on any key jumps to the Catch, so the keys after it get no
                ' requests.
                For Each key As String In requestKeys
                    cDCr.request(Me, STKADV, key, requestingFIDs)
                    If periodType <> 1 Then cDCr.request(Me, MAIADV, key, requestingFIDs)
                Next
            End If
        Catch ex As Exception
            writeError("StartRefresh - " & ex.Message, False)
        End Try
    End Sub
#End Region

#Region " Complete order book "
    ''' <summary>
    ''' BeforeCollapse fires for both collapse and expand. A node that is still collapsed is about
    ''' to open, so its child rows are sorted ascending on column 17 before they appear. Errors are
    ''' discarded.
    ''' </summary>
    Private Sub c1fgLStkComplete_BeforeCollapse(ByVal sender As Object, _
                                                ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) _
                                                Handles c1fgLStkComplete.BeforeCollapse

        Try
            If (c1fgLStkComplete.Rows(e.Row).Node.Collapsed) Then
                c1fgLStkComplete.Rows(e.Row).Node.Sort(SortFlags.Ascending, 17, 17)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Toggles the sort direction from the column's current flag: Ascending (1) gives 1 Mod 2 + 1 =
    ''' 2, Descending; Descending (2) gives 0 + 1 = 1, Ascending; None (0) gives 1, Ascending.
    ''' Tree.Sort on level 0 reorders the top-level nodes with their children kept under them.
    ''' Setting Handled stops the grid's own flat sort from running afterwards.
    ''' </summary>
    Private Sub NodeSort(ByVal c1fg As C1FlexGrid, _
                         ByVal e As C1.Win.C1FlexGrid.SortColEventArgs)
        ' Used only if reading the column's sort flag throws.
        Dim sortC As Integer = SortFlags.Descending
        Try
            sortC = c1fg.Cols(e.Col).Sort Mod 2 + 1
        Catch ex As Exception
            sortC = SortFlags.Descending
        End Try
        c1fg.Tree.Sort(0, sortC, e.Col, e.Col)
        e.Handled = True
    End Sub

    Private Sub c1fgLStkComplete_BeforeSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles c1fgLStkComplete.BeforeSort
        Try
            NodeSort(sender, e)
        Catch ex As Exception
            writeError("c1fgLStkComplete_BeforeSort" & ex.Message, False)
        End Try
    End Sub
#End Region

#End Region

#Region " Async callbacks "
    ''' <summary>
    ''' Holding muxUpdateBuffer keeps anyone else who takes the mutex out while updates are replayed
    ''' in arrival order. The Finally clears the buffer, unblocks the control and releases the mutex
    ''' even when processUpdate throws; updates after the failing one are then dropped, not retried.
    ''' </summary>
    Private Sub ResumeBuffer()
        Try
            muxUpdateBuffer.WaitOne()
            For i As Integer = 0 To updateBuffer.Count - 1
                processUpdate(updateBuffer(i))
            Next
        Catch ex As Exception
            writeError("LStkFilterRows:updateOrder:updateBuffer failed : [" & ex.Message & "]", False)
        Finally
            updateBuffer.Clear()
            ctlUpdateBlocked = False
            muxUpdateBuffer.ReleaseMutex()
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the worker thread once LStkFilterRows ends. Me.BeginInvoke queues
    ''' postFilterRowsCallback on the UI thread, and EndInvoke waits until it has run. Only after
    ''' that is the filter delegate ended, which would rethrow any exception from LStkFilterRows;
    ''' the empty Catch discards it.
    ''' </summary>
    Private Sub FilterRowsCallback(ByVal iResult As IAsyncResult)
        Try
            Dim cs3 As New _postFilterRowsCallback(AddressOf postFilterRowsCallback)
            Me.EndInvoke(Me.BeginInvoke(cs3))
            CType(iResult.AsyncState, _LStkFilterRows).EndInvoke(iResult)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the UI thread and re-enables every control the refresh and checkbox paths disabled.
    ''' It does not clear ctlUpdateBlocked. Focus returns to txtAccount only when a checkbox or
    ''' Enter started the filter, because those paths set initiateByMe and
    ''' setOperatingAccountCallback clears it.
    ''' </summary>
    Private Sub postFilterRowsCallback()
        Try
            cbAcct.Enabled = True
            cbDone.Enabled = True
            cbMyOrder.Enabled = True
            txtAccount.Enabled = True
            btnRefresh.Enabled = True
            btnDetails.Enabled = True
            btnSave.Enabled = True
            btnPrint.Enabled = True
            btnPrintO.Enabled = True
            btnIPOPrint.Enabled = True
            btnIPOPrintO.Enabled = True
            btnMoneyWithdrawPrint.Enabled = True
            btnMoneyWithdrawPrintO.Enabled = True

            Me.Refresh()
            If initiateByMe Then
                txtAccount.Focus()
                initiateByMe = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Completion callback for a _setOperatingAccountCallback delegate; EndInvoke only collects the
    ''' result, and any exception is discarded.
    ''' </summary>
    Public Sub setOperatingAccountCallbackEnd(ByVal iresult As IAsyncResult)
        Try
            CType(iresult.AsyncState, _setOperatingAccountCallback).EndInvoke(iresult)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Keeps txtAccount in step with operatingAcct.ACCode. An unchanged code returns before any
    ''' refilter. Example: the text is "A1", ACCode is "B2", cbAcct is checked and nothing is
    ''' loading; the text becomes "B2" and the filter runs with the current three checkbox states.
    ''' </summary>
    Public Sub setOperatingAccountCallback()
        If txtAccount.Text = operatingAcct.ACCode Then
            Return
        End If
        txtAccount.Text = operatingAcct.ACCode

        If cbAcct.Checked Then
            initiateByMe = False
            ' initiateByMe is cleared before this check, so even a filter already running will not
            ' move focus when it finishes. While blocked, only the text is updated and no second
            ' filter starts.
            If ctlUpdateBlocked Then Return
            ctlUpdateBlocked = True
            cbAcct.Enabled = False
            cbDone.Enabled = False
            cbMyOrder.Enabled = False
            txtAccount.Enabled = False
            btnRefresh.Enabled = False
            btnDetails.Enabled = False
            btnSave.Enabled = False
            btnPrint.Enabled = False
            btnPrintO.Enabled = False
            btnIPOPrint.Enabled = False
            btnIPOPrintO.Enabled = False
            btnMoneyWithdrawPrint.Enabled = False
            btnMoneyWithdrawPrintO.Enabled = False
            Dim cs3 As New _LStkFilterRows(AddressOf LStkFilterRows)
            cs3.BeginInvoke(cbAcct.Checked, cbMyOrder.Checked, cbDone.Checked, AddressOf FilterRowsCallback, cs3)
        End If
    End Sub
    ''' <summary>
    ''' Completion callback for a _updateSBLPositionCallback delegate; exceptions from EndInvoke are
    ''' discarded.
    ''' </summary>
    Public Sub updateSBLPositionCallbackEnd(ByVal iresult As IAsyncResult)
        Try
            CType(iresult.AsyncState, _updateSBLPositionCallback).EndInvoke(iresult)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A lighter reload than RefreshSBLOrder: only the position grid is emptied, only the three
    ''' checkboxes are disabled, and ctlUpdateBlocked and the other SBL grids are left as they are.
    ''' </summary>
    Public Sub updateSBLPositionCallback()
        c1fgSBLPosition.Rows.Count = c1fgSBLPosition.Rows.Fixed
        cbAcct.Enabled = False
        cbDone.Enabled = False
        cbMyOrder.Enabled = False

        Me.Refresh()
        Dim cs3 As New _recoverSBL(AddressOf recoverSBL)
        cs3.BeginInvoke(AddressOf recoverSBLCallback, cs3)
    End Sub
#End Region

#Region " OM checker "
    ''' <summary>
    ''' While actionLock is set, a change to the box starts nothing. Unlike
    ''' setOperatingAccountCallback, ctlUpdateBlocked is set without being checked first. All three
    ''' box states go to LStkFilterRows, so each filter run sees the full combination and not just
    ''' the box that changed.
    ''' </summary>
    Private Sub cbAcct_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAcct.CheckedChanged
        If actionLock Then Return
        ctlUpdateBlocked = True
        initiateByMe = True
        cbAcct.Enabled = False
        cbDone.Enabled = False
        cbMyOrder.Enabled = False
        txtAccount.Enabled = False
        btnRefresh.Enabled = False
        btnDetails.Enabled = False
        btnSave.Enabled = False
        btnPrint.Enabled = False
        btnPrintO.Enabled = False
        btnIPOPrint.Enabled = False
        btnIPOPrintO.Enabled = False
        btnMoneyWithdrawPrint.Enabled = False
        btnMoneyWithdrawPrintO.Enabled = False
        Dim cs3 As New _LStkFilterRows(AddressOf LStkFilterRows)
        cs3.BeginInvoke(cbAcct.Checked, cbMyOrder.Checked, cbDone.Checked, AddressOf FilterRowsCallback, cs3)
    End Sub
    ''' <summary>
    ''' Same sequence as cbAcct_CheckedChanged; only the box that raised the event differs.
    ''' </summary>
    Private Sub cbMyOrder_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMyOrder.CheckedChanged
        If actionLock Then Return
        ctlUpdateBlocked = True
        initiateByMe = True
        cbAcct.Enabled = False
        cbDone.Enabled = False
        cbMyOrder.Enabled = False
        txtAccount.Enabled = False
        btnRefresh.Enabled = False
        btnDetails.Enabled = False
        btnSave.Enabled = False
        btnPrint.Enabled = False
        btnPrintO.Enabled = False
        btnIPOPrint.Enabled = False
        btnIPOPrintO.Enabled = False
        btnMoneyWithdrawPrint.Enabled = False
        btnMoneyWithdrawPrintO.Enabled = False
        Dim cs3 As New _LStkFilterRows(AddressOf LStkFilterRows)
        cs3.BeginInvoke(cbAcct.Checked, cbMyOrder.Checked, cbDone.Checked, AddressOf FilterRowsCallback, cs3)
    End Sub
    ''' <summary>
    ''' Same sequence as cbAcct_CheckedChanged; only the box that raised the event differs.
    ''' </summary>
    Private Sub cbDone_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDone.CheckedChanged
        If actionLock Then Return
        ctlUpdateBlocked = True
        initiateByMe = True
        cbAcct.Enabled = False
        cbDone.Enabled = False
        cbMyOrder.Enabled = False
        txtAccount.Enabled = False
        btnRefresh.Enabled = False
        btnDetails.Enabled = False
        btnSave.Enabled = False
        btnPrint.Enabled = False
        btnPrintO.Enabled = False
        btnIPOPrint.Enabled = False
        btnIPOPrintO.Enabled = False
        btnMoneyWithdrawPrint.Enabled = False
        btnMoneyWithdrawPrintO.Enabled = False
        Dim cs3 As New _LStkFilterRows(AddressOf LStkFilterRows)
        cs3.BeginInvoke(cbAcct.Checked, cbMyOrder.Checked, cbDone.Checked, AddressOf FilterRowsCallback, cs3)
    End Sub
#End Region

#Region " Details button "
    ''' <summary>
    ''' Shows the shared details form with an empty string argument and raises it above other
    ''' windows.
    ''' </summary>
    Private Sub btnDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        fOrdDetails.Show("")
        fOrdDetails.BringToFront()
    End Sub
#End Region

#Region " Operating Account change "
    Private Sub txtAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAccount.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' If the account filter is off, setting Checked raises CheckedChanged, which starts
            ' the filter; the Return prevents a second run. If it is already on, the handler is
            ' called directly so the new account text is applied.
            If Not cbAcct.Checked Then
                cbAcct.Checked = True
                Return
            End If
            cbAcct_CheckedChanged(cbAcct, New System.EventArgs)
        End If
    End Sub
#End Region

#Region " Owner Draw "
    ''' <summary>
    ''' Gives the column that holds the order-number key into cOrd: 16 for the complete and
    ''' outstanding grids, 14 for the pending grids, the same for LStk and SBL. An unknown grid is
    ''' logged and the function returns the Integer default, 0.
    ''' </summary>
    Private Function GetOrderNumberCol(ByVal c1fg As C1FlexGrid) As Integer
        Try
            If c1fg Is c1fgLStkComplete Then Return 16
            If c1fg Is c1fgLStkOutstanding Then Return 16
            If c1fg Is c1fgLStkPending Then Return 14
            If c1fg Is c1fgSBLComplete Then Return 16
            If c1fg Is c1fgSBLOutstanding Then Return 16
            If c1fg Is c1fgSBLPending Then Return 14
            writeError("Unknown C1fg", False)
        Catch ex As Exception
            writeError("GetOrderNumberCol - " & ex.Message, False)
        End Try
    End Function

    ''' <summary>
    ''' Header rows keep the default style, and the selected row of the focused grid on the active
    ''' form gets Highlight. Other rows are styled by comparing columns 3, 4 and 5 in the order
    ''' below. Example: column 3 = 1000, column 4 = 400, column 5 = 0 fails the first three tests
    ''' and becomes partial, so a top-level buy row gets BidPartial. Rows matching no branch keep
    ''' the default style.
    ''' </summary>
    Private Sub c1fgLStkComplete_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgLStkComplete.OwnerDrawCell
        Try
            Dim c1fg As C1FlexGrid = sender

            If c1fg.Rows.Fixed > e.Row Then Return

            Dim row As Row = c1fg.Rows(e.Row)
            If c1fg.RowSel = e.Row AndAlso c1fg Is Me.ActiveControl AndAlso Form.ActiveForm Is Me.ParentForm Then
                e.Style = c1fg.Styles.Highlight
                Return
            End If

            ' This grid reads column 16 directly rather than through GetOrderNumberCol.
            Dim ord As clsCompoundOrder = cOrd(row(16))
            ' A missing order is logged and the cell keeps its default style.
            If IsNothing(ord) Then writeError("c1fgLStkComplete_OwnerDrawCell - ord is nothing", False) : Return

            If row(5) = 0 AndAlso row(4) = 0 Then ' rejected order
                If row.Node.Level = 0 Then
                    e.Style = c1fg.Styles("Rejected")
                Else
                    e.Style = c1fg.Styles("RejectedSub")
                End If

                ' Later assignments win, so a "Y" in inputMsgRef replaces the level-based style
                ' for both parent and child rows.
                If ord.inputMsgRef = "Y" Then
                    e.Style = c1fg.Styles("RejectedShortSell")
                End If

                Dim msg As String = ord.msg
                ' Length > 4 means a message that is exactly the four characters "9999" does not
                ' match. AutoReject is assigned last, so it overrides the short-sell style.
                If msg.Length > 4 Then
                    If msg.Substring(0, 4) = "9999" Then
                        e.Style = c1fg.Styles("AutoReject")
                    End If
                End If
            ElseIf row(5) > 0 AndAlso row(4) = 0 Then ' reduced order
                If row.Node.Level = 0 Then
                    e.Style = c1fg.Styles("Reduced")
                Else
                    e.Style = c1fg.Styles("ReducedSub")
                End If

                If ord.inputMsgRef = "Y" Then
                    e.Style = c1fg.Styles("ReducedShortSell")
                End If
            ElseIf row(4) = row(3) Then ' Complete order
                If ord.Side = "B" Then
                    If row.Node.Level = 0 Then
                        e.Style = c1fg.Styles("Bid")
                    Else
                        e.Style = c1fg.Styles("BidSub")
                    End If
                Else
                    If row.Node.Level = 0 Then
                        e.Style = c1fg.Styles("Ask")
                    Else
                        e.Style = c1fg.Styles("AskSub")
                    End If
                    If ord.inputMsgRef = "Y" Then
                        e.Style = c1fg.Styles("AskShortSell")
                    End If
                End If
            ElseIf row(4) > 0 Then ' partial
                If ord.Side = "B" Then
                    If row.Node.Level = 0 Then
                        e.Style = c1fg.Styles("BidPartial")
                    Else
                        e.Style = c1fg.Styles("BidPartialSub")
                    End If
                Else
                    If row.Node.Level = 0 Then
                        e.Style = c1fg.Styles("AskPartial")
                    Else
                        e.Style = c1fg.Styles("AskPartialSub")
                    End If
                    If ord.inputMsgRef = "Y" Then
                        e.Style = c1fg.Styles("AskShortSell")
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Styled from the order object rather than the grid columns: side, then dnQty &gt; 0 for
    ''' partial, with no child-row variants. The highlight test comes before the row is read. A row
    ''' with an empty order-number cell keeps the default style.
    ''' </summary>
    Private Sub c1fgLStkOutstanding_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgLStkOutstanding.OwnerDrawCell
        Try
            Dim c1fg As C1FlexGrid = sender

            If c1fg.Rows.Fixed > e.Row Then Return

            If c1fg.RowSel = e.Row AndAlso c1fg Is Me.ActiveControl AndAlso Form.ActiveForm Is Me.ParentForm Then
                e.Style = c1fg.Styles.Highlight
                Return
            End If
            Dim row As Row = c1fg.Rows(e.Row)
            Dim orderIndex As Integer = GetOrderNumberCol(c1fg)
            If IsNothing(row(orderIndex)) Then Return
            Dim ord As clsCompoundOrder = cOrd(row(orderIndex))
            If ord.Side = "B" Then
                If ord.dnQty > 0 Then
                    e.Style = c1fg.Styles("BidPartial")
                Else
                    e.Style = c1fg.Styles("Bid")
                End If
            Else
                If ord.dnQty > 0 Then
                    e.Style = c1fg.Styles("AskPartial")
                Else
                    e.Style = c1fg.Styles("Ask")
                End If
                If ord.inputMsgRef = "Y" Then
                    e.Style = c1fg.Styles("AskShortSell")
                End If
            End If
        Catch ex As Exception
            writeError("c1fgLStkOutstanding_OwnerDrawCell - " & ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' Styled only by side and the short-sell flag. There is no check for an empty order-number
    ''' cell, so a failed lookup ends in the Catch and is logged.
    ''' </summary>
    Private Sub c1fgLStkPending_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgLStkPending.OwnerDrawCell
        Try
            Dim c1fg As C1FlexGrid = sender

            If c1fg.Rows.Fixed > e.Row Then Return

            Dim row As Row = c1fg.Rows(e.Row)
            If c1fg.RowSel = e.Row AndAlso c1fg Is Me.ActiveControl AndAlso Form.ActiveForm Is Me.ParentForm Then
                e.Style = c1fg.Styles.Highlight
                Return
            End If
            Dim ord As clsCompoundOrder = cOrd(row(GetOrderNumberCol(c1fg)))
            If ord.Side = "B" Then
                e.Style = c1fg.Styles("Bid")
            Else
                e.Style = c1fg.Styles("Ask")
                If ord.inputMsgRef = "Y" Then
                    e.Style = c1fg.Styles("AskShortSell")
                End If
            End If
        Catch ex As Exception
            writeError("c1fgLStkPending_OwnerDrawCell - " & ex.Message, False)
        End Try
    End Sub
#End Region

End Class
