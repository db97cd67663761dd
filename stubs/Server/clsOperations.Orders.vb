' Stand-in server: order input into the order book (clsOrderBook), and the client's error log.
Partial Public Class clsOperations

    Public Function InputOrder(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As String
        Return takeOrder(accode, sctycode, orderside, ordertype, orderqty, orderprice, inputer, dsi, ShortSell, False)
    End Function

    ' The same for a stock traded in renminbi (currency CNY in data\securities.txt).
    Public Function InputOrderCNY(ByVal accode As String, ByVal sctycode As String, ByVal orderside As String, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String, ByVal dsi As String, ByVal ShortSell As String, ByVal AllOrNothing As String, ByVal OddLot As String, ByVal ConfirmFlag As String, ByVal ref1 As Long, ByVal ref2 As Long, ByVal usercode As String) As String
        Return takeOrder(accode, sctycode, orderside, ordertype, orderqty, orderprice, inputer, dsi, ShortSell, True)
    End Function

    ' The order number, or why the order is refused: "" no login; accode_err not an account the user may
    ' trade; inputer_err not the user logged in; sctycode_err no such stock; market_err the stock's
    ' currency is not the operation's; side_err neither B nor A, or a sale over the net holding without
    ' the DSI flag or short selling from an SBL account; misc_err a quantity not in whole lots, or a price
    ' that is not above 0 (exactly 0 for type A).
    Private Function takeOrder(ByVal accode As String, ByVal sctycode As String, ByVal side As String, ByVal type As String, ByVal qty As Long, ByVal price As Double, _
                               ByVal inputer As String, ByVal dsi As String, ByVal shortSell As String, ByVal cny As Boolean) As String
        If session.userID = "" Then Return ""
        Dim a As Dictionary(Of String, String) = account(accode)
        If a Is Nothing Then Return "accode_err"
        If Not session.userID.Equals(inputer, StringComparison.OrdinalIgnoreCase) Then Return "inputer_err"
        Dim s As Dictionary(Of String, String) = modData.Table("securities").Find(Function(r) r("code") = sctycode)
        If s Is Nothing Then Return "sctycode_err"
        If (s("currency") = "CNY") <> cny Then Return "market_err"
        If side <> "B" AndAlso side <> "A" Then Return "side_err"
        If side = "A" AndAlso qty > GetNetQuantity(accode, CInt(sctycode)) AndAlso dsi <> "T" AndAlso Not (shortSell = "Y" AndAlso CheckSBLAcct(accode) = "Y") Then Return "side_err"
        If qty <= 0 OrElse qty Mod CLng(s("lot")) <> 0 OrElse price < 0 OrElse (price = 0) <> (type = "A") Then Return "misc_err"
        Return CStr(clsOrderBook.Add(New clsOrderBook.clsOrder With {.accode = a("accode"), .stock = sctycode, .side = side, .qty = qty, .price = price, _
            .aecode = a("aecode"), .inputer = inputer, .inputMsgRef = sblMark(a("accode"), sctycode, side, qty, price, shortSell, dsi)}))
    End Function

    ' The order book of the user, 100 records a page: those after input number inputNo (0 first, then
    ' the last one of the page before, field 22), of every account for a supervisor (type 0) or a dealer
    ' (3) and of the user's AE code for the others; "" when there are no more.
    Public Function RecoverAllOrdersWithShortSell(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long) As String
        Dim u As Dictionary(Of String, String) = user(userid)
        If u Is Nothing OrElse Not u("userid").Equals(session.userID, StringComparison.OrdinalIgnoreCase) Then Return ""
        Return String.Join("~:~", clsOrderBook.Records(inputNo, Function(o) u("type") = "0" OrElse u("type") = "3" OrElse o.aecode = u("aecode"), 100))
    End Function

    ' The order references of the user's orders made through securities borrowing (inputMsgRef B).
    Public Function GetSBLOrderReference(ByVal userid As String) As String
        Dim u As Dictionary(Of String, String) = user(userid)
        Dim refs As New List(Of String)
        SyncLock clsOrderBook.Orders
            For Each o As clsOrderBook.clsOrder In clsOrderBook.Orders
                If u IsNot Nothing AndAlso o.inputMsgRef = "B" AndAlso (u("type") = "0" OrElse u("type") = "3" OrElse o.aecode = u("aecode")) Then refs.Add(CStr(o.number))
            Next
        End SyncLock
        Return String.Join("~:~", refs)
    End Function

    ' The client's log of its errors and of each accepted or refused DSI agreement: the server's console.
    Public Function WriteErrorLog(ByVal userid As String, ByVal ErrorMsg As String) As Object
        Console.WriteLine("error log " & Now.ToString("HH:mm:ss") & " " & userid & ": " & ErrorMsg)
        Return Nothing
    End Function

End Class
