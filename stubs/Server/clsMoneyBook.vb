' Stand-in server: the broker's book of money requests: withdrawals to a bank or by cheque (type W) and
' transfers between the client's accounts (T), each for today or for a later day (next day), and the
' moves of cash between an account and its grey-market account (X). A request keeps what the client's
' money record shows (the 25 fields of the order record, clsSimpleOrder in the client): account, type
' (side field), amount (price field, 0 = all the settled cash), progress (O outstanding, N next day, C
' cancelled, F done), the client's descriptor "from->to->fromAccount->toAccount" (message field), AE,
' inputer, withdrawer and its number (input-number field). Each change of a request for today is
' published as such a record on the order feed (STKADV fid 1) under "All", the account and its AE. The
' client files every money record of the feed among today's requests, so the next-day requests are only
' listed (the client reloads them after each change), and the grey-market moves (descriptor "-") neither.
Imports System.Collections.Generic
Imports System.Globalization

Public Class clsMoneyBook

    Public Class clsRequest
        Public number As Long
        Public nextDay As Boolean
        Public executeDay As Date
        Public accode As String
        Public aecode As String
        Public type As String
        ' for X: to the grey market, or negative: back from it
        Public amount As Double
        Public progress As String
        Public msg As String
        Public inputer As String
        Public withdrawBy As String = ""
        Public time As Date = Now
        Public changes As Integer
    End Class

    ' Every request taken; its lock guards the requests and the accounts' cash.
    Public Shared ReadOnly Requests As New List(Of clsRequest)

    ' Takes a new request: the next number, published.
    Public Shared Function Add(ByVal r As clsRequest) As Long
        SyncLock Requests
            r.number = Requests.Count + 1
            Requests.Add(r)
            Change(r)
        End SyncLock
        Return r.number
    End Function

    ' The outstanding request of that number, account and book, or Nothing.
    Public Shared Function Outstanding(ByVal number As Long, ByVal accode As String, ByVal nextDay As Boolean) As clsRequest
        SyncLock Requests
            Return Requests.Find(Function(r) r.number = number AndAlso r.accode = accode AndAlso r.nextDay = nextDay AndAlso r.progress = If(nextDay, "N", "O"))
        End SyncLock
    End Function

    ' The settled cash (balance) of the account less its outstanding requests but the one given; none
    ' when one of them asks for all of it.
    Public Shared Function Available(ByVal a As Dictionary(Of String, String), ByVal except As clsRequest) As Double
        Available = Val(a("balance"))
        SyncLock Requests
            For Each r As clsRequest In Requests
                If r Is except OrElse r.accode <> a("accode") OrElse (r.progress <> "O" AndAlso r.progress <> "N") Then Continue For
                If r.amount = 0 Then Return 0
                Available -= r.amount
            Next
        End SyncLock
    End Function

    ' The account's grey-market cash: what its moves took there less what they took back.
    Public Shared Function Grey(ByVal accode As String) As Double
        SyncLock Requests
            Return Requests.FindAll(Function(r) r.type = "X" AndAlso r.accode = accode).Sum(Function(r) r.amount)
        End SyncLock
    End Function

    ' Publishes a changed request for today.
    Public Shared Sub Change(ByVal r As clsRequest)
        r.changes += 1
        If r.nextDay OrElse r.type = "X" Then Return
        For Each key As String In New String() {"All", r.accode, r.aecode}
            clsFeed.Publish("STKADV", key, 1, record(r))
        Next
    End Sub

    ' The records of the requests of the book (today's or the next days') after number inputNo that the
    ' predicate lets through, at most max.
    Public Shared Function Records(ByVal nextDay As Boolean, ByVal inputNo As Long, ByVal visible As Predicate(Of clsRequest), ByVal max As Integer) As List(Of String)
        SyncLock Requests
            Return Requests.FindAll(Function(r) r.number > inputNo AndAlso r.nextDay = nextDay AndAlso r.type <> "X" AndAlso visible(r)).Take(max).Select(AddressOf record).ToList()
        End SyncLock
    End Function

    Private Shared Function record(ByVal r As clsRequest) As String
        Dim n As String = CStr(r.number)
        Return String.Join("~:~", New String() {"", n, n, CStr(r.changes), r.accode, "0", r.type, "0", r.amount.ToString(CultureInfo.InvariantCulture), r.progress, _
            r.time.ToString("h:mm:ss tt", CultureInfo.InvariantCulture), "0", "0", "0", "0", r.msg, r.aecode, r.inputer, "", "", "0", r.withdrawBy, n, "", ""})
    End Function

End Class
