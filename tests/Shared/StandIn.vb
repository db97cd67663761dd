' Test set-up shared by the test projects: the common output folder, the stand-in server started on
' free loopback ports, what Windows always has (the HKCU\Console key), and an .exe.config whose proxy
' points at the server under test.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class StandIn
    Implements IDisposable

    Public ReadOnly Port As Integer = FreePort()
    Public ReadOnly FeedPort As Integer = FreePort()
    Public ReadOnly UpdateDir As String = NewFolder()
    Private ReadOnly server As Process

    Public Sub New()
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Console").SetValue("LoadConIme", 1)
        server = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" port={1} feedport={2} updates=""{3}""", Path.Combine(OutDir, "StandInServer.exe"), Port, FeedPort, UpdateDir)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        server.BeginOutputReadLine()
        For i As Integer = 1 To 100
            Try
                Using c As New TcpClient("127.0.0.1", Port)
                End Using
                Exit For
            Catch ex As SocketException
                Thread.Sleep(100)
            End Try
        Next
    End Sub

    ' The folder every program and stand-in is built into.
    Public Shared ReadOnly Property OutDir As String
        Get
            Dim d As New DirectoryInfo(Path.GetDirectoryName(GetType(StandIn).Assembly.Location))
            Do Until File.Exists(Path.Combine(d.FullName, "out", "StandInServer.exe"))
                d = d.Parent
            Loop
            Return Path.Combine(d.FullName, "out")
        End Get
    End Property

    Public Shared Function FreePort() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
    End Function

    Public Shared Function NewFolder() As String
        NewFolder = Path.Combine(Path.GetTempPath(), "peldevio-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(NewFolder)
    End Function

    ' Copies an .exe.config from the output folder, its proxy pointed at this server.
    Public Sub WriteConfig(ByVal exeName As String, ByVal toDir As String)
        Dim cfg As String = File.ReadAllText(Path.Combine(OutDir, exeName & ".config"))
        File.WriteAllText(Path.Combine(toDir, exeName & ".config"), cfg.Replace("127.0.0.1:8808", "127.0.0.1:" & Port))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not server.HasExited Then server.Kill()
    End Sub
End Class
