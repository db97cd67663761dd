Imports C1.Win.C1FlexGrid
Imports Xunit

' The market-data screens: teletext, watch lists, warrants, futures and the index bar,
' the chart, news; and the rules they rest on. Prices are moved with the feed's control request.
Public Class MarketTests

    ' Starts with English texts and the CONFIG files given (the others empty) and logs in.
    Private Shared Sub LoginInEnglish(ByVal ParamArray defines() As String)
        Program.Config("SETTING.CFG", "langCode=0")
        Program.Config("DEFINE.CFG", defines)
        For Each name As String In {"STORED.CFG", "STOREDM.CFG", "OALERT.CFG", "SLIMIT.CFG", "ACCOUNT.CFG", "LAYOUT.CFG", "C1FGLAYOUT.CFG", "POSITIONS.CFG"}
            Program.Config(name)
        Next
        Program.Start()
        Program.Login("ae01", "pass01")
    End Sub

    ' A code and Enter show the quote; a price click fills the ticket; own brokers are marked and
    ' their list is edited by right-click; a warrant shows its terms against its underlying.
    <Fact>
    Public Sub TeletextShowsTheQuoteAndFillsTheTicket()
        If Program.InRunner() Then Return
        LoginInEnglish()
        Dim tele As ctlTeletext = fFull.CtlTeletext1
        Program.UI(Sub()
                       tele.txtTeleCode.Text = "5"
                       Program.Raise(tele.txtTeleCode, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                   End Sub)
        Program.WaitFor(Function() tele.labTeleName.Text = "HSBC HOLDINGS" AndAlso CStr(tele.c1fgTeleBroker(1, 0)) = "6825" AndAlso fFull.CtlOrder1.txtPrice.Text = "98.45", "the quote of 5 and its last price in the ticket")
        Assert.Equal({"98.45", "+0.55", "400"}, Program.UI(Function() {tele.c1fgTeleStatic(ctlTeletext.NOMINAL_ROW, 1), tele.c1fgTeleStatic(ctlTeletext.CHANGE_ROW, 1), tele.c1fgTeleStatic(ctlTeletext.LOT_ROW, 1)}))
        Assert.Equal({"182400", "(12)", "4088"}, Program.UI(Function() {tele.c1fgTeleBest(0, 0), tele.c1fgTeleBest(0, 1), tele.c1fgTeleBroker(1, 5)}))

        ' A change sent with two decimals is shown as it comes.
        Program.Feed("SEHKFeed", "5", 8, "+1.25")
        Program.WaitFor(Function() CStr(tele.c1fgTeleStatic(ctlTeletext.CHANGE_ROW, 1)) = "+1.25", "the change +1.25")

        Program.UI(Sub() Program.Raise(tele.labTeleBestB, "OnClick", EventArgs.Empty))
        Assert.Equal({"5", "98.40", "400"}, Program.UI(Function() {fFull.CtlOrder1.txtStock.Text, fFull.CtlOrder1.txtPrice.Text, fFull.CtlOrder1.txtQty.Text}))

        Dim styles As New Dictionary(Of String, CellStyle)
        AddHandler tele.c1fgTeleBroker.OwnerDrawCell, Sub(s, e) styles(e.Text) = e.Style
        Program.UI(Sub()
                       Program.Raise(tele.c1fgTeleBroker, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 10, 10, 0))
                       tele.btnAdd.PerformClick()
                       tele.c1fgHLBrokerList(tele.c1fgHLBrokerList.Rows.Count - 1, 0) = 1799
                       tele.btnConfirm.PerformClick()
                       tele.c1fgTeleBroker.Refresh()
                   End Sub)
        Dim own As CellStyle = tele.c1fgTeleBroker.Styles("CyrirelBroker")
        Assert.Same(own, styles("6825"))
        Assert.Same(own, styles("1799"))
        Assert.NotSame(own, styles("8738"))

        Program.UI(Sub() tele.setCode("13579"))
        Program.WaitFor(Function() CStr(tele.c1fgTeleStatic(ctlTeletext.MATURITY_ROW, 1)) = "28/09/2027", "the warrant's terms")
        Assert.Equal({"560", "XY-TENCT@EC2709A"}, Program.UI(Function() {CStr(tele.c1fgTeleStatic(ctlTeletext.STRIKE_ROW, 1)), tele.labTeleName.Text}))
        Assert.True(Program.UI(Function() tele.c1fgTeleStatic.Rows(ctlTeletext.PREMIUM_ROW).Visible AndAlso Not tele.c1fgTeleStatic.Rows(ctlTeletext.LOT_ROW).Visible))
        Assert.Empty(Program.ErrorLog().Where(Function(l) l.Contains("Teletext") OrElse l.Contains("Warrant")))
    End Sub

    ' A list set in its dialog and one read from DEFINE.CFG show live prices; a row click fills
    ' the ticket and the quote.
    <Fact>
    Public Sub WatchListsShowPricesAndFillTheTicket()
        If Program.InRunner() Then Return
        LoginInEnglish("defineList2=700~:~300~:~2~:~939~:~0~:~0")
        Dim pf As ctlPortfolio = fFull.CtlPortfolio1
        Dim dialog As Threading.Tasks.Task = Threading.Tasks.Task.Run(Sub() Program.UI(Sub() pf.btnSet1.PerformClick()))
        Program.WaitFor(Function() fDefine.Visible, "the list dialog")
        Program.UI(Sub()
                       For Each code As String In {"5", "388", "9999"}
                           fDefine.txtSctycode.Text = code
                           fDefine.btnAdd.PerformClick()
                       Next
                   End Sub)
        Assert.Equal(lnotValidCode(0), Program.UI(Function() fDefine.labWarning.Text))
        Program.UI(Sub() fDefine.btnConfirm.PerformClick())
        Assert.True(dialog.Wait(10000))
        Program.UI(Sub() pf.btnShow1.PerformClick())
        Program.WaitFor(Function() Val(pf.c1fgMain(1, 3)) = 98.45 AndAlso Val(pf.c1fgMain(2, 3)) = 402.6, "list 1's prices")
        Assert.Equal({"5", "HSBC HOLDINGS", "388", "HKEX"}, Program.UI(Function() {CStr(pf.c1fgMain(1, 1)), CStr(pf.c1fgMain(1, 2)), CStr(pf.c1fgMain(2, 1)), CStr(pf.c1fgMain(2, 2))}))

        Program.UI(Sub() pf.btnShow2.PerformClick())
        Program.WaitFor(Function() Val(pf.c1fgMain(1, 5)) = 511.5 AndAlso Val(pf.c1fgMain(2, 3)) = 7.12, "list 2's prices")
        Assert.Equal({3, "700", "300", "2"}, Program.UI(Function() New Object() {pf.c1fgMain.Rows.Count, CStr(pf.c1fgMain(1, 1)), CStr(pf.c1fgMain(1, 11)), CStr(pf.c1fgMain(1, 0))}))
        Program.UI(Sub()
                       pf.c1fgMain.Select(1, 5)
                       Program.Raise(pf.c1fgMain, "OnClick", EventArgs.Empty)
                   End Sub)
        Assert.Equal({"700", "511.50", "300", "700"}, Program.UI(Function() {fFull.CtlOrder1.txtStock.Text, fFull.CtlOrder1.txtPrice.Text, fFull.CtlOrder1.txtQty.Text, fFull.CtlTeletext1.getCode()}))
    End Sub

    ' The warrants of a stock, of the HHI index (asked for as HSCEI) and of HSI by one issuer; a
    ' click shows the warrant's quote.
    <Fact>
    Public Sub WarrantSearchListsTheWarrantsOfAnUnderlying()
        If Program.InRunner() Then Return
        LoginInEnglish()
        Dim w As ctlWarrant = fFull.CtlWarrant1
        Program.UI(Sub()
                       fFull.tabMain.SelectedTab = fFull.tpWarrant
                       w.cbbStkCode.Text = "700"
                       Program.Raise(w.cbbStkCode, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                   End Sub)
        Program.WaitFor(Function() w.c1fgWarrant.Rows.Count = 2 AndAlso Val(w.c1fgWarrant(1, 4)) = 0.155 AndAlso Val(w.c1fgUnderlying(1, 2)) = 512, "the warrants of 700")
        Assert.Equal({"13579", "560.00", "100", "09/28/2027", "TENCENT"}, Program.UI(Function() {CStr(w.c1fgWarrant(1, 0)), CStr(w.c1fgWarrant(1, 1)), CStr(w.c1fgWarrant(1, 2)), CStr(w.c1fgWarrant(1, 3)), CStr(w.c1fgUnderlying(1, 1))}))
        ' The effective gearing (column 12): delta (column 14) × the underlying's price ÷ (the warrant's price × its ratio).
        Program.WaitFor(Function() Val(w.c1fgWarrant(1, 14)) > 0 AndAlso Math.Abs(Val(w.c1fgWarrant(1, 12)) - Val(w.c1fgWarrant(1, 14)) * 512 / (0.155 * 100)) < 0.01, "the effective gearing")

        Program.UI(Sub() w.rbtnHHI.Checked = True)
        Program.WaitFor(Function() w.c1fgWarrant.Rows.Count = 2 AndAlso CStr(w.c1fgWarrant(1, 0)) = "17001", "the HHI calls")
        Program.UI(Sub() w.rbtnPut.Checked = True)
        Assert.Equal("17101", Program.UI(Function() CStr(w.c1fgWarrant(1, 0))))

        Program.UI(Sub() w.rbtnHSI.Checked = True)
        Program.WaitFor(Function() w.cbbPage.Items.Count = 2, "the HSI calls")
        Program.UI(Sub()
                       w.cbbIssuer.SelectedIndex = 0
                       w.cbSelect.Checked = True
                   End Sub)
        Assert.Equal({"16001", "16002", "16003", "16004", "16005", "16006", "16007"}, Program.UI(Function() Enumerable.Range(1, w.c1fgWarrant.Rows.Count - 1).Select(Function(r) CStr(w.c1fgWarrant(r, 0))).ToArray()))
        Program.UI(Sub()
                       w.c1fgWarrant.Select(3, 0)
                       Program.Raise(w.c1fgWarrant, "OnClick", EventArgs.Empty)
                   End Sub)
        Program.WaitFor(Function() fFull.CtlTeletext1.labTeleName.Text = "XY-HSI @EC2704A", "the warrant's quote")
    End Sub

    ' The warrants are shown ten a page; Next and Prev move between the pages and each page's warrants
    ' get their prices.
    <Fact>
    Public Sub WarrantsArePagedTenAtATime()
        If Program.InRunner() Then Return
        LoginInEnglish()
        Dim w As ctlWarrant = fFull.CtlWarrant1
        Dim codes As Func(Of String()) = Function() Enumerable.Range(1, w.c1fgWarrant.Rows.Count - 1).Select(Function(r) CStr(w.c1fgWarrant(r, 0))).ToArray()
        Program.UI(Sub()
                       fFull.tabMain.SelectedTab = fFull.tpWarrant
                       w.rbtnHSI.Checked = True
                   End Sub)
        Program.WaitFor(Function() w.cbbPage.Items.Count = 2 AndAlso Val(w.c1fgWarrant(10, 4)) = 0.095, "page 1 of the HSI calls with prices")
        Assert.Equal(Enumerable.Range(16001, 10).Select(Function(c) CStr(c)).ToArray(), Program.UI(codes))

        Program.UI(Sub() w.btnNext.PerformClick())
        Program.WaitFor(Function() Val(w.c1fgWarrant(2, 4)) = 0.11, "page 2 with prices")
        Assert.Equal({"16011", "16012"}, Program.UI(codes))
        Program.UI(Sub() w.btnNext.PerformClick())
        Assert.Equal("2", Program.UI(Function() w.cbbPage.Text))
        Program.UI(Sub() w.btnPrev.PerformClick())
        Assert.Equal(10, Program.UI(Function() codes().Length))

        Program.UI(Sub() w.rbtnPut.Checked = True)
        Assert.Equal({1, 3}, Program.UI(Function() {w.cbbPage.Items.Count, codes().Length}))
    End Sub

    ' The index bar in the title; the default contracts' quotes, a month's quote and depth, the
    ' contract in the title; moves on the feed show at once.
    <Fact>
    Public Sub FuturesAndTheIndexBarFollowTheFeed()
        If Program.InRunner() Then Return
        LoginInEnglish()
        Program.WaitFor(Function() fFull.Text.Contains("HSI:25,836(+124)     HHI:9,205(+44)"), "the index bar")
        Dim fu As ctlFutures = fFull.CtlFutures1
        Program.UI(Sub()
                       fFull.tabMain.SelectedTab = fFull.tpTeletext
                       fFull.tabTeletext.SelectedTab = fFull.tpIndexFutures
                   End Sub)
        Program.WaitFor(Function() Val(fu.c1fgList(1, 1)) = 25836.42 AndAlso Val(fu.c1fgList(7, 3)) = 25861, "the default contracts' quotes")
        Assert.Equal({"HSI_INDEX", "HSIZ6", "HSIF7", "HHIZ6", "HHIF7", "MHIZ6", "MHIF7"}, Program.UI(Function() Enumerable.Range(1, 7).Select(Function(r) CStr(fu.c1fgList(r, 0))).ToArray()))

        Program.UI(Sub()
                       fu.cbbComm.SelectedItem = "HS"
                       Program.Raise(fu.cbbComm, "OnSelectionChangeCommitted", EventArgs.Empty)
                   End Sub)
        Assert.Equal({"12/", "01/", "03/", "06/"}, Program.UI(Function() fu.cbbMonth.Items.Cast(Of String).Select(Function(m) m.Substring(0, 3)).ToArray()))
        Program.UI(Sub()
                       fu.cbbMonth.SelectedIndex = 1
                       Program.Raise(fu.cbbMonth, "OnSelectionChangeCommitted", EventArgs.Empty)
                   End Sub)
        Program.WaitFor(Function() Val(fu.c1fgDepth(2, 0)) = 33 AndAlso fFull.Text.EndsWith("HSIF7:25860"), "the depth of HSIF7")
        Assert.Equal({25860, 25770, 25859, 25860, 16, 10}, Program.UI(Function() {Val(fu.c1fgDetails(1, 0)), Val(fu.c1fgDetails(1, 1)), Val(fu.c1fgDepth(1, 4)), Val(fu.c1fgDepth(1, 5)), Val(fu.c1fgDepth(2, 4)), Val(fu.c1fgDepth(2, 5))}))

        Program.Feed("HKFEFeed", "HSIF7", FID_HKFE_Last, "25880")
        Program.WaitFor(Function() Val(fu.c1fgDetails(1, 0)) = 25880 AndAlso Val(fu.c1fgList(3, 1)) = 25880 AndAlso fFull.Text.EndsWith("HSIF7:25880"), "the new price of HSIF7")
        Program.Feed("HKFEFeed", "HSI_INDEX", FID_HKFE_Last, "25612.5")
        Program.WaitFor(Function() fFull.Text.Contains("HSI:25,613(-100)     HHI:9,205(+44)     Turnover:128,456M") AndAlso fFull.Text.EndsWith("HSIF7:25880"), "the new HSI with the turnover")
    End Sub

    ' The index's candles: one a minute from the hour before the server started (less before
    ' midnight, another day) to the minute in progress; (label, open, high, low, close) each.
    Private Shared Function Candles(ByVal g As ctlGraph) As List(Of Object())
        Return Program.UI(Function()
                              Dim c As TeeChart.ISeries = g.AxTChart.Series(0)
                              Return Enumerable.Range(0, c.Count).Select(Function(i) New Object() {c.PointLabel(i), c.asCandle.OpenValues.Value(i), c.asCandle.HighValues.Value(i), c.asCandle.LowValues.Value(i), c.asCandle.CloseValues.Value(i)}).ToList()
                          End Function)
    End Function

    ' Opens the chart tab with no lunch break: the stand-in server stamps the ticks (fid 201) with its
    ' own clock, and ctlGraph draws no tick of its lunch break (12:00:30-13:29:30), so that the
    ' minute in progress is drawn at any hour the tests run.
    Private Shared Sub OpenChart(ByVal g As ctlGraph)
        Program.UI(Sub()
                       g.marketLunchEnd = g.marketLunchStart
                       fFull.tabMain.SelectedTab = fFull.tpChart
                   End Sub)
    End Sub

    ' The chart tab opens the stock chart page and draws the index's minute candles of the day
    ' from the server's history, and the minute in progress, which follows the feed.
    <Fact>
    Public Sub ChartDrawsTheDaysCandlesAndFollowsTheFeed()
        If Program.InRunner() Then Return
        LoginInEnglish()
        Dim g As ctlGraph = fFull.CtlGraph1
        OpenChart(g)
        Program.WaitFor(Function() g.AxTChart.Series(0).Count > 1 AndAlso g.AxTChart.Series(0).asCandle.CloseValues.Value(g.AxTChart.Series(0).Count - 1) = 25836.42, "the candles to the minute in progress")
        Assert.Equal("http://quotes.example/chart/msotest.asp?UserID=ae01&PassWD=pass01", Program.UI(Function() g.webGraph.Controls(0).Text))
        Assert.Equal(Math.Min(61, CInt(Now.TimeOfDay.TotalMinutes) + 1), Candles(g).Count)
        Assert.Equal("HSI_INDEX", Program.UI(Function() g.AxTChart.Header.Text(0)))

        Program.Feed("HKFEFeed", "HSI_INDEX", FID_HKFE_Last, "25990")
        Program.WaitFor(Function() g.AxTChart.Series(0).asCandle.CloseValues.Value(g.AxTChart.Series(0).Count - 1) = 25990, "the new index in the last candle")
        Assert.Equal(25990, CDbl(Candles(g).Last()(2)))
    End Sub

    ' The chart pages through the history by sequence: every minute candle (three pages) in order,
    ' and every tick of the minute in progress (two pages).
    <Fact>
    Public Sub ChartPagesTheHistoryBySequence()
        If Program.InRunner() Then Return
        LoginInEnglish()
        For i As Integer = 1 To 25
            Program.Feed("HKFEFeed", "HSI_INDEX", FID_HKFE_Last, If(i = 3, "26000", If(i = 23, "25500", CStr(25800 + i))))
        Next
        Dim g As ctlGraph = fFull.CtlGraph1
        OpenChart(g)
        Program.WaitFor(Function() g.AxTChart.Series(0).Count > 1 AndAlso g.AxTChart.Series(0).asCandle.CloseValues.Value(g.AxTChart.Series(0).Count - 1) = 25825, "the candles with the ticks fed")

        Dim all As List(Of Object()) = Candles(g)
        Dim minutes() As TimeSpan = all.Select(Function(c) Date.Parse(CStr(c(0))).TimeOfDay).ToArray()
        For i As Integer = 1 To minutes.Length - 1
            Assert.Equal(1.0, (minutes(i) - minutes(i - 1) + TimeSpan.FromDays(1)).TotalMinutes Mod 1440)
        Next
        Dim last3 As IEnumerable(Of Object()) = all.Skip(all.Count - 3)
        Assert.Equal({26000.0, 25500.0}, {last3.Max(Function(c) CDbl(c(2))), last3.Min(Function(c) CDbl(c(3)))})
    End Sub

    ' The news tab and the quote's news and chart buttons open their pages (the browser
    ' stand-ins show the address); the disclaimer tab holds the day's message and the disclaimer.
    <Fact>
    Public Sub NewsPagesAndTheDisclaimerTab()
        If Program.InRunner() Then Return
        LoginInEnglish()
        Assert.Equal("http://www.cyberquote.com.hk/afxNews/index.asp", Program.UI(Function() fFull.AxWbNews.Controls(0).Text))
        Program.UI(Sub()
                       fFull.CtlTeletext1.setCode("700")
                       fFull.CtlTeletext1.btnNews.PerformClick()
                       fFull.CtlTeletext1.btnChart.PerformClick()
                   End Sub)
        Assert.Equal({"http://research.quotes.example/page/htm/DJNews/AccChecking.asp?stock_code=700&loc=HK&lang=EN&location=ATS&did=ae01&method=PELDEVIO 700x600", "http://www.quotes.example/FlashChart/stock.html?code=700&color=white 800x600"},
                     Program.UI(Function() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f.Text.StartsWith("http")).Select(Function(f) f.Text & " " & f.Width & "x" & f.Height).ToArray()))

        Dim text As String = Program.UI(Function() fFull.txtDisclaimer.Text)
        Assert.NotEmpty(lmessage(0))
        Assert.StartsWith(lmessage(0).Split(Chr(10))(0), text)
        Assert.Contains(ldisclaimer(0).Split(Chr(10))(0), text)
    End Sub

    ' The change is marked up, down or unchanged against the previous close, and the mark follows a
    ' moved price.
    <Fact>
    Public Sub ChangeIsMarkedUpDownOrUnchanged()
        If Program.InRunner() Then Return
        LoginInEnglish("defineList1=5~:~0~:~0")
        Dim pf As ctlPortfolio = fFull.CtlPortfolio1
        Dim mark As CellStyle = Nothing
        AddHandler pf.c1fgMain.OwnerDrawCell, Sub(s, e) If e.Row = 1 AndAlso e.Col = 4 Then mark = e.Style
        Program.UI(Sub() pf.btnShow1.PerformClick())
        For Each m As String() In {({"98.45", "+0.56%", "Up"}), ({"97.90", "+0.00%", "NoChange"}), ({"96.00", "-1.94%", "Down"})}
            Program.Feed("SEHKFeed", "5", 5, m(0))
            Program.WaitFor(Function() CStr(pf.c1fgMain(1, 4)) = m(1), "the change " & m(1))
            Program.UI(Sub() pf.c1fgMain.Refresh())
            Assert.Same(pf.c1fgMain.Styles(m(2)), mark)
        Next
    End Sub

End Class
