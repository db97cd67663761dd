Imports System.IO
Imports System.Net
Imports System.Reflection
Imports Xunit

' Order entry: the ticket of the full window (ctlOrder), its confirmation (frmOrderConfirm),
' the simple-mode ticket and slip, stored orders, the account and security searches, against the
' stand-in server's order book. ae01 trades AE01's accounts; C1001 holds 4,000 of 5 (lot 400, bid
' 98.40, ask 98.45) and 1,000 of 700 (lot 100, bid 511.50, ask 512.00).
Public Class OrderEntryTests

    ' Fills the ticket as a user does: the account (leaving the box loads it), the stock (leaving it
    ' brings the last price), then the price and quantity typed.
    Private Shared Sub Ticket(ByVal account As String, ByVal stock As String, ByVal price As String, ByVal qty As String)
        Dim t As ctlOrder = fFull.CtlOrder1
        ' The panel's own look-ups of the empty account at start can still answer (clear the box and
        ' take the focus back) just after login, as they would for a user typing at once: then, once
        ' no look-up is shown, the account is typed again until it is the one loaded.
        Program.WaitFor(Function()
                            If t.labMessage.Text <> "" Then Return False
                            If t.cbbAccount.Text = account AndAlso operatingAcct IsNot Nothing AndAlso operatingAcct.ACCode = account Then Return True
                            t.cbbAccount.Focus()
                            t.cbbAccount.Text = account
                            t.txtStock.Focus()
                            Return False
                        End Function, "the account")
        Program.UI(Sub() t.txtStock.Focus())
        Program.UI(Sub() t.txtStock.Text = stock)
        Program.UI(Sub() t.txtPrice.Focus())
        Program.WaitFor(Function() t.txtPrice.Text <> "", "the last price")
        Program.UI(Sub()
                       t.txtPrice.Text = price
                       t.txtQty.Text = qty
                   End Sub)
    End Sub

    ' The modal form of the type open on the program's UI thread, or Nothing.
    Private Shared Function Dialog(Of T As Form)() As T
        Return Program.UI(Function() Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible))
    End Function

    ' A buy at the ask is done at once; a buy below it waits until the market's ask comes down to
    ' it (the feed's control request), then is done too, and the account reloads with the new holding;
    ' a stock traded in renminbi goes through InputOrderCNY.
    <Fact>
    Public Sub BuyOrdersAreDoneWhenTheAskMeetsThem()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0", "orderReconfirm=False")
        Dim book As ctlTrading = fFull.CtlTrading1
        Ticket("C1001", "5", "98.45", "800")
        Program.UI(Sub() fFull.CtlOrder1.btnBuy.PerformClick())
        Program.WaitFor(Function() book.c1fgLStkComplete.Rows.Count = 2, "the done order")
        Assert.Equal("", Program.UI(Function() fFull.CtlOrder1.txtQty.Text))
        Ticket("C1001", "5", "98.40", "1,200")
        Program.UI(Sub() fFull.CtlOrder1.btnBuy.PerformClick())
        Program.WaitFor(Function() book.c1fgLStkOutstanding.Rows.Count = 2, "the outstanding order")
        Assert.Contains("|5|" & lbid(0) & "|98.40|1200|0|0|C1001|CHAN TAI MAN|", Program.Rows(book.c1fgLStkOutstanding)(0))

        Using c As New WebClient()
            c.DownloadString("http://127.0.0.1:" & Environment.GetEnvironmentVariable("PELDEVIO_PORT") & "/feed?service=SEHKFeed&key=5&fid=33&value=98.40")
        End Using
        Program.WaitFor(Function() book.c1fgLStkComplete.Rows.Count = 3 AndAlso book.c1fgLStkOutstanding.Rows.Count = 1, "the second done order")
        Program.WaitFor(Function() If(operatingAcct?.getPostion("5")?.Quantity, 0) = 6000, "the account's new holding")

        Ticket("C1001", "80700", "470.20", "100")
        Program.UI(Sub() fFull.CtlOrder1.btnBuy.PerformClick())
        Program.WaitFor(Function() book.c1fgLStkComplete.Rows.Count = 4, "the done order in renminbi (InputOrderCNY)")
    End Sub

    ' A sale over the holding goes to the confirmation, which wants the quantity again (over the
    ' trade limit) and the DSI tick; the tick shows the DSI notice (its answer is logged), and Confirm
    ' sends the order with the form's fields, then clears the ticket.
    <Fact>
    Public Sub ConfirmationWantsTheQuantityAndTheDSINotice()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0")
        Ticket("C1001", "5", "98.40", "6,000")
        Program.UI(Sub() fFull.CtlOrder1.btnSell.PerformClick())
        Program.WaitFor(Function() fOrdConfirm.Visible, "the confirmation")
        Assert.True(Program.UI(Function() fOrdConfirm.txtQtyConfirm.Visible AndAlso fOrdConfirm.cbDSI.Visible))
        Program.UI(Sub()
                       fOrdConfirm.txtQtyConfirm.Text = "6000"
                       fOrdConfirm.btnConfirm.PerformClick()
                   End Sub)
        Assert.Contains(lDSINotChecked(0), Program.Messages)

        Program.Post(Sub() fOrdConfirm.cbDSI.Checked = True)
        Program.WaitFor(Function() Dialog(Of frmAgreement)() IsNot Nothing, "the DSI notice")
        Program.UI(Sub() Dialog(Of frmAgreement)().btnAccept.PerformClick())
        Program.WaitFor(Function() Dialog(Of frmAgreement)() Is Nothing AndAlso fOrdConfirm.cbDSI.Checked, "the DSI tick")
        Program.UI(Sub() fOrdConfirm.btnConfirm.PerformClick())
        Assert.False(Program.UI(Function() fOrdConfirm.Visible))
        Assert.Equal("", Program.UI(Function() fFull.CtlOrder1.txtQty.Text))
        Program.WaitFor(Function() fFull.CtlTrading1.c1fgLStkComplete.Rows.Count = 2, "the done sale")
        Program.WaitFor(Function() If(operatingAcct?.getPostion("5")?.Quantity, 0) = -2000, "the account's new holding")
    End Sub

    ' The simple window's ticket sends a sale over the holding to the slip, which wants the
    ' quantity again (over the trade limit), refuses a wrong one and a sale without the DSI tick; the tick
    ' shows the DSI notice; then the slip sends the order and the ticket is cleared.
    <Fact>
    Public Sub SimpleTicketAndSlip()
        If Program.InRunner() Then Return
        Program.StartAs(1, "langCode=0")
        Dim o As frmSimpleOrder = fSimpleOrder
        Program.WaitFor(Function() o.Visible, "the simple order window")
        Program.UI(Sub() o.cbbO1Account.Focus())
        Program.UI(Sub() o.cbbO1Account.Text = "C1001")
        Program.UI(Sub() o.txtO1Stock.Focus())
        Program.UI(Sub()
                       o.txtO1Stock.Text = "5"
                       o.txtO1Side.Text = "A"
                       o.txtO1Price.Text = "98.40"
                       o.txtO1Quantity.Text = "6000"
                   End Sub)
        Program.UI(Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o.cbbO1Type, {New KeyEventArgs(Keys.Enter)}))
        Dim slip As frmSimpleOrderSlip = fSimpleOrderSlip
        Assert.True(Program.UI(Function() slip.btnConfirm.Visible AndAlso slip.txtConfirmQty.Visible AndAlso slip.cbDSI.Visible))
        Assert.Equal({"C1001", "5", "98.40", "6,000", "$590,400.00", "4,000"}, Program.UI(Function() {slip.labAccountD.Text, slip.labStockD.Text, slip.labPriceD.Text, slip.labQuantityD.Text, slip.labAmountD.Text, slip.labOnHandD.Text}))

        Program.UI(Sub()
                       slip.txtConfirmQty.Text = "600"
                       slip.btnConfirm.PerformClick()
                   End Sub)
        Assert.Equal(linvalidQtyConfirm(0), Program.Messages.Last())
        Program.UI(Sub()
                       slip.txtConfirmQty.Text = "6000"
                       slip.btnConfirm.PerformClick()
                   End Sub)
        Assert.Equal(lDSINotChecked(0), Program.Messages.Last())
        ' The account reload that the ticket started can still answer after the slip shows (and
        ' clear the tick), as it would for a user ticking at once: then the box is ticked again.
        For attempt As Integer = 1 To 3
            Program.Post(Sub() slip.cbDSI.Checked = True)
            Program.WaitFor(Function() Dialog(Of frmAgreement)() IsNot Nothing, "the DSI notice")
            Program.UI(Sub() Dialog(Of frmAgreement)().btnAccept.PerformClick())
            Program.WaitFor(Function() Dialog(Of frmAgreement)() Is Nothing, "the DSI notice closed")
            Threading.Thread.Sleep(1000)
            If Program.UI(Function() slip.cbDSI.Checked) Then Exit For
        Next
        Assert.True(Program.UI(Function() slip.cbDSI.Checked), "the DSI tick")
        Program.UI(Sub() slip.btnConfirm.PerformClick())
        Assert.Equal({"", False}, Program.UI(Function() New Object() {o.txtO1Stock.Text, slip.btnConfirm.Visible}))
        Program.WaitFor(Function() fSimpleOrderBook.CtlTrading1.c1fgLStkComplete.Rows.Count = 2, "the done sale")
    End Sub

    ' "Sell net" sells the account's net holding in whole lots: all 1,000 of C1001's 700.
    <Fact>
    Public Sub SellNetSellsTheHolding()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0", "orderReconfirm=False", "TradeLimit=1000000")
        Ticket("C1001", "700", "512.00", "")
        Program.UI(Sub() fFull.CtlOrder1.btnClear.PerformClick())
        Program.WaitFor(Function() fFull.CtlTrading1.c1fgLStkOutstanding.Rows.Count = 2, "the sale")
        Assert.Contains("|700|" & lask(0) & "|512.00|1000|0|0|C1001|", Program.Rows(fFull.CtlTrading1.c1fgLStkOutstanding)(0))
    End Sub

    ' With Store ticked a sale is kept, not sent; the order book's Store copies the outstanding
    ' orders as type I; the stored orders show in their tab and STORED.CFG keeps them at exit.
    <Fact>
    Public Sub OrdersAreStoredAndKept()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0", "orderReconfirm=False")
        Ticket("C1001", "5", "98.00", "800")
        Program.UI(Sub() fFull.CtlOrder1.btnBuy.PerformClick())
        Program.WaitFor(Function() fFull.CtlTrading1.c1fgLStkOutstanding.Rows.Count = 2, "the outstanding order")
        Ticket("C1002", "939", "7.10", "2,000")
        Program.UI(Sub()
                       fFull.CtlOrder1.cbStore.Checked = True
                       fFull.CtlOrder1.btnSell.PerformClick()
                   End Sub)
        Program.UI(Sub() fFull.CtlTrading1.btnStore.PerformClick())
        Assert.False(Program.UI(Function() fFull.CtlOrder1.cbStore.Checked))
        Assert.Equal(2, Program.Rows(fFull.CtlStoredOrder1.c1fgMain).Length)
        Assert.Equal(1, Program.UI(Function() fFull.CtlTrading1.c1fgLStkOutstanding.Rows.Count - 1))

        Program.UI(Sub() fFull.Close())
        Program.WaitForEnd()
        Assert.Equal({"C1001~:~5~:~98~:~800~:~B~:~I~:~F", "C1002~:~939~:~7.1~:~2000~:~A~:~E~:~F"}, File.ReadAllLines(Path.Combine(Program.Folder, "CONFIG", "STORED.CFG")).OrderBy(Function(l) l).ToArray())
    End Sub

    ' The account search lists the user's accounts and, apart, those that may borrow stock;
    ' choosing one by name loads it into the ticket with its details and holdings, whose margin value
    ' counts towards its equity.
    <Fact>
    Public Sub AccountSearchLoadsTheAccount()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0")
        Program.UI(Sub() fFull.CtlOrder1.btnAcctS.PerformClick())
        Program.WaitFor(Function() fAccounts.Visible, "the account search")
        Assert.Equal(4, Program.Rows(fAccounts.c1fgMain).Length)
        Assert.Equal({"C1001", "M1003"}, Program.Rows(fAccounts.c1fgSBL).Select(Function(r) r.Split("|"c)(0)).ToArray())
        Program.UI(Sub()
                       fAccounts.txtDisplayName.Text = "lee"
                       fAccounts.btnSelect.PerformClick()
                   End Sub)
        Program.WaitFor(Function() fFull.CtlOrder1.labAcctName.Text = "LEE KA KEUNG" AndAlso fFull.CtlOrder1.cbbAccount.Text = "M1003", "the account in the ticket")
        Assert.False(fAccounts.Visible)
        ' 150,000 + Min(800,000, 0.6 x (500 x 402.60 + 2,000 x 98.45))
        Assert.Equal({150000.0, 388920.0, 500.0}, {operatingAcct.Balance, operatingAcct.Equity, CDbl(operatingAcct.getPostion("388").Quantity)})
    End Sub

    ' The security search finds a stock by the start of its name; choosing it shows its quote and
    ' puts it on the ticket with its last price.
    <Fact>
    Public Sub SecuritySearchPutsTheStockOnTheTicket()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0")
        Program.UI(Sub() fFull.CtlOrder1.btnStockS.PerformClick())
        Program.WaitFor(Function() fSctySearch.Visible, "the security search")
        Program.UI(Sub()
                       fSctySearch.txtSctySearch.Text = "tenc"
                       fSctySearch.btnSelect.PerformClick()
                   End Sub)
        Program.WaitFor(Function() fFull.CtlOrder1.txtStock.Text = "700" AndAlso fFull.CtlOrder1.txtPrice.Text = "512.00", "the stock on the ticket")
        Assert.Equal({"700", "False"}, Program.UI(Function() {fFull.CtlTeletext1.getCode(), CStr(fSctySearch.Visible)}))
    End Sub

    ' isValidInput: a quantity not in whole lots stops the order; so does a price past the spread limit
    ' (15 ticks of the spread table from the last price) unless it is typed again in the price check;
    ' an unknown account is refused when left and at Buy.
    <Fact>
    Public Sub TicketRefusesWhatItCannotSend()
        If Program.InRunner() Then Return
        Program.StartAs(0, "langCode=0", "orderReconfirm=False", "checkSpreadLimit=True", "SpreadLimit=15")
        Dim t As ctlOrder = fFull.CtlOrder1
        Ticket("C1001", "5", "98.45", "900")
        Program.UI(Sub() t.btnBuy.PerformClick())
        Assert.Equal({loddLot(0), ""}, {Program.Messages.Last(), Program.UI(Function() t.txtQty.Text)})

        Program.UI(Sub()
                       t.txtQty.Text = "800"
                       t.txtPrice.Text = "120"
                   End Sub)
        Program.Post(Sub() t.btnBuy.PerformClick())
        Program.WaitFor(Function() fOrderPriceConfirm.Visible, "the price check")
        Program.UI(Sub() fOrderPriceConfirm.btnCancel.PerformClick())
        Program.WaitFor(Function() Not fOrderPriceConfirm.Visible AndAlso t.txtQty.Text = "800", "the ticket kept")
        Program.Post(Sub() t.btnBuy.PerformClick())
        Program.WaitFor(Function() fOrderPriceConfirm.Visible, "the price check")
        Program.UI(Sub()
                       fOrderPriceConfirm.txtInPrice.Text = "120"
                       fOrderPriceConfirm.btnConfirm.PerformClick()
                   End Sub)
        Program.WaitFor(Function() fFull.CtlTrading1.c1fgLStkComplete.Rows.Count = 2 AndAlso t.txtQty.Text = "", "the order, done at the ask")

        Ticket("C1001", "5", "98.45", "800")
        Program.UI(Sub() t.cbbAccount.Focus())
        Program.UI(Sub() t.cbbAccount.Text = "X9999")
        Program.UI(Sub() t.txtPrice.Focus())
        Program.WaitFor(Function() Program.Messages.Contains(laccountNotTradable(0)) AndAlso t.labMessage.Text = "" AndAlso t.cbbAccount.Text = "", "the account refused")
        Program.UI(Sub() t.btnBuy.PerformClick())
        Assert.Equal(laccountNotAvailable(0), Program.Messages.Last())
    End Sub

End Class
