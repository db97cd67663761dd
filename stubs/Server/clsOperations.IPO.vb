' Stand-in server: the IPO terms and the IPO book, the applications the back office has taken for new
' issues (data\ipos.txt, with the quantities one may apply for in data\ipoqty.txt). An application keeps
' what the client's IPO record shows (the 25 fields of the order record, clsSimpleOrder in the client):
' account, stock, pay type (side: F full, M 90%, N 95%, U 100%, 7 70%, 5 50% margin), quantity, price,
' interest rate, progress (O open, C withdrawn), message ("" until the back office has taken it, "*"
' after: a withdrawal is taken at once), AE, inputer, withdrawer and its input number, which stays the
' same through its changes and lies above the order book's. Every change is published as such a record
' on the order feed (STKADV fid 1) under the keys "All", the account and its AE.
Imports System.Collections.Generic
Imports System.Globalization

Partial Public Class clsOperations

    Private Class clsIPOApplication
        Public number As Long
        Public records As Integer
        Public accode As String
        Public stock As Integer
        Public type As String
        Public qty As Long
        Public price As Double
        Public progress As String = "O"
        Public msg As String = ""
        Public aecode As String
        Public inputer As String
        Public withdrawBy As String = ""
        Public time As String
    End Class

    ' Every application taken; its lock guards them.
    Private Shared ReadOnly applications As New List(Of clsIPOApplication)
    Private Const FIRST_IPO_INPUT_NO As Long = 900001

    Public Function GetIPOAgreement() As String
        Return text("ipoagreement")
    End Function

    ' "T" when taken; "" without a login; "F" when the account is not one the user may trade, the inputer
    ' is not the user, the IPO is closed (status S) or unknown, the pay type is not one its status allows,
    ' the quantity not in its table (any above 0 for status U) or the account has applied for it already.
    Public Function InputIPO(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal inputer As String) As String
        If session.userID = "" Then Return ""
        Dim a As Dictionary(Of String, String) = account(accode)
        Dim ipo As Dictionary(Of String, String) = modData.Table("ipos").Find(Function(r) r("sctycode") = CStr(sctycode))
        If a Is Nothing OrElse ipo Is Nothing OrElse Not session.userID.Equals(inputer, StringComparison.OrdinalIgnoreCase) OrElse Not allowed(ipo, ordertype, orderqty) Then Return "F"
        SyncLock applications
            If live(a("accode"), sctycode) IsNot Nothing Then Return "F"
            Dim p As New clsIPOApplication With {.number = FIRST_IPO_INPUT_NO + applications.Count, .accode = a("accode"), .stock = sctycode, .type = ordertype, _
                .qty = orderqty, .price = Val(ipo("price")), .aecode = a("aecode"), .inputer = session.userID}
            applications.Add(p)
            publishIPO(p)
        End SyncLock
        Return "T"
    End Function

    ' Changes the pay type and quantity of the account's open application for the IPO, under the rules of
    ' InputIPO; False when there is none or the change is refused.
    Public Function ModifyIPO(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal inputer As String) As Object
        Dim ipo As Dictionary(Of String, String) = modData.Table("ipos").Find(Function(r) r("sctycode") = CStr(sctycode))
        If account(accode) Is Nothing OrElse ipo Is Nothing OrElse Not allowed(ipo, ordertype, orderqty) Then Return False
        SyncLock applications
            Dim p As clsIPOApplication = live(accode, sctycode)
            If p Is Nothing Then Return False
            p.type = ordertype
            p.qty = orderqty
            publishIPO(p)
        End SyncLock
        Return True
    End Function

    ' Withdraws the account's open application for the IPO; False when there is none.
    Public Function DeleteIPO(ByVal accode As String, ByVal sctycode As Integer, ByVal withdrawby As String) As Object
        If account(accode) Is Nothing Then Return False
        SyncLock applications
            Dim p As clsIPOApplication = live(accode, sctycode)
            If p Is Nothing Then Return False
            p.progress = "C"
            p.msg = "*"
            p.withdrawBy = withdrawby
            publishIPO(p)
        End SyncLock
        Return True
    End Function

    ' The IPO book of the user as RecoverAllOrdersWithShortSell gives the order book: 100 applications a
    ' page, each as it is now, those after input number inputNo; "" when there are no more.
    Public Function RecoverAllIPOOrdersWithShortSell(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long) As String
        Dim u As Dictionary(Of String, String) = user(userid)
        If u Is Nothing OrElse Not u("userid").Equals(session.userID, StringComparison.OrdinalIgnoreCase) Then Return ""
        Dim page As New List(Of String)
        SyncLock applications
            For Each p As clsIPOApplication In applications
                If page.Count = 100 Then Exit For
                If p.number > inputNo AndAlso (u("type") = "0" OrElse u("type") = "3" OrElse p.aecode = u("aecode")) Then page.Add(ipoRecord(p))
            Next
        End SyncLock
        Return String.Join(SEP, page)
    End Function

    ' Whether the IPO's status allows the pay type (as the client's form offers them) and the quantity.
    Private Function allowed(ByVal ipo As Dictionary(Of String, String), ByVal type As String, ByVal qty As Long) As Boolean
        Dim types As String = ""
        Select Case ipo("status")
            Case "X" : types = "F"
            Case "Z" : types = "FM75"
            Case "A" : types = "FMN75"
            Case "U" : types = "FN75"
            Case "G" : types = "F75"
        End Select
        If type.Length <> 1 OrElse Not types.Contains(type) OrElse qty <= 0 Then Return False
        Return ipo("status") = "U" OrElse modData.Table("ipoqty").Exists(Function(q) q("sctycode") = ipo("sctycode") AndAlso q("qty") = CStr(qty))
    End Function

    ' The account's open application for the IPO, or Nothing; the caller holds the lock.
    Private Function live(ByVal accode As String, ByVal sctycode As Integer) As clsIPOApplication
        Return applications.Find(Function(p) p.accode.Equals(Trim(accode), StringComparison.OrdinalIgnoreCase) AndAlso p.stock = sctycode AndAlso p.progress = "O")
    End Function

    Private Function ipoRecord(ByVal p As clsIPOApplication) As String
        Return String.Join(SEP, New String() {"IPO", CStr(p.number), CStr(p.number), CStr(p.records), p.accode, CStr(p.stock), p.type, CStr(p.qty), _
            p.price.ToString(CultureInfo.InvariantCulture), p.progress, p.time, rate(p), "0", "0", "0", p.msg, _
            p.aecode, p.inputer, "", "", CStr(If(p.progress = "O", p.qty, 0)), p.withdrawBy, CStr(p.number), "", ""})
    End Function

    ' The interest rate of a margin application (the done-price field, which the client shows as such): the
    ' 95% rate of its quantity for pay type N, the 90% one for the other margins, 0 for full pay.
    Private Function rate(ByVal p As clsIPOApplication) As String
        Dim q As Dictionary(Of String, String) = modData.Table("ipoqty").Find(Function(r) r("sctycode") = CStr(p.stock) AndAlso r("qty") = CStr(p.qty))
        If q Is Nothing OrElse p.type = "F" Then Return "0"
        Return q(If(p.type = "N", "interest95", "interest90"))
    End Function

    Private Sub publishIPO(ByVal p As clsIPOApplication)
        p.records += 1
        p.time = Now.ToString("h:mm:ss tt", CultureInfo.InvariantCulture)
        Dim record As String = ipoRecord(p)
        For Each key As String In New String() {"All", p.accode, p.aecode}
            clsFeed.Publish("STKADV", key, 1, record)
        Next
    End Sub

End Class
