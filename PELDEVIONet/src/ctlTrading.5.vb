' Relabels the whole trading control for a chosen language. It sets tab captions and button texts,
' then writes header row 0 of each grid for local stock, IPO, cash transfer and SBL. It then walks
' every data row and replaces coded values such as side or status with localized words. Each row
' is matched back to its order object through a key column: the order number for cOrd, and the
' order reference for cIpoOrd, cMoneyOrd and cNextDayMoneyOrd. If a grid has no data rows, its
' loop runs zero times and only the header changes. Some texts are looked up with the lang
' argument and others with langCode, so the two should hold the same value when this runs.
Imports System.Math
Partial Public Class ctlTrading
    Inherits System.Windows.Forms.UserControl
    Implements iSetText, iRequester

    ''' <summary>
    ''' Implements iSetText, so callers can switch the control's language through that interface.
    ''' The lookup functions such as llocalStock are indexed by the language number and return the
    ''' caption for it.
    ''' </summary>
    Public Sub setText(ByVal lang As Integer) Implements iSetText.setText
        ' These are the top-level product tabs. The sub-tabs below reuse shared words, such as
        ' loutstanding and lcomplete, across several products.
        Me.tpLocalStock.Text = llocalStock(lang)
        Me.tpIPO.Text = lipo(lang)
        Me.tpSBL.Text = lshortSell(lang)
        Me.tpPlacement.Text = lplacement(lang)
        Me.tpCash.Text = lfundTransfer(lang)

        Me.tpLStkOutstand.Text = loutstanding(lang)
        Me.tpLStkPending.Text = lpending(lang)
        Me.tpLStkComplete.Text = lcomplete(lang)
        Me.tpIPOOutstand.Text = lapplied(lang)
        Me.tpIPOComplete.Text = lprocessed(lang)
        Me.tpPlcOutstand.Text = loutstanding(lang)
        Me.tpPlcComplete.Text = lcomplete(lang)
        Me.tpCashOutstand.Text = loutstanding(lang)
        Me.tpCashComplete.Text = lcomplete(lang)
        ' The next-day cash tab takes its caption from lNextDay rather than a generic state word,
        ' unlike its sibling tabs.
        Me.tpCashNextDayOutstand.Text = lNextDay(lang)
        ' The SBL trading tab is captioned with lcomplete, the same word used for the completed
        ' tabs elsewhere.
        Me.tpSBLTrading.Text = lcomplete(lang)
        Me.tpSBLOutstand.Text = loutstanding(lang)
        Me.tpSBLPending.Text = lpending(lang)
        Me.tpSBLPosition.Text = ltabPositions(lang)
        Me.tpSBLReturn.Text = ltabSBLReturn(lang)

        Me.btnRefresh.Text = lrefresh(lang)
        Me.cbAcct.Text = laccount(lang)
        Me.cbMyOrder.Text = lmyOrder(lang)

        Me.cbDone.Text = lcomplete(lang)

        Me.btnDetails.Text = ldetails(lang)
        ' From here on the labels are indexed by langCode, not by lang, so they follow whatever
        ' langCode holds at call time. The cancel caption appends cancelMark in brackets: with a
        ' cancelMark of 3 it reads as the cancel word followed by "(3)".
        Me.btnCancel.Text = lcancel(langCode) + "(" + CStr(cancelMark) + ")"
        Me.btnPrint.Text = lprint(langCode)
        Me.btnPrintO.Text = lprintO(langCode)
        Me.btnIPOPrint.Text = lprint(langCode)
        Me.btnIPOPrintO.Text = lprintO(langCode)
        Me.btnMoneyWithdrawPrint.Text = lprint(langCode)
        Me.btnMoneyWithdrawPrintO.Text = lprintO(langCode)
        Me.btnSave.Text = lsave(langCode)
        ' Joins the save word and the outstanding word with no separator between them.
        Me.btnStore.Text = lsave(langCode) + loutstanding(langCode)
        Me.btnSBLBooking.Text = lSBLBooking(langCode)

        'local stock
        'outstanding tab
        Me.c1fgLStkOutstanding.Item(0, 1) = lstock(lang)
        Me.c1fgLStkOutstanding.Item(0, 2) = lside(lang)
        Me.c1fgLStkOutstanding.Item(0, 3) = lprice(lang)
        Me.c1fgLStkOutstanding.Item(0, 4) = liqty(lang)
        Me.c1fgLStkOutstanding.Item(0, 5) = lfqty(lang)
        Me.c1fgLStkOutstanding.Item(0, 6) = lrqty(lang)
        Me.c1fgLStkOutstanding.Item(0, 7) = laccode(lang)
        Me.c1fgLStkOutstanding.Item(0, 8) = lname(lang)
        Me.c1fgLStkOutstanding.Item(0, 9) = lprogress(lang)
        Me.c1fgLStkOutstanding.Item(0, 10) = linputer(lang)
        Me.c1fgLStkOutstanding.Item(0, 11) = lwithdrawBy(lang)
        Me.c1fgLStkOutstanding.Item(0, 16) = lorderNo(lang)
        Me.c1fgLStkOutstanding.Item(0, 12) = linputTime(lang)
        Me.c1fgLStkOutstanding.Item(0, 13) = ldoneTime(lang)
        Me.c1fgLStkOutstanding.Item(0, 14) = lbrokerID(lang)
        Me.c1fgLStkOutstanding.Item(0, 15) = lreason(lang)
        Me.c1fgLStkOutstanding.Item(0, 17) = lshortSell(lang)

        ' Starts at Rows.Fixed so the header rows are skipped. Column 16 holds the order number
        ' passed to cOrd. Side "B" is shown as bid and "A" as ask. Any other side value keeps
        ' whatever text the cell already had.
        For i As Integer = Me.c1fgLStkOutstanding.Rows.Fixed To Me.c1fgLStkOutstanding.Rows.Count - 1
            Dim co As clsCompoundOrder = cOrd(Me.c1fgLStkOutstanding.Item(i, 16))
            If co.Side = "B" Then
                Me.c1fgLStkOutstanding.Item(i, 2) = lbid(langCode)
            ElseIf co.Side = "A" Then
                Me.c1fgLStkOutstanding.Item(i, 2) = lask(langCode)
            End If
        Next
        'pending tab
        Me.c1fgLStkPending.Item(0, 0) = lstock(lang)
        Me.c1fgLStkPending.Item(0, 1) = lside(lang)
        Me.c1fgLStkPending.Item(0, 2) = lprice(lang)
        Me.c1fgLStkPending.Item(0, 3) = liqty(lang)
        Me.c1fgLStkPending.Item(0, 4) = lfqty(lang)
        Me.c1fgLStkPending.Item(0, 5) = lrqty(lang)
        Me.c1fgLStkPending.Item(0, 6) = laccode(lang)
        Me.c1fgLStkPending.Item(0, 7) = lname(lang)
        Me.c1fgLStkPending.Item(0, 8) = lprogress(lang)
        Me.c1fgLStkPending.Item(0, 9) = linputer(lang)
        Me.c1fgLStkPending.Item(0, 10) = lwithdrawBy(lang)
        Me.c1fgLStkPending.Item(0, 14) = lorderNo(lang)
        Me.c1fgLStkPending.Item(0, 11) = linputTime(lang)
        Me.c1fgLStkPending.Item(0, 12) = ldoneTime(lang)
        Me.c1fgLStkPending.Item(0, 13) = lreason(lang)
        Me.c1fgLStkPending.Item(0, 15) = lshortSell(lang)

        ' Same side translation as the outstanding grid, but the key is read from column 14 and
        ' the side is written to column 1.
        For i As Integer = Me.c1fgLStkPending.Rows.Fixed To Me.c1fgLStkPending.Rows.Count - 1
            Dim co As clsCompoundOrder = cOrd(Me.c1fgLStkPending.Item(i, 14))
            If co.Side = "B" Then
                Me.c1fgLStkPending.Item(i, 1) = lbid(langCode)
            ElseIf co.Side = "A" Then
                Me.c1fgLStkPending.Item(i, 1) = lask(langCode)
            End If
        Next
        'complete tab
        Me.c1fgLStkComplete.Item(0, 0) = lstock(lang)
        Me.c1fgLStkComplete.Item(0, 1) = lside(lang)
        Me.c1fgLStkComplete.Item(0, 2) = lprice(lang)
        Me.c1fgLStkComplete.Item(0, 3) = liqty(lang)
        Me.c1fgLStkComplete.Item(0, 4) = lfqty(lang)
        Me.c1fgLStkComplete.Item(0, 5) = lrqty(lang)
        Me.c1fgLStkComplete.Item(0, 6) = laccode(lang)
        Me.c1fgLStkComplete.Item(0, 7) = lname(lang)
        Me.c1fgLStkComplete.Item(0, 18) = lprogress(lang)
        Me.c1fgLStkComplete.Item(0, 9) = linputer(lang)
        Me.c1fgLStkComplete.Item(0, 10) = lwithdrawBy(lang)
        Me.c1fgLStkComplete.Item(0, 16) = lorderNo(lang)
        Me.c1fgLStkComplete.Item(0, 17) = lorderRef(lang)
        Me.c1fgLStkComplete.Item(0, 11) = linputTime(lang)
        Me.c1fgLStkComplete.Item(0, 13) = lcounterID(lang)
        Me.c1fgLStkComplete.Item(0, 14) = lcounterName(lang)
        Me.c1fgLStkComplete.Item(0, 12) = ldoneTime(lang)
        Me.c1fgLStkComplete.Item(0, 15) = lreason(lang)
        Me.c1fgLStkComplete.Item(0, 19) = lshortSell(lang)

        ' The key is again the order number, here in column 16, and the translated side goes to
        ' column 1.
        For i As Integer = Me.c1fgLStkComplete.Rows.Fixed To Me.c1fgLStkComplete.Rows.Count - 1
            Dim co As clsCompoundOrder = cOrd(Me.c1fgLStkComplete.Item(i, 16))
            If co.Side = "B" Then
                Me.c1fgLStkComplete.Item(i, 1) = lbid(langCode)
            ElseIf co.Side = "A" Then
                Me.c1fgLStkComplete.Item(i, 1) = lask(langCode)
            End If
        Next

        'ipo
        If langCode = 1 Or langCode = 2 Then
            Me.btnApplyIPO.Text = lapply(langCode) + lipo(langCode)
        Else
            Me.btnApplyIPO.Text = lapply(langCode) + " " + lipo(langCode)
        End If

        'outstanding
        Me.c1fgIPOOutstanding.Item(0, 0) = laccode(langCode)
        Me.c1fgIPOOutstanding.Item(0, 12) = laecode(langCode)
        Me.c1fgIPOOutstanding.Item(0, 6) = lamount(langCode)
        Me.c1fgIPOOutstanding.Item(0, 14) = lorderRef(langCode)
        Me.c1fgIPOOutstanding.Item(0, 11) = linputer(langCode)
        Me.c1fgIPOOutstanding.Item(0, 7) = linterestRate(langCode)
        Me.c1fgIPOOutstanding.Item(0, 3) = lquantity(langCode)
        Me.c1fgIPOOutstanding.Item(0, 8) = lstatus(langCode)
        ' Columns 8 and 9 both get the status header, and columns 4 and 5 both get the type
        ' header. Only column 9 is rewritten per row below.
        Me.c1fgIPOOutstanding.Item(0, 9) = lstatus(langCode)
        Me.c1fgIPOOutstanding.Item(0, 2) = lstock(langCode)
        Me.c1fgIPOOutstanding.Item(0, 10) = linputTime(langCode)
        Me.c1fgIPOOutstanding.Item(0, 4) = ltype(langCode)
        Me.c1fgIPOOutstanding.Item(0, 5) = ltype(langCode)
        Me.c1fgIPOOutstanding.Item(0, 13) = lwithdrawBy(langCode)
        Me.c1fgIPOOutstanding.Item(0, 1) = lname(langCode)

        ' CInt turns the order reference in column 14 into the integer key for cIpoOrd. The tests
        ' run in a fixed order: hold, reject, accept, outstanding, cancel. The first match wins.
        ' An order that matches none shows its raw ordProg value.
        For i As Integer = Me.c1fgIPOOutstanding.Rows.Fixed To Me.c1fgIPOOutstanding.Rows.Count - 1
            Dim cs As clsSimpleOrder = cIpoOrd(CInt(Me.c1fgIPOOutstanding.Item(i, 14)))
            If cIpoOrd.isHoldOrder(cs) Then
                Me.c1fgIPOOutstanding.Item(i, 9) = lprocessing(langCode)
            ElseIf cIpoOrd.isRejectOrder(cs) Then
                Me.c1fgIPOOutstanding.Item(i, 9) = lreject(langCode)
            ElseIf cIpoOrd.isAcceptOrder(cs) Then
                Me.c1fgIPOOutstanding.Item(i, 9) = laccept(langCode)
            ElseIf cIpoOrd.isOutstandOrder(cs) Then
                Me.c1fgIPOOutstanding.Item(i, 9) = loutstanding(langCode)
            ElseIf cIpoOrd.isCancelOrder(cs) Then
                Me.c1fgIPOOutstanding.Item(i, 9) = lcancel(langCode)
            Else
                Me.c1fgIPOOutstanding.Item(i, 9) = cs.ordProg
            End If
        Next

        'complete
        Me.c1fgIPOComplete.Item(0, 0) = laccode(langCode)
        Me.c1fgIPOComplete.Item(0, 12) = laecode(langCode)
        Me.c1fgIPOComplete.Item(0, 6) = lamount(langCode)
        Me.c1fgIPOComplete.Item(0, 1) = lname(langCode)
        Me.c1fgIPOComplete.Item(0, 14) = lorderRef(langCode)
        Me.c1fgIPOComplete.Item(0, 11) = linputer(langCode)
        Me.c1fgIPOComplete.Item(0, 7) = linterestRate(langCode)
        Me.c1fgIPOComplete.Item(0, 3) = lquantity(langCode)
        Me.c1fgIPOComplete.Item(0, 8) = lstatus(langCode)
        Me.c1fgIPOComplete.Item(0, 9) = lstatus(langCode)
        Me.c1fgIPOComplete.Item(0, 2) = lstock(langCode)
        Me.c1fgIPOComplete.Item(0, 10) = linputTime(langCode)
        Me.c1fgIPOComplete.Item(0, 4) = ltype(langCode)
        Me.c1fgIPOComplete.Item(0, 5) = ltype(langCode)
        Me.c1fgIPOComplete.Item(0, 13) = lwithdraw(langCode)

        ' Uses the same status translation as the outstanding IPO loop, so both grids show
        ' identical words for the same order state.
        For i As Integer = Me.c1fgIPOComplete.Rows.Fixed To Me.c1fgIPOComplete.Rows.Count - 1
            Dim cs As clsSimpleOrder = cIpoOrd(CInt(Me.c1fgIPOComplete.Item(i, 14)))
            If cIpoOrd.isHoldOrder(cs) Then
                Me.c1fgIPOComplete.Item(i, 9) = lprocessing(langCode)
            ElseIf cIpoOrd.isRejectOrder(cs) Then
                Me.c1fgIPOComplete.Item(i, 9) = lreject(langCode)
            ElseIf cIpoOrd.isAcceptOrder(cs) Then
                Me.c1fgIPOComplete.Item(i, 9) = laccept(langCode)
            ElseIf cIpoOrd.isOutstandOrder(cs) Then
                Me.c1fgIPOComplete.Item(i, 9) = loutstanding(langCode)
            ElseIf cIpoOrd.isCancelOrder(cs) Then
                Me.c1fgIPOComplete.Item(i, 9) = lcancel(langCode)
            Else
                Me.c1fgIPOComplete.Item(i, 9) = cs.ordProg
            End If
        Next
        ' money withdrawal
        Me.btnMoneyWithdarw.Text = ltabMoneyWithdraw(langCode)
        'outstanding
        Me.c1fgCashTrading.Item(0, 0) = laccode(langCode)
        Me.c1fgCashTrading.Item(0, 1) = lname(langCode)
        Me.c1fgCashTrading.Item(0, 2) = lamount(langCode)
        Me.c1fgCashTrading.Item(0, 4) = lall(langCode)
        Me.c1fgCashTrading.Item(0, 10) = laecode(langCode)
        Me.c1fgCashTrading.Item(0, 3) = lstatus(langCode)
        Me.c1fgCashTrading.Item(0, 5) = lstatus(langCode)
        Me.c1fgCashTrading.Item(0, 6) = lfrom(langCode)
        Me.c1fgCashTrading.Item(0, 7) = lto(langCode)
        Me.c1fgCashTrading.Item(0, 8) = ldebitAcct(langCode)
        Me.c1fgCashTrading.Item(0, 9) = lcreditAcct(langCode)
        Me.c1fgCashTrading.Item(0, 11) = linputer(langCode)
        Me.c1fgCashTrading.Item(0, 12) = linputTime(langCode)
        Me.c1fgCashTrading.Item(0, 13) = lwithdrawBy(langCode)
        Me.c1fgCashTrading.Item(0, 14) = lorderRef(langCode)

        ' Looks up each row in cMoneyOrd by the integer order reference. Accepted is tested first.
        ' An outstanding cash order is shown as processing rather than as outstanding. Any other
        ' state falls back to the raw ordProg.
        For i As Integer = Me.c1fgCashTrading.Rows.Fixed To Me.c1fgCashTrading.Rows.Count - 1
            Dim cs As clsSimpleOrder = cMoneyOrd(CInt(Me.c1fgCashTrading.Item(i, 14)))
            If cMoneyOrd.isAcceptedOrder(cs) Then
                Me.c1fgCashTrading.Item(i, 5) = laccept(langCode)
            ElseIf cMoneyOrd.isRejectOrder(cs) Then
                Me.c1fgCashTrading.Item(i, 5) = lreject(langCode)
            ElseIf cMoneyOrd.isCancelOrder(cs) Then
                Me.c1fgCashTrading.Item(i, 5) = lcancel(langCode)
            ElseIf cMoneyOrd.isOutstandingOrder(cs) Then
                Me.c1fgCashTrading.Item(i, 5) = lprocessing(langCode)
            Else
                Me.c1fgCashTrading.Item(i, 5) = cs.ordProg
            End If
        Next
        'next day withdrawal
        Me.c1fgCashNextDayTrading.Item(0, 0) = laccode(langCode)
        Me.c1fgCashNextDayTrading.Item(0, 1) = lname(langCode)
        Me.c1fgCashNextDayTrading.Item(0, 2) = lamount(langCode)
        Me.c1fgCashNextDayTrading.Item(0, 4) = lall(langCode)
        Me.c1fgCashNextDayTrading.Item(0, 11) = laecode(langCode)
        Me.c1fgCashNextDayTrading.Item(0, 3) = lstatus(langCode)
        Me.c1fgCashNextDayTrading.Item(0, 6) = lstatus(langCode)
        Me.c1fgCashNextDayTrading.Item(0, 5) = lprocessDate(langCode)
        Me.c1fgCashNextDayTrading.Item(0, 7) = lfrom(langCode)
        Me.c1fgCashNextDayTrading.Item(0, 8) = lto(langCode)
        Me.c1fgCashNextDayTrading.Item(0, 9) = ldebitAcct(langCode)
        Me.c1fgCashNextDayTrading.Item(0, 10) = lcreditAcct(langCode)
        Me.c1fgCashNextDayTrading.Item(0, 12) = linputer(langCode)
        Me.c1fgCashNextDayTrading.Item(0, 13) = linputTime(langCode)
        Me.c1fgCashNextDayTrading.Item(0, 14) = lwithdrawBy(langCode)
        Me.c1fgCashNextDayTrading.Item(0, 15) = lorderRef(langCode)

        ' Rows are fetched from cNextDayMoneyOrd but tested with cMoneyOrd's next-day predicates.
        ' Cancel is checked before next-day, so a cancelled next-day order shows the cancel word.
        For i As Integer = Me.c1fgCashNextDayTrading.Rows.Fixed To Me.c1fgCashNextDayTrading.Rows.Count - 1
            Dim cs As clsSimpleOrder = cNextDayMoneyOrd(CInt(Me.c1fgCashNextDayTrading.Item(i, 15)))
            If cMoneyOrd.isNextDayCancelOrder(cs) Then
                Me.c1fgCashNextDayTrading.Item(i, 6) = lcancel(langCode)
            ElseIf cMoneyOrd.isNextDayOrder(cs) Then
                Me.c1fgCashNextDayTrading.Item(i, 6) = lNextDay(langCode)
            Else
                Me.c1fgCashNextDayTrading.Item(i, 6) = cs.ordProg
            End If
        Next
        'complete
        Me.c1fgCashComplete.Item(0, 0) = laccode(langCode)
        Me.c1fgCashComplete.Item(0, 1) = lname(langCode)
        Me.c1fgCashComplete.Item(0, 2) = lamount(langCode)
        Me.c1fgCashComplete.Item(0, 4) = lall(langCode)
        Me.c1fgCashComplete.Item(0, 10) = laecode(langCode)
        Me.c1fgCashComplete.Item(0, 3) = lstatus(langCode)
        Me.c1fgCashComplete.Item(0, 5) = lstatus(langCode)
        Me.c1fgCashComplete.Item(0, 6) = lfrom(langCode)
        Me.c1fgCashComplete.Item(0, 7) = lto(langCode)
        Me.c1fgCashComplete.Item(0, 8) = ldebitAcct(langCode)
        Me.c1fgCashComplete.Item(0, 9) = lcreditAcct(langCode)
        Me.c1fgCashComplete.Item(0, 11) = linputer(langCode)
        Me.c1fgCashComplete.Item(0, 12) = linputTime(langCode)
        Me.c1fgCashComplete.Item(0, 13) = lwithdrawBy(langCode)
        Me.c1fgCashComplete.Item(0, 14) = lorderRef(langCode)

        ' Completed cash orders still go through the full accepted, reject, cancel and outstanding
        ' chain, so an order that is still outstanding shows as processing here too.
        For i As Integer = Me.c1fgCashComplete.Rows.Fixed To Me.c1fgCashComplete.Rows.Count - 1
            Dim cs As clsSimpleOrder = cMoneyOrd(CInt(Me.c1fgCashComplete.Item(i, 14)))
            If cMoneyOrd.isAcceptedOrder(cs) Then
                Me.c1fgCashComplete.Item(i, 5) = laccept(langCode)
            ElseIf cMoneyOrd.isRejectOrder(cs) Then
                Me.c1fgCashComplete.Item(i, 5) = lreject(langCode)
            ElseIf cMoneyOrd.isCancelOrder(cs) Then
                Me.c1fgCashComplete.Item(i, 5) = lcancel(langCode)
            ElseIf cMoneyOrd.isOutstandingOrder(cs) Then
                Me.c1fgCashComplete.Item(i, 5) = lprocessing(langCode)
            Else
                Me.c1fgCashComplete.Item(i, 5) = cs.ordProg
            End If
        Next

        'SBL
        'outstanding tab
        Me.c1fgSBLOutstanding.Item(0, 1) = lstock(lang)
        Me.c1fgSBLOutstanding.Item(0, 2) = lside(lang)
        Me.c1fgSBLOutstanding.Item(0, 3) = lprice(lang)
        Me.c1fgSBLOutstanding.Item(0, 4) = liqty(lang)
        Me.c1fgSBLOutstanding.Item(0, 5) = lfqty(lang)
        Me.c1fgSBLOutstanding.Item(0, 6) = lrqty(lang)
        Me.c1fgSBLOutstanding.Item(0, 7) = laccode(lang)
        Me.c1fgSBLOutstanding.Item(0, 8) = lname(lang)
        Me.c1fgSBLOutstanding.Item(0, 9) = lprogress(lang)
        Me.c1fgSBLOutstanding.Item(0, 10) = linputer(lang)
        Me.c1fgSBLOutstanding.Item(0, 11) = lwithdrawBy(lang)
        Me.c1fgSBLOutstanding.Item(0, 16) = lorderNo(lang)
        Me.c1fgSBLOutstanding.Item(0, 12) = linputTime(lang)
        Me.c1fgSBLOutstanding.Item(0, 13) = ldoneTime(lang)
        Me.c1fgSBLOutstanding.Item(0, 14) = lbrokerID(lang)
        Me.c1fgSBLOutstanding.Item(0, 15) = lreason(lang)
        Me.c1fgSBLOutstanding.Item(0, 17) = lshortSell(lang)

        ' SBL rows are resolved through the same cOrd collection as local stock orders, keyed by
        ' the order number in column 16.
        For i As Integer = Me.c1fgSBLOutstanding.Rows.Fixed To Me.c1fgSBLOutstanding.Rows.Count - 1
            Dim co As clsCompoundOrder = cOrd(Me.c1fgSBLOutstanding.Item(i, 16))
            If co.Side = "B" Then
                Me.c1fgSBLOutstanding.Item(i, 2) = lbid(langCode)
            ElseIf co.Side = "A" Then
                Me.c1fgSBLOutstanding.Item(i, 2) = lask(langCode)
            End If
        Next
        'pending tab
        Me.c1fgSBLPending.Item(0, 0) = lstock(lang)
        Me.c1fgSBLPending.Item(0, 1) = lside(lang)
        Me.c1fgSBLPending.Item(0, 2) = lprice(lang)
        Me.c1fgSBLPending.Item(0, 3) = liqty(lang)
        Me.c1fgSBLPending.Item(0, 4) = lfqty(lang)
        Me.c1fgSBLPending.Item(0, 5) = lrqty(lang)
        Me.c1fgSBLPending.Item(0, 6) = laccode(lang)
        Me.c1fgSBLPending.Item(0, 7) = lname(lang)
        Me.c1fgSBLPending.Item(0, 8) = lprogress(lang)
        Me.c1fgSBLPending.Item(0, 9) = linputer(lang)
        Me.c1fgSBLPending.Item(0, 10) = lwithdrawBy(lang)
        Me.c1fgSBLPending.Item(0, 14) = lorderNo(lang)
        Me.c1fgSBLPending.Item(0, 11) = linputTime(lang)
        Me.c1fgSBLPending.Item(0, 12) = ldoneTime(lang)
        Me.c1fgSBLPending.Item(0, 13) = lreason(lang)
        Me.c1fgSBLPending.Item(0, 15) = lshortSell(lang)

        For i As Integer = Me.c1fgSBLPending.Rows.Fixed To Me.c1fgSBLPending.Rows.Count - 1
            Dim co As clsCompoundOrder = cOrd(Me.c1fgSBLPending.Item(i, 14))
            If co.Side = "B" Then
                Me.c1fgSBLPending.Item(i, 1) = lbid(langCode)
            ElseIf co.Side = "A" Then
                Me.c1fgSBLPending.Item(i, 1) = lask(langCode)
            End If
        Next

        'POSITION
        Me.c1fgSBLPosition.Item(0, 0) = laccode(langCode)
        Me.c1fgSBLPosition.Item(0, 1) = lstock(langCode)
        Me.c1fgSBLPosition.Item(0, 2) = lquantity(langCode)
        Me.c1fgSBLPosition.Item(0, 3) = lprice(langCode)
        Me.c1fgSBLPosition.Item(0, 4) = lstatus(langCode)
        Me.c1fgSBLPosition.Item(0, 5) = "Hidden Status"
        ' Walks the SBL return grid, where column 7 holds a one-letter status code and column 3
        ' shows the translated word. The codes map as O to outstanding, C to cancel, D to
        ' processed, R to reject and A to accept. Any other code leaves column 3 unchanged.
        For i As Integer = Me.c1fgSBLReturn.Rows.Fixed To Me.c1fgSBLReturn.Rows.Count - 1
            If Me.c1fgSBLReturn.Item(i, 7) = "O" Then
                Me.c1fgSBLReturn.Item(i, 3) = loutstanding(langCode)
            ElseIf Me.c1fgSBLReturn.Item(i, 7) = "C" Then
                Me.c1fgSBLReturn.Item(i, 3) = lcancel(langCode)
            ElseIf Me.c1fgSBLReturn.Item(i, 7) = "D" Then
                Me.c1fgSBLReturn.Item(i, 3) = lprocessed(langCode)
            ElseIf Me.c1fgSBLReturn.Item(i, 7) = "R" Then
                Me.c1fgSBLReturn.Item(i, 3) = lreject(langCode)
            ElseIf Me.c1fgSBLReturn.Item(i, 7) = "A" Then
                Me.c1fgSBLReturn.Item(i, 3) = laccept(langCode)
            End If
        Next

        'complete tab
        Me.c1fgSBLComplete.Item(0, 0) = lstock(lang)
        Me.c1fgSBLComplete.Item(0, 1) = lside(lang)
        Me.c1fgSBLComplete.Item(0, 2) = lprice(lang)
        Me.c1fgSBLComplete.Item(0, 3) = liqty(lang)
        Me.c1fgSBLComplete.Item(0, 4) = lfqty(lang)
        Me.c1fgSBLComplete.Item(0, 5) = lrqty(lang)
        Me.c1fgSBLComplete.Item(0, 6) = laccode(lang)
        Me.c1fgSBLComplete.Item(0, 7) = lname(lang)
        Me.c1fgSBLComplete.Item(0, 18) = lprogress(lang)
        Me.c1fgSBLComplete.Item(0, 9) = linputer(lang)
        Me.c1fgSBLComplete.Item(0, 10) = lwithdrawBy(lang)
        Me.c1fgSBLComplete.Item(0, 16) = lorderNo(lang)
        Me.c1fgSBLComplete.Item(0, 17) = lorderRef(lang)
        Me.c1fgSBLComplete.Item(0, 11) = linputTime(lang)
        Me.c1fgSBLComplete.Item(0, 13) = lcounterID(lang)
        Me.c1fgSBLComplete.Item(0, 14) = lcounterName(lang)
        Me.c1fgSBLComplete.Item(0, 12) = ldoneTime(lang)
        Me.c1fgSBLComplete.Item(0, 15) = lreason(lang)
        Me.c1fgSBLComplete.Item(0, 19) = lshortSell(lang)

        ' The key column is 16 and the translated side goes to column 1. Sides other than "B" and
        ' "A" keep their existing cell text.
        For i As Integer = Me.c1fgSBLComplete.Rows.Fixed To Me.c1fgSBLComplete.Rows.Count - 1
            Dim co As clsCompoundOrder = cOrd(Me.c1fgSBLComplete.Item(i, 16))
            If co.Side = "B" Then
                Me.c1fgSBLComplete.Item(i, 1) = lbid(langCode)
            ElseIf co.Side = "A" Then
                Me.c1fgSBLComplete.Item(i, 1) = lask(langCode)
            End If
        Next
    End Sub

End Class
