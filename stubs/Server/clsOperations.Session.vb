' Stand-in server: the session operations (version, login, logout), answered from data\users.txt.
Partial Public Class clsOperations

    ' The user's row in data\users.txt, or Nothing.
    Private Function user(ByVal userid As String) As Dictionary(Of String, String)
        Return modData.Table("users").Find(Function(u) u("userid").Equals(Trim(userid), StringComparison.OrdinalIgnoreCase))
    End Function

    ' "F" where the user may use the full version, "S" (simple only) otherwise.
    Public Function CheckAEVersion(ByVal userid As String) As String
        Dim u As Dictionary(Of String, String) = user(userid)
        Return If(u Is Nothing, "S", u("version"))
    End Function

    Public Function LogOut(ByVal userid As String) As Object
        If session.userID.Equals(userid, StringComparison.OrdinalIgnoreCase) Then session.userID = ""
        Return Nothing
    End Function

End Class
