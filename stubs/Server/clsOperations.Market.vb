' Stand-in server: the market-data operations of the quote, warrant, futures and chart screens, answered
' from data\securities.txt (a warrant's cp, underlying, ratio, strike and maturity), indexes.txt and
' futures.txt, and from the price history the server keeps (clsHistory).
Imports System.Collections.Generic
Imports System.Globalization

Partial Public Class clsOperations

    ' code~:~underlying~:~C/P~:~conversion ratio~:~strike~:~maturity (yyyy-MM-dd) of a warrant; "" for
    ' another code.
    Public Function GetWarrantDetails(ByVal warrantcode As Integer) As String
        Dim r As Dictionary(Of String, String) = modData.Table("securities").Find(Function(s) s("code") = CStr(warrantcode))
        If r Is Nothing OrElse r("cp") = "" Then Return ""
        Return String.Join("~:~", r("code"), r("underlying"), r("cp"), r("ratio"), r("strike"), r("maturity"))
    End Function

    ' The warrants of the side ("C"/"P") on a stock or index (the service names the HHI index HSCEI),
    ' 6 fields each: code~:~underlying~:~C/P~:~conversion ratio~:~strike~:~maturity (MM/dd/yyyy); "" if none.
    Public Function GetWarrantList(ByVal stock As String, ByVal callput As String) As String
        If stock = "HSCEI" Then stock = "HHI"
        Dim list As New List(Of String)
        For Each r As Dictionary(Of String, String) In modData.Table("securities")
            If r("cp") <> "" AndAlso r("underlying") = stock AndAlso r("cp") = callput Then
                Dim maturity As Date = Date.ParseExact(r("maturity"), "yyyy-MM-dd", CultureInfo.InvariantCulture)
                list.Add(String.Join("~:~", r("code"), r("underlying"), r("cp"), r("ratio"), r("strike"), maturity.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture)))
            End If
        Next
        Return String.Join("~:~", list)
    End Function

    ' The contracts the futures screen lists: the first index (HSI_INDEX), then the two nearest months of
    ' each contract (futures.txt lists each one's months from the nearest).
    Public Function GetDefaultContracts() As String
        Dim list As New List(Of String)
        For Each r As Dictionary(Of String, String) In modData.Table("futures")
            If list.FindAll(Function(c) c.Substring(0, 3) = r("code").Substring(0, 3)).Count < 2 Then list.Add(r("code"))
        Next
        Return modData.Table("indexes")(0)("futurekey") & "~:~" & String.Join("~:~", list)
    End Function

    ' The server's time, "d MMM yyyy H:m:s".
    Public Function GetTime() As String
        Return Now.ToString("d MMM yyyy H:m:s", CultureInfo.InvariantCulture)
    End Function

    ' A page of the contract's (or index's) minute candles from StartTime to EndTime, from the sequence
    ' StartSeq on: the next page's sequence (10 digits, 0 when none), then open~high~low~close~volume~time.
    Public Function GetMinHisData(ByVal ContCode As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long) As String
        Return clsHistory.Page(clsHistory.Candles(ContCode), StartTime, EndTime, StartSeq)
    End Function

    ' A page of the contract's (or index's) ticks, as GetMinHisData: price~volume~time. Both kinds of
    ' symbol (STypeNo 1 index, 2 futures) keep the same ticks.
    Public Function GetHisData(ByVal Symbol As String, ByVal STypeNo As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long) As String
        Return clsHistory.Page(clsHistory.Ticks(Symbol), StartTime, EndTime, StartSeq)
    End Function

End Class

' The price history of the futures contracts and indexes on HKFEFeed. Every last price (fid 11) the feed
' publishes is kept as a tick; the hour before a key's first tick is laid out from its open, high, low
' and last in futures.txt or indexes.txt, a tick every 15 seconds. A minute candle is made of the ticks
' of a minute and carries the time the minute ends. Ticks and candles are numbered by sequence, their
' place in the key's history from 1, and served a page at a time.
Public Class clsHistory

    Public Const PAGE_SIZE As Integer = 20
    Private Const TIME_FORMAT As String = "yyyy-MM-dd HH:mm:ss"
    ' key -> ticks (time, price, volume), oldest first
    Private Shared history As New Dictionary(Of String, List(Of Object()))

    Public Shared Sub Record(ByVal key As String, ByVal price As String)
        Dim p As Double
        If Not Double.TryParse(price, NumberStyles.Float, CultureInfo.InvariantCulture, p) Then Return
        Dim t As Date = Now
        t = t.AddTicks(-(t.Ticks Mod TimeSpan.TicksPerSecond))
        SyncLock history
            If Not history.ContainsKey(key) Then history(key) = lastHour(key, t, price)
            history(key).Add(New Object() {t, p, 0L})
        End SyncLock
    End Sub

    Private Shared Function lastHour(ByVal key As String, ByVal t As Date, ByVal last As String) As List(Of Object())
        Dim ticks As New List(Of Object())
        Dim r As Dictionary(Of String, String) = modData.Table("futures").Find(Function(f) f("code") = key)
        If r Is Nothing Then r = modData.Table("indexes").Find(Function(i) i("futurekey") = key)
        If r Is Nothing Then Return ticks
        Dim o As Double = Val(r("open")), h As Double = Val(r("high")), l As Double = Val(r("low"))
        Dim decimals As Integer = If(last.Contains("."), last.Length - last.IndexOf(".") - 1, 0)
        For i As Integer = 0 To 239
            Dim p As Double = o + (Val(last) - o) * i / 240 + (h - l) / 3 * Math.Sin(2 * Math.PI * i / 80)
            ticks.Add(New Object() {t.AddSeconds(15 * (i - 240)), Math.Round(Math.Min(h, Math.Max(l, p)), decimals), If(r.ContainsKey("volume"), CLng(i Mod 9 + 1), 0L)})
        Next
        Return ticks
    End Function

    ' (time, "price~volume~time") of each tick.
    Public Shared Function Ticks(ByVal key As String) As List(Of Object())
        Dim list As New List(Of Object())
        SyncLock history
            If history.ContainsKey(key) Then
                For Each k As Object() In history(key)
                    list.Add(New Object() {k(0), text(k(1)) & "~" & k(2) & "~" & CDate(k(0)).ToString(TIME_FORMAT, CultureInfo.InvariantCulture)})
                Next
            End If
        End SyncLock
        Return list
    End Function

    ' (end time, "open~high~low~close~volume~end time") of each minute that has ticks; the minute in
    ' progress too, which Page leaves out until it has ended.
    Public Shared Function Candles(ByVal key As String) As List(Of Object())
        Dim list As New List(Of Object())
        SyncLock history
            If Not history.ContainsKey(key) Then Return list
            Dim i As Integer = 0
            Dim ticks As List(Of Object()) = history(key)
            Do While i < ticks.Count
                Dim minute As Date = CDate(ticks(i)(0)).AddSeconds(-CDate(ticks(i)(0)).Second)
                Dim o As Double = CDbl(ticks(i)(1)), h As Double = o, l As Double = o, c As Double = o
                Dim v As Long = 0
                Do While i < ticks.Count AndAlso CDate(ticks(i)(0)) < minute.AddMinutes(1)
                    c = CDbl(ticks(i)(1))
                    h = Math.Max(h, c)
                    l = Math.Min(l, c)
                    v += CLng(ticks(i)(2))
                    i += 1
                Loop
                list.Add(New Object() {minute.AddMinutes(1), String.Join("~", text(o), text(h), text(l), text(c), v, minute.AddMinutes(1).ToString(TIME_FORMAT, CultureInfo.InvariantCulture))})
            Loop
        End SyncLock
        Return list
    End Function

    ' The records timed from StartTime to EndTime whose sequence is StartSeq or later, PAGE_SIZE at most,
    ' after the sequence of the next such record (0 when there is none) in 10 digits.
    Public Shared Function Page(ByVal records As List(Of Object()), ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long) As String
        Dim found As New List(Of String)
        Dim nextSeq As Long = 0
        For seq As Integer = Math.Max(1, CInt(StartSeq)) To records.Count
            Dim t As Date = CDate(records(seq - 1)(0))
            If t >= StartTime AndAlso t <= EndTime Then
                If found.Count = PAGE_SIZE Then nextSeq = seq : Exit For
                found.Add(CStr(records(seq - 1)(1)))
            End If
        Next
        Return nextSeq.ToString("D10") & String.Join("~", found)
    End Function

    Private Shared Function text(ByVal price As Object) As String
        Return CDbl(price).ToString(CultureInfo.InvariantCulture)
    End Function

End Class
