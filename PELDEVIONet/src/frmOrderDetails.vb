' Lists the filled sub-orders of compound orders in a grid, filtered by order number, account,
' inputer or stock, and shows bid and ask totals. Show calls init, which sets the filter check
' boxes under actionLock so their handlers stay quiet, then runs FilterOrders once. FilterOrders
' rebuilds the rows through setRowData and then calls updateStatistics, which sums only the ticked
' rows; a tick edit reruns the sums through AfterEdit. Closing hides the form instead of disposing
' it, so the next Show reuses the same instance. Print and save work from the grid as it is shown.
Imports C1.Win.C1FlexGrid
Imports System.Text.UnicodeEncoding
Imports System.IO
Imports System.ComponentModel
Imports System.Text

Partial Public Class frmOrderDetails
    Inherits frmSimpleSlaveBase
    Implements iSetText

#Region "Declaration"
    ''' <summary>
    ''' Grid column layout; column 0 holds the tick box that decides whether a row counts in the
    ''' statistics, and ORD_COL_SIDE keeps the side code that updateStatistics reads back.
    ''' </summary>
    Private Const ORD_COL_SELECT = 0
    Private Const ORD_COL_ORDER_NO = 1
    Private Const ORD_COL_ACCODE = 2
    Private Const ORD_COL_STOCK_CODE = 3
    Private Const ORD_COL_PRICE = 4
    Private Const ORD_COL_QUANTITY = 5
    Private Const ORD_COL_COUNTER_ID = 6
    Private Const ORD_COL_COUNTER_NAME = 7
    Private Const ORD_COL_TIME = 8
    Private Const ORD_COL_INPUTER = 9
    Private Const ORD_COL_SIDE = 10

#End Region

    Public Overloads Sub Show(Optional ByVal ordNum As String = "")
        init(ordNum)
        MyBase.Show()
    End Sub

    Private Sub init(ByVal ordNum As String)
        txtOrderNo.Text = ordNum
        txtAccount.Text = ""
        txtInputer.Text = ""
        txtStock.Text = ""
        labBidD.Text = ""
        labAskD.Text = ""
        labAvgBidD.Text = ""
        labAvgAskD.Text = ""
        labBidQtyD.Text = ""
        labAskQtyD.Text = ""

        ' actionLock stops each check box handler from filtering on its own, so only the
        ' FilterOrders call below runs.
        actionLock = True
        If ordNum = "" Then
            cbOrderNo.Checked = False
        Else
            cbOrderNo.Checked = True
        End If
        cbAccount.Checked = False
        cbInputer.Checked = False
        cbStock.Checked = False
        actionLock = False
        ' On this thread, as the check boxes filter: the grid and labels changed from a pool
        ' thread corrupt Mono's drawing.
        FilterOrders()
    End Sub


    Public Sub setMyLocation()
        ' Border is half the width the frame adds and the title bar is what is left of the height,
        ' e.g. Width 816 with client width 800 gives 8, and Height 639 with client height 600
        ' gives 639-600-16 = 23.
        Dim vBorderSize As Integer = CInt(((Me.Width - Me.ClientSize.Width) / 2))
        Dim vTitleSize As Integer = (Me.Height - Me.ClientSize.Height - 2 * vBorderSize)
        Dim vBorderSize1 As Integer = CInt(((fFull.Width - fFull.ClientSize.Width) / 2))
        Dim vTitleSize1 As Integer = (fFull.Height - fFull.ClientSize.Height - 2 * vBorderSize1)

        ' Offsets by both forms' borders and fFull's title bar so this form lines up with the top
        ' of fFull's tabMain.
        posX = fFull.Left + vBorderSize1 + vBorderSize
        posY = fFull.tabMain.Top + fFull.Top + vTitleSize1 + vBorderSize
        Me.SetBounds(posX, posY, Me.Width, Me.Height)

    End Sub


    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        ' Row 0 is the header row; only the captions of columns 1 to 9 are set here.
        c1fgMain.Item(0, 1) = lorderNo(langcode)
        c1fgMain.Item(0, 2) = laccode(langcode)
        c1fgMain.Item(0, 3) = lstock(langcode)
        c1fgMain.Item(0, 4) = lprice(langcode)
        c1fgMain.Item(0, 5) = lfqty(langcode)
        c1fgMain.Item(0, 6) = lcounterID(langcode)
        c1fgMain.Item(0, 7) = lcounterName(langcode)
        c1fgMain.Item(0, 8) = ldoneTime(langcode)
        c1fgMain.Item(0, 9) = linputer(langcode)

        cbAccount.Text = laccount(langcode)
        cbInputer.Text = linputer(langcode)
        cbOrderNo.Text = lorderNo(langcode)
        cbStock.Text = lstock(langcode)
        labBid.Text = lbid(langcode)
        labAsk.Text = lask(langcode)
        labAvgBid.Text = laverage(langcode) + lbid(langcode)
        labAvgAsk.Text = laverage(langcode) + lask(langcode)
        labBidQty.Text = lbid(langcode) + lquantity(langcode)
        labAskQty.Text = lask(langcode) + lquantity(langcode)
        btnSave.Text = lsave(langcode)
        btnPrint.Text = lprint(langcode)
    End Sub

    Private Sub c1fgMain_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgMain.OwnerDrawCell
        Try
            Dim fg As C1.Win.C1FlexGrid.C1FlexGrid
            fg = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            ' Header rows keep their own style.
            If e.Row < fg.Rows.Fixed Then
                Return
            End If
            Dim drA As C1.Win.C1FlexGrid.Row
            drA = fg.Rows(e.Row)
            ' A selected row in the focused grid keeps the default highlight instead of a side
            ' colour.
            If drA.Selected AndAlso Me.ActiveControl Is fg Then
                Return
            End If

            Dim clsCompOrd As clsCompoundOrder
            ' The colour comes from the whole compound order, looked up by the order number in the
            ' row, not from the sub-order the row shows.
            clsCompOrd = cOrd(drA(ORD_COL_ORDER_NO))

            If clsCompOrd.Side = "B" Then
                ' A full fill (dnQty equals qty) gets the plain side style and a partial fill gets
                ' the Partial style; any side other than "B" is drawn as an ask.
                If clsCompOrd.dnQty = clsCompOrd.qty Then
                    e.Style = fg.Styles("Bid")
                Else
                    e.Style = fg.Styles("BidPartial")
                End If
            Else
                If clsCompOrd.dnQty = clsCompOrd.qty Then
                    e.Style = fg.Styles("Ask")
                Else
                    e.Style = fg.Styles("AskPartial")
                End If
                ' An inputMsgRef of "Y" overrides both ask styles.
                If clsCompOrd.inputMsgRef = "Y" Then
                    e.Style = fg.Styles("AskShortSell")
                End If
            End If
        Catch ex As Exception
            writeError("c1fgMain_OwnerDrawCell - " + ex.Message, False)
        End Try

    End Sub

    Private Sub frmOrderDetails_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Column widths are stored under this key before the form hides.
            c1fgLayout("fOrdDetails~:~~:~c1fgMain~:~") = GetColumnWidthString(c1fgMain)

            Me.Hide()

            If Not IsNothing(Me.Owner) Then
                Owner.Show()
                Owner.BringToFront()
            End If

            ' Cancelling the close keeps the form and its grid alive for the next Show; init
            ' resets its filters then.
            e.Cancel = True
        Catch ex As Exception

        End Try
    End Sub

#Region "Delegates"
    Private Delegate Sub _FilterOrders()
    Private Delegate Sub _PrintWorker()
    Private Delegate Sub _SaveWorker()


#End Region

#Region "Functions & Subs"

    ''' <summary>
    ''' Fills one grid row from a sub-order; prices and quantities are stored as formatted text,
    ''' e.g. 1234.5 becomes "1,234.50" and 2000 becomes "2,000", which updateStatistics converts
    ''' back.
    ''' </summary>
    Private Sub setRowData(ByVal row As Row, ByVal sOrd As clsSimpleOrder)
        ' New rows start ticked, so every listed row counts in the statistics until the user
        ' unticks it.
        row.Item(0) = True
        row.Item(ORD_COL_ORDER_NO) = sOrd.ordNum
        row.Item(ORD_COL_ACCODE) = sOrd.acCode
        row.Item(ORD_COL_STOCK_CODE) = sOrd.stkCode
        row.Item(ORD_COL_PRICE) = Format(sOrd.dnPrc, "#,##0.00#")
        row.Item(ORD_COL_QUANTITY) = Format(sOrd.dnQty, "#,##0")
        Try
            ' The counter column shows the other side's broker: askBroker for a bid, bidBroker
            ' otherwise, named with EngName when langCode is 0 and ChiName otherwise.
            If sOrd.Side = "B" Then
                row.Item(ORD_COL_COUNTER_ID) = sOrd.askBroker
                If langCode = 0 Then
                    row.Item(ORD_COL_COUNTER_NAME) = cBkr.getBroker(sOrd.askBroker).EngName
                Else
                    row.Item(ORD_COL_COUNTER_NAME) = cBkr.getBroker(sOrd.askBroker).ChiName
                End If
            Else
                row.Item(ORD_COL_COUNTER_ID) = sOrd.bidBroker
                If langCode = 0 Then
                    row.Item(ORD_COL_COUNTER_NAME) = cBkr.getBroker(sOrd.bidBroker).EngName
                Else
                    row.Item(ORD_COL_COUNTER_NAME) = cBkr.getBroker(sOrd.bidBroker).ChiName
                End If
            End If
        Catch ex As Exception

        End Try

        row.Item(ORD_COL_TIME) = sOrd.ordTime
        row.Item(ORD_COL_INPUTER) = sOrd.inputer
        row.Item(ORD_COL_SIDE) = sOrd.Side
    End Sub

    Private Sub postFilterOrders(ByVal iResult As IAsyncResult)
        Try
            ' EndInvoke finishes the asynchronous call, and any exception it rethrows is discarded
            ' here.
            CType(iResult.AsyncState, _FilterOrders).EndInvoke(iResult)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FilterOrders()
        Try
            Dim bs As Integer
            Dim as_ As Integer
            bs = 0
            as_ = 0
            Dim ordNum, acCode, inputer, stock As String
            ordNum = ""
            acCode = ""
            inputer = ""
            stock = ""

            'scan the dispaly setting of the GUI
            If cbOrderNo.Checked Then
                ordNum = txtOrderNo.Text
                txtOrderNo.Enabled = False
            Else
                txtOrderNo.Enabled = True
            End If

            If cbAccount.Checked Then
                acCode = txtAccount.Text
                txtAccount.Enabled = False
            Else
                txtAccount.Enabled = True
            End If
            If cbInputer.Checked Then
                inputer = txtInputer.Text
                txtInputer.Enabled = False
            Else
                txtInputer.Enabled = True
            End If
            If cbStock.Checked Then
                stock = txtStock.Text
                txtStock.Enabled = False
            Else
                txtStock.Enabled = True
            End If



            ' Redraw is off while rows are rebuilt; cutting Rows.Count back to Rows.Fixed drops
            ' every data row but keeps the header.
            c1fgMain.Redraw = False
            c1fgMain.Rows.Count = c1fgMain.Rows.Fixed

            ' A non-empty order number overrides the other filters and lists that order only if
            ' isDoneOrder accepts it.
            If ordNum <> "" Then
                Dim cord As clsCompoundOrder
                cord = modGlobal.cOrd.Item(ordNum)
                If modGlobal.cOrd.isDoneOrder(cord) Then
                    'done
                    Dim irow As Integer
                    Dim subOrd As clsSimpleOrder

                    irow = c1fgMain.Rows.Fixed

                    For Each subOrd In cord.suborders.Values
                        ' Sub-orders with nothing filled get no row.
                        If subOrd.dnQty > 0 Then
                            Dim r As Row
                            r = c1fgMain.Rows.Add()
                            setRowData(r, subOrd)
                        End If
                    Next
                    ' bs and as_ count compound orders, not rows, so an order with three filled
                    ' sub-orders adds one.
                    If cord.Side = "B" Then
                        bs = bs + 1
                    ElseIf cord.Side = "A" Then
                        as_ = as_ + 1
                    End If
                End If
            Else
                For Each cord As clsCompoundOrder In modGlobal.cOrd.Values
                    ' The stock text is converted with CDbl before comparing with stkCode, so it
                    ' has to be numeric.
                    If modGlobal.cOrd.FilterCondition(cord, acCode, inputer, True) AndAlso _
                                (stock = "" OrElse _
                                 cord.stkCode = CDbl(stock)) Then
                        For Each subOrd As clsSimpleOrder In cord.suborders.Values
                            If subOrd.dnQty > 0 Then
                                Dim r As Row
                                r = c1fgMain.Rows.Add()
                                setRowData(r, subOrd)

                            End If
                        Next
                        If cord.Side = "B" Then
                            bs = bs + 1
                        ElseIf cord.Side = "A" Then
                            as_ = as_ + 1
                        End If
                    End If
                Next
            End If
            ' Newest fill first, by the time column.
            c1fgMain.Sort(SortFlags.Descending, ORD_COL_TIME)
            c1fgMain.Redraw = True

            labAskD.Text = Format(as_, "#,##0")
            labBidD.Text = Format(bs, "#,##0")

        Catch ex As Exception
            writeError("frmOrderDetails:FilterOrders - " + ex.Message, False)
        End Try

        ' Runs outside the Try so the totals are refreshed even when filtering failed.
        updateStatistics()
    End Sub

    Private Sub updateStatistics()

        Dim allBidQty As Long = 0
        Dim allAskQty As Long = 0
        Dim allBidVal As Double = 0
        Dim allAskVal As Double = 0

        For i As Integer = c1fgMain.Rows.Fixed To c1fgMain.Rows.Count - 1
            ' Only ticked rows are summed; the average is weighted by quantity, e.g. bids of 1,000
            ' at 10.00 and 3,000 at 10.50 give 41,500 / 4,000 = 10.375.
            If c1fgMain.Item(i, 0) Then

                Try
                    Dim dPrice As Double
                    Dim lQty As Double

                    dPrice = CDbl(c1fgMain.Item(i, ORD_COL_PRICE))
                    lQty = CLng(c1fgMain.Item(i, ORD_COL_QUANTITY))

                    If CStr(c1fgMain.Item(i, ORD_COL_SIDE)) = "B" Then
                        allBidVal += dPrice * lQty
                        allBidQty += lQty
                    ElseIf CStr(c1fgMain.Item(i, ORD_COL_SIDE)) = "A" Then
                        allAskVal += dPrice * lQty
                        allAskQty += lQty
                    End If
                Catch ex As Exception
                End Try
            End If
        Next

        ' With no ticked quantity on a side its labels are blanked, which also avoids dividing by
        ' zero.
        If allBidQty > 0 Then
            labAvgBidD.Text = Format(allBidVal / allBidQty, "#,##0.00###")
            labBidQtyD.Text = Format(allBidQty, "#,##0")
        Else
            labAvgBidD.Text = ""
            labBidQtyD.Text = ""
        End If
        If allAskQty > 0 Then
            labAvgAskD.Text = Format(allAskVal / allAskQty, "#,##0.00###")
            labAskQtyD.Text = Format(allAskQty, "#,##0")
        Else
            labAvgAskD.Text = ""
            labAskQtyD.Text = ""
        End If
    End Sub

#End Region

#Region "Control Events"
    ''' <summary>
    ''' Ticking or unticking the order number clears the other three filters under actionLock so
    ''' that FilterOrders runs once, not once per box.
    ''' </summary>
    Private Sub cbOrderNo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbOrderNo.CheckedChanged
        If actionLock Then
            Return
        End If
        actionLock = True
        cbAccount.Checked = False
        cbInputer.Checked = False
        cbStock.Checked = False
        actionLock = False
        FilterOrders()
    End Sub

    Private Sub txtOrderNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOrderNo.KeyDown
        ' Enter toggles the filter, and the check box handler then refilters.
        If e.KeyCode = Keys.Enter Then
            cbOrderNo.Checked = Not cbOrderNo.Checked
        End If
    End Sub

    Private Sub cbAcct_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAccount.CheckedChanged
        If actionLock Then
            Return
        End If
        ' This filter can be combined with the inputer and stock filters.
        FilterOrders()
    End Sub

    Private Sub txtAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAccount.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbAccount.Focus()
            cbAccount.Checked = Not cbAccount.Checked
            txtAccount.Focus()
        End If
    End Sub

    Private Sub cbInputer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbInputer.CheckedChanged
        If actionLock Then
            Return
        End If
        FilterOrders()
    End Sub

    Private Sub txtInputer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInputer.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbInputer.Checked = Not cbInputer.Checked
        End If
    End Sub
    Private Sub c1fgMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgMain.Click
        ' Clicks on the header, or past the last row, are ignored.
        If c1fgMain.RowSel < c1fgMain.Rows.Fixed Then
            Return
        End If
        If c1fgMain.RowSel >= c1fgMain.Rows.Count Then
            Return
        End If
        ' Copies the clicked value into the matching filter box without ticking it; the filter
        ' applies only when the box is ticked or Enter is pressed.
        If c1fgMain.ColSel = ORD_COL_ORDER_NO Then
            txtOrderNo.Text = c1fgMain.Item(c1fgMain.RowSel, c1fgMain.ColSel)
        ElseIf c1fgMain.ColSel = ORD_COL_INPUTER Then
            txtInputer.Text = c1fgMain.Item(c1fgMain.RowSel, c1fgMain.ColSel)
        ElseIf c1fgMain.ColSel = ORD_COL_STOCK_CODE Then
            txtStock.Text = c1fgMain.Item(c1fgMain.RowSel, c1fgMain.ColSel)
        ElseIf c1fgMain.ColSel = ORD_COL_ACCODE Then
            txtAccount.Text = c1fgMain.Item(c1fgMain.RowSel, c1fgMain.ColSel)
        End If

    End Sub

#End Region

    Private Sub cbStock_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbStock.CheckedChanged
        If actionLock Then
            Return
        End If
        FilterOrders()
    End Sub

    Private Sub txtStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStock.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbStock.Checked = Not cbStock.Checked
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintWorker()
    End Sub

    Private Sub PrintWorker()
        Try
            ' The header carries the user and the print time; bTitle, passed as the footer, lists
            ' each active filter with its value.
            Dim fTitle As String = "PELDEVIO.NET - " + userID + " : " + Now.ToLongDateString + "" + Now.ToLongTimeString
            Dim bTitle As String = ""
            If cbOrderNo.Checked Then
                bTitle += "[" + lorderNo(langCode) + ":" + txtOrderNo.Text + "]    "
            End If
            If cbAccount.Checked Then
                bTitle += "[" + laccount(langCode) + ":" + txtAccount.Text + "]    "
            End If
            If cbInputer.Checked Then
                bTitle += "[" + linputer(langCode) + ":" + txtInputer.Text + "]    "
            End If
            If cbStock.Checked Then
                bTitle += "[" + lstock(langCode) + ":" + txtStock.Text + "]    "
            End If

            ' Redraw is off while the page settings change, and the Finally turns it back on even
            ' if printing fails or is cancelled.
            c1fgMain.Redraw = False

            c1fgMain.PrintParameters.PrintDocument.DefaultPageSettings.Margins.Left = 0
            c1fgMain.PrintParameters.PrintDocument.DefaultPageSettings.Margins.Right = 50
            c1fgMain.PrintParameters.PrintDocument.DefaultPageSettings.Landscape = True

            ' The page setup dialog opens first; the margins and landscape set above are its
            ' defaults.
            c1fgMain.PrintGrid(fTitle, PrintGridFlags.ShowPageSetupDialog, fTitle, bTitle)
        Catch ex As Exception
        Finally
            c1fgMain.Redraw = True
        End Try
    End Sub
    Private Sub PrintWorkerCallback(ByVal result As System.IAsyncResult)
        Try
            ' Ends the asynchronous print call and drops any exception it raised.
            CType(result.AsyncState, _PrintWorker).EndInvoke(result)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' SaveWorker runs asynchronously through the delegate's BeginInvoke, with the delegate
        ' passed as state so SaveWorkerCallback can end it.
        Dim sw As New _SaveWorker(AddressOf SaveWorker)
        sw.BeginInvoke(AddressOf SaveWorkerCallback, sw)
    End Sub

    Private Sub SaveWorker()
        Try
            ' The name holds the user and the long date, so a second save by the same user on the
            ' same day writes to the same file.
            Dim fileName As String = System.Windows.Forms.Application.StartupPath + "\REPORT\" _
                + userID + "_" + Now.ToLongDateString + ".CSV"
            ' The REPORT folder under the start-up path is created on first use.
            If Not Directory.Exists(System.Windows.Forms.Application.StartupPath + "\REPORT") Then
                Directory.CreateDirectory(System.Windows.Forms.Application.StartupPath + "\REPORT")
            End If

            Dim encoding As UnicodeEncoding = New UnicodeEncoding

            ' Saves visible columns only, comma-separated, in UTF-16 from UnicodeEncoding.
            c1fgMain.SaveGrid(fileName, FileFormatEnum.TextComma, FileFlags.VisibleOnly, encoding)
            Msgbox(Me, lsaveComplete(langCode) + vbNewLine + fileName, MessageBoxButtons.OK, MessageBoxIcon.Information, _
                    MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            writeError("SaveWorker - " + ex.ToString, False)
        End Try
    End Sub

    Private Sub SaveWorkerCallback(ByVal result As System.IAsyncResult)
        Try
            ' EndInvoke completes the save call; any exception it raises is discarded.
            CType(result.AsyncState, _SaveWorker).EndInvoke(result)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub c1fgMain_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles c1fgMain.AfterEdit
        ' Editing a tick box changes which rows count, so the totals are summed again.
        updateStatistics()
    End Sub

    Private Sub frmOrderDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is placed over fFull only when displayType is 0; SetLayout runs in every case.
        If displayType = 0 Then
            setMyLocation()
        End If
        SetLayout(Left, Top, Width, Height, False)
    End Sub

    Private Sub frmOrderDetails_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Try
            ' Each time the form is shown it comes to the front of the other windows.
            If Me.Visible Then
                Me.BringToFront()
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
