' Shows the SBL booking screen: the stock available to book, what the account has booked, its
' collateral and a combined position. Each UpdateX loader re-runs itself on the UI thread through
' Invoke, shows a loading label, and asks SATSws for a reply whose fields are joined by "~:~". It
' then splits the reply into fixed-width records and fills a C1FlexGrid. The paired
' UpdateXCallback is an async completion callback that shows the loaded text and may re-enable
' inputs. The submit buttons validate through isValidBooking, call the service, then go through
' RefreshBooking into GetAcct, which locks the inputs and sets the operating accounts again on
' pool threads.
Imports C1.Win.C1FlexGrid

Partial Public Class frmSBLBooking
    Inherits frmTransparentMoveResize
    Implements iSetText


    ''' <summary>
    ''' All three account-search buttons open the same fAccounts form, owned by this form, and raise
    ''' it above other windows.
    ''' </summary>
    Private Sub btnCancelACSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelACSearch.Click
        fAccounts.Show(Me)
        fAccounts.BringToFront()
    End Sub
    Private Sub btnColACSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColACSearch.Click
        fAccounts.Show(Me)
        fAccounts.BringToFront()
    End Sub
    Private Sub btnPosACSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPosACSearch.Click
        fAccounts.Show(Me)
        fAccounts.BringToFront()
    End Sub

    ''' <summary>
    ''' Picks one of four loading texts by labI Mod 4 and writes it to the label chosen by place: 0
    ''' available stock, 1 cancel tab, 2 collateral, 3 combined position. labI is ByRef and is
    ''' incremented, so repeated calls cycle the frames; e.g. labI = 5 gives 5 Mod 4 = 1, so
    ''' lloading1 is shown and labI becomes 6. labLoading turns red whatever place is, and a place
    ''' outside 0 to 3 sets no text.
    ''' </summary>
    Private Sub updateLoadingText(ByRef labI As Integer, ByVal place As Integer)
        labLoading.ForeColor = Drawing.Color.Red
        Select Case place
            Case 0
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
            Case 1
                Select Case labI Mod 4
                    Case 0
                        labCancelLoading.Text = lloading0(langCode)
                    Case 1
                        labCancelLoading.Text = lloading1(langCode)
                    Case 2
                        labCancelLoading.Text = lloading2(langCode)
                    Case 3
                        labCancelLoading.Text = lloading3(langCode)
                End Select
            Case 2
                Select Case labI Mod 4
                    Case 0
                        labColLoading.Text = lloading0(langCode)
                    Case 1
                        labColLoading.Text = lloading1(langCode)
                    Case 2
                        labColLoading.Text = lloading2(langCode)
                    Case 3
                        labColLoading.Text = lloading3(langCode)
                End Select
            Case 3
                Select Case labI Mod 4
                    Case 0
                        labPosLoading.Text = lloading0(langCode)
                    Case 1
                        labPosLoading.Text = lloading1(langCode)
                    Case 2
                        labPosLoading.Text = lloading2(langCode)
                    Case 3
                        labPosLoading.Text = lloading3(langCode)
                End Select
        End Select
        labI += 1
    End Sub

    Public Sub UpdateSBL()
        ' When called from a pool thread (as through BeginInvoke in Show), the method re-runs
        ' itself synchronously on the UI thread and the pool call exits. The grid and combo work
        ' below therefore always happens on the UI thread.
        If InvokeRequired Then Me.Invoke(New _UpdateSBL(AddressOf UpdateSBL)) : Exit Sub
        Dim temp As String = ""
        Dim labI As Integer = 0
        Dim reply() As String
        Dim i As Integer
        Dim r As Row
        Try
            ' Grid rows go back to the fixed header rows and the stock combo is emptied before the
            ' fetch, so a failed call leaves an empty list rather than stale rows.
            c1fgSBLAvil.Rows.Count = c1fgSBLAvil.Rows.Fixed
            cbbInStock.Items.Clear()
            updateLoadingText(labI, 0)
            c1fgSBLAvil.Redraw = False
            temp = SATSws.GetSBLAvailPositionsNew()
            ' The multi-character separator is turned into Chr(4) so that a single-character Split
            ' can cut the reply. Records are four fields each: code, quantity, an integer and a
            ' decimal; e.g. A~:~5000~:~1000~:~12.5 gives the row A, 5,000, 1,000, 12.50.
            temp = temp.Replace("~:~", Chr(4))
            reply = temp.Split(Chr(4))
            c1fgSBLAvil.Rows.Count = c1fgSBLAvil.Rows.Fixed
            ' An empty reply splits into one empty field, so it adds nothing. If the length is not
            ' a multiple of four, the last partial record indexes past the array, and Catch logs
            ' it, keeping the rows already added.
            If reply.Length >= 4 Then
                For i = 0 To reply.Length - 1 Step 4
                    ' Only stocks with a positive quantity go into both the combo and the grid, in
                    ' the same order. c1fgSBLAvil_Click relies on that order to map a row to a
                    ' combo index. A non-numeric field makes CInt throw into Catch.
                    If CInt(reply(1 + i)) > 0 Then
                        cbbInStock.Items.Add(reply(0 + i))
                        r = c1fgSBLAvil.Rows.Add()
                        r.Item(1) = Format(CInt(reply(1 + i)), "#,##0")
                        r.Item(0) = reply(0 + i)
                        r.Item(2) = Format(CInt(reply(2 + i)), "#,##0")
                        r.Item(3) = Format(CDbl(reply(3 + i)), "#,##0.00#")
                    End If
                Next
            End If
            ' The first stock is preselected when any exist, and -1 clears the combo text
            ' otherwise.
            If cbbInStock.Items.Count > 0 Then
                cbbInStock.SelectedIndex = 0
            Else
                cbbInStock.SelectedIndex = -1
            End If
            c1fgSBLAvil.Redraw = True
        Catch ex As Exception
            ' The raw reply is logged so that a malformed record can be seen.
            writeError("GetSBLInfo failed : [" & temp & "]", False)
        Finally
            ' The Finally hook runs whether or not the fill succeeded.
            PostUpdateSBLCallback()
        End Try
    End Sub
    Public Sub UpdateSBLCallback(ByVal iResult As IAsyncResult)
        ' Completion callback for the BeginInvoke in Show, moved onto the UI thread first.
        If InvokeRequired Then Me.Invoke(New AsyncCallback(AddressOf UpdateSBLCallback), iResult) : Exit Sub
        Try
            labLoading.ForeColor = Drawing.Color.Green
            labLoading.Text = lloaded(langCode)
            ' The pause runs on the UI thread, so the form holds still for that second before the
            ' label clears.
            Threading.Thread.Sleep(1000)
            labLoading.Text = ""
            ' Booking inputs are re-enabled only once an account text is present; otherwise they
            ' stay as GetAcct or Show left them.
            If cbbInAccount.Text <> "" Then
                cbbInAccount.Enabled = True
                cbbInType.Enabled = True
                cbbInStock.Enabled = True
                txtInQuantityNum.Enabled = True
                btnInSubmit.Enabled = True
            End If
            CType(iResult, _UpdateSBL).EndInvoke(iResult)
        Catch ex As Exception

        End Try
    End Sub
    Public Sub PostUpdateSBLCallback()

    End Sub

    ''' <summary>
    ''' Fills the cancel tab with the stock the SBL account has booked (status B or H), one row per
    ''' stock and status: code, booked quantity, average price. GetSBLPositionsNew sends six-field
    ''' records (account, stock, quantity, price, status, order number) for all the user's accounts.
    ''' </summary>
    Public Sub UpdateSBLPosition()
        ' Same UI-thread re-entry as UpdateSBL.
        If InvokeRequired Then Me.Invoke(New _UpdateSBLPosition(AddressOf UpdateSBLPosition)) : Exit Sub
        Dim temp As String = ""
        Dim labI As Integer = 0
        Dim reply() As String
        ' rec has six elements (indexes 0 to 5), so it holds exactly one record per copy.
        Dim rec(5) As String
        Dim i As Integer
        Dim r As Row
        Dim booked As New clsShortSell
        Try
            c1fgPositionAvil.Redraw = False
            c1fgPositionAvil.Rows.Count = c1fgPositionAvil.Rows.Fixed
            cbbCancelStock.Items.Clear()
            updateLoadingText(labI, SBL_LOADING_CANCEL)
            ' With no SBL account, no request is made and the cancel tab stays empty.
            If SBLAcct IsNot Nothing Then
                temp = SATSws.GetSBLPositionsNew(userID)
                reply = temp.Replace("~:~", Chr(4)).Split(Chr(4))
                ' The bound reply.Length - 6 copies only complete records; e.g. 13 fields give i =
                ' 0 and 6, two records, and the last field is ignored. An empty reply (length 1)
                ' gives a negative bound and no iterations.
                For i = 0 To reply.Length - 6 Step 6
                    Array.Copy(reply, i, rec, 0, 6)
                    booked.Add(rec)
                Next
                For Each ss As clsCompoundShortSell In booked.Values
                    ' Only booking entries that pass FilterCondition for the current SBL account
                    ' code and user are listed, since the reply covers all of the user's accounts.
                    If booked.isBookingOrder(ss) AndAlso booked.FilterCondition(ss, SBLAcct.ACCode, userID, False) Then
                        ' Combo items and column 0 hold the same string, as c1fgPositionAvil_Click
                        ' looks the one up by the other.
                        cbbCancelStock.Items.Add(CStr(ss.sctycode))
                        r = c1fgPositionAvil.Rows.Add()
                        r.Item(SBL_RETURN_COL_CODE) = CStr(ss.sctycode)
                        r.Item(SBL_RETURN_COL_QTY) = Format(ss.qty, "#,##0")
                        r.Item(SBL_RETURN_COL_PRICE) = Format(ss.price, "#,##0.00#")
                    End If
                Next
            End If
            ' The first booked stock is preselected so that the cancel inputs have a value; -1
            ' clears it when nothing is booked.
            If cbbCancelStock.Items.Count > 0 Then
                cbbCancelStock.SelectedIndex = 0
            Else
                cbbCancelStock.SelectedIndex = -1
            End If
        Catch ex As Exception
            writeError("GetSBLPositions failed : " & ex.Message & "[" & temp & "]", False)
        Finally
            ' Redraw is restored in Finally, so the grid repaints even after a failure.
            c1fgPositionAvil.Redraw = True
            PostUpdateSBLPositionCallback()
        End Try
    End Sub

    Public Sub UpdateSBLPositionCallback(ByVal iResult As IAsyncResult)
        ' Cancel-tab counterpart of UpdateSBLCallback: it shows the loaded text for a second and
        ' re-enables the cancel inputs when an account is set.
        If InvokeRequired Then Me.Invoke(New AsyncCallback(AddressOf UpdateSBLPositionCallback), iResult) : Exit Sub
        Try
            labCancelLoading.ForeColor = Drawing.Color.Green
            labCancelLoading.Text = lloaded(langCode)
            Threading.Thread.Sleep(1000)
            labCancelLoading.Text = ""
            If cbbCancelAccount.Text <> "" Then
                cbbCancelAccount.Enabled = True
                cbbCancelType.Enabled = True
                cbbCancelStock.Enabled = True
                txtCancelQuantityNum.Enabled = True
                btnCancelSubmit.Enabled = True
            End If
            CType(iResult, _UpdateSBLPosition).EndInvoke(iResult)
        Catch ex As Exception

        End Try
    End Sub
    Public Sub PostUpdateSBLPositionCallback()

    End Sub

    Public Sub UpdateSBLCollateral()
        ' Same UI-thread re-entry as UpdateSBL.
        If InvokeRequired Then Me.Invoke(New _UpdateSBLCollateral(AddressOf UpdateSBLCollateral)) : Exit Sub
        Dim temp As String = ""
        Dim labI As Integer = 0
        Dim reply() As String
        Dim i As Integer
        Dim r As Row
        Try
            c1fgSBLCollateral.Redraw = False
            c1fgSBLCollateral.Rows.Count = c1fgSBLCollateral.Rows.Fixed
            updateLoadingText(labI, 2)
            ' Without an account, temp stays empty and splits into one empty field. reply.Length >
            ' 0 still holds, but the account check below fails and nothing is shown.
            If SBLAcct IsNot Nothing Then
                temp = SATSws.GetSBLCollaterals(SBLAcct.ACCode)
            End If
            temp = temp.Replace("~:~", Chr(4))
            reply = temp.Split(Chr(4))
            c1fgSBLCollateral.Rows.Count = c1fgSBLCollateral.Rows.Fixed
            If reply.Length > 0 Then
                ' The reply starts with a five-field header: account code, then total, settled,
                ' unsettled and today amounts. The header is used only when its account matches
                ' the current SBL account.
                If SBLAcct IsNot Nothing AndAlso reply(0) = SBLAcct.ACCode Then
                    labCollateralSettledD.Text = Format(CDbl(reply(2)), "#,##0.00")
                    labCollateralUnsettledD.Text = Format(CDbl(reply(3)), "#,##0.00")
                    labCollateralTodayD.Text = Format(CDbl(reply(4)), "#,##0.00")
                    labCollateralTotalD.Text = Format(CDbl(reply(1)), "#,##0.00")

                    ' Collateral records are seven fields each, from index 5; e.g. 19 fields give
                    ' i = 5 and 12, two rows. A zero in field 2 marks cash, shown with the amount
                    ' from field 4. Otherwise field 2 is shown as the item and field 3 as an
                    ' integer quantity.
                    For i = 5 To reply.Length - 1 Step 7
                        r = c1fgSBLCollateral.Rows.Add()
                        r.Item(0) = CInt(reply(0 + i))
                        If CInt(reply(2 + i)) = 0 Then
                            r.Item(1) = "Cash Collateral"
                            r.Item(2) = Format(CDbl(reply(4 + i)), "#,##0.00")
                        Else
                            r.Item(1) = reply(2 + i)
                            r.Item(2) = Format(CInt(reply(3 + i)), "#,##0")
                        End If
                        ' Field 6 is a status letter turned into text for column 3, while column 4
                        ' keeps the raw letter. A letter outside C, M, B, U and S leaves column 3
                        ' empty.
                        If reply(6 + i) = "C" Then
                            r.Item(3) = "Settled"
                        ElseIf reply(6 + i) = "M" Then
                            r.Item(3) = "Unsettled"
                        ElseIf reply(6 + i) = "B" Then
                            r.Item(3) = "For Booking Stock"
                        ElseIf reply(6 + i) = "U" Then
                            r.Item(3) = "For Outstanding Trades"
                        ElseIf reply(6 + i) = "S" Then
                            r.Item(3) = "For Done Trades"
                        End If
                        r.Item(4) = reply(6 + i)
                    Next
                End If
            End If
            c1fgSBLCollateral.Redraw = True
        Catch ex As Exception
            writeError("GetSBLCollateral failed : " & ex.ToString & "[" & temp & "]", False)
        Finally
            PostUpdateSBLCollateralCallback()
        End Try
    End Sub
    Public Sub UpdateSBLCollateralCallback(ByVal iResult As IAsyncResult)
        ' Collateral callback; unlike the booking tabs, it re-enables no inputs.
        If InvokeRequired Then Me.Invoke(New AsyncCallback(AddressOf UpdateSBLCollateralCallback), iResult) : Exit Sub
        Try
            labColLoading.ForeColor = Drawing.Color.Green
            labColLoading.Text = lloaded(langCode)
            Threading.Thread.Sleep(1000)
            labColLoading.Text = ""
            CType(iResult, _UpdateSBLCollateral).EndInvoke(iResult)
        Catch ex As Exception

        End Try
    End Sub
    Public Sub PostUpdateSBLCollateralCallback()

    End Sub

    Public Sub UpdateCombinePosition()
        ' Same UI-thread re-entry; this loader has no Try block, so exceptions reach its caller.
        If InvokeRequired Then Me.Invoke(New _UpdateCombinePosition(AddressOf UpdateCombinePosition)) : Exit Sub
        Dim labI As Integer = 0

        ' With no SBL account, the grid is only cleared and no loading text is shown.
        If IsNothing(SBLAcct) Then
            c1fgCombinePosition.Rows.Count = c1fgCombinePosition.Rows.Fixed
            Exit Sub
        End If


        updateLoadingText(labI, 3)

        c1fgCombinePosition.Redraw = False
        c1fgCombinePosition.Rows.Count = c1fgCombinePosition.Rows.Fixed

        Dim i As Integer = 0
        ' Builds rows from cSBLPosition already held in memory, with no server call of its own.
        For Each Key As clsCompoundShortSell In cSBLPosition.Values
            Dim tempAcct As String
            tempAcct = cbbPosAccount.Text
            ' An empty account box is replaced by the literal "ABC" before filtering.
            If tempAcct = "" Then tempAcct = "ABC"
            If cSBLPosition.FilterCondition(Key, tempAcct, userID, False) Then
                ' Looks for the stock's row in column 0 from row 1, full match and
                ' case-insensitive, so each stock gets one row that later records add to.
                i = c1fgCombinePosition.FindRow(CStr(Key.sctycode), 1, 0, False, True, False)
                Dim r As Row
                ' A new row starts its quantity and price columns at 0 so that the additions and
                ' averages below have numbers to work on.
                If i = -1 Then
                    r = c1fgCombinePosition.Rows.Add()
                    r.Item(0) = Key.sctycode
                    r.Item(1) = 0
                    r.Item(2) = 0
                    r.Item(3) = 0
                    r.Item(4) = 0
                    r.Item(5) = 0
                    r.Item(7) = 0
                    r.Item(8) = 0
                    r.Item(9) = 0
                    r.Item(SBL_COMBINE_COL_PRICE_BUYBACK) = 0
                    r.Item(SBL_COMBINE_COL_PRICE_OUTSTANDING_SELL) = 0
                    r.Item(SBL_COMBINE_COL_PRICE_DONE_SELL) = 0
                    r.Item(SBL_COMBINE_COL_PRICE_OUTSTANDING_BUY) = 0
                    r.Item(SBL_COMBINE_COL_PRICE_DONE_BUY) = 0
                    r.Item(SBL_COMBINE_COL_SETTLE) = 0
                    r.Item(SBL_COMBINE_COL_UNSETTLE) = 0
                Else
                    r = c1fgCombinePosition.Rows.Item(i)
                End If
                ' The first matching class wins. A booking sets columns 1 and 8; done sells add to
                ' column 2 and set columns 5 and the done-sell price. Outstanding sells record
                ' column 4 and add to column 2 only when outstanding is included. Buy-backs do the
                ' same into columns 3, 7 and 6. Settled and unsettled entries that are not done
                ' add to column 2.
                If cSBLPosition.isBookingOrder(Key) = True Then

                    r.Item(1) = Key.qty
                    r.Item(8) = Format(Key.price, "#,##0.00#")
                ElseIf cSBLPosition.isShortSellDoneOrder(Key) = True Then
                    r.Item(2) = r.Item(2) + Key.qty
                    r.Item(5) = Key.qty
                    r.Item(SBL_COMBINE_COL_PRICE_DONE_SELL) = Format(Key.price, "#,##0.00#")
                ElseIf cSBLPosition.isShortSellOutstandingOrder(Key) = True Then
                    If cbIncludeOutstanding.Checked = True Then
                        r.Item(2) = r.Item(2) + Key.qty
                    End If
                    r.Item(4) = Key.qty
                    r.Item(SBL_COMBINE_COL_PRICE_OUTSTANDING_SELL) = Format(Key.price, "#,##0.00#")
                ElseIf cSBLPosition.isBuyBackDoneOrder(Key) = True Then
                    r.Item(3) = r.Item(3) + Key.qty
                    r.Item(7) = Key.qty
                    r.Item(SBL_COMBINE_COL_PRICE_DONE_BUY) = Format(Key.price, "#,##0.00#")
                ElseIf cSBLPosition.isBuyBackOutstandingOrder(Key) = True Then
                    If cbIncludeOutstanding.Checked = True Then
                        r.Item(3) = r.Item(3) + Key.qty
                    End If
                    r.Item(6) = Key.qty
                    r.Item(SBL_COMBINE_COL_PRICE_OUTSTANDING_BUY) = Format(Key.price, "#,##0.00#")
                ElseIf cSBLPosition.isUnsettledOrder(Key) = True AndAlso cSBLPosition.isDoneOrder(Key) = False Then
                    r.Item(2) = r.Item(2) + Key.qty
                    r.Item(SBL_COMBINE_COL_UNSETTLE) = Key.qty
                ElseIf cSBLPosition.isSettledOrder(Key) = True AndAlso cSBLPosition.isDoneOrder(Key) = False Then
                    r.Item(2) = r.Item(2) + Key.qty
                    r.Item(SBL_COMBINE_COL_SETTLE) = Key.qty
                End If

                ' With outstanding orders included, column 9 and the buy-back price are
                ' quantity-weighted averages of done and outstanding prices; e.g. 2,000 done at
                ' 10.00 and 1,000 outstanding at 11.50 give (20000 + 11500) / 3000 = 10.50. They
                ' are recomputed after every record, so the final value covers all of the stock's
                ' records.
                If cbIncludeOutstanding.Checked = True Then
                    r.Item(9) = Format((r.Item(5) * r.Item(SBL_COMBINE_COL_PRICE_DONE_SELL) + r.Item(4) * r.Item(SBL_COMBINE_COL_PRICE_OUTSTANDING_SELL)) / (r.Item(5) + r.Item(4)), "#,##0.00#")
                    r.Item(SBL_COMBINE_COL_PRICE_BUYBACK) = Format((r.Item(7) * r.Item(SBL_COMBINE_COL_PRICE_DONE_BUY) + r.Item(6) * r.Item(SBL_COMBINE_COL_PRICE_OUTSTANDING_BUY)) / (r.Item(7) + r.Item(6)), "#,##0.00#")
                Else
                    ' Without outstanding orders, the displayed prices are just the done prices.
                    r.Item(9) = Format(r.Item(SBL_COMBINE_COL_PRICE_DONE_SELL), "#,##0.00#")
                    r.Item(SBL_COMBINE_COL_PRICE_BUYBACK) = Format(r.Item(SBL_COMBINE_COL_PRICE_DONE_BUY), "#,##0.00#")
                End If
            End If
        Next
        ' Rows are added in dictionary order, so the grid is sorted by stock code at the end.
        c1fgCombinePosition.Sort(SortFlags.Ascending, 0)
        c1fgCombinePosition.Redraw = True


        PostUpdateCombinePositionCallback()

    End Sub

    Public Sub UpdateCombinePositionCallback(ByVal iResult As IAsyncResult)
        ' Position-tab callback; it shows the loaded text for a second and re-enables nothing.
        If InvokeRequired Then Me.Invoke(New AsyncCallback(AddressOf UpdateCombinePositionCallback), iResult) : Exit Sub
        Try

            labPosLoading.ForeColor = Drawing.Color.Green
            labPosLoading.Text = lloaded(langCode)
            Threading.Thread.Sleep(1000)
            labPosLoading.Text = ""
            CType(iResult, _UpdateCombinePosition).EndInvoke(iResult)
        Catch ex As Exception

        End Try
    End Sub

    Public Sub PostUpdateCombinePositionCallback()

    End Sub

    ''' <summary>
    ''' Locks every account selector, refresh button and booking/cancel input and clears both
    ''' quantity boxes, so nothing can be submitted while the account is being set. All four tabs
    ''' then get the same account text.
    ''' </summary>
    Private Sub GetAcct(ByVal acct As String)
        cbbInAccount.Enabled = False
        cbbCancelAccount.Enabled = False
        cbbColAccount.Enabled = False
        cbbPosAccount.Enabled = False
        btnPosRefresh.Enabled = False
        btnColRefresh.Enabled = False
        cbbInStock.Enabled = False
        cbbInType.Enabled = False
        txtInQuantityNum.Enabled = False
        txtInQuantityNum.Text = ""
        btnInSubmit.Enabled = False
        cbbCancelStock.Enabled = False
        cbbCancelType.Enabled = False
        txtCancelQuantityNum.Enabled = False
        txtCancelQuantityNum.Text = ""
        btnCancelSubmit.Enabled = False

        cbbColAccount.Text = acct
        cbbPosAccount.Text = acct
        cbbInAccount.Text = acct
        cbbCancelAccount.Text = acct

        Dim tempAcct As _setOperatingAccount
        tempAcct = New _setOperatingAccount(AddressOf setOperatingAccount)
        ' setOperatingAccount starts on a pool thread once for the SBL account type and once for
        ' the order account type. There is no ordering between the two calls, and GetAcct returns
        ' before either finishes.
        tempAcct.BeginInvoke(acct, OperatingAccountType.SBLAccount, Nothing, Nothing)
        tabMain.Select()
        tempAcct = New _setOperatingAccount(AddressOf setOperatingAccount)
        tempAcct.BeginInvoke(acct, OperatingAccountType.OrderAccount, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Books the chosen stock for the SBL account. Whole lots only; "Y" is success. The SBL book of
    ''' the order panel and the four tabs here are reloaded afterwards.
    ''' </summary>
    Private Sub btnInSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInSubmit.Click
        Try
            If Not isValidBooking(cbbInStock.Text, txtInQuantityNum) Then Exit Sub
            ' The CLng conversion is reached only after isValidBooking has confirmed a positive
            ' numeric whole-lot quantity and a non-null SBLAcct.
            Dim ret As String = SATSws.InputSBLBooking(SBLAcct.ACCode, SBLAcct.AECode, cbbInStock.Text, CLng(txtInQuantityNum.Text), userID, "PELDEVIO.NET")
            If ret <> "Y" Then
                writeError("InputSBLBooking failed : [" & ret & "]", False)
                Msgbox(Me, lmiscError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End If
            ' The refresh runs after success and after a rejected reply alike, so the tabs show
            ' what the server now holds.
            RefreshBooking()
        Catch ex As Exception
            writeError("frmSBLBooking:btnInSubmit_Click - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Gives back part or all of a booking; the quantity may not exceed what the cancel tab shows
    ''' as booked for that stock.
    ''' </summary>
    Private Sub btnCancelSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelSubmit.Click
        Try
            If Not isValidBooking(cbbCancelStock.Text, txtCancelQuantityNum) Then Exit Sub
            Dim bookedQty As Long = 0
            ' bookedQty comes from the last grid row whose code matches. A stock not in the grid
            ' leaves it at 0, so any positive quantity is refused.
            For i As Integer = c1fgPositionAvil.Rows.Fixed To c1fgPositionAvil.Rows.Count - 1
                If CStr(c1fgPositionAvil(i, SBL_RETURN_COL_CODE)) = cbbCancelStock.Text Then bookedQty = CLng(c1fgPositionAvil(i, SBL_RETURN_COL_QTY))
            Next
            ' For example, 1,500 booked and 2,000 entered gives a warning, and the box takes focus
            ' without a call being made.
            If CLng(txtCancelQuantityNum.Text) > bookedQty Then
                Msgbox(Me, lBookedQtyNotEnough(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                txtCancelQuantityNum.Focus()
                Exit Sub
            End If
            Dim ret As String = SATSws.ReturnSBLBooking(SBLAcct.ACCode, SBLAcct.AECode, cbbCancelStock.Text, CLng(txtCancelQuantityNum.Text), userID, "PELDEVIO.NET")
            If ret <> "Y" Then
                writeError("ReturnSBLBooking failed : [" & ret & "]", False)
                Msgbox(Me, lmiscError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End If
            ' The refresh runs whatever the service replied.
            RefreshBooking()
        Catch ex As Exception
            writeError("frmSBLBooking:btnCancelSubmit_Click - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' The checks both booking buttons share: action rights, a loaded SBL account, a stock, and a
    ''' positive quantity in whole lots (lot size from feed fid 15).
    ''' </summary>
    Private Function isValidBooking(ByVal stock As String, ByVal txtQty As TextBox) As Boolean
        ' Checks run in order, and the first failure shows its message and returns False.
        If shouldActionBlock() Then
            Msgbox(Me, lactionBlocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return False
        End If
        If IsNothing(SBLAcct) OrElse stock = "" Then
            Msgbox(Me, laccountNotTradable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End If
        ' OrElse short-circuits, so CLng runs only on numeric text. With a lot of 500, 1,200 gives
        ' 1200 Mod 500 = 200 and is refused, while 1,500 gives 0 and passes. A lot size of 0 makes
        ' Mod throw, which the calling button's Try catches.
        If Not IsNumeric(txtQty.Text) OrElse CLng(txtQty.Text) <= 0 OrElse _
            CLng(txtQty.Text) Mod CLng(cDCr.getRecord(Nothing, SEHKFeed, stock, FID_LOT_SIZE)) <> 0 Then
            Msgbox(Me, linvalidQuantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            txtQty.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' As after an SBL return (frmSBLReturn): the order panel reloads its SBL book, and the SBL
    ''' account is fetched again, which refreshes the four tabs through setSBLAccountCallback.
    ''' </summary>
    Private Sub RefreshBooking()
        ' The SBL book is reloaded on whichever order panel matches the current display type.
        If displayType = DisplayEnum.Simple Then
            fSimpleOrderBook.CtlTrading1.RefreshSBLOrder()
        Else
            fFull.CtlTrading1.RefreshSBLOrder()
        End If
        ' SBLAcct is non-null here because both callers pass isValidBooking first.
        GetAcct(SBLAcct.ACCode)
    End Sub
    ''' <summary>
    ''' Shows the reset form, then loads through the operating account first, or else the SBL
    ''' account. GetAcct leaves the reloads to the account callbacks.
    ''' </summary>
    Public Overloads Sub Show()
        ResetMe()
        MyBase.Show()
        Dim _updateSBLAvil As _UpdateSBL
        If IsNothing(operatingAcct) = False Then
            GetAcct(operatingAcct.ACCode)
        ElseIf IsNothing(SBLAcct) = False Then
            GetAcct(SBLAcct.ACCode)
        Else
            ' With no account at all, the inputs stay disabled and only the available-stock list
            ' is loaded, asynchronously.
            cbbInStock.Enabled = False
            txtInQuantityNum.Enabled = False
            cbbCancelStock.Enabled = False
            txtCancelQuantityNum.Enabled = False

            btnInSubmit.Enabled = False
            btnCancelSubmit.Enabled = False

            _updateSBLAvil = New _UpdateSBL(AddressOf UpdateSBL)
            ' The delegate itself is passed as the async state object.
            _updateSBLAvil.BeginInvoke(AddressOf UpdateSBLCallback, _updateSBLAvil)
        End If

        ' Both type combos are refilled on every Show with the normal and large booking entries,
        ' in the current language, starting on normal.
        cbbInType.Items.Clear()
        cbbInType.Items.Add(lNormalBook(langCode))
        cbbInType.Items.Add(lLargeBook(langCode))
        cbbInType.SelectedIndex = 0

        cbbCancelType.Items.Clear()
        cbbCancelType.Items.Add(lNormalBook(langCode))
        cbbCancelType.Items.Add(lLargeBook(langCode))
        cbbCancelType.SelectedIndex = 0

        Dim promoMsg As String
        ' The promotion text is fetched synchronously on each Show.
        promoMsg = SATSws.GetPromotionMsg("Short Sell")
        txtPromote.Text = promoMsg

    End Sub
    Private Sub cbbInAccount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cbbInAccount.SelectionChangeCommitted
        ' The committed item is copied into Text before GetAcct, which locks the controls and
        ' spreads that account to all four tabs.
        cbbInAccount.Text = CStr(cbbInAccount.SelectedItem)
        GetAcct(cbbInAccount.Text)
    End Sub

    Private Sub cbbCancelAccount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cbbCancelAccount.SelectionChangeCommitted
        cbbCancelAccount.Text = CStr(cbbCancelAccount.SelectedItem)
        GetAcct(cbbCancelAccount.Text)
    End Sub

    Private Sub cbbColAccount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cbbColAccount.SelectionChangeCommitted
        cbbColAccount.Text = CStr(cbbColAccount.SelectedItem)
        GetAcct(cbbColAccount.Text)
    End Sub

    Private Sub frmSBLBooking_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Column widths of the available-stock grid are saved under a fixed layout key before
            ' hiding.
            c1fgLayout("fSBLBooking~:~~:~c1fgSBLAvil~:~") = GetColumnWidthString(c1fgSBLAvil)
            Me.Hide()
            If IsNothing(Owner) = False Then
                Owner.Show()
                Owner.BringToFront()
            End If
            ' Closing is cancelled, so the same instance is only hidden and its owner shown again.
            ' If anything above throws, Cancel stays False and the form does close.
            e.Cancel = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub c1fgSBLAvil_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgSBLAvil.Click
        ' Clicks are ignored while actionLock is set.
        If actionLock = True Then Exit Sub
        Try
            If c1fgSBLAvil.ColSel < 2 Then
                ' A click in column 0 or 1 selects the stock combo item for that row; row 1 maps
                ' to item 0, matching the order UpdateSBL adds them. Columns past 2 clear the
                ' selection, and column 2 leaves it unchanged.
                cbbInStock.SelectedIndex = c1fgSBLAvil.Selection.r1 - 1
            ElseIf c1fgSBLAvil.ColSel > 2 Then
                cbbInStock.SelectedIndex = -1
            End If
            UpdateApplyInfo()
        Catch ex As Exception

        End Try
    End Sub
End Class
