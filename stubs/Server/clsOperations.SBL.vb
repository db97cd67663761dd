' Stand-in server: securities borrowing and lending (SBL) for short selling. The stock lenders offer is
' data\sbl.txt (code, quantity), the promotion texts data\promotions.txt (category, text). The SBL book
' is kept in memory: the bookings (stock borrowed, today "H"), the short sells, buy-backs and resells the
' client has checked, each with the order it became in the order book (clsOrderBook), and the returns of
' borrowed stock. A booking delivers the stock into the account's holding (data\positions.txt), a
' cancelled booking takes it out again. Returns stay outstanding ("O") until the back office takes them.
Imports System.Collections.Generic
Imports System.Globalization

Partial Public Class clsOperations

    Private Class clsSBLEntry
        Public accode As String
        Public code As String
        ' "H" booking; an order checked: "S" short sell, "K" buy back, "N" resell
        Public kind As String
        Public qty As Long
        Public price As Double
        ' the booking's number (0 for an order checked)
        Public number As Long
    End Class

    ' The bookings and the orders checked whose order is not yet in the book; the returns (accode, code,
    ' qty, time, aecode, return ID, status); the last number given. All guarded by the order book's lock.
    Private Shared ReadOnly sblBook As New List(Of clsSBLEntry)
    Private Shared ReadOnly sblReturns As New List(Of String())
    Private Shared sblNumber As Long = 0
    Private Shared ReadOnly INV As CultureInfo = CultureInfo.InvariantCulture

    ' The account if the user logged in is the inputer, may use it and it may borrow stock.
    Private Function sblAccount(ByVal accode As String, ByVal inputer As String) As Dictionary(Of String, String)
        Dim a As Dictionary(Of String, String) = account(accode)
        If session.userID = "" OrElse Not session.userID.Equals(inputer, StringComparison.OrdinalIgnoreCase) OrElse a Is Nothing OrElse a("sbl") <> "Y" Then Return Nothing
        Return a
    End Function

    ' Whether the user, logged in, may see the account's SBL book: whether he may use the account.
    Private Function sblVisible(ByVal userid As String, ByVal accode As String) As Boolean
        Dim u As Dictionary(Of String, String) = user(userid)
        Return u IsNot Nothing AndAlso u("userid").Equals(session.userID, StringComparison.OrdinalIgnoreCase) AndAlso account(accode) IsNot Nothing
    End Function

    ' The SBL kind of an order in the book: "S" a short sell (marked Y), "K" a buy-back or "N" a resell
    ' (marked B, buying or selling); "" for another order.
    Private Shared Function sblKind(ByVal o As clsOrderBook.clsOrder) As String
        If o.inputMsgRef = "Y" Then Return "S"
        Return If(o.inputMsgRef = "B", If(o.side = "B", "K", "N"), "")
    End Function

    ' How an order taken (InputOrder) is marked: the kind of the order checked for it (the account,
    ' stock, side and price, at most the quantity checked), which it uses up; else "Y" for a short
    ' sell, "B" for DSI flag B (a buy-back or resell); else "".
    Private Function sblMark(ByVal accode As String, ByVal code As String, ByVal side As String, ByVal qty As Long, ByVal price As Double, ByVal shortSell As String, ByVal dsi As String) As String
        SyncLock clsOrderBook.Orders
            Dim e As clsSBLEntry = sblBook.Find(Function(x) x.kind <> "H" AndAlso x.accode = accode AndAlso x.code = code AndAlso (x.kind = "K") = (side = "B") AndAlso x.price = price AndAlso x.qty >= qty)
            If e Is Nothing Then Return If(shortSell = "Y", "Y", If(dsi = "B", "B", ""))
            e.qty -= qty
            If e.qty = 0 Then sblBook.Remove(e)
            Return If(e.kind = "S", "Y", "B")
        End SyncLock
    End Function

    ' The account's quantity of the stock over the kinds: booked, checked, or what of the orders of the
    ' kind is done or outstanding; "R" the returns outstanding.
    Private Shared Function sblSum(ByVal accode As String, ByVal code As String, ByVal kinds As String) As Long
        For Each e As clsSBLEntry In sblBook
            If e.accode = accode AndAlso e.code = code AndAlso kinds.Contains(e.kind) Then sblSum += e.qty
        Next
        For Each o As clsOrderBook.clsOrder In clsOrderBook.Orders
            If o.accode = accode AndAlso o.stock = code AndAlso sblKind(o) <> "" AndAlso kinds.Contains(sblKind(o)) Then sblSum += o.doneQty + o.Outstanding
        Next
        If kinds.Contains("R") Then
            For Each r As String() In sblReturns
                If r(0) = accode AndAlso r(1) = code AndAlso r(6) = "O" Then sblSum += CLng(r(2))
            Next
        End If
    End Function

    ' Borrowed stock the account holds: booked, less what it sold, plus what it bought back, less returns.
    Private Shared Function sblInHand(ByVal accode As String, ByVal code As String) As Long
        Return sblSum(accode, code, "HK") - sblSum(accode, code, "SNR")
    End Function

    ' What the lenders still offer of the stock.
    Private Shared Function sblAvailable(ByVal code As String) As Long
        Dim r As Dictionary(Of String, String) = modData.Table("sbl").Find(Function(s) s("code") = code)
        Dim booked As Long = 0
        For Each e As clsSBLEntry In sblBook.FindAll(Function(x) x.kind = "H" AndAlso x.code = code)
            booked += e.qty
        Next
        Return If(r Is Nothing, 0, CLng(r("qty"))) - booked
    End Function

    ' Moves the account's holding of the stock by qty.
    Private Shared Sub sblDeliver(ByVal accode As String, ByVal code As String, ByVal qty As Long)
        Dim rows As List(Of Dictionary(Of String, String)) = modData.Table("positions")
        Dim p As Dictionary(Of String, String) = rows.Find(Function(r) r("accode") = accode AndAlso r("code") = code)
        If p Is Nothing Then
            p = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {{"accode", accode}, {"code", code}, {"qty", "0"}, {"cost", "0"}}
            rows.Add(p)
        End If
        p("qty") = CStr(CLng(p("qty")) + qty)
    End Sub

    ' code~:~quantity the lenders still offer~:~quantity they offer in all~:~last price, for each stock.
    Public Function GetSBLAvailPositionsNew() As String
        Dim list As New List(Of String)
        SyncLock clsOrderBook.Orders
            For Each r As Dictionary(Of String, String) In modData.Table("sbl")
                list.Add(String.Join(SEP, r("code"), CStr(sblAvailable(r("code"))), r("qty"), If(clsFeed.Value("SEHKFeed", r("code"), 5), "0")))
            Next
        End SyncLock
        Return String.Join(SEP, list)
    End Function

    ' Books (borrows) stock at its last price for an SBL account: "Y", or "N" for another account, a
    ' stock not lent, a quantity not in whole lots or over what the lenders still offer.
    Public Function InputSBLBooking(ByVal accode As String, ByVal aecode As String, ByVal sctycode As String, ByVal qty As Long, ByVal inputer As String, ByVal channel As String) As String
        Dim a As Dictionary(Of String, String) = sblAccount(accode, inputer)
        Dim s As Dictionary(Of String, String) = modData.Table("securities").Find(Function(r) r("code") = sctycode)
        SyncLock clsOrderBook.Orders
            If a Is Nothing OrElse s Is Nothing OrElse qty <= 0 OrElse qty Mod CLng(s("lot")) <> 0 OrElse qty > sblAvailable(sctycode) Then Return "N"
            sblNumber += 1
            sblBook.Add(New clsSBLEntry With {.accode = a("accode"), .code = sctycode, .kind = "H", .qty = qty, .price = Val(clsFeed.Value("SEHKFeed", sctycode, 5)), .number = sblNumber})
            sblDeliver(a("accode"), sctycode, qty)
        End SyncLock
        Return "Y"
    End Function

    ' Gives back booked stock the account still holds, from its latest booking: "Y", or "N" over that.
    Public Function ReturnSBLBooking(ByVal accode As String, ByVal aecode As String, ByVal sctycode As String, ByVal qty As Long, ByVal inputer As String, ByVal channel As String) As String
        Dim a As Dictionary(Of String, String) = sblAccount(accode, inputer)
        SyncLock clsOrderBook.Orders
            If a Is Nothing OrElse qty <= 0 OrElse qty > Math.Min(sblInHand(a("accode"), sctycode), sblSum(a("accode"), sctycode, "H")) Then Return "N"
            sblDeliver(a("accode"), sctycode, -qty)
            For Each e As clsSBLEntry In sblBook.FindAll(Function(x) x.kind = "H" AndAlso x.accode = a("accode") AndAlso x.code = sctycode).AsEnumerable().Reverse()
                Dim take As Long = Math.Min(qty, e.qty)
                e.qty -= take
                qty -= take
                If e.qty = 0 Then sblBook.Remove(e)
            Next
        End SyncLock
        Return "Y"
    End Function

    ' The SBL book of the user's accounts, six fields a record: account~:~stock~:~quantity~:~price~:~
    ' status~:~number. Bookings are "H" with the booking number, an order checked "I" (0) until it is in
    ' the order book; there an SBL order's done part is "S" (at the average done price), its outstanding
    ' part "U", with the order number. Sales negative, buy-backs positive.
    Public Function GetSBLPositionsNew(ByVal userid As String) As String
        Dim list As New List(Of String)
        SyncLock clsOrderBook.Orders
            For Each e As clsSBLEntry In sblBook
                If sblVisible(userid, e.accode) Then list.Add(sblRecord(e.accode, e.code, If(e.kind = "H" OrElse e.kind = "K", e.qty, -e.qty), e.price, If(e.kind = "H", "H", "I"), e.number))
            Next
            For Each o As clsOrderBook.clsOrder In clsOrderBook.Orders
                If sblKind(o) = "" OrElse Not sblVisible(userid, o.accode) Then Continue For
                Dim sign As Integer = If(o.side = "B", 1, -1)
                If o.doneQty > 0 Then list.Add(sblRecord(o.accode, o.stock, sign * o.doneQty, o.doneAmount / o.doneQty, "S", o.number))
                If o.Outstanding > 0 Then list.Add(sblRecord(o.accode, o.stock, sign * o.Outstanding, o.price, "U", o.number))
            Next
        End SyncLock
        Return String.Join(SEP, list)
    End Function

    Private Shared Function sblRecord(ByVal accode As String, ByVal code As String, ByVal qty As Long, ByVal price As Double, ByVal status As String, ByVal number As Long) As String
        Return String.Join(SEP, accode, code, CStr(qty), price.ToString("0.000", INV), status, CStr(number))
    End Function

    ' "Y" for an account that may borrow stock to sell short, "N" otherwise.
    Public Function CheckSBLAcctNew(ByVal Acct As String) As String
        Return CheckSBLAcct(Acct)
    End Function

    ' Checks a short sell (qty positive) of borrowed stock the account holds, or a buy-back (negative) of
    ' what it sold and has not bought back, and keeps it until its order is in the book: "Y", else "N".
    Public Function CheckSBLOrder(ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String) As String
        Dim a As Dictionary(Of String, String) = sblAccount(accode, inputer)
        If a Is Nothing Then Return "N"
        SyncLock clsOrderBook.Orders
            If qty > 0 Then Return sblCheck(a("accode"), sctycode, price, qty, "S", sblInHand(a("accode"), sctycode))
            Return sblCheck(a("accode"), sctycode, price, -qty, "K", sblSum(a("accode"), sctycode, "SN") - sblSum(a("accode"), sctycode, "K"))
        End SyncLock
    End Function

    ' Checks a resell (qty negative) of stock bought back and not yet resold, as CheckSBLOrder.
    Public Function CheckSBLReSellOrder(ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String) As String
        Dim a As Dictionary(Of String, String) = sblAccount(accode, inputer)
        If a Is Nothing Then Return "N"
        SyncLock clsOrderBook.Orders
            Return sblCheck(a("accode"), sctycode, price, -qty, "N", Math.Min(sblInHand(a("accode"), sctycode), sblSum(a("accode"), sctycode, "K") - sblSum(a("accode"), sctycode, "N")))
        End SyncLock
    End Function

    Private Shared Function sblCheck(ByVal accode As String, ByVal code As String, ByVal price As Double, ByVal qty As Long, ByVal kind As String, ByVal allowed As Long) As String
        If qty <= 0 OrElse qty > allowed Then Return "N"
        sblBook.Add(New clsSBLEntry With {.accode = accode, .code = code, .kind = kind, .qty = qty, .price = price})
        Return "Y"
    End Function

    ' Drops a short sell or buy-back checked (as CheckSBLOrder) whose order failed; False if none.
    Public Function CancelSBLOrder(ByVal orderno As Long, ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String) As Boolean
        Return sblCancel(orderno, accode, sctycode, price, Math.Abs(qty), If(qty > 0, "S", "K"), inputer)
    End Function

    ' Drops a resell checked (as CheckSBLReSellOrder) whose order failed; False if none.
    Public Function CancelReSellOrder(ByVal orderno As Long, ByVal accode As String, ByVal sctycode As String, ByVal price As Double, ByVal qty As Long, ByVal inputer As String, ByVal channel As String) As Boolean
        Return sblCancel(orderno, accode, sctycode, price, -qty, "N", inputer)
    End Function

    Private Function sblCancel(ByVal orderno As Long, ByVal accode As String, ByVal code As String, ByVal price As Double, ByVal qty As Long, ByVal kind As String, ByVal inputer As String) As Boolean
        Dim a As Dictionary(Of String, String) = sblAccount(accode, inputer)
        If a Is Nothing Then Return False
        SyncLock clsOrderBook.Orders
            Return sblBook.Remove(sblBook.FindLast(Function(e) e.accode = a("accode") AndAlso e.code = code AndAlso e.kind = kind AndAlso e.qty = qty AndAlso e.price = price AndAlso e.number = orderno))
        End SyncLock
    End Function

    ' Returns borrowed stock the account holds: Status "O" a new return, "M" a new quantity for the
    ' outstanding return Return_ID, "C" cancels it. False for another account or return, or a quantity
    ' over what the account holds.
    Public Function InputShortSellReturn(ByVal Accode As String, ByVal SCTYCode As String, ByVal QTY As Long, ByVal Status As String, ByVal Return_ID As Long, ByVal Inputer As String) As Boolean
        Dim a As Dictionary(Of String, String) = sblAccount(Accode, Inputer)
        If a Is Nothing Then Return False
        SyncLock clsOrderBook.Orders
            Dim r As String() = sblReturns.Find(Function(x) x(5) = CStr(Return_ID) AndAlso x(0) = a("accode") AndAlso x(1) = SCTYCode AndAlso x(6) = "O")
            If Status = "O" AndAlso QTY > 0 AndAlso QTY <= sblInHand(a("accode"), SCTYCode) Then
                sblNumber += 1
                sblReturns.Add({a("accode"), SCTYCode, CStr(QTY), Now.ToString("HH:mm:ss", INV), a("aecode"), CStr(sblNumber), "O"})
            ElseIf Status = "M" AndAlso r IsNot Nothing AndAlso QTY > 0 AndAlso QTY <= sblInHand(a("accode"), SCTYCode) + CLng(r(2)) Then
                r(2) = CStr(QTY)
            ElseIf Status = "C" AndAlso r IsNot Nothing Then
                r(6) = "C"
            Else
                Return False
            End If
        End SyncLock
        Return True
    End Function

    ' The returns of the user's accounts, seven fields a record: account~:~stock~:~quantity~:~time~:~
    ' AE~:~return ID~:~status (O outstanding, C cancelled).
    Public Function GetSBLReturn(ByVal userid As String) As String
        SyncLock clsOrderBook.Orders
            Return String.Join(SEP, sblReturns.FindAll(Function(r) sblVisible(userid, r(0))).ConvertAll(Function(r) String.Join(SEP, r)))
        End SyncLock
    End Function

    ' The SBL account's collateral: accode~:~total~:~settled cash (the balance)~:~unsettled (the day's
    ' cash flow)~:~today's deduction (25% of today's bookings), then seven fields a record: number~:~
    ' accode~:~stock (0 for cash)~:~quantity~:~amount~:~price~:~status (C settled or M unsettled cash,
    ' B booked stock, U outstanding or S done SBL orders). "" for another account.
    Public Function GetSBLCollaterals(ByVal accode As String) As String
        Dim a As Dictionary(Of String, String) = account(accode)
        If a Is Nothing OrElse a("sbl") <> "Y" Then Return ""
        Dim settled As Double = Val(a("balance"))
        Dim unsettled As Double = Val(Split(GetAcctDetails2(accode), SEP)(9))
        Dim today As Double = 0
        Dim list As New List(Of String) From {sblCollateral(0, a, "0", 0, settled, 0, "C")}
        If unsettled <> 0 Then list.Add(sblCollateral(0, a, "0", 0, unsettled, 0, "M"))
        SyncLock clsOrderBook.Orders
            For Each e As clsSBLEntry In sblBook.FindAll(Function(x) x.kind = "H" AndAlso x.accode = a("accode"))
                today += 0.25 * e.qty * e.price
                list.Add(sblCollateral(e.number, a, e.code, e.qty, 0.25 * e.qty * e.price, e.price, "B"))
            Next
            For Each o As clsOrderBook.clsOrder In clsOrderBook.Orders.FindAll(Function(x) x.accode = a("accode") AndAlso sblKind(x) <> "")
                If o.Outstanding > 0 Then list.Add(sblCollateral(o.number, a, o.stock, o.Outstanding, 0.25 * o.Outstanding * o.price, o.price, "U"))
                If o.doneQty > 0 Then list.Add(sblCollateral(o.number, a, o.stock, o.doneQty, 0.25 * o.doneAmount, o.doneAmount / o.doneQty, "S"))
            Next
        End SyncLock
        Return String.Join(SEP, a("accode"), (settled + unsettled - today).ToString("0.00", INV), settled.ToString("0.00", INV), _
            unsettled.ToString("0.00", INV), today.ToString("0.00", INV)) & SEP & String.Join(SEP, list)
    End Function

    Private Shared Function sblCollateral(ByVal number As Long, ByVal a As Dictionary(Of String, String), ByVal code As String, ByVal qty As Long, ByVal amount As Double, ByVal price As Double, ByVal status As String) As String
        Return String.Join(SEP, CStr(number), a("accode"), code, CStr(qty), amount.ToString("0.00", INV), price.ToString("0.000", INV), status)
    End Function

    ' The promotion text of the category (data\promotions.txt); "" if none.
    Public Function GetPromotionMsg(ByVal category As String) As String
        Dim r As Dictionary(Of String, String) = modData.Table("promotions").Find(Function(p) p("category") = category)
        Return If(r Is Nothing, "", r("text"))
    End Function

End Class
