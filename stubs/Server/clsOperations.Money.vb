' Stand-in server: money requests in the money book (clsMoneyBook): withdrawal and transfer requests for
' today or a later day, their amendment and cancellation and the lists of them; the moves of cash to and
' from the grey market; the server's date.
Imports System.Collections.Generic
Imports System.Globalization

Partial Public Class clsOperations

    ' day~:~month~:~year of today.
    Public Function GetTimeString() As String
        Return Today.Day & SEP & Today.Month & SEP & Today.Year
    End Function

    ' Type X moves the amount between the account's cash and its grey-market cash: there when asked in the
    ' normal session, back when asked in the extended one (its .asmx path under /cyrirelats/), while the
    ' grey market is open (PFeeder STATUS fid 1: "T" unless a control request set another) and no more than
    ' the cash there is: "T", or "F" refused. The other types are requests for today (takeRequest).
    Public Function InputWithdrawMoney(ByVal accode As String, ByVal amount As Double, ByVal withdrawtype As String, ByVal aecode As String, ByVal inputer As String, ByVal msgtext As String) As String
        If withdrawtype <> "X" Then Return takeRequest(accode, amount, withdrawtype, msgtext, Nothing)
        Dim a As Dictionary(Of String, String) = account(accode)
        If a Is Nothing OrElse greyStatus() <> "T" OrElse amount <= 0 Then Return "F"
        Dim toGrey As Boolean = Not ctx.Request.Url.AbsolutePath.StartsWith("/cyrirelats/", StringComparison.OrdinalIgnoreCase)
        SyncLock clsMoneyBook.Requests
            If amount > If(toGrey, clsMoneyBook.Available(a, Nothing), clsMoneyBook.Grey(a("accode"))) Then Return "F"
            clsMoneyBook.Add(New clsMoneyBook.clsRequest With {.accode = a("accode"), .aecode = a("aecode"), .type = "X", .amount = If(toGrey, amount, -amount), _
                .progress = "F", .msg = msgtext, .inputer = session.userID})
            For Each column As String In {"balance", "hkdbal"}
                a(column) = (Val(a(column)) + If(toGrey, -amount, amount)).ToString("0.00", CultureInfo.InvariantCulture)
            Next
        End SyncLock
        Return "T"
    End Function

    ' The same for the day ExecuteDay (M/D/YYYY), which must be after today.
    Public Function InputNextDayWithdrawMoney(ByVal accode As String, ByVal amount As Double, ByVal withdrawtype As String, ByVal aecode As String, ByVal inputer As String, ByVal msgtext As String, ByVal ExecuteDay As String) As String
        Dim day As Date? = laterDay(ExecuteDay)
        Return If(day.HasValue, takeRequest(accode, amount, withdrawtype, msgtext, day), "F")
    End Function

    Private Function laterDay(ByVal day As String) As Date?
        Dim d As Date
        If Date.TryParseExact(day, "M/d/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, d) AndAlso d > Today Then Return d
        Return Nothing
    End Function

    ' A request for today, or for the day given, of the user: "T", or "F" refused (not valid, see valid).
    Private Function takeRequest(ByVal accode As String, ByVal amount As Double, ByVal type As String, ByVal msgtext As String, ByVal day As Date?) As String
        Dim a As Dictionary(Of String, String) = account(accode)
        If a Is Nothing Then Return "F"
        SyncLock clsMoneyBook.Requests
            If Not valid(a, type, amount, msgtext, Nothing) Then Return "F"
            clsMoneyBook.Add(New clsMoneyBook.clsRequest With {.accode = a("accode"), .aecode = a("aecode"), .type = type, .amount = amount, .msg = msgtext, _
                .inputer = session.userID, .nextDay = day.HasValue, .executeDay = day.GetValueOrDefault(), .progress = If(day.HasValue, "N", "O")})
        End SyncLock
        Return "T"
    End Function

    ' A withdrawal (W) or a transfer (T), with the descriptor "from->to->fromAccount->toAccount", for no
    ' more than the settled cash the account's other outstanding requests leave (all of it for 0).
    Private Function valid(ByVal a As Dictionary(Of String, String), ByVal type As String, ByVal amount As Double, ByVal msgtext As String, ByVal request As clsMoneyBook.clsRequest) As Boolean
        Dim left As Double = clsMoneyBook.Available(a, request)
        Return (type = "W" OrElse type = "T") AndAlso Split(msgtext, "->").Length = 4 AndAlso amount >= 0 AndAlso amount <= left AndAlso left > 0
    End Function

    ' Amends the account's outstanding request for today of that number: type, amount and descriptor,
    ' valid as for a new request; the user is its withdrawer. False where refused or there is none.
    Public Function ModifyWithdrawMoney(ByVal accode As String, ByVal side As String, ByVal amount As String, ByVal inputer As String, ByVal msgtext As String, ByVal inputnumber As Long) As Object
        Return amend(accode, side, amount, msgtext, inputnumber, Nothing, False)
    End Function

    ' The same for a request for a later day, which moves to the day ExecuteDay (M/D/YYYY).
    Public Function ModifyNextDayWithdrawMoney(ByVal accode As String, ByVal side As String, ByVal amount As String, ByVal inputer As String, ByVal msgtext As String, ByVal inputnumber As Long, ByVal ExecuteDay As String) As Object
        Dim day As Date? = laterDay(ExecuteDay)
        Return day.HasValue AndAlso amend(accode, side, amount, msgtext, inputnumber, day, True)
    End Function

    Private Function amend(ByVal accode As String, ByVal type As String, ByVal amount As String, ByVal msgtext As String, ByVal number As Long, ByVal day As Date?, ByVal nextDay As Boolean) As Boolean
        Dim a As Dictionary(Of String, String) = account(accode)
        If a Is Nothing Then Return False
        SyncLock clsMoneyBook.Requests
            Dim r As clsMoneyBook.clsRequest = clsMoneyBook.Outstanding(number, a("accode"), nextDay)
            If r Is Nothing OrElse Not valid(a, type, Val(amount), msgtext, r) Then Return False
            r.type = type
            r.amount = Val(amount)
            r.msg = msgtext
            r.executeDay = day.GetValueOrDefault()
            r.withdrawBy = session.userID
            clsMoneyBook.Change(r)
        End SyncLock
        Return True
    End Function

    ' Cancels the account's outstanding request for today of that number (progress C); the user is its
    ' withdrawer. False where there is none.
    Public Function DeleteWithdrawMoney(ByVal accode As String, ByVal withdrawby As String, ByVal inputnumber As Long) As Object
        Return cancel(accode, inputnumber, False)
    End Function

    ' The same for a request for a later day.
    Public Function DeleteNextDayWithdrawMoney(ByVal accode As String, ByVal withdrawby As String, ByVal inputnumber As Long) As Object
        Return cancel(accode, inputnumber, True)
    End Function

    Private Function cancel(ByVal accode As String, ByVal number As Long, ByVal nextDay As Boolean) As Boolean
        Dim a As Dictionary(Of String, String) = account(accode)
        If a Is Nothing Then Return False
        SyncLock clsMoneyBook.Requests
            Dim r As clsMoneyBook.clsRequest = clsMoneyBook.Outstanding(number, a("accode"), nextDay)
            If r Is Nothing Then Return False
            r.progress = "C"
            r.withdrawBy = session.userID
            clsMoneyBook.Change(r)
        End SyncLock
        Return True
    End Function

    ' The user's requests for today, 100 records a page: those after number inputNo (0 first, then the
    ' last one of the page before, field 22), of every account for a supervisor (type 0) or a dealer (3)
    ' and of the user's AE code for the others; "" when there are no more.
    Public Function RecoverAllMoneyOrdersWithShortSell(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long) As String
        Return moneyRecords(userid, inputNo, False)
    End Function

    ' The same for the requests for a later day.
    Public Function RecoverAllNextDayMoneyOrdersWithShortSell(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long) As String
        Return moneyRecords(userid, inputNo, True)
    End Function

    Private Function moneyRecords(ByVal userid As String, ByVal inputNo As Long, ByVal nextDay As Boolean) As String
        Dim u As Dictionary(Of String, String) = user(userid)
        If u Is Nothing OrElse Not u("userid").Equals(session.userID, StringComparison.OrdinalIgnoreCase) Then Return ""
        Return String.Join(SEP, clsMoneyBook.Records(nextDay, inputNo, Function(r) u("type") = "0" OrElse u("type") = "3" OrElse r.aecode = u("aecode"), 100))
    End Function

End Class
