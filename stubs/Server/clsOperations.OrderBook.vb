' Stand-in server: the work on orders in the order book (clsOrderBook): amend and cancel, the confirmation
' of an order the back office held (reason 9999: a purchase over the account's buying power), and the
' SMS of a fill notice to the client's mobile (a gateway nobody has here: the text goes to the console).
Imports System.Collections.Generic
Imports System.Globalization

Partial Public Class clsOperations

    ' The order of that number if the user logged in may see it in the book (RecoverAllOrdersWithShortSell):
    ' any order for a supervisor (type 0) or a dealer (3), those of the user's AE code for the others.
    Private Function bookOrder(ByVal order_no As Long) As clsOrderBook.clsOrder
        Dim u As Dictionary(Of String, String) = user(session.userID)
        If u Is Nothing Then Return Nothing
        SyncLock clsOrderBook.Orders
            Return clsOrderBook.Orders.Find(Function(o) o.number = order_no AndAlso (u("type") = "0" OrElse u("type") = "3" OrElse o.aecode = u("aecode")))
        End SyncLock
    End Function

    ' A new price and a new outstanding quantity (no more than is outstanding, in whole lots) for an
    ' order, amended by the user logged in; False otherwise.
    Public Function ModifyOrder(ByVal order_no As Long, ByVal newPrice As Double, ByVal newQty As Long, ByVal ModifyBy As String, ByVal channel As String) As Boolean
        Dim o As clsOrderBook.clsOrder = bookOrder(order_no)
        If o Is Nothing OrElse Not session.userID.Equals(ModifyBy, StringComparison.OrdinalIgnoreCase) Then Return False
        Dim lot As Long = CLng(modData.Table("securities").Find(Function(r) r("code") = o.stock)("lot"))
        Return clsOrderBook.Modify(o, newPrice, newQty, ModifyBy, lot)
    End Function

    ' Withdraws reduceQty of an order's outstanding quantity (all of it at most), by the user logged in;
    ' False when nothing is outstanding.
    Public Function CancelOrder(ByVal order_no As Long, ByVal reduceQty As Long, ByVal withdrawby As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As Boolean
        Dim o As clsOrderBook.clsOrder = bookOrder(order_no)
        If o Is Nothing OrElse Not session.userID.Equals(withdrawby, StringComparison.OrdinalIgnoreCase) Then Return False
        Return clsOrderBook.Cancel(o, reduceQty, withdrawby)
    End Function

    ' An order the user confirms after the back office held it: taken as InputOrder takes it, but not
    ' held again.
    Public Function ReInputOrderConfirm(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As String
        Return confirmed(accode, sctycode, orderside, ordertype, orderqty, orderprice, inputer, dsi, ShortSell, False)
    End Function

    ' The same for a stock traded in renminbi.
    Public Function ReInputOrderConfirmCNY(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As String
        Return confirmed(accode, sctycode, orderside, ordertype, orderqty, orderprice, inputer, dsi, ShortSell, True)
    End Function

    Private Function confirmed(ByVal accode As String, ByVal sctycode As String, ByVal side As String, ByVal type As String, ByVal qty As Long, ByVal price As Double, _
                               ByVal inputer As String, ByVal dsi As String, ByVal shortSell As String, ByVal cny As Boolean) As String
        clsOrderBook.Confirming = True
        Try
            Return takeOrder(accode, sctycode, side, type, qty, price, inputer, dsi, shortSell, cny)
        Finally
            clsOrderBook.Confirming = False
        End Try
    End Function

    ' Sends the client the fill of an order the user may see, on the mobile number given; False for
    ' another order, more than is done of it, or no number.
    Public Function SMSNotify(ByVal OrderRef As String, ByVal OrderSide As String, ByVal SCTYCode As String, ByVal donePrice As Double, ByVal doneQty As Long, ByVal ACCode As String, ByVal Inputer As String, ByVal Mobile As String) As Boolean
        Dim number As Long
        Dim o As clsOrderBook.clsOrder = If(Long.TryParse(OrderRef, number), bookOrder(number), Nothing)
        If o Is Nothing OrElse doneQty <= 0 OrElse doneQty > o.doneQty OrElse Trim(Mobile) = "" Then Return False
        Console.WriteLine("sms " & Now.ToString("HH:mm:ss") & " to " & Trim(Mobile) & ": " & o.accode & If(o.side = "B", " bought ", " sold ") & doneQty & " " & o.stock & _
                          " at " & donePrice.ToString("0.000", CultureInfo.InvariantCulture) & " (order " & o.number & ", " & Inputer & ")")
        Return True
    End Function

End Class
