' Stand-in server: the market-data and order feed that the program reaches through the native library
' SLCClientAPI.dll (stubs/SLCClientAPI stands in for that library). A TCP listener on 127.0.0.1 at the
' feed port, the address GetWDSIP gives for every feeder, speaks the library's line protocol: lines of
' tab-separated fields in UTF-8, each ending in a line feed.
'   from the program: MONITOR <service> <key> <fid>          UNMONITOR <service> <key> <fid>
'   to the program:   STATUS 1 Connection Active (at once)   UPDATE <service> <key> <fid> <value>
' In a value a backslash, tab, line feed and carriage return go as \\, \t, \n and \r. A monitor request
' is answered with the current value, if there is one, and every later change (Publish) is pushed to
' each connection monitoring it. The market state is seeded from data\securities.txt, teletext.txt,
' indexes.txt and futures.txt. PFeeder is the same service as SEHKFeed, STKADV25 and PADV the same as
' STKADV; an update names the service as the connection monitored it.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class clsFeed

    ' service, key and fid -> value; its lock also guards connections and each connection's monitored.
    Private Shared values As New Dictionary(Of String, String)
    Private Shared connections As New List(Of clsFeed)
    Private Const SIGNED As String = "+0.000;-0.000;+0.000"
    Private client As TcpClient
    Private writer As StreamWriter
    ' service, key and fid -> the service as this connection named it
    Private monitored As New Dictionary(Of String, String)

    Public Shared Sub Start()
        seed()
        Dim listener As New TcpListener(IPAddress.Loopback, modServer.feedPort)
        listener.Start()
        Dim t As New Thread(AddressOf acceptLoop)
        t.IsBackground = True
        t.Start(listener)
    End Sub

    Public Shared Function isFeeder(ByVal service As String) As Boolean
        Return Array.IndexOf(New String() {"SEHKFeed", "HKFEFeed", "STKADV", "MAIADV"}, canonical(service)) >= 0
    End Function

    ' Sets a market value or an order, IPO, money or message record (STKADV/MAIADV fid 1) and pushes it
    ' to every connection monitoring it. A change on HKFEFeed also sets the feeder's time (fid 201); a
    ' last price there (fid 11) is kept in the price history (clsHistory) too.
    Public Shared Sub Publish(ByVal service As String, ByVal key As String, ByVal fid As Integer, ByVal value As String)
        SyncLock values
            Dim id As String = stateKey(service, key, fid)
            values(id) = value
            For Each c As clsFeed In connections.ToArray()
                Dim name As String = Nothing
                If c.monitored.TryGetValue(id, name) Then c.update(name, key, fid, value)
            Next
        End SyncLock
        If canonical(service) = "HKFEFeed" AndAlso fid = 11 Then clsHistory.Record(key, value)
        If canonical(service) = "HKFEFeed" AndAlso fid <> 201 Then
            Publish(service, key, 201, Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))
        End If
    End Sub

    ' The current value of a field, or Nothing.
    Public Shared Function Value(ByVal service As String, ByVal key As String, ByVal fid As Integer) As String
        Value = Nothing
        SyncLock values
            values.TryGetValue(stateKey(service, key, fid), Value)
        End SyncLock
    End Function

    ' GET /feed?service=SEHKFeed&key=5&fid=32&value=48.5 sets a market value and pushes it, so that price
    ' alerts and stop-limits can be tried. A new last price (SEHKFeed fid 5) moves the changes (7, 8) too.
    ' A change of a stock matches its outstanding orders against the new best prices (clsOrderBook).
    Public Shared Sub Control(ByVal ctx As HttpListenerContext)
        Dim q As Specialized.NameValueCollection = ctx.Request.QueryString
        Dim fid As Integer
        If q("service") Is Nothing OrElse q("key") Is Nothing OrElse Not Integer.TryParse(q("fid"), fid) OrElse q("value") Is Nothing Then
            modServer.reply(ctx, 400, "text/plain", Encoding.UTF8.GetBytes("service, key, fid and value are needed"))
            Return
        End If
        Publish(q("service"), q("key"), fid, q("value"))
        If canonical(q("service")) = "SEHKFeed" AndAlso fid = 5 Then changes(q("service"), q("key"))
        If canonical(q("service")) = "SEHKFeed" Then clsOrderBook.Match(q("key"))
        modServer.reply(ctx, 200, "text/plain", Encoding.UTF8.GetBytes("OK"))
    End Sub

    Private Shared Function canonical(ByVal service As String) As String
        Select Case service
            Case "PFeeder" : Return "SEHKFeed"
            Case "STKADV25", "PADV" : Return "STKADV"
        End Select
        Return service
    End Function

    Private Shared Function stateKey(ByVal service As String, ByVal key As String, ByVal fid As Integer) As String
        Return canonical(service) & vbTab & key & vbTab & fid
    End Function

    Private Shared Sub seed()
        For Each r As Dictionary(Of String, String) In modData.Table("securities")
            seedRow("SEHKFeed", r("code"), r, "1=code 2=english 3=traditional 4=simplified 5=last 6=prevclose 9=open 10=high 11=low 12=trades 13=volume 14=turnover 15=lot 32=bid 33=ask " & _
                "16=donetime* 20=doneprice* 24=doneqty* 34=bidorders* 39=askorders* 44=bidqueue* 49=askqueue* 54=bidbrokers* 94=askbrokers*")
            Publish("SEHKFeed", r("code"), 300, "S")
            Publish("SEHKFeed", r("code"), 138, If(r("cp") = "", "-", r("cp")))
            changes("SEHKFeed", r("code"))
        Next
        For Each r As Dictionary(Of String, String) In modData.Table("teletext")
            seedRow("SEHKFeed", r("code"), r, "28=tradetypes* 136=text1 137=text2")
        Next
        For Each r As Dictionary(Of String, String) In modData.Table("indexes")
            seedRow("SEHKFeed", r("code"), r, "1=code 2=english 3=last 4=open 5=high 6=low 7=prevclose 9=turnover")
            seedRow("HKFEFeed", r("futurekey"), r, "1=futurekey 3=prevclose 11=last 12=open 13=high 41=low 17=turnover")
        Next
        For Each r As Dictionary(Of String, String) In modData.Table("futures")
            seedRow("HKFEFeed", r("code"), r, "1=code 3=prevclose 11=last 12=open 13=high 41=low 16=volume 17=turnover 18=bids* 23=asks* 28=bidqty* 33=askqty*")
        Next
    End Sub

    ' fields: fid=column pairs; fid=column* spreads the column's space-separated items over fid, fid+1...
    Private Shared Sub seedRow(ByVal service As String, ByVal key As String, ByVal r As Dictionary(Of String, String), ByVal fields As String)
        For Each f As String In fields.Split(" "c)
            Dim fid As Integer = CInt(f.Substring(0, f.IndexOf("="c)))
            Dim column As String = f.Substring(f.IndexOf("="c) + 1)
            If column.EndsWith("*") Then
                Dim items() As String = r(column.TrimEnd("*"c)).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                For i As Integer = 0 To items.Length - 1
                    Publish(service, key, fid + i, items(i))
                Next
            ElseIf r(column) <> "" Then
                Publish(service, key, fid, r(column))
            End If
        Next
    End Sub

    ' The change of the last price (5) from the previous close (6): in per cent (7) and in dollars (8).
    Private Shared Sub changes(ByVal service As String, ByVal key As String)
        Dim last As String = Nothing, prev As String = Nothing
        Dim l, p As Double
        SyncLock values
            values.TryGetValue(stateKey(service, key, 5), last)
            values.TryGetValue(stateKey(service, key, 6), prev)
        End SyncLock
        If Not Double.TryParse(last, NumberStyles.Float, CultureInfo.InvariantCulture, l) OrElse _
           Not Double.TryParse(prev, NumberStyles.Float, CultureInfo.InvariantCulture, p) OrElse p = 0 Then Return
        Publish(service, key, 7, (100 * (l - p) / p).ToString(SIGNED, CultureInfo.InvariantCulture) & "%")
        Publish(service, key, 8, (l - p).ToString(SIGNED, CultureInfo.InvariantCulture))
    End Sub

    Private Shared Sub acceptLoop(ByVal listener As Object)
        Do
            Dim c As New clsFeed()
            c.client = CType(listener, TcpListener).AcceptTcpClient()
            Dim t As New Thread(AddressOf c.readLoop)
            t.IsBackground = True
            t.Start()
        Loop
    End Sub

    Private Sub readLoop()
        Try
            Console.WriteLine("feed: connection from " & client.Client.RemoteEndPoint.ToString())
            writer = New StreamWriter(client.GetStream(), New UTF8Encoding(False))
            writer.NewLine = vbLf
            writer.AutoFlush = True
            Dim reader As New StreamReader(client.GetStream(), Encoding.UTF8)
            SyncLock values
                send("STATUS" & vbTab & "1" & vbTab & "Connection Active")
                connections.Add(Me)
            End SyncLock
            Do
                Dim line As String = reader.ReadLine()
                If line Is Nothing Then Exit Do
                Dim f() As String = line.Split(ControlChars.Tab)
                If f.Length <> 4 Then Continue Do
                Dim id As String = stateKey(f(1), f(2), CInt(f(3)))
                SyncLock values
                    If f(0) = "MONITOR" Then
                        monitored(id) = f(1)
                        Dim value As String = Nothing
                        If values.TryGetValue(id, value) Then update(f(1), f(2), CInt(f(3)), value)
                    ElseIf f(0) = "UNMONITOR" Then
                        monitored.Remove(id)
                    End If
                End SyncLock
            Loop
        Catch ex As Exception
            Console.WriteLine("feed: " & ex.Message)
        Finally
            SyncLock values
                connections.Remove(Me)
            End SyncLock
            client.Close()
            Console.WriteLine("feed: connection closed")
        End Try
    End Sub

    Private Sub update(ByVal service As String, ByVal key As String, ByVal fid As Integer, ByVal value As String)
        send("UPDATE" & vbTab & service & vbTab & key & vbTab & fid & vbTab & _
             value.Replace("\", "\\").Replace(vbTab, "\t").Replace(vbLf, "\n").Replace(vbCr, "\r"))
    End Sub

    ' A connection that can't be written to is closed; its reader then drops it.
    Private Sub send(ByVal line As String)
        Try
            writer.WriteLine(line)
        Catch ex As Exception
            client.Close()
        End Try
    End Sub

End Class
