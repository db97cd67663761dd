' Stand-in server: the grey market ("Cyrirel Mart", the extended session): whether it is open and the
' stocks it trades, and the transfers of stock and money between an account and its grey-market
' account. The grey-market holdings are the rows of data\greypositions.txt (accode, code, qty, cost);
' money goes there through InputWithdrawMoney type "X" (clsOperations.Money.vb). The market is open
' until a control request sets another status than "T":
' GET /feed?service=PFeeder&key=STATUS&fid=1&value=F (and value=T opens it again).
Imports System.Collections.Generic
Imports System.Globalization

Partial Public Class clsOperations

    Private Function greyStatus() As String
        Return If(clsFeed.Value("PFeeder", "STATUS", 1), "T")
    End Function

    ' "T~:~code~:~name~:~code~:~name..." with the securities while the grey market is open; its
    ' status (e.g. "F") while it is closed.
    Public Function GetGreyMarketStatus() As String
        If greyStatus() <> "T" Then Return greyStatus()
        Return "T" & SEP & records(modData.Table("securities"), "code", "english")
    End Function

    ' Moves the quantity of a stock from the account's holding to its grey-market holding ("T"), no
    ' more than the holding less what outstanding sell orders offer, or back ("W"), no more than the
    ' grey-market holding. False while the grey market is closed, for an account the user may not use,
    ' another stock than the grey market's or a quantity out of bounds.
    Public Function InputGreymarketStockTransfer(ByVal Accode As String, ByVal SCTYCode As String, ByVal QTY As Long, ByVal Status As String, ByVal Inputer As String) As Boolean
        Dim a As Dictionary(Of String, String) = account(Accode)
        If a Is Nothing OrElse greyStatus() <> "T" OrElse QTY < 1 OrElse modData.Table("securities").Find(Function(s) s("code") = Trim(SCTYCode)) Is Nothing Then Return False
        SyncLock clsOrderBook.Orders
            Dim main As Dictionary(Of String, String) = holding("positions", a("accode"), Trim(SCTYCode))
            Dim grey As Dictionary(Of String, String) = holding("greypositions", a("accode"), Trim(SCTYCode))
            If Status = "T" AndAlso QTY <= GetNetQuantity(a("accode"), CInt(SCTYCode)) Then
                move(main, grey, QTY)
            ElseIf Status = "W" AndAlso QTY <= CLng(grey("qty")) Then
                move(grey, main, QTY)
            Else
                Return False
            End If
        End SyncLock
        Console.WriteLine("  " & Inputer & " moved " & QTY & " of " & SCTYCode & " of " & a("accode") & If(Status = "T", " to", " from") & " the grey market")
        Return True
    End Function

    ' The account's row of the stock in data\<table>.txt, added with no quantity where there is none.
    Private Function holding(ByVal table As String, ByVal accode As String, ByVal code As String) As Dictionary(Of String, String)
        Dim rows As List(Of Dictionary(Of String, String)) = modData.Table(table)
        Dim p As Dictionary(Of String, String) = rows.Find(Function(r) r("accode").Equals(accode, StringComparison.OrdinalIgnoreCase) AndAlso r("code") = code)
        If p Is Nothing Then
            p = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {{"accode", accode}, {"code", code}, {"qty", "0"}, {"cost", "0"}}
            rows.Add(p)
        End If
        Return p
    End Function

    ' Moves the quantity with its cost: the receiving row's cost becomes the average of both.
    Private Sub move(ByVal source As Dictionary(Of String, String), ByVal target As Dictionary(Of String, String), ByVal qty As Long)
        Dim held As Long = CLng(target("qty"))
        target("cost") = ((held * Val(target("cost")) + qty * Val(source("cost"))) / (held + qty)).ToString("0.000", CultureInfo.InvariantCulture)
        target("qty") = CStr(held + qty)
        source("qty") = CStr(CLng(source("qty")) - qty)
    End Sub

End Class
