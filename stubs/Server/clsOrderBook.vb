' Stand-in server: the broker's order book, the orders the back office has taken. Each order keeps what
' the client's order record shows (the 25 fields of RecoverAllOrdersWithShortSell, clsSimpleOrder in the
' client): status, order number, account, stock, side, quantity, price, progress, the quantities done,
' reduced and rejected, message, AE, inputer, outstanding quantity, withdrawer, input number. Every change
' is published as such a record on the order feed (STKADV fid 1) under the keys "All", the account and
' its AE; in a record the quantities done, reduced and rejected are those of that change (the client adds
' them up) and the outstanding quantity is what is left. The only matching: an outstanding order is done,
' in part or in full, when its price meets the opposite best price of the market state (clsFeed), at once
' or when a control request moves the market. A fill moves the account's position (data\positions.txt).
Imports System.Collections.Generic
Imports System.Globalization

Public Class clsOrderBook

    Public Class clsOrder
        Public status As String
        Public number As Long
        Public records As Integer
        Public accode As String
        Public stock As String
        Public side As String
        Public qty As Long
        Public price As Double
        Public doneQty As Long
        Public doneAmount As Double
        Public reducedQty As Long
        Public rejectedQty As Long
        Public msg As String = ""
        Public aecode As String
        Public inputer As String
        Public withdrawBy As String = ""
        ' "Y" for a short sell, "B" for a buy-back or resell of borrowed stock (clsOperations.sblMark)
        Public inputMsgRef As String = ""

        Public ReadOnly Property Outstanding As Long
            Get
                Return qty - doneQty - reducedQty - rejectedQty
            End Get
        End Property
    End Class

    ' Every order taken; its lock guards the orders, the records, the input numbers and the positions.
    Public Shared ReadOnly Orders As New List(Of clsOrder)
    ' Every record published, in input-number order (the record of input number n at n - 1).
    Private Shared ReadOnly history As New List(Of KeyValuePair(Of clsOrder, String))
    Private Shared lastInputNo As Long = 0
    Private Shared ReadOnly INV As CultureInfo = CultureInfo.InvariantCulture

    ' Takes a new order: the next order number, published, then matched.
    Public Shared Function Add(ByVal o As clsOrder) As Long
        SyncLock Orders
            o.number = 100001 + Orders.Count
            Orders.Add(o)
            publish(o, "INPUT_OK")
            Dim reason As String = screen(o)
            If reason <> "" Then reject(o, reason)
        End SyncLock
        Match(o.stock)
        Return o.number
    End Function

    ' The records after input number inputNo of the orders the predicate lets through, at most max.
    Public Shared Function Records(ByVal inputNo As Long, ByVal visible As Predicate(Of clsOrder), ByVal max As Integer) As List(Of String)
        Records = New List(Of String)
        SyncLock Orders
            For n As Integer = CInt(Math.Max(inputNo, 0)) To history.Count - 1
                If Records.Count = max Then Exit For
                If visible(history(n).Key) Then Records.Add(history(n).Value)
            Next
        End SyncLock
    End Function

    ' Fills what it can of each outstanding order of the stock: a buy at or above the best ask (fid 33),
    ' a sell at or below the best bid (fid 32), a price of 0 (an auction order) at either; as much as the
    ' queue at that price holds (fid 49 / 44), which the fill takes from the queue.
    Public Shared Sub Match(ByVal stock As String)
        SyncLock Orders
            For Each o As clsOrder In Orders
                If o.stock <> stock OrElse o.Outstanding <= 0 Then Continue For
                Dim buy As Boolean = o.side = "B"
                Dim best As Double = Val(clsFeed.Value("SEHKFeed", stock, If(buy, 33, 32)))
                Dim queue As Long = CLng(Val(clsFeed.Value("SEHKFeed", stock, If(buy, 49, 44))))
                If best <= 0 OrElse queue <= 0 Then Continue For
                If o.price <> 0 AndAlso If(buy, o.price < best, o.price > best) Then Continue For
                Dim qty As Long = Math.Min(o.Outstanding, queue)
                o.doneQty += qty
                o.doneAmount += qty * best
                hold(o.accode, stock, If(buy, qty, -qty), best)
                clsFeed.Publish("SEHKFeed", stock, If(buy, 49, 44), CStr(queue - qty))
                Dim broker As String = clsFeed.Value("SEHKFeed", stock, If(buy, 94, 54))
                publish(o, "DONE", qty, best, If(buy, "", broker), If(buy, broker, ""))
            Next
        End SyncLock
    End Sub

    ' Moves the account's holding of the stock by qty (negative: sold) at the price; a purchase moves the
    ' average cost.
    Private Shared Sub hold(ByVal accode As String, ByVal stock As String, ByVal qty As Long, ByVal price As Double)
        Dim rows As List(Of Dictionary(Of String, String)) = modData.Table("positions")
        Dim p As Dictionary(Of String, String) = rows.Find(Function(r) r("accode").Equals(accode, StringComparison.OrdinalIgnoreCase) AndAlso r("code") = stock)
        If p Is Nothing Then
            p = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {{"accode", accode}, {"code", stock}, {"qty", "0"}, {"cost", "0"}}
            rows.Add(p)
        End If
        Dim held As Long = CLng(p("qty"))
        If qty > 0 Then p("cost") = ((Math.Max(held, 0) * Val(p("cost")) + qty * price) / (Math.Max(held, 0) + qty)).ToString("0.000", INV)
        p("qty") = CStr(held + qty)
    End Sub

    ' Publishes the order's record with the next input number; done, reduced and rejected are those of
    ' this change.
    Private Shared Sub publish(ByVal o As clsOrder, ByVal status As String, Optional ByVal done As Long = 0, Optional ByVal donePrice As Double = 0, _
                               Optional ByVal bidBroker As String = "", Optional ByVal askBroker As String = "", Optional ByVal reduced As Long = 0, Optional ByVal rejected As Long = 0)
        lastInputNo += 1
        o.records += 1
        o.status = status
        Dim progress As String
        If o.Outstanding > 0 Then
            progress = If(o.doneQty > 0, "Partly done", "Queued")
        Else
            progress = If(o.doneQty > 0, "Done", "Closed")
        End If
        Dim record As String = String.Join("~:~", New String() {status, CStr(o.number), CStr(o.number), CStr(o.records), o.accode, o.stock, o.side, _
            CStr(o.qty), o.price.ToString(INV), progress, Now.ToString("h:mm:ss tt", INV), donePrice.ToString(INV), CStr(done), CStr(reduced), CStr(rejected), _
            o.msg, o.aecode, o.inputer, bidBroker, askBroker, CStr(o.Outstanding), o.withdrawBy, CStr(lastInputNo), "", o.inputMsgRef})
        history.Add(New KeyValuePair(Of clsOrder, String)(o, record))
        For Each key As String In New String() {"All", o.accode, o.aecode}
            clsFeed.Publish("STKADV", key, 1, record)
        Next
    End Sub

    ' Set while ReInputOrderConfirm takes an order the user has confirmed: Add does not hold it.
    <ThreadStatic> Public Shared Confirming As Boolean

    ' Why the back office stops a new order, else "": a limit order more than 50% away from the last
    ' price is rejected (20651); a purchase over the account's buying power (balance, allowance and
    ' loan limit in data\accounts.txt) is held until the user confirms it (9999).
    Private Shared Function screen(ByVal o As clsOrder) As String
        Dim last As Double = Val(clsFeed.Value("SEHKFeed", o.stock, 5))
        If o.price <> 0 AndAlso Math.Abs(o.price - last) > last / 2 Then Return "20651 Price more than 50% away from the last price"
        Dim a As Dictionary(Of String, String) = modData.Table("accounts").Find(Function(r) r("accode") = o.accode)
        If Not Confirming AndAlso o.side = "B" AndAlso o.qty * If(o.price = 0, last, o.price) > Val(a("balance")) + Val(a("allowance")) + Val(a("loanlimit")) Then
            Return "9999 Over the account's buying power: held until confirmed"
        End If
        Return ""
    End Function

    ' Rejects what is outstanding of the order, for the reason given.
    Private Shared Sub reject(ByVal o As clsOrder, ByVal reason As String)
        Dim qty As Long = o.Outstanding
        o.msg = reason
        o.rejectedQty += qty
        publish(o, "REJECT", rejected:=qty)
    End Sub

    ' Cuts the order's outstanding quantity by qty (all of it at most), withdrawn by the user given;
    ' False when nothing is outstanding.
    Public Shared Function Cancel(ByVal o As clsOrder, ByVal qty As Long, ByVal by As String) As Boolean
        SyncLock Orders
            qty = Math.Min(qty, o.Outstanding)
            If qty <= 0 Then Return False
            o.reducedQty += qty
            o.withdrawBy = by
            publish(o, "CANCEL_OK", reduced:=qty)
        End SyncLock
        Return True
    End Function

    ' Gives the order a new price and a new outstanding quantity in whole lots, no more than it has,
    ' then matches it; False for an increase or an order with nothing outstanding. The order's quantity
    ' becomes what is done plus the new quantity, as in the modify record the client reads.
    Public Shared Function Modify(ByVal o As clsOrder, ByVal price As Double, ByVal qty As Long, ByVal by As String, ByVal lot As Long) As Boolean
        SyncLock Orders
            If qty <= 0 OrElse qty > o.Outstanding OrElse qty Mod lot <> 0 OrElse price < 0 OrElse (price = 0) <> (o.price = 0) Then Return False
            o.price = price
            o.qty = o.doneQty + o.rejectedQty + qty
            o.reducedQty = 0
            o.withdrawBy = by
            publish(o, "MODIFY_OK")
        End SyncLock
        Match(o.stock)
        Return True
    End Function

End Class
