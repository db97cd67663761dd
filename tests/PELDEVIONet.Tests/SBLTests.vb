Imports System.Reflection
Imports C1.Win.C1FlexGrid
Imports Xunit

' Securities borrowing and short selling: the booking window (frmSBLBooking), its SBL order
' window (frmSBLOrderSubmit) and the return window (frmSBLReturn), against the stand-in server's SBL
' book. ae01 has permission N; C1001 may borrow stock and holds 4,000 of 5 (lot 400, bid 98.40, ask
' 98.45); the lenders offer 200,000 of 5 and 20,000 of 700.
Public Class SBLTests

    ' A user's double-click on a cell.
    Private Shared Sub DoubleClick(ByVal grid As C1FlexGrid, ByVal row As Integer, ByVal col As Integer)
        Program.UI(Sub()
                       grid.Select(row, col)
                       GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {EventArgs.Empty})
                   End Sub)
    End Sub

    ' Opens the booking window from the order book's SBL tab and loads the account on its first tab, the
    ' combined positions, as a user does: typed, then left.
    Private Shared Sub OpenBooking()
        Program.UI(Sub() fFull.CtlTrading1.tabMain.SelectedTab = fFull.CtlTrading1.tpSBL)
        Program.UI(Sub() fFull.CtlTrading1.btnSBLBooking.PerformClick())
        Program.WaitFor(Function() fSBLBooking.Visible, "the booking window")
        Program.UI(Sub() fSBLBooking.cbbPosAccount.Focus())
        Program.UI(Sub() fSBLBooking.cbbPosAccount.Text = "C1001")
        Program.UI(Sub() fSBLBooking.c1fgCombinePosition.Focus())
        Program.WaitFor(Function() fSBLBooking.labCombinedNameD.Text = "CHAN TAI MAN" AndAlso fSBLBooking.btnPosRefresh.Enabled, "the account")
    End Sub

    ' Books stock on the booking tab; the form then reloads.
    Private Shared Sub Book(ByVal stock As String, ByVal qty As String)
        Program.UI(Sub() fSBLBooking.tabMain.SelectedTab = fSBLBooking.tpBookingInput)
        Program.WaitFor(Function() fSBLBooking.btnInSubmit.Enabled AndAlso fSBLBooking.cbbInStock.Items.Contains(stock), "the booking inputs")
        Program.UI(Sub()
                       fSBLBooking.cbbInStock.SelectedIndex = fSBLBooking.cbbInStock.Items.IndexOf(stock)
                       fSBLBooking.txtInQuantityNum.Text = qty
                       fSBLBooking.btnInSubmit.PerformClick()
                   End Sub)
    End Sub

    ' Refreshes the combined positions (every two seconds) until the stock's row is as given, then double-clicks its
    ' column (1 booked: short sell, 2 short sold: buy back, 3 bought back: resell) and sends the order.
    Private Shared Sub SBLOrder(ByVal row As String, ByVal col As Integer, ByVal price As String, ByVal qty As String)
        Dim grid As C1FlexGrid = fSBLBooking.c1fgCombinePosition
        Program.UI(Sub() fSBLBooking.tabMain.SelectedTab = fSBLBooking.tpPosition)
        Dim polls As Integer = 0
        Program.WaitFor(Function()
                            polls += 1
                            If polls Mod 20 = 1 Then fSBLBooking.btnPosRefresh.PerformClick()
                            Return grid.Rows.Count = 2 AndAlso String.Join("|", Enumerable.Range(0, 4).Select(Function(c) CStr(grid(1, c)))) = row
                        End Function, "the combined position " & row)
        DoubleClick(grid, 1, col)
        Program.WaitFor(Function() fSBLOrdSubmit.Visible, "the SBL order window")
        Program.UI(Sub()
                       fSBLOrdSubmit.txtPrice.Text = price
                       fSBLOrdSubmit.txtQuantity.Text = qty
                       fSBLOrdSubmit.btnConfirm.PerformClick()
                   End Sub)
    End Sub

    ' The window shows the stock lenders offer, the account's collateral, its combined positions
    ' (none yet) and the promotion text.
    <Fact>
    Public Sub BookingWindowShowsLendableStockAndCollateral()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0", "orderReconfirm=False", "TradeLimit=1000000")
        OpenBooking()
        Program.WaitFor(Function() Program.Rows(fSBLBooking.c1fgSBLAvil).Select(Function(r) String.Join("|", r.Split("|"c).Take(2))).SequenceEqual({"5|200,000", "700|20,000", "939|500,000"}), "the lendable stock")
        Program.WaitFor(Function() Program.Rows(fSBLBooking.c1fgSBLCollateral).SequenceEqual({"0|Cash Collateral|500,000.00|Settled|C|"}) AndAlso fSBLBooking.labCollateralTotalD.Text = "500,000.00", "the collateral")
        Assert.StartsWith("Short selling with borrowed stock", Program.UI(Function() fSBLBooking.txtPromote.Text))
        Assert.Empty(Program.Rows(fSBLBooking.c1fgCombinePosition))
    End Sub

    ' A booking is kept and delivered, shows on the cancel tab, in the combined positions and the
    ' order book's SBL positions, and takes from what the lenders offer and the collateral; cancelling
    ' part of it gives that back. More than is booked is not sent.
    <Fact>
    Public Sub BookingAndCancellingIt()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0", "orderReconfirm=False", "TradeLimit=1000000")
        OpenBooking()
        Book("5", "800")
        Program.WaitFor(Function() Program.Rows(fSBLBooking.c1fgPositionAvil).SequenceEqual({"5|800|98.45"}) AndAlso Program.Rows(fSBLBooking.c1fgSBLAvil).Any(Function(r) r.StartsWith("5|199,200|")), "the booking")
        Program.WaitFor(Function() Program.Rows(fFull.CtlTrading1.c1fgSBLPosition).Any(Function(r) r.StartsWith("C1001|5|800|98.45|Booking Stock|H")), "the order book's SBL position")
        Program.WaitFor(Function() fSBLBooking.labCollateralTodayD.Text = "19,690.00" AndAlso Program.Rows(fSBLBooking.c1fgSBLCollateral).Contains("1|5|800|For Booking Stock|B|"), "the collateral")

        Program.UI(Sub() fSBLBooking.tabMain.SelectedTab = fSBLBooking.tpBookingReturn)
        Program.WaitFor(Function() fSBLBooking.btnCancelSubmit.Enabled, "the cancel inputs")
        Program.UI(Sub()
                       fSBLBooking.txtCancelQuantityNum.Text = "1200"
                       fSBLBooking.btnCancelSubmit.PerformClick()
                   End Sub)
        Assert.Equal(lBookedQtyNotEnough(0), Program.Messages.Last())
        Program.UI(Sub()
                       fSBLBooking.txtCancelQuantityNum.Text = "400"
                       fSBLBooking.btnCancelSubmit.PerformClick()
                   End Sub)
        Program.WaitFor(Function() Program.Rows(fSBLBooking.c1fgPositionAvil).SequenceEqual({"5|400|98.45"}) AndAlso Program.Rows(fSBLBooking.c1fgSBLAvil).Any(Function(r) r.StartsWith("5|199,600|")), "the cancelled part")
    End Sub

    ' isValidBooking's server side: a booking over what the lenders offer is refused and logged.
    <Fact>
    Public Sub BookingOverTheLendableQuantityIsRefused()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0", "orderReconfirm=False", "TradeLimit=1000000")
        OpenBooking()
        Book("700", "20100")
        Assert.Equal(lmiscError(0), Program.Messages.Last())
        Assert.Contains(Program.ErrorLog(), Function(l) l.EndsWith("InputSBLBooking failed : [N]"))
        Program.WaitFor(Function() fSBLBooking.btnInSubmit.Enabled AndAlso Program.Rows(fSBLBooking.c1fgSBLAvil).Any(Function(r) r.StartsWith("700|20,000|")), "the reloaded lendable stock")
        Assert.Empty(Program.Rows(fSBLBooking.c1fgPositionAvil))
    End Sub

    ' Booked stock is sold short from the combined positions, bought back, then resold; each order
    ' is checked against the SBL book, then sent, done at the market and listed in the SBL order book.
    <Fact>
    Public Sub ShortSellBuyBackAndResell()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0", "orderReconfirm=False", "TradeLimit=1000000")
        OpenBooking()
        Book("5", "800")
        SBLOrder("5|800|0|0", 1, "98.40", "800")
        Program.WaitFor(Function() Program.Rows(fFull.CtlTrading1.c1fgSBLComplete).Length = 1, "the short sell done")
        SBLOrder("5|800|-800|0", 2, "98.45", "800")
        Program.WaitFor(Function() Program.Rows(fFull.CtlTrading1.c1fgSBLComplete).Length = 2, "the buy-back done")
        SBLOrder("5|800|-800|800", 3, "98.40", "800")
        Program.WaitFor(Function() Program.Rows(fFull.CtlTrading1.c1fgSBLComplete).Length = 3, "the resell done")
        Assert.Equal({"5|" & lask(0) & "|98.40|800|800|0|C1001", "5|" & lask(0) & "|98.40|800|800|0|C1001", "5|" & lbid(0) & "|98.45|800|800|0|C1001"}.OrderBy(Function(r) r), _
                     Program.Rows(fFull.CtlTrading1.c1fgSBLComplete).Select(Function(r) String.Join("|", r.Split("|"c).Take(7))).OrderBy(Function(r) r))
        SBLOrder("5|800|-1600|800", 2, "98.45", "1200")
        Assert.Equal(lBookedQtyNotEnough(0), Program.Messages.Last())
    End Sub

    ' With order reconfirmation on, the confirmation window makes the same final check: a short sell
    ' over the booked quantity is refused there and not sent, one within it is sent.
    <Fact>
    Public Sub ConfirmationWindowChecksTheBookedQuantity()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0", "orderReconfirm=True", "TradeLimit=1000000")
        OpenBooking()
        Book("5", "800")
        For Each qty As String In {"1200", "800"}
            SBLOrder("5|800|0|0", 1, "98.40", qty)
            Program.WaitFor(Function() fOrdConfirm.Visible, "the confirmation window")
            Program.UI(Sub() fOrdConfirm.btnConfirm.PerformClick())
            If qty = "1200" Then Assert.Equal(lBookedQtyNotEnough(0), Program.Messages.Last())
            Program.UI(Sub() fOrdConfirm.Close())
        Next
        Program.WaitFor(Function() Program.Rows(fFull.CtlTrading1.c1fgSBLComplete).Length = 1, "the short sell done")
        Assert.StartsWith("5|" & lask(0) & "|98.40|800|800|", Program.Rows(fFull.CtlTrading1.c1fgSBLComplete)(0))
        ' After a buy-back through the window, a plain buy from the ticket is a normal order.
        SBLOrder("5|800|-800|0", 2, "98.45", "800")
        Program.WaitFor(Function() fOrdConfirm.Visible, "the buy-back's confirmation window")
        Program.UI(Sub() fOrdConfirm.btnConfirm.PerformClick())
        Program.WaitFor(Function() Program.Rows(fFull.CtlTrading1.c1fgSBLComplete).Length = 2, "the buy-back done")
        Dim t As ctlOrder = fFull.CtlOrder1
        Program.UI(Sub() t.cbbAccount.Focus())
        Program.UI(Sub() t.cbbAccount.Text = "C1001")
        Program.UI(Sub() t.txtStock.Focus())
        Program.UI(Sub() t.txtStock.Text = "5")
        Program.UI(Sub() t.txtPrice.Focus())
        Program.WaitFor(Function() operatingAcct?.ACCode = "C1001" AndAlso t.txtPrice.Text <> "", "the ticket's account and last price")
        Program.UI(Sub()
                       t.txtPrice.Text = "98.45"
                       t.txtQty.Text = "400"
                       t.btnBuy.PerformClick()
                   End Sub)
        Program.WaitFor(Function() fOrdConfirm.Visible, "the buy's confirmation window")
        Program.UI(Sub() fOrdConfirm.btnConfirm.PerformClick())
        Program.WaitFor(Function() Program.Rows(fFull.CtlTrading1.c1fgLStkComplete).Length = 3, "the buy done")
        Assert.Equal(2, Program.Rows(fFull.CtlTrading1.c1fgSBLComplete).Length)
    End Sub

    ' CheckSBLOrder keeps the short sell it allows until its order is in the book; when the order is
    ' refused (a price of 0), the window cancels the check, so the booking can still be sold.
    <Fact>
    Public Sub FailedOrderCancelsItsCheck()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0", "orderReconfirm=False", "TradeLimit=1000000")
        OpenBooking()
        Book("5", "800")
        SBLOrder("5|800|0|0", 1, "0", "800")
        Assert.Equal(lmiscError(0), Program.Messages.Last())
        SBLOrder("5|800|0|0", 1, "98.40", "800")
        Program.WaitFor(Function() Program.Rows(fFull.CtlTrading1.c1fgSBLComplete).Length = 1, "the short sell done")
    End Sub

    ' A done SBL order's row opens the return of the borrowed stock; the return is kept
    ' outstanding and listed with the SBL book.
    <Fact>
    Public Sub ReturnBorrowedStock()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0", "orderReconfirm=False", "TradeLimit=1000000")
        OpenBooking()
        Book("5", "800")
        SBLOrder("5|800|0|0", 1, "98.40", "400")
        Program.WaitFor(Function() Program.Rows(fFull.CtlTrading1.c1fgSBLComplete).Length = 1, "the short sell done")
        DoubleClick(fFull.CtlTrading1.c1fgSBLComplete, 1, 0)
        Program.WaitFor(Function() fSBLReturn.Visible, "the return window")
        Assert.Equal({"C1001", "5", "400"}, Program.UI(Function() {fSBLReturn.labAccountD.Text, fSBLReturn.labStockD.Text, fSBLReturn.labQuantityD.Text}))
        Program.UI(Sub() fSBLReturn.btnConfirm.PerformClick())
        Assert.Equal(lShortSellReturnSuccess(0), Program.Messages.Last())
        Program.WaitFor(Function() Program.Rows(fFull.CtlTrading1.c1fgSBLReturn).Any(Function(r) r.StartsWith("C1001|5|400|") AndAlso r.EndsWith("|AE01|O")), "the return listed")
    End Sub

End Class
