Imports System.IO
Imports System.Net
Imports System.Reflection
Imports C1.Win.C1FlexGrid
Imports Xunit

' The order book: the book of the full window (fFull.CtlTrading1) and of simple mode
' (fSimpleOrderBook), the amend and withdraw form (frmOrderCancel), the details (frmOrderDetails), the
' resubmission (frmOrderResubmit) and the notices, against the stand-in server's order book. ae01 (AE01,
' type 1) watches AE01's accounts; dl01, a dealer at another PC, also enters orders for them. The
' market: 5 bid 98.40 ask 98.45 (lot 400), 939 bid 7.11 ask 7.12 (lot 1,000), 700 bid 511.50 ask 512.
Public Class OrderBookTests

    ' dl01 at another PC, logged in to the stand-in server.
    Private Shared Function Dealer() As WebServ.StockRM
        Dealer = New WebServ.StockRM() With {.Url = "http://127.0.0.1:" & Environment.GetEnvironmentVariable("PELDEVIO_PORT") & "/PELDEVIO/stockRM.asmx", .CookieContainer = New CookieContainer()}
        Dealer.CheckLogin("dl01", "pass04", "DEALER-PC")
    End Function

    ' An order entered by dl01; its order number.
    Private Shared Function Order(ByVal dl As WebServ.StockRM, ByVal accode As String, ByVal stock As String, ByVal side As String, ByVal qty As Long, ByVal price As Double) As Long
        Return CLng(dl.InputOrder(accode, stock, side, "I", qty, price, "", "dl01", "F", "N", "N", "N", "B", 0, 0, "PELDEVIO.NET"))
    End Function

    Private Shared Function Count(ByVal grid As C1FlexGrid) As Integer
        Return grid.Rows.Count - grid.Rows.Fixed
    End Function

    ' A click of the mouse button on the cell (a double-click with twice), as a user's.
    Private Shared Sub Click(ByVal grid As C1FlexGrid, ByVal row As Integer, ByVal col As Integer, Optional ByVal button As MouseButtons = MouseButtons.Left, Optional ByVal twice As Boolean = False)
        Program.UI(Sub()
                       Dim cell As Drawing.Rectangle = CType(Handler("CellRect", GetType(C1FlexGrid)).Invoke(grid, {row, col}), Drawing.Rectangle)
                       Dim e As New MouseEventArgs(button, 1, cell.X + 2, cell.Y + 2, 0)
                       Handler("OnMouseDown").Invoke(grid, {e})
                       Handler("OnMouseUp").Invoke(grid, {e})
                       If twice Then Handler("OnDoubleClick").Invoke(grid, {EventArgs.Empty})
                   End Sub)
    End Sub

    Private Shared Function Handler(ByVal name As String, Optional ByVal type As Type = Nothing) As MethodInfo
        Return If(type, GetType(Control)).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function

    ' The row of the order in an outstanding or completed grid of the book (order number in column 16).
    Private Shared Function RowOf(ByVal grid As C1FlexGrid, ByVal orderNo As Long) As Integer
        Return Program.UI(Function() grid.FindRow(CStr(orderNo), grid.Rows.Fixed, 16))
    End Function

    ' The errors the program logged, less its notes of the feed connections and the operations of
    ' other parts that the stand-in server may not have.
    Private Shared Function Errors() As String()
        Return Program.ErrorLog().Where(Function(l) Not l.Contains(" - request --- ") AndAlso Not l.Contains("Unknown operation")).ToArray()
    End Function

    ' The book loads at the start, follows the orders entered later, and filters by account, by
    ' the user's own orders and by the done ones; Refresh loads it again.
    <Fact>
    Public Sub TheBookLoadsFollowsAndFilters()
        If Program.InRunner() Then Return
        Dim dl As WebServ.StockRM = Dealer()
        dl.CancelOrder(Order(dl, "C1001", "5", "B", 400, 98.0), 400, "dl01", 0, 0, "PELDEVIO.NET")
        Order(dl, "C1001", "5", "B", 800, 98.1)
        Order(dl, "C1002", "939", "B", 1000, 7.12)
        Program.StartAs(0, "langCode=0")
        Dim book As ctlTrading = fFull.CtlTrading1
        Program.WaitFor(Function() Count(book.c1fgLStkOutstanding) = 1 AndAlso Count(book.c1fgLStkComplete) = 2, "the book")
        Assert.Contains("|5|" & lbid(0) & "|98.10|800|0|0|C1001|CHAN TAI MAN|Queued|dl01|", Program.Rows(book.c1fgLStkOutstanding)(0))

        Program.UI(Function() submitOrder("C1001", "700", 511.0, 100, "B", "I", "AE01", userID))
        Program.WaitFor(Function() Count(book.c1fgLStkOutstanding) = 2, "the order entered")
        Order(dl, "C1004", "5", "A", 400, 98.4)
        Program.WaitFor(Function() Count(book.c1fgLStkComplete) = 3, "the dealer's order done")

        Program.UI(Sub() book.cbMyOrder.Checked = True)
        Program.WaitFor(Function() book.btnRefresh.Enabled AndAlso Count(book.c1fgLStkOutstanding) = 1 AndAlso Count(book.c1fgLStkComplete) = 0, "my orders")
        Program.UI(Sub()
                       book.cbMyOrder.Checked = False
                       book.txtAccount.Text = "C1001"
                       book.cbAcct.Checked = True
                   End Sub)
        Program.WaitFor(Function() book.btnRefresh.Enabled AndAlso Count(book.c1fgLStkOutstanding) = 2 AndAlso Count(book.c1fgLStkComplete) = 1, "C1001's orders")
        Program.UI(Sub()
                       book.cbAcct.Checked = False
                       book.cbDone.Checked = True
                   End Sub)
        Program.WaitFor(Function() book.btnRefresh.Enabled AndAlso Count(book.c1fgLStkComplete) = 2, "the done orders")
        Assert.Equal({"C1002", "C1004"}, Program.Rows(book.c1fgLStkComplete).Select(Function(r) r.Split("|"c)(6)).OrderBy(Function(a) a))

        Program.UI(Sub() book.btnRefresh.PerformClick())
        Program.WaitFor(Function() book.btnRefresh.Enabled AndAlso Count(book.c1fgLStkOutstanding) = 2 AndAlso Count(book.c1fgLStkComplete) = 2, "the book loaded again")
        Assert.Empty(Errors())
    End Sub

    ' The paging of recoverOrders: 120 orders (a page is 100 records) all come into the book.
    <Fact>
    Public Sub TheBookIsLoadedPageByPage()
        If Program.InRunner() Then Return
        Dim dl As WebServ.StockRM = Dealer()
        For i As Integer = 1 To 120
            Order(dl, "C1004", "939", "B", 1000, 7.0)
        Next
        Program.StartAs(0, "langCode=0")
        Program.WaitFor(Function() Count(fFull.CtlTrading1.c1fgLStkOutstanding) = 120 AndAlso fFull.CtlTrading1.btnRefresh.Enabled, "the book")
        Assert.Equal(120, cOrd.Count)
    End Sub

    ' processUpdate's dispatch of the feed's records: an order record to the stock book, one with a
    ' money transfer ("->" in its message) to the money book, another to the IPO book, and a text that
    ' is no record to the system-message notice.
    <Fact>
    Public Sub FeedRecordsGoToTheirBooks()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0", "popMessage=True")
        Dim book As ctlTrading = fFull.CtlTrading1
        Program.WaitFor(Function() book.btnRefresh.Enabled, "the book")
        Dim record As String = "{0}~:~900001~:~900001~:~1~:~C1001~:~{1}~:~B~:~1000~:~{2}~:~O~:~10:00:00 AM~:~0~:~0~:~0~:~0~:~{3}~:~AE01~:~ae01~:~~:~~:~1000~:~~:~{4}~:~~:~"
        Program.Feed("STKADV", "C1001", 1, String.Format(record, "INPUT_OK", "5", "98", "", 900001))
        Program.Feed("STKADV", "C1001", 1, String.Format(record, "", "0", "5000", "C->S->5000->0", 900002))
        Program.Feed("STKADV", "C1001", 1, String.Format(record, "", "2318", "10", "", 900003))
        Program.Feed("STKADV", "C1001", 1, "The market closes at noon today")
        Program.WaitFor(Function() Count(book.c1fgLStkOutstanding) = 1 AndAlso Count(book.c1fgCashTrading) = 1 AndAlso Count(book.c1fgIPOOutstanding) = 1, "the three books")
        Program.WaitFor(Function() Application.OpenForms.OfType(Of frmMessageNotification).Any(Function(f) f.Visible AndAlso f.txtMessage.Text = "The market closes at noon today"), "the system message")
        Assert.Empty(Errors())
    End Sub

    ' System messages pushed on the feed are kept in the Message tab, each once, after the earlier ones.
    <Fact>
    Public Sub SystemMessagesShowInTheMessageTab()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0")
        Program.WaitFor(Function() fFull.CtlTrading1.btnRefresh.Enabled, "the book")
        Program.Feed("STKADV", "C1001", 1, "The market closes at noon today")
        Program.Feed("STKADV", "C1001", 1, "Settlement is delayed")
        Program.WaitFor(Function() fFull.txtAlertMsg.Text = "The market closes at noon today" & vbCrLf & "Settlement is delayed" & vbCrLf, "the two messages")
    End Sub

    ' A double-click on an outstanding order opens it; a new price with less quantity amends it
    ' (ModifyOrder), less quantity alone withdraws the difference (CancelOrder).
    <Fact>
    Public Sub AmendAnOrder()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0")
        Dim book As ctlTrading = fFull.CtlTrading1
        Dim no As Long = CLng(Program.UI(Function() SATSws.InputOrder("C1001", "5", "B", "I", 2000, 98.0, "AE01", userID, "F", "N", "N", "N", "B", 0, 0, "PELDEVIO.NET")))
        Program.WaitFor(Function() Count(book.c1fgLStkOutstanding) = 1, "the order")
        Click(book.c1fgLStkOutstanding, RowOf(book.c1fgLStkOutstanding, no), 1, twice:=True)
        Program.WaitFor(Function() fOrdCancel.Visible AndAlso fOrdCancel.txtOrdno.Text = CStr(no), "the amend window")
        Program.UI(Sub()
                       fOrdCancel.txtPrc.Text = "98.1"
                       fOrdCancel.txtQty.Text = "1,600"
                       fOrdCancel.btnAmend.PerformClick()
                   End Sub)
        Program.WaitFor(Function() Program.Rows(book.c1fgLStkOutstanding)(0).Contains("|98.10|1600|0|0|"), "the new price and quantity")
        Assert.False(Program.UI(Function() fOrdCancel.Visible))

        Click(book.c1fgLStkOutstanding, RowOf(book.c1fgLStkOutstanding, no), 1, twice:=True)
        Program.UI(Sub()
                       fOrdCancel.txtQty.Text = "800"
                       fOrdCancel.btnAmend.PerformClick()
                   End Sub)
        Program.WaitFor(Function() Program.Rows(book.c1fgLStkOutstanding)(0).Contains("|98.10|1600|0|800|"), "the quantity withdrawn")
        Assert.Empty(Errors())
    End Sub

    ' The amend window refuses more quantity, and an order done while it is open.
    <Fact>
    Public Sub AmendRefusesAnIncreaseOrADoneOrder()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0")
        Dim book As ctlTrading = fFull.CtlTrading1
        Dim no As Long = CLng(Program.UI(Function() SATSws.InputOrder("C1001", "5", "B", "I", 800, 98.0, "AE01", userID, "F", "N", "N", "N", "B", 0, 0, "PELDEVIO.NET")))
        Program.WaitFor(Function() Count(book.c1fgLStkOutstanding) = 1, "the order")
        Click(book.c1fgLStkOutstanding, RowOf(book.c1fgLStkOutstanding, no), 1, twice:=True)
        Program.UI(Sub()
                       fOrdCancel.txtQty.Text = "1200"
                       fOrdCancel.btnAmend.PerformClick()
                   End Sub)
        Assert.Equal(lnewQtyLargeError(0), Program.Messages.Last())

        Program.Feed("SEHKFeed", "5", 33, "98.00")
        Program.WaitFor(Function() Count(book.c1fgLStkComplete) = 1, "the order done")
        Program.UI(Sub()
                       fOrdCancel.txtPrc.Text = "98.05"
                       fOrdCancel.txtQty.Text = "800"
                       fOrdCancel.btnAmend.PerformClick()
                   End Sub)
        Assert.Equal(lorderWasCompleted(0), Program.Messages.Last())
        Assert.True(Program.UI(Function() fOrdCancel.Visible))
    End Sub

    ' Withdraw in the amend window cancels what is left of an order; in simple mode the book's
    ' right-click menu does.
    <Fact>
    Public Sub WithdrawAnOrder()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0")
        Dim book As ctlTrading = fFull.CtlTrading1
        Dim no As Long = CLng(Program.UI(Function() SATSws.InputOrder("C1001", "5", "B", "I", 800, 98.0, "AE01", userID, "F", "N", "N", "N", "B", 0, 0, "PELDEVIO.NET")))
        Program.WaitFor(Function() Count(book.c1fgLStkOutstanding) = 1, "the order")
        Click(book.c1fgLStkOutstanding, RowOf(book.c1fgLStkOutstanding, no), 1, twice:=True)
        Program.UI(Sub() fOrdCancel.btnWithdraw.PerformClick())
        Program.WaitFor(Function() Count(book.c1fgLStkOutstanding) = 0 AndAlso Count(book.c1fgLStkComplete) = 1, "the order withdrawn")
        Assert.Contains("|C1001|CHAN TAI MAN||ae01|ae01|", Program.Rows(book.c1fgLStkComplete)(0))
        Assert.EndsWith("|Reduced||AE01", Program.Rows(book.c1fgLStkComplete)(0))
        Assert.Empty(Errors())
    End Sub

    <Fact>
    Public Sub WithdrawAnOrderInSimpleMode()
        If Program.InRunner() Then Return
        Program.StartAs(1, "langCode=0")
        Dim book As ctlTrading = fSimpleOrderBook.CtlTrading1
        Dim no As Long = CLng(Program.UI(Function() SATSws.InputOrder("C1001", "5", "B", "I", 800, 98.0, "AE01", userID, "F", "N", "N", "N", "B", 0, 0, "PELDEVIO.NET")))
        Program.WaitFor(Function() fSimpleOrderBook.Visible AndAlso Count(book.c1fgLStkOutstanding) = 1, "the order in the simple window's book")
        Click(book.c1fgLStkOutstanding, RowOf(book.c1fgLStkOutstanding, no), 1, MouseButtons.Right)
        Assert.Equal("Cancel -- 5 -- B -- 98 -- 800 -- C1001", Program.UI(Function() book.MenuItem1.Text))
        Program.UI(Sub() book.MenuItem1.PerformClick())
        Program.WaitFor(Function() Count(book.c1fgLStkOutstanding) = 0 AndAlso Count(book.c1fgLStkComplete) = 1, "the order withdrawn")
        Assert.Empty(Errors())
    End Sub

    ' Orders ticked in column 0 (the count on the button) are all cancelled by Cancel; another
    ' user's order is cancelled after a Yes.
    <Fact>
    Public Sub CancelSeveralOrders()
        If Program.InRunner() Then Return
        Dim dl As WebServ.StockRM = Dealer()
        Dim theirs As Long = Order(dl, "C1001", "5", "B", 400, 98.0)
        Program.StartAs(0, "langCode=0")
        Dim book As ctlTrading = fFull.CtlTrading1
        Dim mine As Long = CLng(Program.UI(Function() SATSws.InputOrder("C1002", "939", "B", "I", 1000, 7.0, "AE01", userID, "F", "N", "N", "N", "B", 0, 0, "PELDEVIO.NET")))
        Program.UI(Function() SATSws.InputOrder("C1001", "700", "A", "I", 100, 520.0, "AE01", userID, "F", "N", "N", "N", "B", 0, 0, "PELDEVIO.NET"))
        Program.WaitFor(Function() Count(book.c1fgLStkOutstanding) = 3 AndAlso book.btnRefresh.Enabled, "the orders")
        Click(book.c1fgLStkOutstanding, RowOf(book.c1fgLStkOutstanding, theirs), 0)
        Click(book.c1fgLStkOutstanding, RowOf(book.c1fgLStkOutstanding, mine), 0)
        Assert.Equal(lcancel(0) & "(2)", Program.UI(Function() book.btnCancel.Text))
        Program.UI(Sub() book.btnCancel.PerformClick())
        Program.WaitFor(Function() Count(book.c1fgLStkOutstanding) = 1 AndAlso Count(book.c1fgLStkComplete) = 2, "the two orders cancelled")
        Assert.Equal({lotherInputer(0) & "dl01"}, Program.Messages.Where(Function(m) m.StartsWith(lotherInputer(0))))
        Assert.Contains("|700|" & lask(0) & "|", Program.Rows(book.c1fgLStkOutstanding)(0))
        Assert.Empty(Errors())
    End Sub

    ' No more than maxCancelNum orders (10 for ae01) can be ticked.
    <Fact>
    Public Sub NoMoreThanMaxCancelNumAreTicked()
        If Program.InRunner() Then Return
        Dim dl As WebServ.StockRM = Dealer()
        For i As Integer = 1 To 11
            Order(dl, "C1004", "939", "B", 1000, 7.0)
        Next
        Program.StartAs(0, "langCode=0")
        Dim book As ctlTrading = fFull.CtlTrading1
        Program.WaitFor(Function() Count(book.c1fgLStkOutstanding) = 11 AndAlso book.btnRefresh.Enabled, "the orders")
        For r As Integer = 1 To 11
            Click(book.c1fgLStkOutstanding, r, 0)
        Next
        Assert.Equal(lexcessCancel(0) & "10", Program.Messages.Last())
        Assert.Equal(lcancel(0) & "(10)", Program.UI(Function() book.btnCancel.Text))
        Assert.Equal(10, Program.UI(Function() Enumerable.Range(1, 11).Count(Function(r) CBool(book.c1fgLStkOutstanding(r, 0)))))
    End Sub

    ' Details lists the fills with their counterparties and the statistics, for all or for an
    ' account, and for the order double-clicked in the book; Save writes the list into REPORT\ (CSV,
    ' UTF-16). Print: with no printer here, Mono refuses the page settings before the page-setup
    ' dialog, and the grids stay as they were.
    <Fact>
    Public Sub DetailsStatisticsPrintAndExport()
        If Program.InRunner() Then Return
        Dim dl As WebServ.StockRM = Dealer()
        Order(dl, "C1002", "939", "B", 1000, 7.12)
        Program.StartAs(0, "langCode=0")
        Dim book As ctlTrading = fFull.CtlTrading1
        Program.UI(Function() SATSws.InputOrder("C1001", "5", "B", "I", 800, 98.45, "AE01", userID, "F", "N", "N", "N", "B", 0, 0, "PELDEVIO.NET"))
        Dim sold As Long = CLng(Program.UI(Function() SATSws.InputOrder("C1001", "700", "A", "I", 100, 511.5, "AE01", userID, "F", "N", "N", "N", "B", 0, 0, "PELDEVIO.NET")))
        Program.WaitFor(Function() Count(book.c1fgLStkComplete) = 3 AndAlso book.btnRefresh.Enabled, "the done orders")

        Program.UI(Sub() book.btnDetails.PerformClick())
        Program.WaitFor(Function() fOrdDetails.Visible AndAlso Count(fOrdDetails.c1fgMain) = 3 AndAlso fOrdDetails.labAskD.Text <> "", "the details")
        Assert.Equal({"2", "1", "1,800", "100", "47.71111", "511.50"}, Program.UI(Function() {fOrdDetails.labBidD.Text, fOrdDetails.labAskD.Text, fOrdDetails.labBidQtyD.Text, fOrdDetails.labAskQtyD.Text, fOrdDetails.labAvgBidD.Text, fOrdDetails.labAvgAskD.Text}))
        Program.UI(Sub()
                       fOrdDetails.txtAccount.Text = "C1001"
                       fOrdDetails.cbAccount.Checked = True
                   End Sub)
        Program.WaitFor(Function() Count(fOrdDetails.c1fgMain) = 2, "C1001's fills")
        Assert.Contains("|C1001|700|511.5|100|2842|PEAK SECURITIES|", Program.Rows(fOrdDetails.c1fgMain).Single(Function(r) r.Contains("|700|")))

        Click(book.c1fgLStkComplete, RowOf(book.c1fgLStkComplete, sold), 0, twice:=True)
        Program.WaitFor(Function() fOrdDetails.txtOrderNo.Text = CStr(sold) AndAlso Count(fOrdDetails.c1fgMain) = 1, "the fills of the order")

        Dim shown As Integer = Program.Messages.Count
        Program.UI(Sub() fOrdDetails.btnSave.PerformClick())
        Program.WaitFor(Function() Program.Messages.Count > shown, "the save")
        Dim saved As String = Path.Combine(Program.Folder, "REPORT", "ae01_" & Now.ToLongDateString() & ".CSV")
        Assert.Equal(lsaveComplete(0) & vbCrLf & Program.Folder.TrimEnd("/"c) & "\REPORT\ae01_" & Now.ToLongDateString() & ".CSV", Program.Messages(shown))
        Assert.Equal({&HFF, &HFE}, File.ReadAllBytes(saved).Take(2).Select(Function(b) CInt(b)))
        Assert.StartsWith("True," & sold & ",C1001,700,511.5,100,2842,", File.ReadAllLines(saved, Text.Encoding.Unicode).Single())

        Program.UI(Sub()
                       fOrdDetails.btnPrint.PerformClick()
                       book.btnPrint.PerformClick()
                   End Sub)
        Assert.True(Program.UI(Function() fOrdDetails.c1fgMain.Redraw AndAlso book.c1fgLStkComplete.Redraw AndAlso book.c1fgLStkComplete.Cols(13).Width = 80))
        Assert.Empty(Errors())
    End Sub

    ' A purchase over C1002's buying power (80,000) is held (9999); double-clicked, it is
    ' confirmed as it is (ReInputOrderConfirm) and done. A price too far from the market is rejected;
    ' once the market has moved, the order resubmitted with its price and quantity typed again is done.
    <Fact>
    Public Sub ConfirmAHeldOrderAndResubmitARejectedOne()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0", "popReject=True")
        Dim book As ctlTrading = fFull.CtlTrading1
        Dim held As Long = CLng(Program.UI(Function() SATSws.InputOrder("C1002", "939", "B", "I", 20000, 7.12, "AE01", userID, "F", "N", "N", "N", "B", 0, 0, "PELDEVIO.NET")))
        Program.WaitFor(Function() Count(book.c1fgLStkComplete) = 1, "the held order")
        Program.WaitFor(Function() Program.Messages.Any(Function(m) m.StartsWith(lorderRejected(0))), "the reject message")
        Click(book.c1fgLStkComplete, RowOf(book.c1fgLStkComplete, held), 0, twice:=True)
        Program.WaitFor(Function() fOrdResubmit.Visible AndAlso fOrdResubmit.Enabled AndAlso Not fOrdResubmit.txtPrice.Visible, "the confirmation")
        Program.UI(Sub() fOrdResubmit.btnConfirm.PerformClick())
        Program.WaitFor(Function() Count(book.c1fgLStkComplete) = 2, "the confirmed order done")
        Assert.StartsWith("939|" & lbid(0) & "|7.12|20000|20000|0|C1002|", Program.Rows(book.c1fgLStkComplete)(0))

        Dim rejected As Long = CLng(Program.UI(Function() SATSws.InputOrder("C1001", "5", "B", "I", 400, 160.0, "AE01", userID, "F", "N", "N", "N", "B", 0, 0, "PELDEVIO.NET")))
        Program.WaitFor(Function() Count(book.c1fgLStkComplete) = 3, "the rejected order")
        Program.Feed("SEHKFeed", "5", 5, "150.00")
        Click(book.c1fgLStkComplete, RowOf(book.c1fgLStkComplete, rejected), 0, twice:=True)
        Program.WaitFor(Function() fOrdResubmit.Visible AndAlso fOrdResubmit.Enabled AndAlso fOrdResubmit.txtPrice.Visible, "the resubmission (once the reject message is answered)")
        Program.UI(Sub()
                       fOrdResubmit.txtPrice.Text = "160"
                       fOrdResubmit.txtQuantity.Text = "400"
                       fOrdResubmit.btnConfirm.PerformClick()
                   End Sub)
        Program.WaitFor(Function() Count(book.c1fgLStkComplete) = 4, "the resubmitted order done")
        Assert.StartsWith("5|" & lbid(0) & "|*160.00|400|400|0|C1001|", Program.Rows(book.c1fgLStkComplete)(0))
        Assert.Empty(Errors())
    End Sub

    ' A fill of the user's order pops the fill notice, whose SMS goes to the mobile typed, and
    ' plays the done sound; a text on the feed pops the system message.
    <Fact>
    Public Sub FillNoticeWithSMSAndTheDoneSound()
        If Program.InRunner() Then Return
        File.WriteAllBytes(Path.Combine(Program.Folder, "done.wav"), {&H52, &H49, &H46, &H46, 4, 0, 0, 0, &H57, &H41, &H56, &H45})
        Dim noted As New FileStream(Path.Combine(Program.Folder, "stderr.txt"), FileMode.Create)
        dup2(CInt(noted.SafeFileHandle.DangerousGetHandle()), 2)
        Program.StartAs(0, "langCode=0", "popDone=True", "playSound=True")
        Program.UI(Function() SATSws.InputOrder("C1001", "5", "B", "I", 800, 98.45, "AE01", userID, "F", "N", "N", "N", "B", 0, 0, "PELDEVIO.NET"))
        Dim notice As Func(Of frmOrderNotification) = Function() Application.OpenForms.OfType(Of frmOrderNotification).FirstOrDefault(Function(f) f.Visible)
        Program.WaitFor(Function() notice() IsNot Nothing, "the fill notice")
        Assert.Equal({"5", "98.45", "800", "C1001", "CHAN TAI MAN", "ae01", "True"}, Program.UI(Function() {notice().labStockD.Text, notice().labPriceD.Text, notice().labQuantityD.Text, notice().labAccountD.Text, notice().labNameD.Text, notice().labInputerD.Text, CStr(notice().btnSendSMS.Visible)}))
        Program.UI(Sub()
                       notice().txtSMSD.Text = "91234567"
                       notice().btnSendSMS.PerformClick()
                   End Sub)
        Program.WaitFor(Function() notice() Is Nothing, "the notice sent")
        Assert.Contains("PlaySound: 12-byte WAV from memory, async", File.ReadAllText(Path.Combine(Program.Folder, "stderr.txt")))
    End Sub

    <Runtime.InteropServices.DllImport("libc")>
    Private Shared Function dup2(ByVal oldfd As Integer, ByVal newfd As Integer) As Integer
    End Function

End Class
