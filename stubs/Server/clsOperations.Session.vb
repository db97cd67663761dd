' Stand-in server: the session operations (version, login, password, heartbeat, logout), answered from
' data\users.txt (userid, password, type 0-3, version F/S, status A/S, permission, aecode, f1login T/F,
' internet AE T/F, grey-market permission T/F). Each service (its .asmx path: the normal session or the
' extended one) keeps who is logged in and from which session.
Imports System.Collections.Generic
Imports System.Security.Cryptography
Imports System.Text

Partial Public Class clsOperations

    ' service path and user ID -> the session logged in as that user
    Private Shared logins As New Dictionary(Of String, clsSession)(StringComparer.OrdinalIgnoreCase)

    ' The user's row in data\users.txt, or Nothing.
    Private Function user(ByVal userid As String) As Dictionary(Of String, String)
        Return modData.Table("users").Find(Function(u) u("userid").Equals(Trim(userid), StringComparison.OrdinalIgnoreCase))
    End Function

    Private Function loginKey(ByVal userid As String) As String
        Return ctx.Request.Url.AbsolutePath & vbTab & Trim(userid)
    End Function

    ' The token of a user for the web portals and the grey-market window's login: a hash of the user
    ' ID and the password, so it changes with the password.
    Private Function token(ByVal u As Dictionary(Of String, String)) As String
        Using h As SHA1 = SHA1.Create()
            Return BitConverter.ToString(h.ComputeHash(Encoding.UTF8.GetBytes(u("userid").ToLower() & ":" & u("password")))).Replace("-", "")
        End Using
    End Function

    ' "F" where the user may use the full version, "S" (simple only) otherwise.
    Public Function CheckAEVersion(ByVal userid As String) As String
        Dim u As Dictionary(Of String, String) = user(userid)
        Return If(u Is Nothing, "S", u("version"))
    End Function

    ' "T" when the user is logged in on the F1 system today, which refuses this login.
    Public Function CheckF1Login(ByVal userid As String) As String
        Dim u As Dictionary(Of String, String) = user(userid)
        Return If(u Is Nothing, "F", u("f1login"))
    End Function

    ' The user type "0".."3"; "F" for an unknown user or a wrong password, "S" for a suspended user,
    ' "X" when another session of this service is logged in as the user.
    Public Function CheckLogin(ByVal userid As String, ByVal pwd As String, ByVal computerName As String) As String
        Dim u As Dictionary(Of String, String) = user(userid)
        If u Is Nothing OrElse u("password") <> pwd Then Return "F"
        Return login(u)
    End Function

    ' As CheckLogin, with the user's token (GetEncryptStr) for the password.
    Public Function CheckLoginAuto(ByVal userid As String, ByVal pwd As String, ByVal computerName As String) As String
        Dim u As Dictionary(Of String, String) = user(userid)
        If u Is Nothing OrElse token(u) <> pwd Then Return "F"
        Return login(u)
    End Function

    Private Function login(ByVal u As Dictionary(Of String, String)) As String
        If u("status") = "S" Then Return "S"
        SyncLock logins
            Dim other As clsSession = Nothing
            If logins.TryGetValue(loginKey(u("userid")), other) AndAlso other IsNot session Then Return "X"
            logins(loginKey(u("userid"))) = session
        End SyncLock
        session.userID = u("userid")
        Return u("type")
    End Function

    ' The token of the session's own user; "" for another user.
    Public Function GetEncryptPwd(ByVal userid As String) As String
        Dim u As Dictionary(Of String, String) = user(userid)
        If u Is Nothing OrElse Not u("userid").Equals(session.userID, StringComparison.OrdinalIgnoreCase) Then Return ""
        Return token(u)
    End Function

    Public Function GetEncryptStr(ByVal userid As String) As String
        Return GetEncryptPwd(userid)
    End Function

    ' "T" for an AE who serves internet clients.
    Public Function isInternetAE(ByVal userid As String) As String
        Dim u As Dictionary(Of String, String) = user(userid)
        Return If(u Is Nothing, "F", u("internet"))
    End Function

    ' "T" where the user may trade in the grey market (the extended session).
    Public Function GetPermissionForGreyMarket(ByVal userid As String) As String
        Dim u As Dictionary(Of String, String) = user(userid)
        Return If(u Is Nothing, "F", u("grey"))
    End Function

    ' Keeps the new password when the old one is right.
    Public Function ChangePwd(ByVal userid As String, ByVal Opwd As String, ByVal Npwd As String) As Boolean
        Dim u As Dictionary(Of String, String) = user(userid)
        If u Is Nothing OrElse u("password") <> Opwd Then Return False
        u("password") = Npwd
        Return True
    End Function

    Public Function UpdateVersion(ByVal userid As String, ByVal version As String) As Object
        Console.WriteLine("  " & userid & " runs version " & version)
        Return Nothing
    End Function

    ' "T" while this session is the one logged in as its user; "F" once the login is gone.
    Public Function GetHeartBeat() As String
        SyncLock logins
            Dim s As clsSession = Nothing
            Return If(session.userID <> "" AndAlso logins.TryGetValue(loginKey(session.userID), s) AndAlso s Is session, "T", "F")
        End SyncLock
    End Function

    ' Ends the user's login on this service, from whichever session it was made.
    Public Function LogOut(ByVal userid As String) As Object
        SyncLock logins
            Dim s As clsSession = Nothing
            If logins.TryGetValue(loginKey(userid), s) Then
                s.userID = ""
                logins.Remove(loginKey(userid))
            End If
        End SyncLock
        If session.userID.Equals(Trim(userid), StringComparison.OrdinalIgnoreCase) Then session.userID = ""
        Return Nothing
    End Function

End Class
