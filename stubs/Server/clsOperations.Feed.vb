' Stand-in server: GetWDSIP, the address of the market-data and order feed (clsFeed) for each feeder.
Partial Public Class clsOperations

    ' "http://127.0.0.1:<feed port>" for SEHKFeed/PFeeder, HKFEFeed, STKADV/STKADV25/PADV and MAIADV,
    ' at every location; "" for another feeder. One port serves them all: each monitor request names
    ' its feeder.
    Public Function GetWDSIP(ByVal FeederName As String, ByVal Location As String) As String
        If Not clsFeed.isFeeder(FeederName) Then Return ""
        Return "http://127.0.0.1:" & modServer.feedPort
    End Function

End Class
