' Stand-in server: GetLastPrice, the last price and lot of a stock from the market state the feed serves
' (clsFeed), so that a price moved with the feed's control request is given at once.
Partial Public Class clsOperations

    ' last~:~lot; "" for a code the market does not know.
    Public Function GetLastPrice(ByVal stockcode As Integer) As String
        Dim last As String = clsFeed.Value("SEHKFeed", CStr(stockcode), 5)
        If last Is Nothing Then Return ""
        Return last & "~:~" & clsFeed.Value("SEHKFeed", CStr(stockcode), 15)
    End Function

End Class
