' Keeps the IPO, cash-transfer and short-sell grids of the trading control in step with order
' values pushed by the market feeders, and paints the coloured tab headers. updateCallback filters
' feeder values by feeder, key and field id. Under muxUpdateBuffer it either queues a value in
' updateBuffer while ctlUpdateBlocked is set or hands it to processUpdate. processUpdate splits
' the record, stores it through cOrd, cMoneyOrd or cIpoOrd, and marshals the resulting order to
' updateOrder, updateCash or updateIPO on the UI thread. Those methods move a row between the
' outstanding and complete grid of each pair, filling it through setIPOData or setCashData, while
' updateIPO also keeps IpoOrdCnt and IpoTurnover matched to the outstanding IPO rows.
Imports System.Threading

Partial Public Class ctlTrading
    Inherits System.Windows.Forms.UserControl
    Implements iSetText
    Implements iRequester


    ''' <summary>
    ''' Fills one IPO grid row from an order, with labels in the language chosen by langCode.
    ''' updateIPO calls it for both the outstanding and complete grids, on a row it found or has
    ''' just inserted.
    ''' </summary>
    Private Sub setIPOData(ByVal ord As clsSimpleOrder, ByVal row As C1.Win.C1FlexGrid.Row)
        Try
            Dim ipo As clsIPOEntry
            Try
                ' The IPO entry for the stock is read while holding clsIPO.muxUpdateIPO. If the
                ' lookup throws, ipo stays Nothing and the amount column is left blank below.
                clsIPO.muxUpdateIPO.WaitOne()
                ipo = cIPO(ord.stkCode)
            Catch ex As Exception

            Finally
                clsIPO.muxUpdateIPO.ReleaseMutex()
            End Try


            row.Item(columnName.account) = ord.acCode
            ' The name is written only when the account is known, so an unknown code leaves any
            ' earlier name in a reused row.
            If Not IsNothing(cAct.getAccount(Trim(ord.acCode))) Then
                row.Item(columnName.name) = cAct.getAccount(Trim(ord.acCode)).DisplayName
            End If
            row.Item(columnName.ae) = ord.aeCode
            If Not IsNothing(ipo) Then
                ' Amount is the IPO entry's value for the ordered quantity, shown with two or
                ' three decimals, e.g. 1234.5 shows as 1,234.50. updateIPO reads this text back to
                ' take it off the turnover.
                row.Item(columnName.amount) = Format(ipo.GetAmount(ord.qty), "#,##0.00#")
            Else
                row.Item(columnName.amount) = ""
            End If
            row.Item(columnName.RefNo) = ord.inNum
            row.Item(columnName.inputter) = ord.inputer
            row.Item(columnName.discount) = Format(ord.dnPrc, "#,##0.00#") & "%"
            row.Item(columnName.qty) = Format(ord.qty, "#,##0")
            row.Item(columnName.progress) = ord.ordProg
            ' Status tests run in this order and the first match wins. Hold and outstanding orders
            ' both show as processing, and an order matching none shows its raw progress code.
            If (cIpoOrd.isHoldOrder(ord)) Then
                row.Item(columnName.status) = lprocessing(langCode)
            ElseIf (cIpoOrd.isRejectOrder(ord)) Then
                row.Item(columnName.status) = lreject(langCode)
            ElseIf (cIpoOrd.isAcceptOrder(ord)) Then
                row.Item(columnName.status) = laccept(langCode)
            ElseIf (cIpoOrd.isOutstandOrder(ord)) Then
                row.Item(columnName.status) = lprocessing(langCode)
            ElseIf (cIpoOrd.isCancelOrder(ord)) Then
                row.Item(columnName.status) = lcancel(langCode)
            Else
                row.Item(columnName.status) = ord.ordProg
            End If
            row.Item(columnName.stockCode) = ord.stkCode
            row.Item(columnName.orderTime) = ord.ordTime
            row.Item(columnName.Side) = ord.Side
            ' Margin type also takes the first matching test. If none matches, the Margin column
            ' keeps whatever it held.
            If cIpoOrd.isFullOrder(ord) Then
                row.Item(columnName.Margin) = "FULL"
            ElseIf cIpoOrd.isMargin90Order(ord) Then
                row.Item(columnName.Margin) = "90%Margin"
            ElseIf cIpoOrd.isMargin95Order(ord) Then
                row.Item(columnName.Margin) = "95%Margin"
            ElseIf cIpoOrd.isMargin100Order(ord) Then
                row.Item(columnName.Margin) = "100%Margin"
            ElseIf cIpoOrd.isMarginPercentageOrder(ord) Then
                ' For a percentage margin, Side carries the tens digit of the percentage: Side 9
                ' gives "90%Margin" and Side 0 gives FULL. A Side that CInt cannot convert throws,
                ' and the catch below logs it before withdrawBy is written.
                If CInt(ord.Side) = 0 Then
                    row.Item(columnName.Margin) = "FULL"
                Else
                    row.Item(columnName.Margin) = ord.Side & "0%Margin"
                End If
            End If
            row.Item(columnName.withdrawBy) = ord.withdrawBy

        Catch ex As Exception
            ' A failure is logged and the row keeps the columns already written.
            writeError("setIPOData - " & ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' Turns a one-letter account-type code into its label in the current language, ignoring case,
    ''' so "s" gives lstock(langCode). B and D both map to the bank label, and an unknown code comes
    ''' back upper-cased, e.g. "z" gives "Z".
    ''' </summary>
    Public Function getAccountType(ByVal inShortName As String) As String
        Dim retStr As Object
        ' Starting from the upper-cased input means the catch still returns the code itself if a
        ' label lookup fails.
        retStr = inShortName.ToUpper
        Try
            Select Case UCase(inShortName)
                Case "S"
                    retStr = lstock(langCode)
                Case "F"
                    retStr = lfutures(langCode)
                Case "O"
                    retStr = lstockOption(langCode)
                Case "V"
                    retStr = lforeignFutures(langCode)
                Case "K"
                    retStr = lforeignStock(langCode)
                Case "L"
                    retStr = lloan(langCode)
                Case "X"
                    retStr = lforeignExchange(langCode)
                Case "B"
                    retStr = lbank(langCode)
                Case "D"
                    retStr = lbank(langCode)
                Case "C"
                    retStr = lchequeClient(langCode)
                Case "A"
                    retStr = lchequeAE(langCode)
                Case Else
                    retStr = UCase(inShortName)

            End Select
            Return retStr
        Catch ex As Exception
            Return retStr
        End Try
    End Function
    ''' <summary>
    ''' Fills one cash-transfer row. updateCash uses it for both the trading and complete grids.
    ''' </summary>
    Private Sub setCashData(ByVal ord As clsSimpleOrder, ByVal row As C1.Win.C1FlexGrid.Row)
        Try
            row.Item(colNameCash.account) = ord.acCode
            If Not IsNothing(cAct.getAccount(ord.acCode)) Then
                row.Item(colNameCash.name) = cAct.getAccount(ord.acCode).DisplayName
            End If
            row.Item(colNameCash.ae) = ord.aeCode
            ' The All check box is ticked exactly when the order price is zero.
            row.Item(colNameCash.All) = (ord.ordPrc = 0)
            row.Item(colNameCash.amount) = Format(ord.ordPrc, "#,##0.00")
            row.Item(colNameCash.progress) = ord.ordProg
            row.Item(colNameCash.RefNo) = ord.inNum
            row.Item(colNameCash.inputter) = ord.inputer
            row.Item(colNameCash.withdrawBy) = ord.withdrawBy
            row.Item(colNameCash.orderTime) = ord.ordTime

            Dim d() As String
            ' The message joins from-type, to-type, gross amount and charges with "->". For
            ' example, "S->B->1000->5" gives from stock, to bank, gross 1000 and charges 5. With
            ' fewer than four parts the indexing throws, and the catch logs it with the status
            ' left unset.
            d = Split(ord.msg, "->")
            row.Item(colNameCash.fromAccount) = getAccountType(d(0))
            row.Item(colNameCash.toAccount) = getAccountType(d(1))
            row.Item(colNameCash.grossAmount) = d(2)
            row.Item(colNameCash.charges) = d(3)


            ' The first matching status test wins, and an order matching none shows its raw
            ' progress code.
            If cMoneyOrd.isAcceptedOrder(ord) Then
                row.Item(colNameCash.status) = laccept(langCode)
            ElseIf cMoneyOrd.isRejectOrder(ord) Then
                row.Item(colNameCash.status) = lreject(langCode)
            ElseIf cMoneyOrd.isCancelOrder(ord) Then
                row.Item(colNameCash.status) = lcancel(langCode)
            ElseIf cMoneyOrd.isOutstandingOrder(ord) Then
                row.Item(colNameCash.status) = lprocessing(langCode)
            Else
                row.Item(colNameCash.status) = ord.ordProg
            End If
        Catch ex As Exception
            writeError("setIPOData - " & ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' Fills one short-sell row and derives a position label from the status letter together with
    ''' the order number.
    ''' </summary>
    Private Sub setSBLPositionData(ByVal ord As clsSimpleShortSell, ByVal row As C1.Win.C1FlexGrid.Row)
        Try

            row.Item(colNameSBL.account) = ord.accode
            row.Item(colNameSBL.sctycode) = ord.sctycode
            row.Item(colNameSBL.quantity) = ord.qty
            row.Item(colNameSBL.amount) = Format(ord.price, "#,##0.00#")
            row.Item(colNameSBL.ordstatus) = ord.status
            If (ord.status = "S" And ord.orderNo <= 0) Then
                row.Item(colNameSBL.position) = "Settled"
            ElseIf (ord.status = "P" Or ord.status = "R") Then
                row.Item(colNameSBL.position) = "UnSettled"
            ElseIf (ord.status = "S" And ord.orderNo > 0) Then
                row.Item(colNameSBL.position) = "Done Order"
            ElseIf (ord.status = "U" And ord.orderNo >= 0) Then
                row.Item(colNameSBL.position) = "OutStanding Order"
            ElseIf (ord.status = "H" And ord.orderNo >= 0) Then
                row.Item(colNameSBL.position) = "Booking Stock"
            ElseIf (ord.status = "B" And ord.orderNo >= 0) Then
                row.Item(colNameSBL.position) = "Booking Stock (c/f)"
            ElseIf (ord.status = "I" And ord.orderNo >= 0) Then
                row.Item(colNameSBL.position) = "Submited Order"
            ElseIf (ord.status = "J" And ord.orderNo >= 0) Then
                row.Item(colNameSBL.position) = "Submited Order"
            End If

        Catch ex As Exception
            writeError("setSBLPosition - " & ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' Fills one short-sell return row. The condition is localised for O, C, D and R, and any other
    ''' status letter leaves the condition column unchanged.
    ''' </summary>
    Private Sub setSBLReturnData(ByVal ord As clsAShortSellReturn, ByVal row As C1.Win.C1FlexGrid.Row)

        Try

            row.Item(colNameSBLRT.account) = ord.accode
            row.Item(colNameSBLRT.stockCode) = ord.sctycode
            row.Item(colNameSBLRT.quantity) = ord.qty
            row.Item(colNameSBLRT.orderNo) = ord.orderno
            row.Item(colNameSBLRT.time) = ord.ordtime
            row.Item(colNameSBLRT.AE) = ord.aecode
            row.Item(colNameSBLRT.status) = ord.ordstatus
            If (ord.ordstatus = "O") Then
                row.Item(colNameSBLRT.condition) = loutstanding(langCode)
            ElseIf (ord.ordstatus = "C") Then
                row.Item(colNameSBLRT.condition) = lcancel(langCode)
            ElseIf (ord.ordstatus = "D") Then
                row.Item(colNameSBLRT.condition) = lprocessed(langCode)
            ElseIf (ord.ordstatus = "R") Then
                row.Item(colNameSBLRT.condition) = lreject(langCode)
            End If

        Catch ex As Exception
            writeError("setSBLReturn - " & ex.Message, False)
        End Try

    End Sub

    ''' <summary>
    ''' Applies one IPO order to the grids on the UI thread, matching rows by reference number. An
    ''' order not yet processed lives in c1fgIPOOutstanding and counts in IpoOrdCnt and IpoTurnover.
    ''' Any other order leaves that grid and is shown in c1fgIPOComplete unless it is a cancel.
    ''' </summary>
    Public Sub updateIPO(ByVal ord As clsSimpleOrder)

        Try
            If cIpoOrd.isNonProcessedOrder(ord) = True Then

                Dim rowIndex As Integer
                ' An order already shown as complete is left alone, so a later non-processed
                ' update for it does not move it back.
                rowIndex = c1fgIPOComplete.FindRow(ord.inNum, 0, columnName.RefNo, False)
                If rowIndex <> -1 Then
                    Exit Sub
                End If

                Dim row As C1.Win.C1FlexGrid.Row
                rowIndex = c1fgIPOOutstanding.FindRow(ord.inNum, 0, columnName.RefNo, False)
                If rowIndex <> -1 Then
                    row = c1fgIPOOutstanding.Rows(rowIndex)
                    ' Updating an existing row first takes its old amount out of the totals. The
                    ' new amount is added back below, so repeated updates of one order never count
                    ' it twice.
                    IpoOrdCnt -= 1
                    If CStr(row.Item(columnName.amount)) <> "" Then IpoTurnover -= CDbl(row.Item(columnName.amount))
                Else
                    ' New rows go just under the fixed header rows, so the latest order is on top.
                    row = c1fgIPOOutstanding.Rows.Insert(c1fgIPOOutstanding.Rows.Fixed)
                End If

                Call setIPOData(ord, row)

                ' A found row's amount was taken off above, so the count and turnover follow the
                ' outstanding rows.
                IpoOrdCnt += 1
                Dim ipo As clsIPOEntry
                Try
                    clsIPO.muxUpdateIPO.WaitOne()
                    ipo = cIPO(ord.stkCode)
                Catch ex As Exception

                Finally
                    clsIPO.muxUpdateIPO.ReleaseMutex()
                End Try

                If Not IsNothing(ipo) Then
                    ' The turnover adds the amount as formatted text parsed back, so it rounds
                    ' exactly like the grid cell that is subtracted later. For example, 100.12345
                    ' adds 100.123, the value the cell holds.
                    IpoTurnover += CDbl(Format(ipo.GetAmount(ord.qty), "#,##0.00#"))
                End If


                ' The label shows the turnover without decimals and the count, e.g. "Turnover:
                ' 1,500 (3)".
                labIPOTurnover.Text = "Turnover: " & Format(IpoTurnover, "#,##0") & " (" & IpoOrdCnt & ")"

            Else
                Dim rowIndex As Integer
                rowIndex = c1fgIPOOutstanding.FindRow(ord.inNum, 0, columnName.RefNo, False)
                If rowIndex <> -1 Then
                    ' Leaving the outstanding grid takes the order out of the count and turnover.
                    IpoOrdCnt -= 1
                    If CStr(c1fgIPOOutstanding(rowIndex, columnName.amount)) <> "" Then IpoTurnover -= CDbl(c1fgIPOOutstanding(rowIndex, columnName.amount))
                    labIPOTurnover.Text = "Turnover: " & Format(IpoTurnover, "#,##0") & " (" & IpoOrdCnt & ")"
                    c1fgIPOOutstanding.Rows.Remove(rowIndex)

                End If


                ' The complete grid is updated whether or not the order was found in the
                ' outstanding grid.
                rowIndex = c1fgIPOComplete.FindRow(ord.inNum, 0, columnName.RefNo, False)
                ' A cancelled order only loses its complete row.
                If cIpoOrd.isCancelOrder(ord) Then
                    If rowIndex <> -1 Then c1fgIPOComplete.Rows.Remove(rowIndex)
                Else

                    Dim row As C1.Win.C1FlexGrid.Row
                    ' A complete row is reused when found, otherwise a new one is inserted at the
                    ' top.
                    If rowIndex <> -1 Then
                        row = c1fgIPOComplete.Rows(rowIndex)
                    Else
                        row = c1fgIPOComplete.Rows.Insert(c1fgIPOComplete.Rows.Fixed)
                    End If
                    Call setIPOData(ord, row)
                End If
            End If
        Catch ex As Exception
            writeError("Error in updating IPO. - " & ex.Message, False)
        End Try

    End Sub
    ''' <summary>
    ''' Follows the flow of updateIPO for cash-transfer orders, without totals. Outstanding requests
    ''' stay in c1fgCashTrading unless already complete. Other requests are removed from it and
    ''' added or refreshed in c1fgCashComplete, cancels included.
    ''' </summary>
    Public Sub updateCash(ByVal ord As clsSimpleOrder)
        Try
            If cMoneyOrd.isOutstandingOrder(ord) = True Then

                Dim rowIndex As Integer
                rowIndex = c1fgCashComplete.FindRow(ord.inNum, 0, columnName.RefNo, False)
                ' A request already in the complete grid is not brought back to the trading grid.
                If rowIndex <> -1 Then
                    Exit Sub
                End If

                Dim row As C1.Win.C1FlexGrid.Row
                rowIndex = c1fgCashTrading.FindRow(ord.inNum, 0, columnName.RefNo, False)
                If rowIndex <> -1 Then
                    row = c1fgCashTrading.Rows(rowIndex)
                Else
                    row = c1fgCashTrading.Rows.Insert(c1fgCashTrading.Rows.Fixed)
                End If

                Call setCashData(ord, row)


            Else
                Dim rowIndex As Integer
                rowIndex = c1fgCashTrading.FindRow(ord.inNum, 0, columnName.RefNo, False)
                If rowIndex <> -1 Then

                    c1fgCashTrading.Rows.Remove(rowIndex)
                End If


                rowIndex = c1fgCashComplete.FindRow(ord.inNum, 0, columnName.RefNo, False)
                Dim row As C1.Win.C1FlexGrid.Row
                If rowIndex <> -1 Then
                    row = c1fgCashComplete.Rows(rowIndex)
                Else
                    row = c1fgCashComplete.Rows.Insert(c1fgCashComplete.Rows.Fixed)
                End If
                Call setCashData(ord, row)


            End If
        Catch ex As Exception
            writeError("Error in updating IPO. - " & ex.Message, False)
        End Try

    End Sub
    ''' <summary>
    ''' Receives feeder values, possibly off the UI thread. STATUS messages set the connection
    ''' flags. Other values pass only when they come from STKADV or MAIADV, are for a key in
    ''' requestKeys, carry field id 1 and are not empty.
    ''' </summary>
    Public Sub updateCallback(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String) Implements iRequester.updateCallback
        Try
            ' A disposed control can no longer accept BeginInvoke calls, so its updates are
            ' dropped.
            If Me.IsDisposed Then
                Exit Sub
            End If
            If IsNothing(Me.Handle) Then
                Exit Sub
            End If
            If key = "STATUS" AndAlso feeder = STKADV Then
                If fid = 1 Then
                    isWDSconnected = True
                Else
                    isWDSconnected = False
                End If
                Exit Sub
            ElseIf key = "STATUS" AndAlso feeder = MAIADV Then
                ' With periodType 1, a MAIADV status does not set isMAIWDSconnected and goes on to
                ' the checks below.
                If periodType <> 1 Then
                    If fid = 1 Then
                        isMAIWDSconnected = True
                    Else
                        isMAIWDSconnected = False
                    End If
                    Exit Sub
                End If

            End If

            If feeder <> STKADV And feeder <> MAIADV Then
                Exit Sub
            End If



            If (requestKeys.IndexOf(key) = -1) Then Exit Sub
            If (fid <> CDbl("1")) Then Exit Sub
            If value = "" Then
                Exit Sub
            End If
            Try
                ' Holding muxUpdateBuffer makes the blocked check and the queue-or-process step
                ' one unit against other holders of the mutex. processUpdate relies on the caller
                ' holding it.
                muxUpdateBuffer.WaitOne()

                If ctlUpdateBlocked Then
                    ' While updates are blocked, values queue in arrival order instead of touching
                    ' the grids.
                    updateBuffer.Add(value)
                Else
                    processUpdate(value)
                End If
            Catch ex As Exception
                writeError("updateCallback:in - " & ex.Message, False)
            Finally
                muxUpdateBuffer.ReleaseMutex()
            End Try
        Catch ex As Exception
            writeError("updateCallback - " & ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' Applies one fid 1 value of the order feeds; the caller holds muxUpdateBuffer. A 25-field
    ''' record (the order layout) whose first field is an order status (ORD_*) is a stock order,
    ''' one whose message holds "->" a money request, any other an IPO application; a value that
    ''' is no such record is a system message. The grids are updated on the UI thread.
    ''' </summary>
    Private Sub processUpdate(ByVal value As String)
        Try
            ' The delimiter is swapped for Chr(4) first, so a single-character Split handles it
            ' whatever its length.
            Dim data() As String = value.Replace(DELIMITER, Chr(4)).Split(Chr(4))
            ' Fewer than 25 fields means a system message. The flag and event tell listeners, the
            ' message list is updated, and a popup is shown only when popMessage is on.
            If data.Length < 25 Then
                hasNewMessage = True
                Me.BeginInvoke(New HaveNewMessageEventHandler(Sub() RaiseEvent HaveNewMessage()))
                Me.BeginInvoke(New _updatePopMessage(AddressOf updateSysMessage), New Object() {value})
                If popMessage Then Me.BeginInvoke(New _updatePopMessage(AddressOf updatePopMessage), New Object() {value})
            ElseIf Array.IndexOf(New String() {ORD_RECEIVE_OK, ORD_PENDING, ORD_INPUT_OK, ORD_MODIFY_OC, ORD_MODIFY_OK, _
                    ORD_MODIFY_RJ, ORD_CANCEL_OK, ORD_CANCEL_RJ, ORD_REJECT, ORD_DONE}, data(0)) <> -1 Then
                ' The Add call runs here, on the calling thread under the mutex. Only the grid
                ' update is marshalled, and BeginInvoke does not wait for it.
                Me.BeginInvoke(New _updateOrder(AddressOf updateOrder), New Object() {cOrd.Add(data)})
            ElseIf data(15).IndexOf(DELIMITER_MONEY) <> -1 Then
                Me.BeginInvoke(New _updateCash(AddressOf updateCash), New Object() {cMoneyOrd.Add(data)})
            Else
                Me.BeginInvoke(New _updateIPO(AddressOf updateIPO), New Object() {cIpoOrd.Add(data)})
            End If
        Catch ex As Exception
            writeError("processUpdate - " & ex.Message & "[" & value & "]", False)
        End Try
    End Sub
    ''' <summary>
    ''' Marks each tab whose page holds a flex grid with at least one data row. It draws the first
    ''' image of ImageList1 16 pixels in from the right edge of the tab header and 2 below its top.
    ''' A control that is not a grid fails the cast and is skipped by the empty catch.
    ''' </summary>
    Private Sub DrawImage(ByVal g As Graphics, ByVal tab As TabControl)
        For i As Integer = 0 To tab.TabCount - 1
            For Each ctl As Control In tab.TabPages(i).Controls
                Try
                    Dim grid As C1.Win.C1FlexGrid.C1FlexGrid
                    grid = CType(ctl, C1.Win.C1FlexGrid.C1FlexGrid)
                    If grid.Rows.Count - grid.Rows.Fixed > 0 Then
                        g.DrawImage(ImageList1.Images(0), tab.GetTabRect(i).Left + tab.GetTabRect(i).Width - 16, tab.GetTabRect(i).Top + 2)
                    End If
                Catch ex As Exception

                End Try
            Next
        Next
    End Sub


    ''' <summary>
    ''' periodType 1 draws the tab in the extended-period colours, and any other value uses the
    ''' normal ones. The pens are disposed after drawing, and the data marker is added on top.
    ''' </summary>
    Private Sub tabStockTrading_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabLStkTrading.DrawItem
        Try
            If periodType = 1 Then
                Using pLight As New Pen(COLOR_EXTEND), pDark As New Pen(COLOR_EXTEND_DARK)
                    DrawTab(e.Graphics, pLight, pDark, CType(sender, TabControl))
                End Using
            Else
                Using pLight As New Pen(COLOR_NORMAL), pDark As New Pen(COLOR_NORMAL_DARK)
                    DrawTab(e.Graphics, pLight, pDark, CType(sender, TabControl))
                End Using
            End If
            DrawImage(e.Graphics, CType(sender, TabControl))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses the same colours as the stock trading tabs, but no data marker is drawn.
    ''' </summary>
    Private Sub tabLStkComplete_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabLStkComplete.DrawItem
        Try
            If periodType = 1 Then
                Using pLight As New Pen(COLOR_EXTEND), pDark As New Pen(COLOR_EXTEND_DARK)
                    DrawTab(e.Graphics, pLight, pDark, CType(sender, TabControl))
                End Using
            Else
                Using pLight As New Pen(COLOR_NORMAL), pDark As New Pen(COLOR_NORMAL_DARK)
                    DrawTab(e.Graphics, pLight, pDark, CType(sender, TabControl))
                End Using
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' IPO tabs are drawn in pink, with the data marker on the trading set.
    ''' </summary>
    Private Sub tabIPOTrading_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabIPOTrading.DrawItem
        Try
            Using pLight As New Pen(Color.Pink), pDark As New Pen(Color.DeepPink)
                DrawTab(e.Graphics, pLight, pDark, CType(sender, TabControl))
            End Using
            DrawImage(e.Graphics, CType(sender, TabControl))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tabIPOComplete_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabIPOComplete.DrawItem
        Try
            Using pLight As New Pen(Color.Pink), pDark As New Pen(Color.DeepPink)
                DrawTab(e.Graphics, pLight, pDark, CType(sender, TabControl))
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The main tab strip uses grey pens and no data marker.
    ''' </summary>
    Private Sub tabMain_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabMain.DrawItem
        Try
            Using pLight As New Pen(Color.LightGray), pDark As New Pen(Color.Gray)
                DrawTab(e.Graphics, pLight, pDark, CType(sender, TabControl))
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Cash tabs are drawn in goldenrod, with the data marker on the trading set only.
    ''' </summary>
    Private Sub tabCashTrading_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabCashTrading.DrawItem
        Try
            Using pLight As New Pen(Color.Goldenrod), pDark As New Pen(Color.DarkGoldenrod)
                DrawTab(e.Graphics, pLight, pDark, CType(sender, TabControl))
            End Using
            DrawImage(e.Graphics, CType(sender, TabControl))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tabCashComplete_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabCashComplete.DrawItem
        Try
            Using pLight As New Pen(Color.Goldenrod), pDark As New Pen(Color.DarkGoldenrod)
                DrawTab(e.Graphics, pLight, pDark, CType(sender, TabControl))
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Placement tabs are drawn in green, with the data marker on the trading set only.
    ''' </summary>
    Private Sub tabPlcTrading_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabPlcTrading.DrawItem
        Try
            Using pLight As New Pen(Color.LightGreen), pDark As New Pen(Color.Green)
                DrawTab(e.Graphics, pLight, pDark, CType(sender, TabControl))
            End Using
            DrawImage(e.Graphics, CType(sender, TabControl))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tabPlcComplete_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabPlcComplete.DrawItem
        Try
            Using pLight As New Pen(Color.LightGreen), pDark As New Pen(Color.Green)
                DrawTab(e.Graphics, pLight, pDark, CType(sender, TabControl))
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Completion callback of an asynchronous _postRecoverIPO call. It first runs
    ''' postFilterRowsCallback on the UI thread and waits for it, then ends the recover call. Any
    ''' exception from either step, including one raised by the recover work, is dropped.
    ''' </summary>
    Private Sub postRecoverIPOCallback(ByVal iResult As System.IAsyncResult)
        Try
            Dim d2 As New _postFilterRowsCallback(AddressOf postFilterRowsCallback)
            EndInvoke(BeginInvoke(d2))
            CType(CType(iResult, System.Runtime.Remoting.Messaging.AsyncResult).AsyncDelegate, _postRecoverIPO).EndInvoke(iResult)
        Catch ex As Exception

        End Try
    End Sub

End Class
