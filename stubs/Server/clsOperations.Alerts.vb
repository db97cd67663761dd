' Stand-in server: GetMarketinfo, the market information of a stock that the price alerts ask for before
' they go off: the stock's market state as the feed serves it (clsFeed) and its trading status, seeded
' per stock from data\tradingstatus.txt (OI order input and NC no cancellation in the pre-opening, CT
' continuous trading).
Imports System.Collections.Generic

Partial Public Class clsOperations

    ' code~:~name~:~last~:~trading status; "" for a stock the feed does not serve.
    Public Function GetMarketinfo(ByVal securities As String) As String
        Dim last As String = clsFeed.Value("SEHKFeed", securities, 5)
        If last Is Nothing Then Return ""
        Dim status As Dictionary(Of String, String) = modData.Table("tradingstatus").Find(Function(r) r("code") = securities)
        Return securities & "~:~" & clsFeed.Value("SEHKFeed", securities, 2) & "~:~" & last & "~:~" & If(status Is Nothing, "", status("status"))
    End Function

End Class
