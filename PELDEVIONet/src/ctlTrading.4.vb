' Lays out the trading panel and fills its order book grids from web service replies.
' ctlTrading_Load chooses the request keys, cancel visibility and tabs from userType,
' maxCancelNum, displayType, periodType and permission. It then calls SetLayout, loads the IPO,
' money and SBL books synchronously and calls StartRefresh unless isTesting. The recover routines
' split each reply on "~:~" into fixed-width records and store them in shared collections (cOrd,
' cIpoOrd, cMoneyOrd, cNextDayMoneyOrd, cSBLPosition). They then start LStkFilterRows on a pool
' thread; the callbacks end those async calls and show a loaded message for a second.
' LStkFilterRows rebuilds every grid on the UI thread through the row setters and holds
' muxUpdateSBL and clsIPO.muxUpdateIPO while it reads the shared SBL and IPO data.
Imports C1.Win.C1FlexGrid
Partial Public Class ctlTrading
    Inherits System.Windows.Forms.UserControl
    Implements iSetText, iRequester

#Region "Set Layout"
    ''' <summary>
    ''' Places the controls for one of two layouts. displayType 1 is wide: each trading tab is 504
    ''' wide and docked left, and its complete tab fills the rest. Any other value gives a 360x520
    ''' control with trading tabs in rows 0 to 240 and complete tabs in rows 240 to 496 below them.
    ''' The offset sums resolve plainly, for example txtAccount at x 152 - 112 = 40 and cbAcct at
    ''' 120 + 152 - 152 = 120.
    ''' </summary>
    Sub SetLayout()
        If displayType = 1 Then
            tabLStkTrading.SetBounds(0, 0, 504, 178)
            tabLStkTrading.Dock = DockStyle.Left
            tabLStkComplete.Dock = DockStyle.Fill
            btnRefresh.SetBounds(456, 0, 56, 21)
            labLoading.SetBounds(390, 22, 72, 14)
            btnStore.SetBounds(304, 0, 80, 21)
            btnCancel.SetBounds(240, 0, 64, 21)
            txtAccount.SetBounds(548, 18, 80, 21)
            cbAcct.SetBounds(632, 21, 48, 16)
            cbMyOrder.SetBounds(688, 21, 72, 16)
            cbDone.SetBounds(768, 21, 48, 16)
            btnSave.SetBounds(924, 0, 40, 21)
            btnPrint.SetBounds(964, 0, 40, 21)

            btnPrintO.SetBounds(480, 0, 21, 21)


            tabIPOTrading.SetBounds(0, 0, 504, 178)
            tabIPOTrading.Dock = DockStyle.Left
            ' BringToFront before Dock=Fill changes the docking order, so the filled complete tab
            ' takes only the space the left-docked trading tab leaves.
            tabIPOComplete.BringToFront()
            tabIPOComplete.Dock = DockStyle.Fill
            labIPOTurnover.SetBounds(136, 0, 170, 21)

            tabPlcTrading.SetBounds(0, 0, 504, 178)
            tabPlcTrading.Dock = DockStyle.Left
            tabPlcComplete.BringToFront()
            tabPlcComplete.Dock = DockStyle.Fill

            tabCashTrading.SetBounds(0, 0, 504, 178)
            tabCashTrading.Dock = DockStyle.Left
            tabCashComplete.BringToFront()
            tabCashComplete.Dock = DockStyle.Fill

            tabSBLPosition.SetBounds(0, 0, 504, 178)
            tabSBLPosition.Dock = DockStyle.Left
            tabSBLComplete.BringToFront()
            tabSBLComplete.Dock = DockStyle.Fill

            btnIPOPrint.BringToFront()
            btnIPOPrint.SetBounds(964, 0, 40, 21)
            btnIPOPrintO.SetBounds(480, 0, 21, 21)

            btnMoneyWithdrawPrint.BringToFront()
            btnMoneyWithdrawPrint.SetBounds(964, 0, 40, 21)
            btnMoneyWithdrawPrintO.SetBounds(480, 0, 21, 21)

            btnApplyIPO.SetBounds(304, 0, 80, 21)

            btnPlacement.SetBounds(304, 0, 80, 21)
            btnMoneyWithdarw.SetBounds(304, 0, 80, 21)

            btnSBLBooking.SetBounds(304, 0, 80, 21)

        Else
            ' Only the compact layout sets the control's own bounds; the wide layout relies on
            ' docking.
            Me.SetBounds(656, 208, 360, 520)

            tabLStkTrading.SetBounds(0, 0, 353, 240)
            tabLStkComplete.SetBounds(0, 240, 353, 256)

            btnRefresh.SetBounds(304, 0, 56, 21)
            labLoading.SetBounds(294, 21, 40, 18)
            btnStore.SetBounds(208, 0, 80, 21)
            btnCancel.SetBounds(152, 0, 56, 21)
            txtAccount.SetBounds(152 - 112, 260, 80, 21)
            cbAcct.SetBounds(120 + 152 - 152, 260, 48, 16)
            cbMyOrder.SetBounds(160 + 152 - 152, 260, 72, 16)
            cbDone.SetBounds(224 + 152 - 152, 260, 48, 16)
            btnSave.SetBounds(120 + 152, 239, 40, 21)
            btnPrint.SetBounds(160 + 152, 239, 40, 21)
            btnPrintO.SetBounds(328, 0, 21, 21)


            tabIPOTrading.SetBounds(0, 0, 353, 240)
            tabIPOComplete.SetBounds(0, 240, 353, 256)

            tabPlcTrading.SetBounds(0, 0, 353, 240)
            tabPlcComplete.SetBounds(0, 240, 353, 256)

            tabCashTrading.SetBounds(0, 0, 353, 240)
            tabCashComplete.SetBounds(0, 240, 353, 256)

            tabSBLPosition.SetBounds(0, 0, 353, 240)
            tabSBLComplete.SetBounds(0, 240, 353, 256)

            labIPOTurnover.SetBounds(152 - 22, 0, 170, 21)

            btnApplyIPO.SetBounds(152 - 87, 0, 63, 21)

            btnIPOPrint.SetBounds(160 + 152, 239, 40, 21)
            btnIPOPrintO.SetBounds(328, 0, 21, 21)

            btnMoneyWithdrawPrint.SetBounds(160 + 152, 239, 40, 21)
            btnMoneyWithdrawPrintO.SetBounds(328, 0, 21, 21)

        End If
        ' Runs for both layouts, so the SBL return page is never shown, even though recoverSBLsync
        ' still fills c1fgSBLReturn.
        tabSBLPosition.TabPages.Remove(tpSBLReturn)

    End Sub
#End Region
#Region "RecoverOrders"
    ''' <summary>
    ''' Runs on a pool thread after recoverOrders finishes. EndInvoke rethrows any exception from
    ''' recoverOrders, and the empty Catch then skips the loaded message entirely. Both label
    ''' changes go through Invoke so that they run on the UI thread. The Sleep blocks only this pool
    ''' thread, which keeps the green text visible for one second before it is cleared.
    ''' </summary>
    Private Sub recoverOrdersCallback(ByVal result As IAsyncResult)
        Try
            CType(result.AsyncState, _recoverOrders).EndInvoke(result)
            Me.Invoke(New MethodInvoker(AddressOf showLoadedText))
            Threading.Thread.Sleep(1000)
            Me.Invoke(New MethodInvoker(AddressOf clearLoadingText))
        Catch ex As Exception

        End Try

    End Sub

    Private Sub showLoadedText()
        labLoading.ForeColor = Color.Green
        labLoading.Text = lloaded(langCode)
    End Sub

    Private Sub clearLoadingText()
        labLoading.Text = ""
    End Sub

    ''' <summary>
    ''' Shows a red loading text that cycles through four strings. labI is passed ByRef, so the
    ''' caller's counter advances once per page and the text moves on each time. For example, labI 5
    ''' selects lloading1 (5 Mod 4 = 1) and leaves the counter at 6.
    ''' </summary>
    Private Sub updateLoadingText(ByRef labI As Integer)

        labLoading.ForeColor = Color.Red
        Select Case labI Mod 4
            Case 0
                labLoading.Text = lloading0(langCode)
            Case 1
                labLoading.Text = lloading1(langCode)

            Case 2
                labLoading.Text = lloading2(langCode)

            Case 3
                labLoading.Text = lloading3(langCode)
        End Select

        labI += 1

    End Sub

    ''' <summary>
    ''' Reloads the whole local stock order book from the server in pages. It clears cOrd and the
    ''' input counter first, then appends 25-field records until the server returns an empty string.
    ''' Finally it starts LStkFilterRows asynchronously to rebuild the grids. Any exception, such as
    ''' a reply whose length is not a multiple of 25, which makes Array.Copy throw, is logged, and
    ''' the filter is then not started.
    ''' </summary>
    Private Sub recoverOrders()
        Dim d As _LStkFilterRows
        Try
            Dim i, n, labI As Integer
            Dim codes As ArrayList
            Dim outStr, HOTP As String
            Dim recs(), outStrs() As String


            i = 0
            labI = 0
            ' Called with the negated current cancelMark, as LStkFilterRows also does before it
            ' rebuilds the grids.
            UpdateCancelMark(-cancelMark)
            lastInputNo = 0
            cOrd.Clear()

            Do While (True)
                updateLoadingText(labI)

                ' i is 0 for the first page; later pages pass the value taken from the previous
                ' page's last record.
                outStr = SATSws.RecoverAllOrdersWithShortSell(userID, userType, i)
                If periodType <> 1 Then
                    'fetch hot potatoes (available only for normal period)
                    HOTP = SATSws.GetSBLOrderReference(userID)
                    If HOTP.Length <> 0 Then
                        'Store hot potatoes in hash table
                        cOrd.SBLOrderNum.Clear()
                        ' Each reference is stored as both key and value, so the collection is
                        ' used only for membership lookups.
                        recs = HOTP.Replace("~:~", Chr(4)).Split(Chr(4))
                        For n = 0 To recs.Length - 1
                            cOrd.SBLOrderNum.Add(recs(n), recs(n))
                        Next
                    End If
                End If

                'Followed steps are for general orders
                If outStr.Length() = 0 Then Exit Do

                outStr = outStr.Replace("~:~", Chr(4))
                recs = outStr.Split(Chr(4))

                i = 0
                ' Each record is copied into a fresh 25-element array, so the records stored in
                ' cOrd do not share a buffer.
                For i = 0 To recs.Length - 1 Step 25
                    ReDim outStrs(24)
                    Array.Copy(recs, i, outStrs, 0, 25)
                    cOrd.Add(outStrs)
                Next

                'we will call the modifier with i
                i = recs(i - 3) 'order Number 
            Loop

            ' The filter reads the check box states at this point and runs on a pool thread; its
            ' callback ends that call.
            d = New _LStkFilterRows(AddressOf LStkFilterRows)
            d.BeginInvoke(cbAcct.Checked, cbMyOrder.Checked, cbDone.Checked, AddressOf FilterRowsCallback, d)
        Catch e As Exception
            writeError("RecoverAllOrders failed : [" & e.Message & "]", False)

        End Try

    End Sub

    ''' <summary>
    ''' Pages through one book as recoverOrders does: inputNo 0 first, then the input number (field
    ''' 22) of the last 25-field record; an empty reply ends it. Returns the records in order.
    ''' </summary>
    Private Function recoverPages(ByVal page As _recoverPage) As ArrayList
        ' The locals start at 0, so the first request asks for inputNo 0 and the loading text
        ' starts at lloading0.
        Dim i, labI As Integer
        Dim outStr As String
        Dim recs(), outStrs() As String
        recoverPages = New ArrayList
        Do While (True)
            updateLoadingText(labI)
            outStr = page.Invoke(userID, userType, i)
            ' There is no Try here; an exception from the service call or from a partial record
            ' propagates to the caller, and the caller's collection is left as it was.
            If outStr = "" Then Exit Do
            recs = outStr.Replace("~:~", Chr(4)).Split(Chr(4))
            For i = 0 To recs.Length - 1 Step 25
                ReDim outStrs(24)
                Array.Copy(recs, i, outStrs, 0, 25)
                recoverPages.Add(outStrs)
            Next
            i = recs(i - 3) 'input number of the last record
        Loop
    End Function

    ''' <summary>
    ''' Loads the IPO applications into cIpoOrd on the calling thread. The grids are built by the
    ''' next LStkFilterRows, which the order book load started by StartRefresh runs.
    ''' </summary>
    Public Sub recoverIPOsync()
        Try
            ' The fetch completes before cIpoOrd is cleared, so a failed fetch keeps the previous
            ' applications.
            Dim recs As ArrayList = recoverPages(AddressOf SATSws.RecoverAllIPOOrdersWithShortSell)
            cIpoOrd.Clear()
            For Each rec As String() In recs
                cIpoOrd.Add(rec)
            Next
        Catch e As Exception
            writeError("RecoverAllIPOOrders failed : [" & e.Message & "]", False)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the money requests into cMoneyOrd and the next-day ones into cNextDayMoneyOrd on the
    ''' calling thread.
    ''' </summary>
    Public Sub recoverCashsync()
        Try
            ' Both books are fetched before either collection is cleared, so an error in either
            ' fetch leaves both cMoneyOrd and cNextDayMoneyOrd unchanged.
            Dim recs As ArrayList = recoverPages(AddressOf SATSws.RecoverAllMoneyOrdersWithShortSell)
            Dim recsN As ArrayList = recoverPages(AddressOf SATSws.RecoverAllNextDayMoneyOrdersWithShortSell)
            cMoneyOrd.Clear()
            For Each rec As String() In recs
                cMoneyOrd.Add(rec)
            Next
            cNextDayMoneyOrd.Clear()
            For Each rec As String() In recsN
                cNextDayMoneyOrd.Add(rec)
            Next
        Catch e As Exception
            writeError("RecoverAllMoneyOrders failed : [" & e.Message & "]", False)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the money book on a pool thread (RefreshNextDayMoneyOrder), then refilters as
    ''' recoverOrders does; the filter ends the update block and re-enables the controls.
    ''' </summary>
    Private Sub recoverCash()
        recoverCashsync()
        Dim d As New _LStkFilterRows(AddressOf LStkFilterRows)
        ' BeginInvoke returns at once, so recoverCash, and with it recoverCashCallback's loaded
        ' message, can finish before the grids are rebuilt.
        d.BeginInvoke(cbAcct.Checked, cbMyOrder.Checked, cbDone.Checked, AddressOf FilterRowsCallback, d)
    End Sub

    ''' <summary>
    ''' Has the same pattern as recoverOrdersCallback. Any exception rethrown by EndInvoke is
    ''' swallowed and suppresses the loaded message.
    ''' </summary>
    Private Sub recoverCashCallback(ByVal iResult As IAsyncResult)
        Try
            CType(iResult.AsyncState, _recoverCash).EndInvoke(iResult)
            Me.Invoke(New MethodInvoker(AddressOf showLoadedText))
            Threading.Thread.Sleep(1000)
            Me.Invoke(New MethodInvoker(AddressOf clearLoadingText))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the SBL positions into cSBLPosition (six-field records from GetSBLPositionsNew) and
    ''' writes the SBL returns (seven-field records from GetSBLReturn) to c1fgSBLReturn.
    ''' cSBLPosition is shared by both order panels, hence muxUpdateSBL.
    ''' </summary>
    Public Sub recoverSBLsync()
        Dim outStr As String = ""
        Try
            Dim i As Integer
            Dim recs() As String
            Dim rec(5), recR(6) As String
            outStr = SATSws.GetSBLPositionsNew(userID)
            ' An empty reply splits into a single empty field. The loop bound 1 - 6 = -5 is then
            ' below 0, so no rows are added and cSBLPosition is simply cleared.
            recs = outStr.Replace("~:~", Chr(4)).Split(Chr(4))
            Try
                ' The mutex is taken only around the clear and fill, so LStkFilterRows never reads
                ' cSBLPosition half-built. The Finally releases it even when Add throws.
                muxUpdateSBL.WaitOne()
                cSBLPosition.Clear()
                ' Stopping at Length - 6 ignores a trailing partial record. For 14 fields, i takes
                ' the values 0 and 6, and the last two fields are dropped.
                For i = 0 To recs.Length - 6 Step 6
                    Array.Copy(recs, i, rec, 0, 6)
                    cSBLPosition.Add(rec)
                Next
            Finally
                muxUpdateSBL.ReleaseMutex()
            End Try

            outStr = SATSws.GetSBLReturn(userID)
            recs = outStr.Replace("~:~", Chr(4)).Split(Chr(4))
            ' Setting the row count to the fixed row count deletes every data row and keeps the
            ' header rows.
            c1fgSBLReturn.Rows.Count = c1fgSBLReturn.Rows.Fixed
            ' Follows the same rule for seven-field records; each record is turned into a
            ' clsAShortSellReturn and written to a new row.
            For i = 0 To recs.Length - 7 Step 7
                Array.Copy(recs, i, recR, 0, 7)
                setSBLReturnData(New clsAShortSellReturn(recR), c1fgSBLReturn.Rows.Add())
            Next
        Catch e As Exception
            ' outStr holds whichever reply was fetched last, so the log shows the reply that was
            ' being parsed when the error occurred.
            writeError("RecoverSBL failed : " & e.Message & "[" & outStr & "]", False)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the SBL book on a pool thread, then refilters, which rebuilds the SBL order and
    ''' position grids. Feed updates wait in the buffer until the filter has run.
    ''' </summary>
    Private Sub recoverSBL()
        ctlUpdateBlocked = True
        recoverSBLsync()
        Dim d As New _LStkFilterRows(AddressOf LStkFilterRows)
        d.BeginInvoke(cbAcct.Checked, cbMyOrder.Checked, cbDone.Checked, AddressOf FilterRowsCallback, d)
    End Sub

    ''' <summary>
    ''' Same as the other callbacks: it ends the async recoverSBL, then shows and after one second
    ''' clears the loaded text, and a rethrown exception suppresses both.
    ''' </summary>
    Private Sub recoverSBLCallback(ByVal iResult As IAsyncResult)
        Try
            CType(iResult.AsyncState, _recoverSBL).EndInvoke(iResult)
            Me.Invoke(New MethodInvoker(AddressOf showLoadedText))
            Threading.Thread.Sleep(1000)
            Me.Invoke(New MethodInvoker(AddressOf clearLoadingText))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds every book grid from cOrd, cIpoOrd, cMoneyOrd, cNextDayMoneyOrd and cSBLPosition
    ''' with the check box filters: ac keeps the account in txtAccount, my the orders this user
    ''' entered, dn the done ones (as in updateOrder, dn does not hide pending or outstanding
    ''' orders). Its callers start it on a pool thread, which hands it to the UI thread and waits:
    ''' grids and labels changed from another thread corrupt Mono's drawing. It ends by replaying the
    ''' updates buffered meanwhile.
    ''' </summary>
    Private Sub LStkFilterRows(ByVal ac As Boolean, ByVal my As Boolean, ByVal dn As Boolean)
        Dim accode As String = ""
        Dim inputer As String = ""
        ' The array is built before the thread check, so the same list drives the clearing and the
        ' Redraw restore in the Finally.
        Dim grids() As C1FlexGrid = {c1fgLStkOutstanding, c1fgLStkPending, c1fgLStkComplete, _
            c1fgSBLOutstanding, c1fgSBLPending, c1fgSBLComplete, c1fgSBLPosition, c1fgIPOOutstanding, _
            c1fgIPOComplete, c1fgCashTrading, c1fgCashComplete, c1fgCashNextDayTrading}
        ' On a worker thread the call is re-entered through Invoke with the same flags, which
        ' blocks until the UI thread has finished the rebuild.
        If InvokeRequired Then
            Invoke(New _LStkFilterRows(AddressOf LStkFilterRows), ac, my, dn)
            Return
        End If
        Try
            ' An empty accode or inputer is what FilterCondition receives when a filter box is
            ' unchecked.
            If ac Then accode = txtAccount.Text
            If my Then inputer = userID
            For Each grd As C1FlexGrid In grids
                ' Drawing is switched off for the whole rebuild and switched back on in the
                ' Finally, even when a row setter throws.
                grd.Redraw = False
                grd.Rows.Count = grd.Rows.Fixed
            Next
            UpdateCancelMark(-cancelMark)
            ordCnt = 0
            turnover = 0
            ' The classification tests are applied in order: pending, then outstanding, then
            ' completed. A short-sell order is written to both the local stock grid and the
            ' matching SBL grid. Only completed rows count toward ordCnt and turnover, as done
            ' quantity times done price; for example, 2,000 done at 3.5 adds 7,000.
            For Each ord As clsCompoundOrder In cOrd.Values
                ' The last argument is False, so FilterCondition never applies the done filter to
                ' cOrd; the dn test on the completed branch handles it instead.
                If cOrd.FilterCondition(ord, accode, inputer, False) Then
                    If cOrd.isPendingOrder(ord) Then
                        setPendingRowData(ord, c1fgLStkPending.Rows.Add())
                        If cOrd.isShortSellOrder(ord) Then setPendingRowData(ord, c1fgSBLPending.Rows.Add())
                    ElseIf cOrd.isOutstandingOrder(ord) Then
                        setOutstandingRowData(ord, c1fgLStkOutstanding.Rows.Add())
                        If cOrd.isShortSellOrder(ord) Then setOutstandingRowData(ord, c1fgSBLOutstanding.Rows.Add())
                    ElseIf Not dn OrElse cOrd.isDoneOrder(ord) Then
                        addCompleteRows(c1fgLStkComplete, ord)
                        If cOrd.isShortSellOrder(ord) Then addCompleteRows(c1fgSBLComplete, ord)
                        ordCnt = ordCnt + 1
                        turnover = turnover + (ord.dnQty * ord.dnPrc)
                    End If
                End If
            Next
            labTurnover.Text = "Turnover: " & Format(turnover, "#,##0") & " (" & ordCnt & ")"
            ' Newest first, as updateOrder inserts them; the complete grids keep their sub-rows.
            c1fgLStkOutstanding.Sort(SortFlags.Descending, LSTK_TRD_COL_IN_TIME)
            c1fgLStkPending.Sort(SortFlags.Descending, LSTK_PEN_COL_IN_TIME)
            ' Tree.Sort sorts the level-0 nodes by finish time and moves each node's children with
            ' it, which a plain Sort would break apart.
            c1fgLStkComplete.Tree.Sort(0, SortFlags.Descending, LSTK_DON_COL_FIN_TIME, LSTK_DON_COL_FIN_TIME)
            c1fgSBLOutstanding.Sort(SortFlags.Descending, SBL_TRD_COL_IN_TIME)
            c1fgSBLPending.Sort(SortFlags.Descending, SBL_PEN_COL_IN_TIME)
            c1fgSBLComplete.Tree.Sort(0, SortFlags.Descending, SBL_DON_COL_FIN_TIME, SBL_DON_COL_FIN_TIME)

            Try
                ' Holds muxUpdateSBL while it enumerates cSBLPosition so that recoverSBLsync
                ' cannot clear it mid-loop.
                muxUpdateSBL.WaitOne()
                For Each ss As clsCompoundShortSell In cSBLPosition.Values
                    If cSBLPosition.FilterCondition(ss, accode, inputer, dn) Then setSBLPositionData(ss, c1fgSBLPosition.Rows.Add())
                Next
            Finally
                muxUpdateSBL.ReleaseMutex()
            End Try

            ' IPO: unprocessed applications are outstanding and make up the turnover; cancelled
            ' ones are not shown, as in updateIPO.
            IpoOrdCnt = 0
            IpoTurnover = 0
            For Each ord As clsSimpleOrder In cIpoOrd.Values
                If cIpoOrd.FilterCondition(ord, accode, inputer, dn) Then
                    If cIpoOrd.isNonProcessedOrder(ord) Then
                        setIPOData(ord, c1fgIPOOutstanding.Rows.Add())
                        IpoOrdCnt += 1
                        Try
                            clsIPO.muxUpdateIPO.WaitOne()
                            ' The amount is rounded through the "#,##0.00#" format and parsed
                            ' back; for example, 12345.6789 becomes "12,345.679" and then
                            ' 12345.679. Any exception from the lookup or the conversion is
                            ' ignored, so that application adds nothing to the turnover but its
                            ' row stays.
                            IpoTurnover += CDbl(Format(cIPO(ord.stkCode).GetAmount(ord.qty), "#,##0.00#"))
                        Catch ex As Exception
                        Finally
                            clsIPO.muxUpdateIPO.ReleaseMutex()
                        End Try
                    ElseIf Not cIpoOrd.isCancelOrder(ord) Then
                        setIPOData(ord, c1fgIPOComplete.Rows.Add())
                    End If
                End If
            Next
            labIPOTurnover.Text = "Turnover: " & Format(IpoTurnover, "#,##0") & " (" & IpoOrdCnt & ")"

            For Each ord As clsSimpleOrder In cMoneyOrd.Values
                If cMoneyOrd.FilterCondition(ord, accode, inputer, dn) Then
                    ' Money requests are only outstanding or complete; next-day requests below all
                    ' go to one grid.
                    If cMoneyOrd.isOutstandingOrder(ord) Then
                        setCashData(ord, c1fgCashTrading.Rows.Add())
                    Else
                        setCashData(ord, c1fgCashComplete.Rows.Add())
                    End If
                End If
            Next
            For Each ord As clsSimpleOrder In cNextDayMoneyOrd.Values
                If cNextDayMoneyOrd.FilterCondition(ord, accode, inputer, dn) Then setNextDayCashData(ord, c1fgCashNextDayTrading.Rows.Add())
            Next
        Catch e As Exception
            writeError("LStkFilterRows - " & e.Message, False)
        Finally
            For Each grd As C1FlexGrid In grids
                grd.Redraw = True
            Next
        End Try
        ' Runs after the Finally, so buffered updates are replayed even when the rebuild logged an
        ' error.
        ResumeBuffer()
    End Sub

    ''' <summary>
    ''' Appends one completed order the way updateOrder inserts it: the parent row, then a level-1
    ''' row per suborder under a collapsed node, or the single suborder's time on the parent.
    ''' </summary>
    Private Sub addCompleteRows(ByVal grd As C1FlexGrid, ByVal ord As clsCompoundOrder)
        ' The parent row is added and filled first, so its children land directly below it in grid
        ' order.
        Dim r As Row = grd.Rows.Add()
        setCompleteRowData(ord, r, 0)
        ' With several suborders, each one becomes a level-1 child filled from its done price.
        ' With exactly one, that suborder's values are written over the parent row instead, and no
        ' child is added. With none, the parent row stands alone.
        If ord.suborders.Count > 1 Then
            For Each sord As clsSimpleOrder In ord.suborders.Values
                setCompleteRowData(sord, grd.Rows.Add(), 1)
            Next
            r.Node.Collapsed = True
        ElseIf ord.suborders.Count = 1 Then
            For Each sord As clsSimpleOrder In ord.suborders.Values
                setCompleteRowDataAddTime(sord, r, 0)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills one pending row. The account name column stays empty when cAct has no such account,
    ''' and column 14 holds the order number after the time columns.
    ''' </summary>
    Private Sub setPendingRowData(ByVal ord As clsSimpleOrder, ByVal row As Row, Optional ByVal level As Integer = 0)

        row(0) = ord.stkCode

        If ord.Side = "B" Then
            row(1) = lbid(langCode)
        Else
            row(1) = lask(langCode)
        End If
        row(2) = Format(ord.ordPrc, "#,##0.00#")
        row(3) = ord.qty
        row(4) = ord.dnQty
        row(5) = ord.redQty


        row(6) = ord.acCode
        If Not IsNothing(cAct.getAccount(ord.acCode)) Then
            row(7) = cAct.getAccount(ord.acCode).DisplayName
        End If


        row(8) = ord.ordProg
        row(9) = ord.inputer
        row(10) = ord.withdrawBy
        row(14) = ord.ordNum
        row(11) = ord.ordTime
        row(12) = ord.ordTime
        row(13) = ord.msg
        row(15) = ord.inputMsgRef

    End Sub

    ''' <summary>
    ''' Column 0 is left untouched; in c1fgLStkOutstanding it is the cancel column that
    ''' ctlTrading_Load shows or hides.
    ''' </summary>
    Private Sub setOutstandingRowData(ByVal ord As clsSimpleOrder, ByVal row As Row, Optional ByVal level As Integer = 0)

        row(1) = ord.stkCode

        If ord.Side = "B" Then
            row(2) = lbid(langCode)
        Else
            row(2) = lask(langCode)
        End If
        Dim astr As String = CStr(0)
        ' Level 0 shows the order price and deeper levels show the done price.
        If level = 0 Then
            astr = Format(ord.ordPrc, "#,##0.00#")
        Else
            astr = Format(ord.dnPrc, "#,##0.00#")
        End If

        ' The prices are compared as formatted strings, so differences beyond the third decimal
        ' place are ignored. A star marks a fill at another price only when both prices are
        ' positive; for example, order 10.5 and done 10.52 give "10.50" against "10.52", so level
        ' 0 shows "*10.50".
        If (Format(ord.dnPrc, "#,##0.00#") <> Format(ord.ordPrc, "#,##0.00#")) AndAlso ord.dnPrc > 0 AndAlso ord.ordPrc > 0 Then
            row(3) = "*" & astr
        Else
            row(3) = astr
        End If
        row(4) = ord.qty
        row(5) = ord.dnQty
        row(6) = ord.redQty


        row(7) = ord.acCode
        If Not IsNothing(cAct.getAccount(ord.acCode)) Then
            row(8) = cAct.getAccount(ord.acCode).DisplayName
        End If


        row(9) = ord.ordProg
        row(10) = ord.inputer
        row(11) = ord.withdrawBy
        row(16) = ord.ordNum
        row(12) = ord.ordTime
        row(13) = ord.ordTime
        row(14) = ord.brokerID
        row(15) = ord.msg
        row(17) = ord.inputMsgRef
        row(18) = ord.aeCode

    End Sub

#End Region
    ''' <summary>
    ''' Fills one completed row at the given tree level and sets column 18 to a status derived from
    ''' the quantities written into the row. Any exception is logged and leaves the row partly
    ''' filled.
    ''' </summary>
    Private Sub setCompleteRowData(ByVal ord As clsSimpleOrder, ByVal r As Row, ByVal level As Integer)
        Try

            r(0) = ord.stkCode

            ' For a buy, the counterparty is the ask broker, and for a sell the bid broker. The
            ' name is looked up only for numeric broker codes, in English when langCode is 0. A
            ' failed lookup blanks the name.
            If ord.Side = "B" Then
                r(1) = lbid(langCode)
                r(13) = ord.askBroker
                Try
                    If IsNumeric(ord.askBroker) Then
                        If langCode = 0 Then
                            r(14) = cBkr.getBroker(ord.askBroker).EngName
                        Else
                            r(14) = cBkr.getBroker(ord.askBroker).ChiName
                        End If
                    End If
                Catch ex As Exception
                    r(14) = ""
                End Try
            Else
                r(1) = lask(langCode)
                r(13) = ord.bidBroker
                Try
                    If IsNumeric(ord.bidBroker) Then
                        If langCode = 0 Then
                            r(14) = cBkr.getBroker(ord.bidBroker).EngName
                        Else
                            r(14) = cBkr.getBroker(ord.bidBroker).ChiName
                        End If
                    End If
                Catch ex As Exception
                    r(14) = ""
                End Try

            End If

            Dim astr As String = CStr(0)
            If level = 0 Then
                astr = Format(ord.ordPrc, "#,##0.00#")
            Else
                astr = Format(ord.dnPrc, "#,##0.00#")
            End If

            If (Format(ord.dnPrc, "#,##0.00#") <> Format(ord.ordPrc, "#,##0.00#")) AndAlso ord.dnPrc > 0 AndAlso ord.ordPrc > 0 Then
                r(2) = "*" & astr
            Else
                r(2) = astr
            End If
            ' Child rows show 0 ordered so that the order quantity is counted once, on the parent.
            If level = 0 Then
                r(3) = ord.qty
            Else
                r(3) = 0
            End If
            ' Caps the done quantity shown at the ordered quantity. For example, qty 1,000 and
            ' dnQty 1,200 show 1,000 done.
            If ord.dnQty > ord.qty Then
                r(4) = ord.qty
            Else
                r(4) = ord.dnQty
            End If
            r(5) = ord.redQty

            r(6) = ord.acCode
            If Not IsNothing(cAct.getAccount(ord.acCode)) Then
                r(7) = cAct.getAccount(ord.acCode).DisplayName
            End If

            r(9) = ord.inputer
            r(10) = ord.withdrawBy
            r(16) = ord.ordNum

            r(17) = ord.inNum
            r(11) = ord.inTime
            r(12) = ord.ordTime
            r(15) = ord.msg
            r(19) = ord.inputMsgRef

            ' Marks the row as a tree node so that Tree.Sort and the collapse in addCompleteRows
            ' treat it as a parent or child.
            r.IsNode = True
            r.Node.Level = level

            ' The status is derived in order: nothing done and nothing reduced is Rejected; some
            ' reduced but nothing done is Reduced; any done quantity, full or partial, is Done. On
            ' a child row column 3 is 0, so a child with fills reaches the last branch. For
            ' example, done 500 and reduced 0 on a child: 500 is not equal to 0 and is greater
            ' than 0, so the status is Done.
            If r(5) = 0 AndAlso r(4) = 0 Then
                If r.Node.Level = 0 Then
                    r(18) = "Rejected"
                Else
                    r(18) = "Rejected"
                End If
            ElseIf r(5) > 0 AndAlso r(4) = 0 Then
                If r.Node.Level = 0 Then
                    r(18) = "Reduced"
                Else
                    r(18) = "Reduced"
                End If
            ElseIf r(4) = r(3) Then
                If ord.Side = "B" Then
                    If r.Node.Level = 0 Then
                        r(18) = "Done"
                    Else
                        r(18) = "Done"
                    End If
                Else
                    If r.Node.Level = 0 Then
                        r(18) = "Done"
                    Else
                        r(18) = "Done"
                    End If

                End If

            ElseIf r(4) > 0 Then
                If ord.Side = "B" Then
                    If r.Node.Level = 0 Then
                        r(18) = "Done"
                    Else
                        r(18) = "Done"
                    End If
                Else
                    If r.Node.Level = 0 Then
                        r(18) = "Done"
                    Else
                        r(18) = "Done"
                    End If

                End If
            End If

            'Storing AE Code (DB trace purposes)
            r(LSTK_DON_COL_AECODE) = ord.aeCode
        Catch e As Exception
            writeError("SetCompleteRowData - " & e.Message, False)
        End Try
    End Sub


    ''' <summary>
    ''' Overwrites the parent row with its single suborder's values. Columns 11 and 12 are not
    ''' written, so the parent keeps the compound order's in and order times. Unlike
    ''' setCompleteRowData, it shows the done quantity uncapped.
    ''' </summary>
    Private Sub setCompleteRowDataAddTime(ByVal ord As clsSimpleOrder, ByVal r As Row, ByVal level As Integer)
        Try

            r(0) = ord.stkCode

            If ord.Side = "B" Then
                r(1) = lbid(langCode)
                r(13) = ord.askBroker
                Try
                    If IsNumeric(ord.askBroker) Then
                        If langCode = 0 Then
                            r(14) = cBkr.getBroker(ord.askBroker).EngName
                        Else
                            r(14) = cBkr.getBroker(ord.askBroker).ChiName
                        End If
                    End If
                Catch ex As Exception
                    r(14) = ""
                End Try
            Else
                r(1) = lask(langCode)
                r(13) = ord.bidBroker
                Try
                    If IsNumeric(ord.bidBroker) Then
                        If langCode = 0 Then
                            r(14) = cBkr.getBroker(ord.bidBroker).EngName
                        Else
                            r(14) = cBkr.getBroker(ord.bidBroker).ChiName
                        End If
                    End If
                Catch ex As Exception
                    r(14) = ""
                End Try

            End If

            Dim astr As String = CStr(0)
            If level = 0 Then
                astr = Format(ord.ordPrc, "#,##0.00#")
            Else
                astr = Format(ord.dnPrc, "#,##0.00#")
            End If

            If (Format(ord.dnPrc, "#,##0.00#") <> Format(ord.ordPrc, "#,##0.00#")) AndAlso ord.dnPrc > 0 AndAlso ord.ordPrc > 0 Then
                r(2) = "*" & astr
            Else
                r(2) = astr
            End If
            If level = 0 Then
                r(3) = ord.qty
            Else
                r(3) = 0
            End If

            r(4) = ord.dnQty

            r(5) = ord.redQty

            r(6) = ord.acCode

            If Not IsNothing(cAct.getAccount(ord.acCode)) Then
                r(7) = cAct.getAccount(ord.acCode).DisplayName
            End If

            r(9) = ord.inputer
            r(10) = ord.withdrawBy
            r(16) = ord.ordNum
            r(17) = ord.inNum
            r(15) = ord.msg
            r(19) = ord.inputMsgRef

            r.IsNode = True
            r.Node.Level = level

            If r(5) = 0 AndAlso r(4) = 0 Then
                If r.Node.Level = 0 Then
                    r(18) = "Rejected"
                Else
                    r(18) = "Rejected"
                End If
            ElseIf r(5) > 0 AndAlso r(4) = 0 Then
                If r.Node.Level = 0 Then
                    r(18) = "Reduced"
                Else
                    r(18) = "Reduced"
                End If
            ElseIf r(4) = r(3) Then
                If ord.Side = "B" Then
                    If r.Node.Level = 0 Then
                        r(18) = "Done"
                    Else
                        r(18) = "Done"
                    End If
                Else
                    If r.Node.Level = 0 Then
                        r(18) = "Done"
                    Else
                        r(18) = "Done"
                    End If
                End If

            ElseIf r(4) > 0 Then
                If ord.Side = "B" Then
                    If r.Node.Level = 0 Then
                        r(18) = "Done"
                    Else
                        r(18) = "Done"
                    End If
                Else
                    If r.Node.Level = 0 Then
                        r(18) = "Done"
                    Else
                        r(18) = "Done"
                    End If
                End If
            End If

            'Storing AE Code (DB trace purposes)
            r(LSTK_DON_COL_AECODE) = ord.aeCode
        Catch e As Exception
            writeError("SetCompleteRowData - " & e.Message, False)
        End Try
    End Sub


#Region "Controls and Event Handlers"

    ''' <summary>
    ''' Runs once when the control loads, before the refresh starts.
    ''' </summary>
    Private Sub ctlTrading_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim keys As String
        Dim keyItems() As String

        ' userType 1 and 2 fetch their request key list from the server and add a fixed key of
        ' their own. userType 3 gets both "All" and "AE", and any other value gets only "All".
        If userType = 1 Then
            keys = SATSws.RequestList(userID)
            ' An empty reply yields one empty key, which is still added.
            keyItems = Split(keys, "~:~")
            requestKeys.AddRange(keyItems)
            requestKeys.Add("CLIENT")
        ElseIf userType = 2 Then
            keys = SATSws.RequestList(userID)
            keyItems = Split(keys, "~:~")
            requestKeys.AddRange(keyItems)
            requestKeys.Add("AE")
        ElseIf userType = 3 Then
            requestKeys.Add("All")
            requestKeys.Add("AE")
        Else
            requestKeys.Add("All")
        End If


        'cfm if maxCancelNum = 0
        If maxCancelNum = 0 Then

            c1fgLStkOutstanding.Cols(0).Visible = False
            btnCancel.Visible = False  'Disabled completely

        Else

            c1fgLStkOutstanding.Cols(0).Visible = True
            btnCancel.Visible = True

        End If

        'Outstanding of SBL don't set cancel option
        c1fgSBLOutstanding.Cols(0).Visible = False


        If displayType = 0 Then
            c1fgLStkOutstanding.ContextMenu = Nothing
        ElseIf displayType = 1 Then
            c1fgLStkOutstanding.ContextMenu = ContextMenu1
        End If

        ' SetLayout runs after the context menu and cancel settings and before the tabs are
        ' rebuilt.
        Me.ActiveControl = Nothing
        SetLayout()

        ' periodType 1 shows only the local stock tab and hides the store button. The IPO, money
        ' and SBL books are then never loaded here.
        If periodType = 1 Then
            tabMain.TabPages.Clear()
            tabMain.TabPages.Add(tpLocalStock)
            btnStore.Enabled = False
            btnStore.Hide()
        Else

            tabMain.TabPages.Clear()
            tabMain.TabPages.Add(tpLocalStock)
            ' Each permission letter adds its tab and, for IPO, money and SBL, loads that book on
            ' the UI thread before StartRefresh.
            If permission.IndexOf("I") <> -1 Then
                tabMain.TabPages.Add(tpIPO)
                'check running status
                Me.recoverIPOsync()
            End If

            If permission.IndexOf("P") <> -1 Then
                tabMain.TabPages.Add(tpPlacement)
            End If
            If permission.IndexOf("M") <> -1 Then
                tabMain.TabPages.Add(tpCash)
                'check running status
                Me.recoverCashsync()
            End If

            If permission.IndexOf("N") <> -1 Then
                tabMain.TabPages.Add(tpSBL)
                'check running status
                Me.recoverSBLsync()
            End If

            btnStore.Enabled = True
            btnStore.Show()
        End If

        tabLStkTrading.SelectedTab = tpLStkOutstand

        ' StartRefresh comes last, so the book loads it starts run after the IPO, money and SBL
        ' collections have been filled.
        If Not isTesting Then StartRefresh()


    End Sub
#End Region

End Class
