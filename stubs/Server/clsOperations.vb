' Stand-in server: the StockRM operations the programs call, one public method each, named and
' parameterised as in the client's proxy (WebServ/StockRM*.vb). Further parts of this class live in
' the other clsOperations.*.vb files.
Imports System.IO
Imports System.Net

Partial Public Class clsOperations

    Private session As clsSession
    Private ctx As HttpListenerContext

    Public Sub New(ByVal session As clsSession, ByVal ctx As HttpListenerContext)
        Me.session = session
        Me.ctx = ctx
    End Sub

    ' version~:~url~:~size~:~url~:~size... for the files in the update folder of the product ("EXE" for
    ' the launcher's check of PELDEVIO.NET.exe, "LAUNCHER" for the program's check of Launcher.exe). The
    ' version is the file version of the product's program in that folder; an empty folder offers 0.0.0.0.
    Public Function GetLatestInfo(ByVal Product As String) As String
        Dim dir As String = Path.Combine(modServer.updateDir, Product)
        Dim version As String = "0.0.0.0"
        Dim files As String = ""
        If Directory.Exists(dir) Then
            For Each f As String In Directory.GetFiles(dir)
                Dim name As String = Path.GetFileName(f)
                If name.EndsWith(".exe", StringComparison.OrdinalIgnoreCase) AndAlso version = "0.0.0.0" Then
                    Dim v As FileVersionInfo = FileVersionInfo.GetVersionInfo(f)
                    version = v.FileMajorPart & "." & v.FileMinorPart & "." & v.FileBuildPart & "." & v.FilePrivatePart
                End If
                files &= "~:~" & modServer.baseUrl() & "/files/" & Product & "/" & Uri.EscapeDataString(name) & "~:~" & New FileInfo(f).Length
            Next
        End If
        Return version & files
    End Function

End Class
