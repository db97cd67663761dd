Option Strict Off
Option Explicit On

Imports System.Globalization
Imports System.ComponentModel
Imports AxTeeChart

Public Class ctlGraph
    Inherits System.Windows.Forms.UserControl
    Implements iSetText
    Implements iRequester

    ''' <summary>
    ''' Cleared the first time the control becomes visible with a user ID and password, so the login
    ''' navigation and the chart setup run once per control instance.
    ''' </summary>
    Private neverNevigate As Boolean = True 'if user just logged in
    Private neverChart As Boolean = True

    'chart
    Public chartTimeInterval As Integer = 10

    'for HKFE
    Public chartDataCurrentMinute As Collection 'store current minute candle
    ''' <summary>
    ''' Completed one-minute candles, added without keys in time order. Recovered history comes
    ''' first, then each minute that updateCallback flushes is appended; chartRedraw replots the
    ''' chart from this list.
    ''' </summary>
    Public chartDataAllMinute As Collection
    Public chartPenIsEnabled As Boolean
    Public chartDrawIsEnabled As Boolean
    Public chartZoomValue As Double = 0
    'for SEHK
    Public isChartEnabled As Boolean = True
    Public bulkCancelNumber As Integer = 0
    ''' <summary>
    ''' Gate for every chart-drawing method. chartInit sets it to True only after the candle series
    ''' exists. Until then, chartRedraw, chartAddNewCandle, chartDrawCurrentCandle,
    ''' initChartCandleObjects and the mouse handler return without touching the chart.
    ''' </summary>
    Public chartFinishedInitialized As Boolean = False

    Public chartCurrentContract As String

    Public axisIndicator As Integer
    Public axisVol As Integer

    ''' <summary>
    ''' Set by NevigateChart from the server time. recoverChartMinutesData uses it as the start of
    ''' the tick-history window when the minute-history phase returns no records.
    ''' </summary>
    Public todayDate As Date

    Public Const constChartColour As Integer = &HCCFAFB

    ''' <summary>
    ''' TeeChart colour properties take OLE colour values, so each colour is converted through
    ''' ColorTranslator.ToOle and held as UInt32.
    ''' </summary>
    Public vbwhite As UInt32 = Convert.ToUInt32(ColorTranslator.ToOle(Color.White))
    Public vbred As UInt32 = Convert.ToUInt32(ColorTranslator.ToOle(Color.Red))
    Public vbblack As UInt32 = Convert.ToUInt32(ColorTranslator.ToOle(Color.Black))
    Public vbblue As UInt32 = Convert.ToUInt32(ColorTranslator.ToOle(Color.Blue))
    ''' <summary>
    ''' Built from Now when the control is constructed, so the time-of-day window (12:00:30 to
    ''' 13:29:30) carries that day's date. updateCallback drops time updates that fall strictly
    ''' between the two values.
    ''' </summary>
    Public marketLunchStart As Date = New Date(Now.Year, Now.Month, Now.Day, 12, 0, 30)
    Public marketLunchEnd As Date = New Date(Now.Year, Now.Month, Now.Day, 13, 29, 30)
    Public chartIndicatorNo As Short
    Public chartCandleStyle As Short
    Public chartRSIPeriod As Integer
    Public chartMAShow As Boolean
    Public chartMAPeriod() As Integer = New Integer() {5, 10, 20}

    'declare the delegates:
    Private Delegate Sub chartRedrawDelegate(ByVal contract As String)

    '----for realtimechart

    Private Delegate Sub chartAddNewCandleDelegate(ByRef newCandle As Candle, ByVal isRealTimeChart As Boolean)
    Public Delegate Sub chartDrawCurrentCandleDelegate(ByVal currentCandle As Candle)


    ''' <summary>
    ''' Owner-draws each tab through modGlobal.DrawTab. The Using block disposes both pens, and any
    ''' drawing exception is swallowed so it cannot escape the paint event.
    ''' </summary>
    Private Sub tabMain_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabMain.DrawItem
        Try
            Using penNormal As New Pen(modConst.COLOR_NORMAL), penDark As New Pen(modConst.COLOR_NORMAL_DARK)
                modGlobal.DrawTab(e.Graphics, _
                                    penNormal, _
                                    penDark, _
                                    sender)
            End Using
        Catch exp As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Looks up the two tab captions by language code through lstock and lfutures.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        tpStockGraph.Text = lstock(langcode)
        tpFuturesGraph.Text = lfutures(langcode)
    End Sub

    ''' <summary>
    ''' Loads the web graph page with the user ID and password as query parameters. A navigation
    ''' failure is logged with the user ID and otherwise ignored.
    ''' </summary>
    Public Sub Nevigate(ByVal uid As String, ByVal pwd As String)
        Try
            webGraph.Navigate("http://quotes.example/chart/msotest.asp?UserID=" + uid + "&PassWD=" + pwd)
        Catch exp As Exception
            writeError("ctlGraph:Nevigate - " & uid & vbCrLf & exp.ToString, False)
        End Try
    End Sub

    Public Sub NevigateChart()
        ' The server time decides todayDate. A string that IsDate accepts is parsed with the fixed
        ' invariant pattern (day, abbreviated month, four-digit year, unpadded 24-hour time). If
        ' that pattern fails, CDate parses it with current-culture rules. A non-date string falls
        ' back to the local clock.
        Dim objTime As String = SATSws.GetTime
        If IsDate(objTime) Then
            Try
                todayDate = Date.ParseExact(objTime, "d MMM yyyy H:m:s", CultureInfo.InvariantCulture, DateTimeStyles.AllowInnerWhite)
            Catch exp As Exception
                todayDate = CDate(objTime)
            End Try
        Else
            todayDate = Now
        End If

        ' The order matters. chartInit must set chartFinishedInitialized before
        ' initChartCandleObjects, which exits without it. History must be recovered into
        ' chartDataAllMinute before chartRedraw plots it.
        chartInit() 'initialize chart
        initChartCandleObjects()

        ' Subscribes to the four fields that updateCallback handles for this feeder and key: 11
        ' drives OHLC, 16 volume, 17 turnover and 201 the update time that closes minutes.
        Dim fids(3) As Integer
        fids(0) = 11 : fids(1) = 16 : fids(2) = 17 : fids(3) = 201
        cDCr.request(Me, "HKFEFeed", "HSI_INDEX", fids)
        ' Plots the recovered history. chartRedraw uses BeginInvoke when called off the UI thread,
        ' so it may run after this method returns.
        chartRedraw("HSI_INDEX")
    End Sub

    '-----HKFEFeed-----

    Private Sub ctlGraph_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then
            ' Runs only on the first show after login (global userID and password both non-empty).
            ' The futures tab is selected before the chart is built.
            If userID <> "" AndAlso password <> "" AndAlso neverNevigate Then
                Call Me.Nevigate(userID, password)
                neverNevigate = False
                tabMain.SelectedTab = tpFuturesGraph

                Call NevigateChart()

                neverChart = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Real-time update entry for the HSI_INDEX live candle. Price, volume and turnover fields
    ''' accumulate into the candle held in chartDataCurrentMinute. A time field (fid 201) either
    ''' closes the minute, appending a copy to chartDataAllMinute and the chart, or repaints the
    ''' in-progress candle.
    ''' </summary>
    Public Sub updateCallback(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String) Implements iRequester.updateCallback
        Dim volume As Double = 0
        If Me.IsDisposed Then Exit Sub
        If IsNothing(Me.Handle) Then Exit Sub

        ' An empty value is ignored, so a blank field never resets a candle value.
        If value = "" Then Exit Sub

        If feeder = "HKFEFeed" Then
            If key = "HSI_INDEX" Then 'find the contract
                Dim chartData As Candle
                Dim chartDataNotRealTime As Candle
                Try
                    ' chartDataCurrentMinute stays Nothing until initChartCandleObjects runs, so
                    ' updates arriving before chart setup are dropped.
                    If chartDataCurrentMinute Is Nothing Then Exit Sub
                    ' Collection.Item with a missing key raises ArgumentException, which the Catch
                    ' at the end of this block absorbs. Other exceptions propagate to the caller.
                    chartData = chartDataCurrentMinute.Item(key)
                    If Not IsNothing(chartData) Then
                        With chartData
                            Select Case fid
                                ' Example: on a fresh candle, value 20000 sets open, low, high and
                                ' close to 20000. A following 20010 raises high and close to
                                ' 20010, while open and low stay at 20000.
                                Case 11 ' close
                                    If .open <= 0 Then .open = value
                                    If (.low = 0 OrElse _
                                        .low > value) Then .low = value
                                    If (.high = 0 OrElse _
                                        .high < value) Then .high = value
                                    .close = value
                                ' totalVolume accumulates each reported value for the minute,
                                ' while volume keeps only the latest one.
                                Case 16 'totalVolume
                                    .totalVolume += value
                                    .volume = value
                                Case 17 ' turnover

                                    ' Turnover is kept only when it increases, and each increase
                                    ' flags addNewTick on the live candle.
                                    If ((.previousTurnover < value)) Then
                                        .previousTurnover = value
                                        .addNewTick = True 'mark when addNewObject
                                    End If
                                Case 201 'lastupdatedTime
                                    ' After storing the update time, the check below skips all
                                    ' minute handling when that time lies after marketLunchStart
                                    ' and before marketLunchEnd. Both DateDiff tests must hold for
                                    ' a time to be skipped.
                                    .timeDate = value
                                    'skip the lunch break
                                    If Not (DateDiff(DateInterval.Second, .timeDate, marketLunchStart) < 0 And DateDiff(DateInterval.Second, .timeDate, marketLunchEnd) > 0) Then
                                        ' The first accepted time only anchors the candle to the
                                        ' start of its minute, e.g. 10:15:42 becomes 10:15:00. No
                                        ' flush happens on this update.
                                        If .lastFlushedTimeDate.Equals(DateTime.MinValue) Then
                                            .lastFlushedTimeDate = New Date(.timeDate.Year, .timeDate.Month, .timeDate.Day, .timeDate.Hour, .timeDate.Minute, 0)
                                        ElseIf DateDiff(DateInterval.Minute, .timeDate, .lastFlushedTimeDate) < 0 Then
                                            'save to a new collection called "chartDataAllMinute"
                                            If .open > 0 Then
                                                'add chart
                                                If .totalVolume > 0 OrElse key = "HSI_INDEX" Then
                                                    ' Minute rollover. Example: lastFlushedTimeDate
                                                    ' 10:15:00 and a new time of 10:16:05 give a
                                                    ' DateDiff of -1, so the live candle is snapshotted.
                                                    ' A time of 10:15:40 gives 0 and only repaints. The
                                                    ' copy keeps the live candle's values after it is
                                                    ' reset.
                                                    chartDataNotRealTime = New Candle(key)
                                                    With chartDataNotRealTime
                                                        .open = chartData.open
                                                        .close = chartData.close
                                                        .high = chartData.high
                                                        .low = chartData.low
                                                        .totalVolume = chartData.totalVolume
                                                        .lastFlushedTimeDate = chartData.lastFlushedTimeDate
                                                        .timeDate = chartData.timeDate
                                                    End With

                                                    ' Appended in arrival order, so chartRedraw later
                                                    ' replots minutes in the same sequence.
                                                    chartDataAllMinute.Add(chartDataNotRealTime)

                                                    ' isRealTimeChart True makes chartAddNewCandle use
                                                    ' the current point count as the new x value.
                                                    chartAddNewCandle(chartDataNotRealTime, True)
                                                    ' The leading dot refers to the outer With
                                                    ' (chartData), so the live candle's anchor moves to
                                                    ' the start of the new minute before it is reset.
                                                    .lastFlushedTimeDate = New Date(.timeDate.Year, .timeDate.Month, .timeDate.Day, .timeDate.Hour, .timeDate.Minute, 0)
                                                End If
                                            End If
                                            ' Runs on every rollover, even when nothing was
                                            ' flushed because open was not yet set.
                                            chartData.resetCandle()
                                        Else
                                            ' Within the same minute, the in-progress candle is
                                            ' repainted only once it has an opening price.
                                            If chartData.open > 0 Then
                                                'redraw point
                                                Call chartDrawCurrentCandle(chartData)
                                            End If
                                        End If
                                    End If
                            End Select 'fid
                        End With
                    End If
                Catch exp As ArgumentException
                End Try
            End If
        End If
    End Sub

    ' -------- Chart --------

    Private Sub chartInit()
        ' Rebuilds the chart from scratch with one candle series at index 0, which every other
        ' chart method addresses as Series(0). Any failure is logged and leaves
        ' chartFinishedInitialized False.
        Dim sers As TeeChart.ISeries
        Dim leftAxis As TeeChart.IAxis
        Dim rightAxis As TeeChart.IAxis

        Try
            ' Cleared first so that a failure part-way through, or a disabled chart, leaves the
            ' other chart methods gated off.
            chartFinishedInitialized = False
            If isChartEnabled = False Then Exit Sub

            With Me.AxTChart
                .Scroll.Enable = TeeChart.EChartScroll.pmHorizontal

                With .Panel.Gradient
                    .StartColor = constChartColour
                    .EndColor = vbwhite
                    .Direction = TeeChart.EGradientDirection.gdFromBottomLeft
                    .Visible = True
                End With

                .Legend.Visible = False

                .Zoom.Animated = True

                ' Drops any series from an earlier call so that Series(0) is always the candle
                ' series added below.
                .RemoveAllSeries()

                .Header.Text(0) = "Nil"
                .Header.Font.Bold = True
                .Header.Font.Size = 10

                .Header.Visible = True

                'Right Axis
                rightAxis = .Axis.Right
                With rightAxis
                    .PositionPercent = 0
                    .StartPosition = 0.0
                    .EndPosition = 100.0
                End With

                'Left Axis
                leftAxis = .Axis.Left
                With leftAxis
                    .Visible = True
                    .PositionPercent = 0.0
                    .StartPosition = 0.0
                    .EndPosition = 100.0
                    .Title.Caption = "Price"
                End With

                .AddSeries(TeeChart.ESeriesClass.scCandle)

                With .Series(0)

                    ' The candle series is plotted against both vertical axes, which is why
                    ' chartRedraw switches both axes to automatic scaling.
                    .VerticalAxis = TeeChart.EVerticalAxis.aBothVertAxis

                    ' A chartCandleStyle of 0 selects bar candles, and any other value selects
                    ' stick candles. The value is read only here, so a change needs chartInit to
                    ' run again.
                    If chartCandleStyle = 0 Then
                        .asCandle.CandleStyle = TeeChart.ECandleStyle.csCandleBar
                    Else
                        .asCandle.CandleStyle = TeeChart.ECandleStyle.csCandleStick
                    End If

                    ' X values are plain point numbers rather than dates, and the time of each
                    ' candle is carried only in its point label.
                    .XValues.DateTime = False

                    .Clear()

                    .asCandle.UpCloseColor = vbred
                    .asCandle.DownCloseColor = vbblack
                    .Title = "Price"

                End With

            End With

            chartFinishedInitialized = True

        Catch exp As Exception
            writeError("ctlGraph:chartInit - " & vbCrLf & exp.ToString, False)
        End Try

    End Sub

    'redraw the chart - used in NevigateChart
    Private Sub chartRedraw(ByVal contract As String)
        ' Replots the whole series from chartDataAllMinute, for HSI_INDEX only. Exceptions are
        ' swallowed, so a failed redraw leaves the chart as it was.
        Dim i As Long
        Dim tempTimeDate As Object
        Dim chartDataNotRealTime As Candle
        Dim ucChart As New UInt32Converter

        Try
            ' TeeChart must be touched on the UI thread, so calls from other threads are re-posted
            ' with BeginInvoke and return immediately.
            If Me.InvokeRequired Then
                Dim d As New chartRedrawDelegate(AddressOf chartRedraw)
                Me.BeginInvoke(d, New Object() {contract})
            Else

                If isChartEnabled = False OrElse _
                   chartFinishedInitialized = False OrElse _
                    contract <> "HSI_INDEX" Then Exit Sub 'not redraw others contract

                With Me.AxTChart
                    .Series(0).Clear()

                    .Header.Text(0) = contract
                    ' Point numbers start at 1 while labels are indexed from 0. The third matching
                    ' candle gets x = 3 and label slot 2, e.g. a lastFlushedTimeDate at 13:05 is
                    ' labelled "1:05 PM".
                    For Each chartDataNotRealTime In Me.chartDataAllMinute
                        With chartDataNotRealTime
                            If .contract = contract Then
                                i += 1
                                tempTimeDate = Format(.lastFlushedTimeDate, "h:mm tt")
                                AxTChart.Series(0).asCandle.AddCandle(i, .open, .high, .low, .close)
                                AxTChart.Series(0).PointLabel(i - 1) = tempTimeDate
                            End If
                        End With
                    Next chartDataNotRealTime

                    'resize the chart
                    With Me.AxTChart
                        ' Turns automatic scaling back on for both axes so they fit the rebuilt
                        ' data.
                        .Axis.Left.AutomaticMaximum = True
                        .Axis.Left.AutomaticMinimum = True

                        .Axis.Right.AutomaticMaximum = True
                        .Axis.Right.AutomaticMinimum = True
                    End With

                End With
            End If

        Catch exp As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Appends one finished candle to the live chart, labelled with the start of its minute. Like
    ''' chartRedraw, it re-posts itself to the UI thread when needed and swallows any error.
    ''' </summary>
    Public Sub chartAddNewCandle(ByRef newCandle As Candle, ByVal isRealTimeChart As Boolean)
        Dim i As Integer
        Dim ucChart As New UInt32Converter

        Try
            If Me.InvokeRequired Then
                Dim d As New chartAddNewCandleDelegate(AddressOf chartAddNewCandle)
                Me.BeginInvoke(d, New Object() {newCandle, isRealTimeChart})
            Else
                If isChartEnabled = True AndAlso chartFinishedInitialized = True Then

                    With Me.AxTChart
                        ' Example: with 30 points plotted, a real-time candle goes in at x = 30
                        ' and its label at point index 30, the slot the new point occupies. A
                        ' non-real-time candle uses x = 31 and label index 31.
                        If isRealTimeChart Then
                            i = .Series(0).Count
                        Else
                            i = .Series(0).Count + 1
                        End If

                        .Series(0).asCandle.AddCandle(i, newCandle.open, newCandle.high, newCandle.low, newCandle.close)
                        .Series(0).PointLabel(i) = Format(newCandle.lastFlushedTimeDate, "h:mm tt")
                    End With
                End If
            End If

        Catch exp As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Paints the in-progress minute. It appends a point when the series count differs from the
    ''' position it remembers, otherwise it overwrites that point's OHLC values in place.
    ''' </summary>
    Public Sub chartDrawCurrentCandle(ByVal currentCandle As Candle)
        ' Static locals in an instance method keep their values per control instance between
        ' calls, which is how tempLastPosition survives from one update to the next.
        Static isRunning As Boolean = False
        Static tempLastPosition As Integer = -1

        Try
            Dim ucChart As New UInt32Converter

            If Me.InvokeRequired Then
                Dim d As New chartDrawCurrentCandleDelegate(AddressOf chartDrawCurrentCandle)
                Me.BeginInvoke(d, New Object() {currentCandle})
            Else
                If isChartEnabled = True AndAlso chartFinishedInitialized = True Then
                    With Me.AxTChart
                        ' Example: with 30 points, the first call adds x = 31 at index 30 and
                        ' stores 31. Later calls see Count = 31 and update index 30 in place. Any
                        ' other addition to the series changes Count, so the next call appends
                        ' again.
                        If tempLastPosition <> .Series(0).Count Then  'a new candle was added 
                            tempLastPosition = .Series(0).Count + 1
                            .Series(0).asCandle.AddCandle(tempLastPosition, currentCandle.open, currentCandle.high, currentCandle.low, currentCandle.close)
                            .Series(0).PointLabel(tempLastPosition - 1) = Format(currentCandle.lastFlushedTimeDate, "h:mm tt")
                        Else
                            'last position overwrite
                            tempLastPosition = .Series(0).Count
                            ' Only the four values change; the label keeps the time written when
                            ' the point was appended.
                            .Series(0).asCandle.OpenValues.Value(tempLastPosition - 1) = currentCandle.open
                            .Series(0).asCandle.HighValues.Value(tempLastPosition - 1) = currentCandle.high
                            .Series(0).asCandle.LowValues.Value(tempLastPosition - 1) = currentCandle.low
                            .Series(0).asCandle.CloseValues.Value(tempLastPosition - 1) = currentCandle.close
                        End If
                    End With
                End If
            End If
        Catch exp As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resets both candle collections, creates the single live candle keyed by its contract name,
    ''' and fills history up to the current server time. It does nothing unless chartInit succeeded,
    ''' and it swallows any error.
    ''' </summary>
    Public Sub initChartCandleObjects()
        Dim intervalStartDateTime As Date
        Dim currentCandle As Candle
        Try

            If isChartEnabled = False OrElse _
                chartFinishedInitialized = False Then Exit Sub


            ' New collections replace any earlier ones, so calling this again discards all
            ' collected minutes and the live candle.
            chartDataCurrentMinute = New Microsoft.VisualBasic.Collection
            chartDataAllMinute = New Microsoft.VisualBasic.Collection

            'make the starting point(today 00:00:00) of the intervals
            Try
                Dim tempString As String
                ' The end of the history window is the current server time, parsed the same way as
                ' in NevigateChart. Any failure, including a failing service call, falls back to
                ' the local clock.
                tempString = SATSws.GetTime
                If IsDate(tempString) Then
                    Try
                        intervalStartDateTime = Date.ParseExact(tempString, "d MMM yyyy H:m:s", CultureInfo.InvariantCulture, DateTimeStyles.AllowInnerWhite)
                    Catch exp As Exception
                        intervalStartDateTime = CDate(tempString)
                    End Try
                Else
                    intervalStartDateTime = Now
                End If
            Catch exp As Exception
                intervalStartDateTime = Now
            End Try

            currentCandle = New Candle("HSI_INDEX")

            ' The key must equal the key string used in updateCallback and
            ' recoverChartMinutesData, because both look the live candle up by it.
            Me.chartDataCurrentMinute.Add(currentCandle, currentCandle.contract)
            'initial the chart
            Me.recoverChartMinutesData("HSI_INDEX", intervalStartDateTime)

        Catch exp As Exception
        End Try

    End Sub

    'this sub get history data to fill the chart by TickerServer
    Private Sub recoverChartMinutesData(ByVal contract As String, ByVal endTime As DateTime)
        ' Fills chartDataAllMinute with finished minute candles and leaves the live candle holding
        ' the unfinished last minute. Real-time updates then continue that same candle. Errors
        ' outside the per-tick Try are logged and end the recovery with whatever was collected.
        Dim nextTime_DateDay As Date
        Dim tempIndex As Long
        Dim numberOfVariables As Integer
        Dim tempCurrentMinuteCandle As Candle
        Dim tempAllMinuteCandle As Candle
        Dim lasttickerDatatime As Long

        Dim tempArray() As String
        Dim tempString As String
        Dim tempDate As DateTime
        Dim ii As Long
        Dim index As Integer
        Dim price As Double

        Try
            lasttickerDatatime = 0
            numberOfVariables = 1
            'This section deals with the history data before today
            nextTime_DateDay = todayDate
            tempDate = endTime
            Do
                ' Paged call: lasttickerDatatime starts at 0 and is sent back each time. The loop
                ' repeats while the reply returns a positive value and stops on a short reply or a
                ' non-numeric prefix.
                tempString = SATSws.GetMinHisData(contract, tempDate.Date, endTime, lasttickerDatatime)

                ' A reply starts with a ten-character number for the next page, followed by
                ' "~"-separated fields.
                If Len(tempString) >= 10 Then
                    If IsNumeric(Strings.Left(tempString, 10)) Then
                        lasttickerDatatime = CLng(Strings.Left(tempString, 10))
                        tempString = Strings.Right(tempString, Len(tempString) - 10)
                        'remove the first 10 characters
                    Else
                        lasttickerDatatime = 0
                        Exit Do
                    End If
                Else
                    lasttickerDatatime = 0
                    Exit Do
                End If
                '
                tempArray = Split(tempString, "~")
                tempIndex = UBound(tempArray)
                '
                If tempIndex > 0 Then
                    'add data into collection
                    '
                    For index = 0 To (tempIndex - 5) / 6
                        ' Records are six fields each: open, high, low, close, volume and time.
                        ' Example: 12 fields give UBound 11 and a loop limit of (11 - 5) / 6 = 1,
                        ' so records start at fields 0 and 6.
                        ii = 6 * index

                        ' A record with any non-numeric price or volume, or an unparsable time, is
                        ' skipped without stopping the page.
                        If (IsNumeric(tempArray(ii))) AndAlso _
                           (IsNumeric(tempArray(ii + 1))) AndAlso _
                           (IsNumeric(tempArray(ii + 2))) AndAlso _
                           (IsNumeric(tempArray(ii + 3))) AndAlso _
                           (IsNumeric(tempArray(ii + 4))) AndAlso _
                           (IsDate(tempArray(ii + 5))) Then

                            tempAllMinuteCandle = New Candle(contract)
                            With tempAllMinuteCandle
                                .open = tempArray(ii)
                                .high = tempArray(ii + 1)
                                .low = tempArray(ii + 2)
                                .close = tempArray(ii + 3)
                                .totalVolume = tempArray(ii + 4)
                                'For HK Futures only 
                                .timeDate = tempArray(ii + 5)
                                ' The label time is taken as one minute before the record's time.
                                .lastFlushedTimeDate = DateAdd(DateInterval.Minute, -1, .timeDate)
                                ' The last accepted record's time becomes the start of the
                                ' tick-history phase. If none is accepted, that start stays at
                                ' todayDate.
                                nextTime_DateDay = .timeDate
                            End With
                            Me.chartDataAllMinute.Add(tempAllMinuteCandle)
                            tempAllMinuteCandle = Nothing
                        End If 'found all data
                    Next index 'data exit
                End If
                '
                tempArray = Nothing
            Loop While lasttickerDatatime > 0

            ' HSI_INDEX asks the tick service for one variable, any other contract for two.
            If contract = "HSI_INDEX" Then
                numberOfVariables = 1
            Else
                numberOfVariables = 2
            End If

            'history till now
            lasttickerDatatime = 0
            Do
                ' Tick history from the last minute record up to endTime, paged with the same
                ' ten-character prefix scheme as above.
                tempString = SATSws.GetHisData(contract, numberOfVariables, nextTime_DateDay, endTime, lasttickerDatatime)
                If Len(tempString) >= 10 Then
                    If IsNumeric(Strings.Left(tempString, 10)) Then
                        lasttickerDatatime = CLng(Strings.Left(tempString, 10))
                        tempString = Strings.Right(tempString, Len(tempString) - 10)
                        'remove the first 10 characters
                    Else
                        lasttickerDatatime = 0
                        ' These exits end the whole recovery, leaving the live candle as the last
                        ' tick left it.
                        Exit Sub
                    End If
                Else
                    lasttickerDatatime = 0
                    Exit Sub
                End If
                tempArray = Split(tempString, "~")
                tempIndex = UBound(tempArray)
                If tempIndex > 0 Then
                    'add data into collection
                    For index = 0 To (tempIndex - 2) / 3
                        ' Tick records are three fields each: price, volume and time. With 9
                        ' fields (UBound 8), the limit (8 - 2) / 3 = 2 reads records at fields 0,
                        ' 3 and 6.
                        ii = 3 * index
                        '
                        If IsNumeric(tempArray(ii)) And _
                           IsNumeric(tempArray(ii + 1)) And _
                           IsDate(tempArray(ii + 2)) Then
                            'data with date time
                            'to avoid error
                            Try
                                ' Each tick is wrapped in its own Try, so a failing tick is
                                ' dropped while the rest of the page is still processed.
                                tempCurrentMinuteCandle = chartDataCurrentMinute.Item(contract)

                                With tempCurrentMinuteCandle
                                    price = tempArray(ii)
                                    .timeDate = tempArray(ii + 2)

                                    ' The minute logic matches updateCallback's, except that
                                    ' closed minutes go only into chartDataAllMinute. The chart
                                    ' shows them when NevigateChart calls chartRedraw.
                                    If .lastFlushedTimeDate.Equals(DateTime.MinValue) Then
                                        .lastFlushedTimeDate = New Date(.timeDate.Year, .timeDate.Month, .timeDate.Day, .timeDate.Hour, .timeDate.Minute, 0)
                                        'save to a new collection called "chartDataAllMinute"
                                    ElseIf DateDiff(DateInterval.Minute, .timeDate, .lastFlushedTimeDate) < 0 Then
                                        If .open > 0 Then
                                            tempAllMinuteCandle = New Candle(contract)
                                            With tempAllMinuteCandle
                                                .open = tempCurrentMinuteCandle.open
                                                .close = tempCurrentMinuteCandle.close
                                                .high = tempCurrentMinuteCandle.high
                                                .low = tempCurrentMinuteCandle.low
                                                .totalVolume = tempCurrentMinuteCandle.totalVolume
                                                .lastFlushedTimeDate = tempCurrentMinuteCandle.lastFlushedTimeDate
                                                .timeDate = tempCurrentMinuteCandle.timeDate
                                            End With

                                            Me.chartDataAllMinute.Add(tempAllMinuteCandle)

                                            'make the starting point of the intervals
                                            .lastFlushedTimeDate = New Date(.timeDate.Year, .timeDate.Month, .timeDate.Day, .timeDate.Hour, .timeDate.Minute, 0)
                                        End If
                                        'new minute started, reset the object
                                        tempCurrentMinuteCandle.resetCandle()
                                    End If
                                    ' The price is applied after any rollover, so the tick that
                                    ' opens a new minute becomes its opening price. Example: ticks
                                    ' 20000, 20015 and 19990 within one minute give open 20000,
                                    ' high 20015, low 19990 and close 19990.
                                    If .open <= 0 Then .open = price
                                    If ((.high = 0) OrElse (.high < price)) Then .high = price
                                    If ((.low = 0) OrElse (.low > price)) Then .low = price

                                    .close = price
                                    ' Tick volumes are summed into the live candle's totalVolume
                                    ' for the current minute.
                                    .totalVolume += CLng(tempArray(ii + 1))
                                End With 'chartDataCurrentMinute(contract)
                            Catch exp As Exception
                            End Try
                        End If 'data with timedate
                    Next index 'data exit
                End If
                tempArray = Nothing

            Loop While (lasttickerDatatime > 0)

        Catch exp As Exception
            ' The log entry names the contract. Minutes collected before the failure stay in
            ' chartDataAllMinute.
            writeError("ctlGraph:recoverChartMinutesData - " & contract & vbCrLf & exp.ToString, False)

        End Try
    End Sub

    ''' <summary>
    ''' The stock tab is shown first; the first visible show after login switches to the futures
    ''' tab.
    ''' </summary>
    Private Sub ctlGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tabMain.SelectedTab = tpStockGraph
    End Sub


    ''' <summary>
    ''' Hover readout: on every mouse move it repaints a box in the chart's top-left corner with the
    ''' OHLC values and time label of the point under the cursor.
    ''' </summary>
    Private Sub AxTChart_OnMouseMove(ByVal sender As Object, ByVal e As AxTeeChart.ITChartEvents_OnMouseMoveEvent) Handles AxTChart.OnMouseMove
        Dim xpos As String
        Dim ypos As String
        Dim tempPoint As String
        Dim tempPointIndex As Long

        Try
            If isChartEnabled = False OrElse _
               chartFinishedInitialized = False Then Exit Sub

            With Me.AxTChart

                ' The filled rectangle covers the previous readout before new text is written.
                .Canvas.Pen.Width = 0
                .Canvas.Pen.Style = TeeChart.EChartPenStyle.psSolid
                .Canvas.Brush.Color = &HC0FFFF
                .Canvas.Brush.Style = TeeChart.EBrushStyle.bsSolid

                .Canvas.Rectangle(3, 3, 240, 35)
                '--- x- is for serie index on the left axis
                tempPointIndex = .Series(0).MouseValues.X - 1
                If tempPointIndex >= 0 And _
                    tempPointIndex < .Series(0).Count Then
                    tempPoint = .Series(0).PointLabel(tempPointIndex)

                    ' The "#0" format shows whole numbers, e.g. 20015.6 appears as 20016.
                    xpos = "Op = " & Format(.Series(0).asCandle.OpenValues.Value(tempPointIndex), "#0") & _
                            " Hi = " & Format(.Series(0).asCandle.HighValues.Value(tempPointIndex), "#0") & _
                            " Lo = " & Format(.Series(0).asCandle.LowValues.Value(tempPointIndex), "#0") & _
                            " Cl = " & Format(.Series(0).asCandle.CloseValues.Value(tempPointIndex), "#0")
                    ypos = tempPoint
                    .Canvas.TextOut(10, 5, xpos)
                    .Canvas.TextOut(10, 19, ypos)

                Else
                    ' Outside the plotted points, only empty text is written, so the box stays
                    ' blank.
                    .Canvas.TextOut(10, 5, "")
                    .Canvas.TextOut(10, 19, "")
                End If
            End With
        Catch exp As Exception
        End Try
    End Sub

End Class
