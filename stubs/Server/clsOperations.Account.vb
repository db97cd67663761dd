' Stand-in server: an account's details, positions, cash and net holdings, and its securities-borrowing
' (SBL) status, answered from data\accounts.txt, data\positions.txt, the order book (clsOrderBook: the
' day's fills and outstanding orders) and the market state (clsFeed: last prices).
Imports System.Collections.Generic
Imports System.Globalization

Partial Public Class clsOperations

    ' The row of the account in data\accounts.txt if the user logged in may use it: any account for a
    ' supervisor (type 0) or a dealer (3), those of the user's AE code (GetAcct) for the others.
    Private Function account(ByVal accode As String) As Dictionary(Of String, String)
        Dim a As Dictionary(Of String, String) = modData.Table("accounts").Find(Function(r) r("accode").Equals(Trim(accode), StringComparison.OrdinalIgnoreCase))
        Dim u As Dictionary(Of String, String) = user(session.userID)
        If a Is Nothing OrElse u Is Nothing Then Return Nothing
        Return If(u("type") = "0" OrElse u("type") = "3" OrElse u("aecode") = a("aecode"), a, Nothing)
    End Function

    ' The account's holdings with a quantity: data\positions.txt rows as moved by the day's fills.
    Private Function holdings(ByVal accode As String) As List(Of Dictionary(Of String, String))
        SyncLock clsOrderBook.Orders
            Return modData.Table("positions").FindAll(Function(r) r("accode").Equals(accode, StringComparison.OrdinalIgnoreCase) AndAlso CLng(r("qty")) <> 0)
        End SyncLock
    End Function

    ' 33 fields: name, AE, balance, status, allowance, loan limit, uncleared cheques, cheque deposits and
    ' withdrawals, fund transfers; cash flow, margin value and market value, first of the fills only (e)
    ' and then with the outstanding orders (i): the cash flow is the day's sales less its purchases (less
    ' the outstanding purchases for i), the market value the holdings at their last prices, the margin
    ' value that times the account's margin ratio; options and bonds values, HKD, CNY and USD balances,
    ' HKID, mobile, e-mail, sex, and the uncleared cheques, fund transfers and cheque deposits by
    ' currency. "" for an account the user may not use.
    Public Function GetAcctDetails2(ByVal accode As String) As String
        Dim a As Dictionary(Of String, String) = account(accode)
        If a Is Nothing Then Return ""
        Dim flow As Double = 0, buying As Double = 0, market As Double = 0
        SyncLock clsOrderBook.Orders
            For Each o As clsOrderBook.clsOrder In clsOrderBook.Orders
                If o.accode <> a("accode") Then Continue For
                flow += If(o.side = "A", o.doneAmount, -o.doneAmount)
                If o.side = "B" Then buying += o.Outstanding * If(o.price = 0, Val(clsFeed.Value("SEHKFeed", o.stock, 5)), o.price)
            Next
        End SyncLock
        For Each p As Dictionary(Of String, String) In holdings(a("accode"))
            market += CLng(p("qty")) * Val(clsFeed.Value("SEHKFeed", p("code"), 5))
        Next
        Dim margin As String = (market * Val(a("marginratio"))).ToString("0.00", CultureInfo.InvariantCulture)
        Dim e As String = flow.ToString("0.00", CultureInfo.InvariantCulture), i As String = (flow - buying).ToString("0.00", CultureInfo.InvariantCulture)
        Dim m As String = market.ToString("0.00", CultureInfo.InvariantCulture)
        Return String.Join("~:~", {a("name"), a("aecode"), a("balance"), a("status"), a("allowance"), a("loanlimit"), a("unclearedcheque"), a("chequedw"), a("fundtransfer"), _
            e, margin, m, i, margin, m, a("optionsmv"), a("bondsmv"), a("hkdbal"), a("cnybal"), a("usdbal"), a("hkid"), a("mobile"), a("email"), a("sex"), _
            a("hkduncleared"), a("cnyuncleared"), a("usduncleared"), a("hkdfundtrf"), a("cnyfundtrf"), a("usdfundtrf"), a("hkdchequedw"), a("cnychequedw"), a("usdchequedw")})
    End Function

    ' code~:~quantity~:~average cost for each holding.
    Public Function GetPositions(ByVal accode As String) As String
        If account(accode) Is Nothing Then Return ""
        Return String.Join("~:~", holdings(accode).ConvertAll(Function(p) p("code") & "~:~" & p("qty") & "~:~" & p("cost")))
    End Function

    ' accode~:~settled cash~:~unsettled (the day's cash flow)~:~settled margin value~:~bank~:~bank account.
    Public Function GetSettleCashDetails(ByVal accode As String) As String
        Dim a As Dictionary(Of String, String) = account(accode)
        If a Is Nothing Then Return ""
        Dim d() As String = Split(GetAcctDetails2(accode), "~:~")
        Return String.Join("~:~", {a("accode"), d(2), d(9), d(10), a("bank"), a("bankaccount")})
    End Function

    ' The holding less what outstanding sell orders already offer; 0 for an account the user may not use.
    Public Function GetNetQuantity(ByVal accode As String, ByVal Sctycode As Integer) As Long
        Dim net As Long = 0
        If account(accode) Is Nothing Then Return 0
        For Each p As Dictionary(Of String, String) In holdings(accode)
            If p("code") = CStr(Sctycode) Then net += CLng(p("qty"))
        Next
        SyncLock clsOrderBook.Orders
            For Each o As clsOrderBook.clsOrder In clsOrderBook.Orders
                If o.accode.Equals(accode, StringComparison.OrdinalIgnoreCase) AndAlso o.stock = CStr(Sctycode) AndAlso o.side = "A" Then net -= o.Outstanding
            Next
        End SyncLock
        Return net
    End Function

    ' The accounts of the user's AE code (GetAcct) that may borrow stock.
    Public Function GetSBLAcct(ByVal userid As String) As String
        Dim u As Dictionary(Of String, String) = user(userid)
        If u Is Nothing Then Return ""
        Return records(modData.Table("accounts").FindAll(Function(a) a("aecode") = u("aecode") AndAlso a("sbl") = "Y"), "accode")
    End Function

    ' "Y" for an account that may borrow stock to sell short, "N" otherwise.
    Public Function CheckSBLAcct(ByVal Acct As String) As String
        Dim a As Dictionary(Of String, String) = modData.Table("accounts").Find(Function(r) r("accode").Equals(Trim(Acct), StringComparison.OrdinalIgnoreCase))
        Return If(a IsNot Nothing AndAlso a("sbl") = "Y", "Y", "N")
    End Function

End Class
