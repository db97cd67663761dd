' Stand-in server: the data the program loads after login (frmInitiallize) and the texts it shows
' before (disclaimer, system message), from data\spreads.txt, accounts.txt, securities.txt,
' futures.txt, users.txt, ipos.txt, ipoqty.txt, indexes.txt, brokers.txt, issuers.txt and texts.txt.
Imports System.Collections.Generic

Partial Public Class clsOperations

    Private Const SEP As String = "~:~"

    ' The named columns of every row of a table, all joined by ~:~.
    Private Function records(ByVal rows As IEnumerable(Of Dictionary(Of String, String)), ByVal ParamArray columns() As String) As String
        Dim fields As New List(Of String)
        For Each r As Dictionary(Of String, String) In rows
            For Each c As String In columns
                fields.Add(r(c))
            Next
        Next
        Return String.Join(SEP, fields)
    End Function

    ' A text of data\texts.txt in the three languages; "\n" in the file is a line feed.
    Private Function text(ByVal name As String) As String
        Dim r As Dictionary(Of String, String) = modData.Table("texts").Find(Function(t) t("name") = name)
        Return records({r}, "english", "traditional", "simplified").Replace("\n", vbLf)
    End Function

    Public Function GetAgreement() As String
        Return text("agreement")
    End Function

    Public Function GetMessage() As String
        Return text("message")
    End Function

    ' from~:~to~:~tick for each price band.
    Public Function GetSpreadTable() As String
        Return records(modData.Table("spreads"), "from", "to", "tick")
    End Function

    ' The accounts of the user's AE code: code, status, name, AE, balance, allowance, mobile.
    Public Function GetAcct(ByVal userid As String) As String
        Dim u As Dictionary(Of String, String) = user(userid)
        If u Is Nothing Then Return ""
        Return records(modData.Table("accounts").FindAll(Function(a) a("aecode") = u("aecode")), "accode", "status", "name", "aecode", "balance", "allowance", "mobile")
    End Function

    ' The feed keys (STKADV, MAIADV) of the user's order and request updates: the codes of the accounts
    ' GetAcct gives.
    Public Function RequestList(ByVal userid As String) As String
        Dim u As Dictionary(Of String, String) = user(userid)
        If u Is Nothing Then Return ""
        Return records(modData.Table("accounts").FindAll(Function(a) a("aecode") = u("aecode")), "accode")
    End Function

    ' code, short name, lot, 52-week high and low, EPS, dividend, currency and its rate.
    Public Function GetSctyInfo2() As String
        Return records(modData.Table("securities"), "code", "english", "lot", "high52", "low52", "eps", "dividend", "currency", "rate")
    End Function

    Public Function GetChineseName() As String
        Return records(modData.Table("securities"), "code", "traditional")
    End Function

    Public Function GetStockName() As String
        Return records(modData.Table("securities"), "code", "english")
    End Function

    Public Function GetFuturesContract() As String
        Return records(modData.Table("futures"), "code")
    End Function

    ' I~:~P~:~M~:~L~:~D~:~maxCancelNum~:~maxOrderLot~:~singleTradeLimit~:~S~:~N|K
    Public Function GetPermission(ByVal userid As String) As String
        Dim u As Dictionary(Of String, String) = user(userid)
        Return If(u Is Nothing, "", u("permission"))
    End Function

    Public Function GetIPOInfo() As String
        Return records(modData.Table("ipos"), "sctycode", "english", "chinese", "price", "lot", "marginratio", "expiry", "status", "description", "interestdays", "largeqty", "url", "charges").Replace("\n", vbLf)
    End Function

    ' qty~:~interest90~:~interest95 for each quantity one may apply for.
    Public Function GetIPOQty(ByVal sctycode As Integer) As String
        Return records(modData.Table("ipoqty").FindAll(Function(q) q("sctycode") = CStr(sctycode)), "qty", "interest90", "interest95")
    End Function

    ' The previous closes of the Hang Seng and the China Enterprises indexes.
    Public Function GetIndexClosing() As String
        Return records(modData.Table("indexes"), "prevclose")
    End Function

    Public Function GetBrokerName() As String
        Return records(modData.Table("brokers"), "id", "english", "chinese")
    End Function

    ' code~:~name of each warrant issuer.
    Public Function GetWarrantIssuer() As String
        Return records(modData.Table("issuers"), "code", "english")
    End Function

End Class
