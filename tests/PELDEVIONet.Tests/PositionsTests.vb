Imports System.IO
Imports System.Reflection
Imports C1.Win.C1FlexGrid
Imports Xunit

' Positions, the grey-market transfers, and the programs and portals the client opens;
' and the rules they rest on.
Public Class PositionsTests

    ' Presses and releases a mouse button over a cell of a grid.
    Private Shared Sub Click(ByVal grid As C1FlexGrid, ByVal row As Integer, ByVal col As Integer, Optional ByVal button As MouseButtons = MouseButtons.Left)
        Dim r As Object = GetType(C1FlexGrid).GetMethod("CellRect", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {row, col})
        Dim e As New MouseEventArgs(button, 1, r.X + 2, r.Y + 2, 0)
        Program.Raise(grid, "OnMouseDown", e)
        Program.Raise(grid, "OnMouseUp", e)
    End Sub

    ' Starts with the CONFIG files given (the others empty) and logs in (display 0 full, 1 simple).
    Private Shared Sub Login(ByVal user As String, ByVal password As String, ByVal display As Integer, ByVal ParamArray positions() As String)
        For Each name As String In {"SETTING.CFG", "DEFINE.CFG", "STORED.CFG", "STOREDM.CFG", "OALERT.CFG", "SLIMIT.CFG", "ACCOUNT.CFG", "LAYOUT.CFG", "C1FGLAYOUT.CFG"}
            Program.Config(name)
        Next
        Program.Config("POSITIONS.CFG", {Now.ToString("MMddyyyy")}.Concat(positions).ToArray())
        Program.Start()
        Program.Login(user, password, display)
    End Sub

    Private Shared Function Row(ByVal grid As C1FlexGrid, ByVal r As Integer, ByVal ParamArray cols() As Integer) As String()
        Return Program.UI(Function() cols.Select(Function(c) CStr(grid(r, c))).ToArray())
    End Function

    ' An account and Enter show its balance, equity and positions at live prices, with the cost
    ' price, remark and highlight kept in POSITIONS.CFG; including the outstanding orders changes the
    ' figures; a position click fills the ticket with the net quantity; a remark and a highlight set
    ' are saved at exit.
    <Fact>
    Public Sub PositionsShowTheAccountAtLivePricesAndFillTheTicket()
        If Program.InRunner() Then Return
        Login("ae01", "pass01", 0, "C1001~:~700~:~420.5~:~True~:~core")
        Assert.Matches("^\d+$", SATSws.InputOrder("C1001", "5", "A", "I", 400, 99.5, "AE01", "ae01", "F", "N", "N", "N", "B", 0, 0, "PELDEVIO.NET"))
        Assert.Matches("^\d+$", SATSws.InputOrder("C1001", "700", "B", "I", 1000, 500, "AE01", "ae01", "F", "N", "N", "N", "B", 0, 0, "PELDEVIO.NET"))
        Dim pos As ctlPositions = fFull.CtlPositions1
        Program.UI(Sub()
                       fFull.tabMain.SelectedTab = fFull.tpPositions
                       pos.cbbACcode.Text = "C1001"
                       Program.Raise(pos.cbbACcode, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   End Sub)
        Program.WaitFor(Function() pos.c1fgPositions.Rows.Count = 3 AndAlso CStr(pos.c1fgPositions(2, 13)) = "512000", "the positions at their prices")
        Assert.Equal({"CHAN TAI MAN", "500,000.00", "-500,000.00", "905,800.00", "452,900.00", "300,000.00"}, Row(pos.c1fgACInfo, 1, 1).Concat({4, 6, 9, 10, 14}.Select(Function(r) Row(pos.c1fgACInfo, r, 1)(0))).ToArray())
        Assert.Equal({"5", "4000", "98.45", "0.5", Nothing, "393800", "196900"}, Row(pos.c1fgPositions, 1, 0, 2, 4, 10, 11, 13, 3))
        Assert.Equal({"700", "1000", "512", "420.5", "91500", "True", "core"}, Row(pos.c1fgPositions, 2, 0, 2, 4, 11, 12, 14, 15))

        Program.UI(Sub() pos.cbIncludeOutstanding.Checked = False)
        Program.WaitFor(Function() CStr(pos.c1fgACInfo(6, 1)) = "0.00", "the cash flow without the outstanding purchase")
        Assert.Equal("800,000.00", Row(pos.c1fgACInfo, 14, 1)(0))

        Program.Feed("SEHKFeed", "5", 5, "99.00")
        Program.WaitFor(Function() CStr(pos.c1fgPositions(1, 13)) = "396000", "the new price of 5")
        Program.UI(Sub() Click(pos.c1fgPositions, 1, 4))
        Assert.Equal({"5", "99.00", "3,600"}, Program.UI(Function() {fFull.CtlOrder1.txtStock.Text, fFull.CtlOrder1.txtPrice.Text, fFull.CtlOrder1.txtQty.Text}))

        Program.UI(Sub()
                       Click(pos.c1fgPositions, 1, 0, MouseButtons.Right)
                       pos.btnShow.PerformClick()
                       Click(pos.c1fgPositions, 1, 11)
                       Program.Raise(pos.c1fgPositions, "OnKeyPress", New KeyPressEventArgs("9"c))
                       pos.c1fgPositions.Controls.OfType(Of TextBox)().First().Text = "90"
                       pos.c1fgPositions.FinishEditing(False)
                   End Sub)
        Assert.Equal({"90", "36000", "True"}, Row(pos.c1fgPositions, 1, 11, 12, 14))

        ' A stock in renminbi keeps its market value in dollars when the account is shown again.
        Assert.Matches("^\d+$", SATSws.InputOrderCNY("C1001", "80700", "B", "I", 100, 470.2, "AE01", "ae01", "F", "N", "N", "N", "B", 0, 0, "PELDEVIO.NET"))
        Program.WaitFor(Function() pos.c1fgPositions.Rows.Count = 4 AndAlso CStr(pos.c1fgPositions(3, 13)) = "51016.7", "the position in renminbi at its price")
        Program.UI(Sub() pos.cbIncludeOutstanding.Checked = True)
        Program.WaitFor(Function() CStr(pos.c1fgACInfo(6, 1)) <> "0.00", "the cash flow with the outstanding purchase")
        Assert.Equal({"80700", "100", "51016.7"}, Row(pos.c1fgPositions, 3, 0, 2, 13))
        Program.UI(Sub() fFull.Close())
        Program.WaitForEnd()
        Assert.Equal({"C1001~:~5~:~90~:~True~:~", "C1001~:~700~:~420.5~:~True~:~core"}, File.ReadAllLines(Path.Combine(Program.Folder, "CONFIG", "POSITIONS.CFG")).Skip(1).OrderBy(Function(l) l).ToArray())
    End Sub

    ' In simple mode: the positions window shows the account and its holdings with their kept
    ' remarks; a position click fills the simple ticket to sell the net quantity; the transfer button
    ' opens the grey-market transfer of the account; a remark is saved.
    <Fact>
    Public Sub SimplePositionsShowTheAccountAndFillTheTicket()
        If Program.InRunner() Then Return
        Login("ae01", "pass01", 1, "C1002~:~939~:~6.5~:~False~:~bank")
        Dim pos As ctlPositionsS = fSimplePositions.CtlPositionsS1
        Program.UI(Sub()
                       fSimple.btnPosition.PerformClick()
                       pos.cbbACcode.Text = "C1002"
                       Program.Raise(pos.cbbACcode, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   End Sub)
        Program.WaitFor(Function() pos.c1fgPositions.Rows.Count = 2, "the position")
        Assert.Equal({"WONG SIU MING", "80,000.00", "142,400.00", "80,000.00"}, {1, 4, 9, 14}.Select(Function(r) Row(pos.c1fgACInfo, r, 1)(0)).ToArray())
        Assert.Equal({"939", "20,000", "0", "6.5", "bank"}, Row(pos.c1fgPositions, 1, 0, 1, 2, 3, 5))

        Program.UI(Sub() Click(pos.c1fgPositions, 1, 1))
        Assert.Equal({"C1002", "939", "A", "20,000"}, Program.UI(Function() {fSimpleOrder.cbbO1Account.Text, fSimpleOrder.txtO1Stock.Text, fSimpleOrder.txtO1Side.Text, fSimpleOrder.txtO1Quantity.Text}))
        Program.UI(Sub() pos.btnTransferStock.PerformClick())
        Program.WaitFor(Function() fGreyTran.Visible AndAlso fGreyTran.labACCodeD.Text = "C1002", "the grey-market transfer of the account")
        Program.UI(Sub()
                       Click(pos.c1fgPositions, 1, 5)
                       Program.Raise(pos.c1fgPositions, "OnKeyPress", New KeyPressEventArgs("s"c))
                       pos.c1fgPositions.Controls.OfType(Of TextBox)().First().Text = "sell half"
                       pos.c1fgPositions.FinishEditing(False)
                       fSimple.Close()
                   End Sub)
        Program.WaitForEnd()
        Assert.Equal({"C1002~:~939~:~6.5~:~False~:~sell half"}, File.ReadAllLines(Path.Combine(Program.Folder, "CONFIG", "POSITIONS.CFG")).Skip(1).ToArray())
    End Sub

    ' Shows an account on the positions tab and opens the grey-market transfer from it.
    Private Shared Function OpenTransfer(ByVal accode As String) As ctlPositions
        Dim pos As ctlPositions = fFull.CtlPositions1
        Program.UI(Sub()
                       fFull.tabMain.SelectedTab = fFull.tpPositions
                       pos.cbbACcode.Text = accode
                       Program.Raise(pos.cbbACcode, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   End Sub)
        Program.WaitFor(Function() pos.c1fgACInfo(0, 1) IsNot Nothing, "the account")
        Program.UI(Sub() pos.btnTransferStock.PerformClick())
        Return pos
    End Function

    ' Chooses a stock and types a quantity in the transfer window, as the user does.
    Private Shared Sub FillTransfer(ByVal code As String, ByVal qty As String)
        Program.WaitFor(Function() fGreyTran.labACCodeD.Text <> "", "the account in the transfer window")
        Program.UI(Sub()
                       fGreyTran.cbbInStock.SelectedItem = code
                       Program.Raise(fGreyTran.cbbInStock, "OnSelectionChangeCommitted", EventArgs.Empty)
                       fGreyTran.txtQty.Text = qty
                       Program.Raise(fGreyTran.txtQty, "OnKeyUp", New KeyEventArgs(Keys.D0))
                   End Sub)
    End Sub

    ' Clicks the button and returns the message it shows.
    Private Shared Function Submit(ByVal b As Button) As String
        Dim shown As Integer = Program.Messages.Count
        Program.UI(Sub() b.PerformClick())
        Return Program.Messages.Skip(shown).FirstOrDefault()
    End Function

    ' Stock and then money go from the account to its grey-market account; the positions and the
    ' balance show what is left.
    <Fact>
    Public Sub StockAndMoneyGoToTheGreyMarketAccount()
        If Program.InRunner() Then Return
        Login("ae01", "pass01", 0)
        Dim pos As ctlPositions = OpenTransfer("C1001")
        Program.WaitFor(Function() fGreyTran.Visible AndAlso fGreyTran.cbbInAccount.Text = "C1001", "the transfer window")
        Assert.Contains("5", Program.UI(Function() fGreyTran.cbbInStock.Items.Cast(Of String).ToArray()))
        FillTransfer("5", "1600")
        Assert.Equal({"5", "HSBC HOLDINGS", "400", "1,600", "196,900.00", "800,000.00"}, Program.UI(Function() {fGreyTran.labTransStockD.Text, fGreyTran.labGANStockNameD.Text, fGreyTran.labGANLotD.Text, fGreyTran.labQuantityD.Text, fGreyTran.labAmountD.Text, fGreyTran.labAvailableD.Text}))
        Assert.Equal(ltranStockSuccess(1), Submit(fGreyTran.btnInSubmit))
        Program.UI(Sub() pos.btnRefresh.PerformClick())
        Program.WaitFor(Function() CStr(pos.c1fgPositions(1, 2)) = "2400", "the holding left")
        Assert.Equal(2400, SATSws.GetNetQuantity("C1001", 5))

        Program.UI(Sub() pos.btnTransferStock.PerformClick())
        Program.WaitFor(Function() fGreyTran.Visible AndAlso fGreyTran.labACCodeD.Text = "C1001", "the transfer window again")
        Program.UI(Sub() fGreyTran.txtMoney.Text = "100000")
        Assert.Equal(ltranMoneySuccess(1), Submit(fGreyTran.btnTranMoney))
        Program.UI(Sub() pos.btnRefresh.PerformClick())
        Program.WaitFor(Function() CStr(pos.c1fgACInfo(4, 1)) = "400,000.00", "the balance left")
        Assert.False(Program.UI(Function() fGreyTran.Visible))
    End Sub

    ' The grey market closed: the positions' button says so and opens nothing; closed while the window
    ' is open, the transfer is refused with the same message and nothing moves.
    <Fact>
    Public Sub ClosedGreyMarketRefusesTheTransfer()
        If Program.InRunner() Then Return
        Login("ae01", "pass01", 0)
        Program.Feed("PFeeder", "STATUS", 1, "F")
        Dim pos As ctlPositions = OpenTransfer("C1001")
        Assert.Equal(lcyrirelMartNotReady(1), Program.Messages.Last())
        Assert.False(Program.UI(Function() fGreyTran.Visible))

        Program.Feed("PFeeder", "STATUS", 1, "T")
        Program.UI(Sub() pos.btnTransferStock.PerformClick())
        FillTransfer("5", "400")
        Program.Feed("PFeeder", "STATUS", 1, "F")
        Assert.Equal(lcyrirelMartNotReady(1), Submit(fGreyTran.btnInSubmit))
        Assert.Equal(4000, SATSws.GetNetQuantity("C1001", 5))
    End Sub

    ' More than the holding less what is offered for sale is refused, and nothing moves.
    <Fact>
    Public Sub TransferOverTheHoldingIsRefused()
        If Program.InRunner() Then Return
        Login("ae01", "pass01", 0)
        Assert.Matches("^\d+$", SATSws.InputOrder("C1001", "5", "A", "I", 400, 99.5, "AE01", "ae01", "F", "N", "N", "N", "B", 0, 0, "PELDEVIO.NET"))
        OpenTransfer("C1001")
        FillTransfer("5", "4000")
        Assert.Equal(ltranStockFail(1), Submit(fGreyTran.btnInSubmit))
        Assert.Equal(3600, SATSws.GetNetQuantity("C1001", 5))
    End Sub

    ' The quote panel's stock-options button starts OATS.exe beside the program with the user, a
    ' token, the language and the quoted stock.
    <Fact>
    Public Sub StockOptionsButtonStartsOATS()
        If Program.InRunner() Then Return
        Login("ae01", "pass01", 0)
        Program.UI(Sub()
                       fFull.CtlTeletext1.setCode("700")
                       fFull.CtlTeletext1.btnStockOption.PerformClick()
                   End Sub)
        Assert.Equal({Application.StartupPath & "\OATS.exe ae01~:~" & SATSws.GetEncryptStr("ae01") & "~:~1~:~700"}, Program.Started())
    End Sub

    ' The quote panel's grey-market button (an AE's) starts a second PELDEVIO.NET.exe with the user
    ' and a token, which logs in to the extended session by itself.
    <Fact>
    Public Sub GreyMarketButtonStartsTheExtendedSessionWindow()
        If Program.InRunner() Then Return
        Login("ae03", "pass03", 0)
        Program.UI(Sub() fFull.CtlTeletext1.btnGreyMarket.PerformClick())
        Assert.Equal({Path.Combine(Application.StartupPath, "PELDEVIO.NET.exe") & " ae03~:~" & SATSws.GetEncryptStr("ae03")}, Program.Started())
    End Sub

    ' Registers the Excel RealTime stand-in (its copy in the program's folder) where Windows keeps it.
    Private Shared Sub RegisterExcelRealTime()
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Program.Folder, "registry"))
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\Excel RealTime.exe").SetValue("Path", Path.Combine(Program.Folder, "ExcelRT"))
    End Sub

    ' The page frmAdvertisement shows, if it is open.
    Private Shared Function Advert() As String
        Return Program.UI(Function() Application.OpenForms.OfType(Of frmAdvertisement)().Select(Function(f) f.ieBrowser.Controls(0).Text).FirstOrDefault())
    End Function

    ' Without Excel RealTime installed its button shows the advert; once it is registered, the
    ' button starts its launcher with the user.
    <Fact>
    Public Sub ExcelRealTimeButtonStartsTheRegisteredLauncher()
        If Program.InRunner() Then Return
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Program.Folder, "registry"))
        Login("ae01", "pass01", 0)
        Program.UI(Sub() fFull.CtlTeletext1.btnExcelRT.PerformClick())
        Assert.Equal("http://www.quotes.example/promotion/ATS_ExcelRT.html", Advert())

        RegisterExcelRealTime()
        Program.UI(Sub() fFull.CtlTeletext1.btnExcelRT.PerformClick())
        Assert.Equal({Path.Combine(Program.Folder, "ExcelRT") & "\Launcher.exe -o PELDEVIO ae01"}, Program.Started())
    End Sub

    ' Without the full version the simple bar's Excel RealTime button shows the advert, installed or not.
    <Fact>
    Public Sub ExcelRealTimeNeedsTheFullVersion()
        If Program.InRunner() Then Return
        RegisterExcelRealTime()
        Login("ae02", "pass02", 1)
        Program.UI(Sub() fSimple.btnShortSell.PerformClick())
        Assert.Equal("http://www.quotes.example/promotion/ATS_ExcelRT.html", Advert())
    End Sub

    ' The addresses the browser windows show, with their sizes.
    Private Shared Function Pages() As String()
        Return Program.UI(Function() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f.Text.StartsWith("http")).Select(Function(f) f.Text & " " & f.Width & "x" & f.Height).ToArray())
    End Function

    ' The quote panel's foreign-stock and unit-trust buttons open their portals with the user's
    ' ID and token, in the chosen language.
    <Fact>
    Public Sub PortalButtonsOpenThePagesWithTheUser()
        If Program.InRunner() Then Return
        Login("ae01", "pass01", 0)
        Program.UI(Sub()
                       fFull.CtlTeletext1.btnForeignStock.PerformClick()
                       fFull.CtlTeletext1.btnUnitTrust.PerformClick()
                   End Sub)
        Assert.Equal({"https://www.trading.example/NewPortal/Fostock/SA/fs_ZH/index.asp?userid=ae01&password=" & encryptPassword & " 1150x800",
                      "https://www.trading.example/NewPortal/UnitTrust_PELDEVIO_NET/ZH/index.asp?userid=ae01&password=" & encryptPassword & " 900x700"}, Pages())
        Assert.Equal(SATSws.GetEncryptStr("ae01"), encryptPassword)
    End Sub

    ' In simple mode: the bar starts the grey-market window, OATS.exe (for no stock) and Excel
    ' RealTime, opens the portals with the user and shows the margin-ratio and research-notes windows.
    <Fact>
    Public Sub SimpleBarStartsTheProgramsAndOpensThePortals()
        If Program.InRunner() Then Return
        RegisterExcelRealTime()
        Login("ae01", "pass01", 1)
        Dim token As String = SATSws.GetEncryptStr("ae01")
        Program.UI(Sub() fSimple.btnFutures.PerformClick())
        Assert.Equal({Path.Combine(Application.StartupPath, "PELDEVIO.NET.exe") & " ae01~:~" & token}, Program.Started())
        Program.UI(Sub() fSimple.btnPlacement.PerformClick())
        Assert.Equal({Application.StartupPath & "\OATS.exe ae01~:~" & token & "~:~1~:~1"}, Program.Started())
        Program.UI(Sub() fSimple.btnShortSell.PerformClick())
        Assert.Equal({Path.Combine(Program.Folder, "ExcelRT") & "\Launcher.exe -o PELDEVIO ae01"}, Program.Started())

        Program.UI(Sub()
                       fSimple.btnFSTeletext.PerformClick()
                       fSimple.btnUnitTrust.PerformClick()
                       fSimple.btnECheck.PerformClick()
                       fSimple.btnMRatio.PerformClick()
                       fSimple.btnINotes.PerformClick()
                   End Sub)
        Assert.Equal({"https://www.broker.example/Trade/Fostock/SA/fs_ZH/index.asp?userid=ae01&password=" & token & " 1150x800",
                      "https://www.broker.example/Trade/UnitTrust_PELDEVIO_NET/ZH/index.asp?userid=ae01&password=" & token & " 900x700",
                      "http://www.cyberquote.com.hk/redirect.asp 640x480"}, Pages())
        Assert.Equal({MARGIN_URL, NOTES_URL}, Program.UI(Function() {fSimpleMargin.AxWebBrowser1.Controls(0).Text, fSimpleINotes.AxWebBrowser1.Controls(0).Text}))
        Assert.True(Program.UI(Function() fSimpleMargin.Visible AndAlso fSimpleINotes.Visible))
    End Sub

End Class
