' Stand-in for the broker's back office: it is not the real server. One HttpListener, for this machine only,
' answers the guidance page, the StockRM SOAP service, the update downloads and the feed's control
' request; the programs reach it through the proxy set in their .exe.config, so no run or test ever
' reaches an address the code names. Started by run.sh and by the tests:
'   StandInServer.exe [port=N] [feedport=N] [data=DIR] [updates=DIR]
Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading

Module modServer

    Public httpPort As Integer
    Public feedPort As Integer
    Public dataDir As String
    Public updateDir As String
    Private listener As HttpListener

    Sub Main(ByVal args() As String)
        Dim baseDir As String = AppDomain.CurrentDomain.BaseDirectory
        httpPort = CInt(setting(args, "port", "HttpPort"))
        feedPort = CInt(setting(args, "feedport", "FeedPort"))
        dataDir = Path.Combine(baseDir, setting(args, "data", "DataDir"))
        updateDir = Path.Combine(baseDir, setting(args, "updates", "UpdateDir"))
        Start()
        Console.WriteLine("Stand-in server on http://127.0.0.1:" & httpPort & "/, feed on port " & feedPort)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Private Function setting(ByVal args() As String, ByVal name As String, ByVal key As String) As String
        For Each a As String In args
            If a.StartsWith(name & "=", StringComparison.OrdinalIgnoreCase) Then Return a.Substring(name.Length + 1)
        Next
        Return ConfigurationManager.AppSettings(key)
    End Function

    Public Sub Start()
        listener = New HttpListener()
        listener.Prefixes.Add("http://*:" & httpPort & "/")
        listener.Start()
        clsFeed.Start()
        Dim t As New Thread(AddressOf acceptLoop)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub acceptLoop()
        Do
            Dim ctx As HttpListenerContext = listener.GetContext()
            ThreadPool.QueueUserWorkItem(AddressOf handle, ctx)
        Loop
    End Sub

    Private Sub handle(ByVal state As Object)
        Dim ctx As HttpListenerContext = CType(state, HttpListenerContext)
        Try
            ' The listener takes any host name (proxied requests name the hosts the code uses), so it
            ' answers this machine only.
            If Not IPAddress.IsLoopback(ctx.Request.RemoteEndPoint.Address) Then ctx.Response.Abort() : Return
            Dim path As String = ctx.Request.Url.AbsolutePath
            Console.WriteLine(ctx.Request.HttpMethod & " " & ctx.Request.Url.ToString())
            If ctx.Request.HttpMethod = "POST" AndAlso path.EndsWith(".asmx", StringComparison.OrdinalIgnoreCase) Then
                clsSoap.Handle(ctx)
            ElseIf path.EndsWith("/satsip.asp", StringComparison.OrdinalIgnoreCase) Then
                reply(ctx, 200, "text/plain", Encoding.UTF8.GetBytes(guidancePage()))
            ElseIf path.StartsWith("/files/", StringComparison.OrdinalIgnoreCase) Then
                Dim f As String = IO.Path.Combine(updateDir, Uri.UnescapeDataString(path.Substring(7)).Replace("..", ""))
                If File.Exists(f) Then
                    reply(ctx, 200, "application/octet-stream", File.ReadAllBytes(f))
                Else
                    reply(ctx, 404, "text/plain", Encoding.UTF8.GetBytes("not found"))
                End If
            ElseIf path.Equals("/feed", StringComparison.OrdinalIgnoreCase) Then
                clsFeed.Control(ctx)
            Else
                reply(ctx, 404, "text/plain", Encoding.UTF8.GetBytes("not found"))
            End If
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
            Try
                reply(ctx, 500, "text/plain", Encoding.UTF8.GetBytes(ex.Message))
            Catch
            End Try
        End Try
    End Sub

    Public Sub reply(ByVal ctx As HttpListenerContext, ByVal status As Integer, ByVal type As String, ByVal body() As Byte)
        ctx.Response.StatusCode = status
        ctx.Response.ContentType = type
        ctx.Response.ContentLength64 = body.Length
        ctx.Response.OutputStream.Write(body, 0, body.Length)
        ctx.Response.Close()
    End Sub

    ' The address of this server as the programs see it.
    Public Function baseUrl() As String
        Return "http://127.0.0.1:" & httpPort
    End Function

    ' The 4 lines the launcher and the program read: broker/SOAP pairs, the user location, the blocked
    ' user-ID prefixes and the extended session's SOAP address, all pointing at this server.
    Private Function guidancePage() As String
        Return File.ReadAllText(IO.Path.Combine(dataDir, "guidance.txt")).Replace("{soap}", baseUrl() & "/PELDEVIO/stockRM.asmx").Replace("{extended}", baseUrl() & "/cyrirelats/ats.asmx")
    End Function

End Module
