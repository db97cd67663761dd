' The IPO jobs: read and accept the IPO terms, apply for an IPO and see the application in the IPO tab,
' amend or withdraw it; the account and quantity rules of the application.
Imports System.Reflection
Imports C1.Win.C1FlexGrid
Imports Xunit

Public Class IPOTests

    ' The IPO tab of the order book, then its Apply button.
    Private Shared Sub ApplyIPO()
        Program.UI(Sub()
                       fFull.CtlTrading1.tabMain.SelectedTab = fFull.CtlTrading1.tpIPO
                       fFull.CtlTrading1.btnApplyIPO.PerformClick()
                   End Sub)
    End Sub

    ' Logs in as ae01 (permission I), opens the IPO form through the terms and waits until it has loaded
    ' the IPO list and the account.
    Private Shared Sub OpenIPO(ByVal accode As String)
        Program.Login("ae01", "pass01")
        ApplyIPO()
        Program.WaitFor(Function() fIPOTerm.Visible, "the IPO terms")
        Program.UI(Sub() fIPOTerm.btnAccept.PerformClick())
        Program.WaitFor(Function() fIPO.Visible AndAlso fIPO.cbbInStock.Items.Count = 4, "the IPO list")
        Program.UI(Sub()
                       fIPO.cbbInAccount.Focus()
                       fIPO.cbbInAccount.Text = accode
                       fIPO.txtInQuantity.Focus()
                   End Sub)
        Program.WaitFor(Function() fIPO.labACCodeD.Text = accode, "the account")
    End Sub

    ' A dealer at another PC, logged in to the program's server.
    Private Shared Function Dealer() As WebServ.StockRM
        Program.WaitFor(Function() fLogin.Visible, "the login window")
        Dealer = New WebServ.StockRM() With {.Url = SATSws.Url, .CookieContainer = New Net.CookieContainer()}
        Dealer.CheckLogin("dl01", "pass04", "DEALER-PC")
    End Function

    ' A double-click on the first application of the IPO tab, as a user's.
    Private Shared Sub DoubleClick(ByVal grid As C1FlexGrid)
        Program.UI(Sub()
                       grid.RowSel = grid.Rows.Fixed
                       GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {EventArgs.Empty})
                   End Sub)
    End Sub

    <Fact>
    Public Sub AcceptingTheTermsOpensTheIPOFormOncePerSession()
        If Program.InRunner() Then Return
        Program.Start()
        Program.Login("ae01", "pass01")
        ApplyIPO()
        Program.WaitFor(Function() fIPOTerm.Visible, "the IPO terms")

        Assert.StartsWith("新股認購條款", Program.UI(Function() fIPOTerm.txtIPODisclaimer.Text))
        Assert.False(ipoHaveShown)
        Program.UI(Sub() fIPOTerm.btnAccept.PerformClick())
        Program.WaitFor(Function() fIPO.Visible AndAlso Not fIPOTerm.Visible, "the IPO form")
        Program.UI(Sub() fIPO.Close())
        ApplyIPO()
        Program.WaitFor(Function() fIPO.Visible, "the IPO form again")
        Assert.False(Program.UI(Function() fIPOTerm.Visible))
        Assert.True(ipoHaveShown)
    End Sub

    ' The application of a dealer made before the start is loaded; the user applies for 500 on
    ' 95% margin, the one offered first, and sees it in the IPO tab.
    <Fact>
    Public Sub ApplyingShowsTheApplicationInTheIPOTab()
        If Program.InRunner() Then Return
        Program.Start()
        Assert.Equal("T", Dealer().InputIPO("C1002", 6688, "F", 1000, 12.8, "AE01", "dl01"))
        OpenIPO("C1001")
        Dim ipoTab As C1FlexGrid = fFull.CtlTrading1.c1fgIPOOutstanding
        Program.WaitFor(Function() ipoTab.Rows.Count = ipoTab.Rows.Fixed + 1, "the dealer's application")

        Assert.Equal({"6688", "LOTUS BIOTECH", "500", "6,464.50", "True"}, Program.UI(Function() {fIPO.labIpoStockD.Text, fIPO.labIpoStockNameD.Text, fIPO.txtInQuantity.Text, fIPO.labAmountD.Text, CStr(fIPO.rbtnIn95.Checked)}))
        Assert.EndsWith("/IPO.asp", Program.UI(Function() fIPO.AxWebBrowser1.Controls(0).Text))
        Program.UI(Sub() fIPO.btnInSubmit.PerformClick())
        Program.WaitFor(Function() ipoTab.Rows.Count = ipoTab.Rows.Fixed + 2, "the application in the IPO tab")

        Assert.Equal(lipoOrderSuccess(1), Program.Messages.Last())
        Assert.Equal({"C1001|CHAN TAI MAN|6688|500|N|95%Margin|6,464.50|4.20%", "C1002|WONG SIU MING|6688|1,000|F|FULL|12,928.99|0.00%"}, Program.Rows(ipoTab).Select(Function(r) String.Join("|", r.Split("|"c).Take(8))).ToArray())
        Assert.Equal("Turnover: 19,393 (2)", Program.UI(Function() fFull.CtlTrading1.labIPOTurnover.Text))
    End Sub

    ' Above 5,000,000: the application goes to the resubmit form, where the quantity and pay type
    ' are entered again before it is sent.
    <Fact>
    Public Sub ALargeApplicationIsSentOnceItIsEnteredAgain()
        If Program.InRunner() Then Return
        Program.Start()
        OpenIPO("C1001")
        Program.UI(Sub()
                       fIPO.txtInQuantity.SelectedIndex = fIPO.txtInQuantity.FindStringExact("400,000")
                       fIPO.btnInSubmit.PerformClick()
                   End Sub)
        Program.WaitFor(Function() fIPOResubmit.Visible, "the resubmit form")

        Assert.Equal({lipoOrderReconfirm(1), "5,171,594.24", "True"}, Program.UI(Function() {Program.Messages.Last(), fIPOResubmit.labAmountD.Text, CStr(fIPOResubmit.rbtn95.Checked)}))
        Program.UI(Sub()
                       fIPOResubmit.cbbQuantity.SelectedIndex = fIPOResubmit.cbbQuantity.FindStringExact("100,000")
                       fIPOResubmit.btnConfirm.PerformClick()
                   End Sub)
        Assert.Equal(linvalidQtyConfirm(1), Program.Messages.Last())
        Program.UI(Sub()
                       fIPOResubmit.cbbQuantity.SelectedIndex = fIPOResubmit.cbbQuantity.FindStringExact("400,000")
                       fIPOResubmit.btnConfirm.PerformClick()
                   End Sub)
        Dim ipoTab As C1FlexGrid = fFull.CtlTrading1.c1fgIPOOutstanding
        Program.WaitFor(Function() ipoTab.Rows.Count = ipoTab.Rows.Fixed + 1, "the application in the IPO tab")

        Assert.Equal(lipoOrderSuccess(1), Program.Messages.Last())
        Assert.False(Program.UI(Function() fIPOResubmit.Visible))
        Assert.StartsWith("C1001|CHAN TAI MAN|6688|400,000|N|95%Margin|5,171,594.24|", Program.Rows(ipoTab)(0))
    End Sub

    ' A double-click on an application opens it; Amend changes its quantity and pay type, Withdraw
    ' takes it out of the IPO tab.
    <Fact>
    Public Sub AmendingAndWithdrawingAnApplication()
        If Program.InRunner() Then Return
        Program.Start()
        Dealer().InputIPO("C1002", 6688, "N", 1000, 12.8, "AE01", "dl01")
        Program.Login("ae01", "pass01")
        Dim ipoTab As C1FlexGrid = fFull.CtlTrading1.c1fgIPOOutstanding
        Program.WaitFor(Function() ipoTab.Rows.Count = ipoTab.Rows.Fixed + 1, "the application")
        DoubleClick(ipoTab)
        Program.WaitFor(Function() fIPOChange.Visible, "the change form")

        Assert.Equal({"C1002", "1,000", "True"}, Program.UI(Function() {fIPOChange.labACCodeD.Text, fIPOChange.cbbQuantity.Text, CStr(fIPOChange.rbtn95.Checked)}))
        Program.UI(Sub()
                       fIPOChange.cbbQuantity.SelectedIndex = fIPOChange.cbbQuantity.FindStringExact("5,000")
                       fIPOChange.rbtnFull.Checked = True
                       fIPOChange.btnModify.PerformClick()
                   End Sub)
        Program.WaitFor(Function() CStr(ipoTab(ipoTab.Rows.Fixed, 3)) = "5,000", "the amended application")

        Assert.StartsWith("C1002|WONG SIU MING|6688|5,000|F|FULL|64,644.93|", Program.Rows(ipoTab)(0))
        Assert.Equal("Turnover: 64,645 (1)", Program.UI(Function() fFull.CtlTrading1.labIPOTurnover.Text))
        DoubleClick(ipoTab)
        Program.UI(Sub() fIPOChange.btnWithdraw.PerformClick())
        Program.WaitFor(Function() ipoTab.Rows.Count = ipoTab.Rows.Fixed, "the withdrawal")

        Assert.Equal("Turnover: 0 (0)", Program.UI(Function() fFull.CtlTrading1.labIPOTurnover.Text))
        Assert.False(Program.UI(Function() fIPOChange.Visible))
    End Sub

    ' verifyIPO: an account of another AE is refused, and so is the quantity still chosen when the user
    ' turns to an IPO whose table of quantities is not out yet; neither reaches the server.
    <Fact>
    Public Sub AnotherAEsAccountAndAQuantityNotInTheTableAreRefused()
        If Program.InRunner() Then Return
        Program.Start()
        Dim dl As WebServ.StockRM = Dealer()
        OpenIPO("C1001")
        Program.UI(Sub()
                       fIPO.cbbInAccount.Text = "C2001"
                       fIPO.btnInSubmit.PerformClick()
                   End Sub)
        Assert.Equal(laccountNotAvailable(1), Program.Messages.Last())
        Program.UI(Sub()
                       fIPO.cbbInAccount.Text = "C1001"
                       fIPO.cbbInStock.SelectedIndex = fIPO.cbbInStock.FindStringExact("2388")
                       fIPO.btnInSubmit.PerformClick()
                   End Sub)

        Assert.Equal({linvalidIpoQUantity(1), "500"}, Program.UI(Function() {Program.Messages.Last(), fIPO.labQuantityD.Text}))
        Assert.Equal("", dl.RecoverAllIPOOrdersWithShortSell("dl01", 3, 0))
    End Sub

End Class
