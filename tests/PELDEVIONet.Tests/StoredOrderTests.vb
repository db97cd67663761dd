Imports System.IO
Imports Xunit

' Stored orders, stop-limit orders and price alerts: the Stored order, Stop limit and Order
' alert tabs of the full window (ctlStoredOrder, frmStoredOrderAmend, ctlStopLimit, ctlOrderAlert) and
' the simple window's store (frmSimpleStore), against the stand-in server's order book and feed. ae01
' trades AE01's accounts; C1001 holds 4,000 of 5 (lot 400, last 98.45, bid 98.40, ask 98.45).
Public Class StoredOrderTests

    ' Starts with the settings and stored orders given (the other config files empty) and logs in as
    ' ae01 in the full window (display 0) or the simple one (1).
    Private Shared Sub StartAs(ByVal display As Integer, ByVal stored() As String, ByVal ParamArray settings() As String)
        StartAs(display, stored, {}, {}, settings)
    End Sub

    ' The same with stop-limit rules (SLIMIT.CFG) and price alerts (OALERT.CFG).
    Private Shared Sub StartAs(ByVal display As Integer, ByVal stored() As String, ByVal stopLimits() As String, ByVal alerts() As String, ByVal ParamArray settings() As String)
        For Each name As String In {"DEFINE.CFG", "STOREDM.CFG", "ACCOUNT.CFG", "LAYOUT.CFG", "C1FGLAYOUT.CFG", "POSITIONS.CFG"}
            Program.Config(name)
        Next
        Program.Config("SETTING.CFG", settings)
        Program.Config("STORED.CFG", stored)
        Program.Config("SLIMIT.CFG", stopLimits)
        Program.Config("OALERT.CFG", alerts)
        Program.Start()
        Program.Login("ae01", "pass01", display)
    End Sub

    ' Selects the grid row of the stored order with the key given (its hidden column 0).
    Private Shared Sub SelectKey(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal key As Integer)
        Program.UI(Sub() grid.RowSel = grid.FindRow(key, grid.Rows.Fixed, 0, True))
    End Sub

    ' Edits a cell of a grid as a user does: selects it, F2, types the text and Enter.
    Private Shared Sub Edit(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal row As Integer, ByVal col As Integer, ByVal text As String)
        Program.UI(Sub()
                       grid.Select(row, col, True)
                       GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New KeyEventArgs(Keys.F2)})
                       grid.Editor.Text = text
                       grid.FinishEditing(False)
                   End Sub)
    End Sub

    ' A stored buy, selected in the Stored order tab and submitted, goes to the confirmation; its
    ' Confirm sends it to the order book and the row goes.
    <Fact>
    Public Sub StoredOrderIsSubmittedThroughTheConfirmation()
        If Program.InRunner() Then Return
        StartAs(0, {"C1001~:~5~:~98.40~:~800~:~B~:~E~:~F"}, "langCode=0")
        Dim s As ctlStoredOrder = fFull.CtlStoredOrder1
        Program.UI(Sub() fFull.tabMain.SelectedTab = fFull.tpStoredOrder)
        Assert.Equal(1, Program.Rows(s.c1fgMain).Length)
        Program.UI(Sub()
                       s.c1fgMain.RowSel = 1
                       s.btnSubmit.PerformClick()
                   End Sub)
        Program.WaitFor(Function() fOrdConfirm.Visible, "the confirmation")
        Program.UI(Sub() fOrdConfirm.btnConfirm.PerformClick())
        Program.WaitFor(Function() fFull.CtlTrading1.c1fgLStkOutstanding.Rows.Count = 2, "the order in the book")
        Assert.Empty(Program.Rows(s.c1fgMain))
        Assert.Equal(0, cSOrd.Count)
    End Sub

    ' In the simple window: the store (frmSimpleStore) sends the stored order to the order slip,
    ' whose Confirm sends it; the row goes.
    <Fact>
    Public Sub SimpleStoreSubmitsThroughTheSlip()
        If Program.InRunner() Then Return
        StartAs(1, {"C1001~:~700~:~511.50~:~100~:~B~:~E~:~F"}, "langCode=0")
        Program.UI(Sub() fSimple.btnStore.PerformClick())
        Dim s As ctlStoredOrder = fSimpleStore.CtlStoredOrder1
        Program.WaitFor(Function() fSimpleStore.Visible AndAlso s.c1fgMain.Rows.Count = 2, "the store")
        Program.UI(Sub()
                       s.c1fgMain.RowSel = 1
                       s.btnSubmit.PerformClick()
                   End Sub)
        Program.WaitFor(Function() fSimpleOrderSlip.Visible AndAlso fSimpleOrderSlip.btnConfirm.Visible, "the slip")
        Program.UI(Sub() fSimpleOrderSlip.btnConfirm.PerformClick())
        Program.WaitFor(Function() fSimpleOrderBook.CtlTrading1.c1fgLStkOutstanding.Rows.Count = 2, "the order in the book")
        Assert.Empty(Program.Rows(s.c1fgMain))
    End Sub

    ' An odd lot (500 of 5, lot 400) is refused at Submit and stays stored; Remove all, confirmed,
    ' empties the store.
    <Fact>
    Public Sub InvalidStoredOrderIsRefused()
        If Program.InRunner() Then Return
        StartAs(0, {"C1001~:~5~:~98.40~:~500~:~B~:~E~:~F"}, "langCode=0")
        Dim s As ctlStoredOrder = fFull.CtlStoredOrder1
        Program.UI(Sub() fFull.tabMain.SelectedTab = fFull.tpStoredOrder)
        Program.UI(Sub()
                       s.c1fgMain.RowSel = 1
                       s.btnSubmit.PerformClick()
                   End Sub)
        Assert.Equal(loddLot(0), Program.Messages.Last())
        Assert.False(Program.UI(Function() fOrdConfirm.Visible))
        Assert.Equal(1, Program.Rows(s.c1fgMain).Length)

        Program.UI(Sub() s.btnRemoveAll.PerformClick())
        Assert.Equal(lclearStore(0), Program.Messages.Last())
        Assert.Empty(Program.Rows(s.c1fgMain))
        Assert.Equal(0, cSOrd.Count)
    End Sub

    ' Amend turns the first stored buy into a sale of more than the holding, which wants the DSI
    ' tick and its notice; Withdraw drops the second, Remove the
    ' third; at exit STORED.CFG keeps the amended order and the fourth.
    <Fact>
    Public Sub StoredOrdersAreAmendedWithdrawnRemovedAndKept()
        If Program.InRunner() Then Return
        StartAs(0, {"C1001~:~5~:~98.40~:~800~:~B~:~E~:~F", "C1001~:~700~:~511.50~:~100~:~B~:~E~:~F", "C1002~:~5~:~98.00~:~400~:~B~:~E~:~F", "C1001~:~388~:~402.40~:~100~:~A~:~E~:~F"}, "langCode=0")
        Dim s As ctlStoredOrder = fFull.CtlStoredOrder1
        Program.UI(Sub() fFull.tabMain.SelectedTab = fFull.tpStoredOrder)
        SelectKey(s.c1fgMain, 0)
        Program.UI(Sub() s.btnAmend.PerformClick())
        Program.WaitFor(Function() fSOrdAmend.Visible, "the amend window")
        Program.UI(Sub()
                       fSOrdAmend.rbtnAsk.Checked = True
                       fSOrdAmend.txtQty.Text = "8,000"
                   End Sub)
        Program.Post(Sub() fSOrdAmend.cbDSI.Checked = True)
        Program.WaitFor(Function() Application.OpenForms.OfType(Of frmAgreement)().Any(Function(f) f.Visible), "the DSI notice")
        Program.UI(Sub() Application.OpenForms.OfType(Of frmAgreement)().First().btnAccept.PerformClick())
        Program.WaitFor(Function() fSOrdAmend.cbDSI.Checked, "the DSI tick")
        Program.UI(Sub() fSOrdAmend.btnAmend.PerformClick())
        Assert.False(Program.UI(Function() fSOrdAmend.Visible))
        Assert.Contains("0|C1001||5|98.4|0|8,000|A|E|T", Program.Rows(s.c1fgMain))

        SelectKey(s.c1fgMain, 1)
        Program.UI(Sub() s.btnAmend.PerformClick())
        Program.UI(Sub() fSOrdAmend.btnWithdraw.PerformClick())
        SelectKey(s.c1fgMain, 2)
        Program.UI(Sub() s.btnRemove.PerformClick())
        Assert.Equal(2, Program.Rows(s.c1fgMain).Length)
        Program.UI(Sub() fFull.Close())
        Program.WaitForEnd()
        Assert.Equal({"C1001~:~5~:~98.4~:~8000~:~A~:~E~:~T", "C1001~:~388~:~402.4~:~100~:~A~:~E~:~F"}, File.ReadAllLines(Path.Combine(Program.Folder, "CONFIG", "STORED.CFG")).OrderBy(Function(l) l.Substring(10)).ToArray())
    End Sub

    ' Adds a stop-limit rule for C1001 as a user does: when the price of the type given (0 bid, 2
    ' nominal) of 5 reaches 99 or more, buy 400 of 5 at 99.00.
    Private Shared Sub AddBuyOf5At99(ByVal t As ctlStopLimit, ByVal type As Integer)
        Program.UI(Sub()
                       t.cbbAccount.Text = "C1001"
                       t.txtStock.Text = "5"
                       t.cbbType.SelectedIndex = type
                       t.cbbComparator.SelectedIndex = 0
                       t.txtPrice.Text = "99"
                       t.txtInStock.Text = "5"
                       t.txtInPrice.Text = "99.00"
                       t.txtInQuantity.Text = "400"
                       t.btnAdd.PerformClick()
                   End Sub)
    End Sub

    ' The rule kept in SLIMIT.CFG is removed; a new one (buy 400 of 5 at 99.00 when the last
    ' price reaches 99) is added and its quantity edited in the grid to 800; when the feed's last
    ' price reaches 99 the rule goes and the order is sent.
    <Fact>
    Public Sub StopLimitFiresWhenTheLastPriceReachesIt()
        If Program.InRunner() Then Return
        StartAs(0, {}, {"C1001~:~700~:~500~:~1~:~0~:~700~:~500~:~100~:~0~:~0"}, {}, "langCode=0", "orderReconfirm=False")
        Dim t As ctlStopLimit = fFull.CtlStopLimit1
        Program.UI(Sub() fFull.tabMain.SelectedTab = fFull.tpStopLimit)
        Assert.Equal({"0|C1001||700|B|<=|500||700|500|100|B|E"}, Program.Rows(t.c1fgMain))
        ' With no bid (0) for 700, editing the kept rule leaves it in place and sends nothing.
        Program.Feed("SEHKFeed", "700", 32, "0")
        Program.WaitFor(Function() CStr(cDCr.getRecord(Nothing, SEHKFeed, "700", 32)) = "0", "the bid of 0")
        Edit(t.c1fgMain, 1, 10, "200")
        Assert.Equal(1, Program.UI(Function() cSLimit.Count))
        Program.UI(Sub()
                       t.c1fgMain.RowSel = 1
                       t.btnRemove.PerformClick()
                   End Sub)
        AddBuyOf5At99(t, 2)
        Assert.Equal({"1|C1001||5|L|>=|99||5|99|400|B|E"}, Program.Rows(t.c1fgMain))
        Edit(t.c1fgMain, 1, 10, "800")
        Assert.Equal(800, CType(cSLimit(1), clsAStopLimit).inQuantity)

        Program.Feed("SEHKFeed", "5", 5, "99")
        Program.WaitFor(Function() t.c1fgMain.Rows.Count = 1 AndAlso cSLimit.Count = 0, "the rule to go")
        Program.WaitFor(Function() fFull.CtlTrading1.c1fgLStkComplete.Rows.Count = 2, "the order")
        Assert.StartsWith("5|" & lbid(0) & "|*99.00|800|800|0|C1001|", Program.Rows(fFull.CtlTrading1.c1fgLStkComplete)(0))

        ' A rule on the bid whose order can't be checked, 5 having no last price, goes with a message.
        AddBuyOf5At99(t, 0)
        Program.Feed("SEHKFeed", "5", 5, "-")
        Program.WaitFor(Function() CStr(cDCr.getRecord(Nothing, SEHKFeed, "5", 5)) = "", "no last price")
        Program.Feed("SEHKFeed", "5", 32, "99")
        Program.WaitFor(Function() cSLimit.Count = 0, "the rule to go")
        Program.WaitFor(Function() Program.Messages.Contains(lstoplimit(0) & " " & lmiscError(0)), "the message")
    End Sub

    ' The price alerts shown (frmOrderAlert pop-ups): stock, target and the price that set it off.
    Private Shared Function Popups() As String()
        Return Program.UI(Function() Application.OpenForms.OfType(Of frmOrderAlert)().Where(Function(f) f.Visible).Select(Function(f) f.labStock.Text & " " & f.labComparator.Text & " " & f.labTargetPrice.Text & " at " & f.labBasePrice.Text).ToArray())
    End Function

    ' The alert kept in OALERT.CFG is removed; a new one (bid of 5 at 98.50 or more) is added and
    ' its price edited in the grid to 98.60; the feed's bid reaching it pops the alert up and turns the
    ' rule off.
    <Fact>
    Public Sub PriceAlertPopsUpWhenTheBidReachesIt()
        If Program.InRunner() Then Return
        StartAs(0, {}, {}, {"C1001~:~700~:~500~:~1~:~0"}, "langCode=0")
        Dim a As ctlOrderAlert = fFull.CtlOrderAlert1
        Program.UI(Sub() fFull.tabMain.SelectedTab = fFull.tpOrderAlert)
        Assert.Equal({"0|C1001|700|B|<=|500|True"}, Program.Rows(a.c1fgMain))
        Program.UI(Sub()
                       a.c1fgMain.RowSel = 1
                       a.btnRemove.PerformClick()
                   End Sub)
        Program.UI(Sub()
                       a.cbbAccount.Text = "C1001"
                       a.txtStock.Text = "5"
                       a.txtPrice.Text = "98.50"
                       a.btnAdd.PerformClick()
                   End Sub)
        Assert.Equal({"1|C1001|5|B|>=|98.5|True"}, Program.Rows(a.c1fgMain))
        Edit(a.c1fgMain, 1, 5, "98.60")

        Program.Feed("SEHKFeed", "5", 32, "98.60")
        Program.WaitFor(Function() Popups().Length = 1, "the alert")
        Assert.Equal({"5 >= 98.6 at 98.60"}, Popups())
        Assert.Equal({"1|C1001|5|B|>=|98.60|False"}, Program.Rows(a.c1fgMain))
        Assert.False(CType(cOAlert(1), clsAnOrderAlert).active)
    End Sub

    ' A stop-limit "<=" on the bid and an alert ">=" on the ask go off at their price, not beyond it
    ' the other way nor on another price type.
    <Fact>
    Public Sub StopLimitAndAlertCompareTheirOwnPriceType()
        If Program.InRunner() Then Return
        StartAs(0, {}, {"C1001~:~388~:~400~:~1~:~0~:~388~:~400~:~100~:~0~:~0"}, {"C1001~:~700~:~515~:~0~:~1"}, "langCode=0", "orderReconfirm=False")
        Program.Feed("SEHKFeed", "388", 32, "400.20")
        Program.Feed("SEHKFeed", "388", 33, "399.80")
        Program.Feed("SEHKFeed", "700", 33, "514.90")
        Program.Feed("SEHKFeed", "700", 32, "516")
        Program.Feed("SEHKFeed", "700", 33, "515")
        Program.WaitFor(Function() Popups().Length = 1, "the alert")
        Assert.Equal({"700 >= 515 at 515"}, Popups())
        Assert.Equal(1, cSLimit.Count)

        Program.Feed("SEHKFeed", "388", 32, "400")
        Program.WaitFor(Function() cSLimit.Count = 0, "the stop-limit")
        Program.WaitFor(Function() fFull.CtlTrading1.c1fgLStkComplete.Rows.Count + fFull.CtlTrading1.c1fgLStkOutstanding.Rows.Count = 3, "the order")
    End Sub

    ' An alert on a stock in the pre-opening (2800 in order input, 1398 in no cancellation) stays
    ' silent and active when its price is reached; one on a stock in continuous trading goes off.
    <Fact>
    Public Sub AlertIsSuppressedInThePreOpening()
        If Program.InRunner() Then Return
        StartAs(0, {}, {}, {"C1001~:~2800~:~26~:~0~:~2", "C1001~:~1398~:~6~:~0~:~2", "C1001~:~5~:~99~:~0~:~2"}, "langCode=0")
        Program.Feed("SEHKFeed", "2800", 5, "26.50")
        Program.Feed("SEHKFeed", "1398", 5, "6")
        Program.Feed("SEHKFeed", "5", 5, "99")
        Program.WaitFor(Function() Popups().Length = 1, "the alert")
        Assert.Equal({"5 >= 99 at 99"}, Popups())
        Assert.Equal({True, True, False}, cOAlert.Values.Cast(Of clsAnOrderAlert)().OrderBy(Function(a) a.key).Select(Function(a) a.active).ToArray())
    End Sub

End Class
