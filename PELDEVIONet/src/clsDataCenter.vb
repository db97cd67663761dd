' Caches live field values per feeder, record key and field id, and fans them out to subscribed
' requesters with per-requester reference counts. request opens one connection per feeder on first
' use, registers the requester and either starts monitoring the field or replays the cached value
' when the field is already watched. Incoming updates land in putRecord, which stores the value in
' buffer and passes it to pushRecord for delivery. release lowers the counts and stops monitoring
' once no requester remains. Connection state changes reach every requester of that feeder through
' StatusCallBack.
Option Strict Off
Option Explicit On
Public Class clsDataCenter
    Dim ss2 As clsSSClient
    ''' <summary>
    ''' Nested tables: feeder, then record key, then field id (Short), then the last received value.
    ''' </summary>
    Private buffer As Hashtable
    ''' <summary>
    ''' Nested like buffer, but the innermost table maps each iRequester to how many times it has
    ''' subscribed to that field.
    ''' </summary>
    Private requesters As Hashtable

    Private fcIDmap As clsFCIDMap

    ''' <summary>
    ''' Initial capacities for the nested hashtables; they grow as entries are added.
    ''' </summary>
    Private FeederNum As Integer = 1
    Private KeyNum As Integer = 1
    Private FidsNum As Integer = 1
    Private RequesterNum As Integer = 1

    ''' <summary>
    ''' Kept in fields so the same delegate instances stay referenced for the object's lifetime and
    ''' are reused for every connection.
    ''' </summary>
    Private _updateCallback As New clsSSClient.UpdateCallBack(AddressOf putRecord)
    Private _statusCallback As New clsSSClient.StatusCallBack(AddressOf StatusCallBack)

    Sub New()

        buffer = New Hashtable(FeederNum)
        fcIDmap = New clsFCIDMap()
        requesters = New Hashtable(FeederNum)

        ' If creating the client fails, the error is only logged and ss2 stays Nothing.
        Try
            ss2 = New clsSSClient()

            'setup update call back
            ss2.SLS2_SetFieldUpdateCallbackHandler(_updateCallback)
        Catch ex As Exception
            writeError("clsDataCenter - " & ex.Message, False)
        End Try
    End Sub

    Public Sub StatusCallBack(ByVal conID As Integer, ByVal State As Integer, ByVal stateTxt As String)
        ' Used as a set, so a requester subscribed to several keys or fields of the feeder is
        ' notified once.
        Dim uniqueSet As New Hashtable()
        Dim feeder As String = fcIDmap.getFeeder(conID)


        For Each fn As String In requesters.Keys

            If fn = feeder Then
                For Each k As String In requesters(fn).Keys
                    For Each fd As Short In requesters(fn)(k).Keys
                        For Each req As iRequester In requesters(fn)(k)(fd).Keys
                            uniqueSet(req) = req
                        Next
                    Next
                Next
            End If
        Next

        For Each r As iRequester In uniqueSet.Keys
            ' Status uses the reserved key "STATUS" with the state code in the fid slot; request
            ' sends 1 for an active connection and 3 for a failure.
            r.updateCallback(fcIDmap.getFeeder(conID), "STATUS", CShort(State), stateTxt)
        Next

        If State > 1 Then
            writeError("conid = " & conID & " stateTxt = " & stateTxt, False)
        End If
    End Sub

    ''' <summary>
    ''' Returns the fids array it was given, whether or not the subscription succeeded.
    ''' </summary>
    Function request(ByVal iReq As iRequester, ByVal feeder As String, ByVal key As String, ByVal fids As Integer()) As Integer()
        Dim conid As Integer
        If fcIDmap.containsFeeder(feeder) Then
            conid = fcIDmap.getConID(feeder)
        Else
            Dim URL As String = GetWDSipByFeederName(feeder)
            writeError("request --- " & URL, False)
            ' A connection is made only once per feeder; later requests reuse the id stored in
            ' fcIDmap.
            conid = ss2.SLS2_ConnectService(URL, URL)
            If (conid > 0) Then
                fcIDmap.add(feeder, conid)
                ss2.SLS2_SetDebugMode(conid, True)
                ss2.SLS2_SetStatusCallbackHandler(conid, _statusCallback)
            Else
                writeError("SLS2_ConnectService - Cannot connect to WDS:" & URL, False)
            End If

        End If

        If conid > 0 Then
            iReq.updateCallback(feeder, "STATUS", 1, "Connection Active")
        Else
            iReq.updateCallback(feeder, "STATUS", 3, "Connection Failure")
            ' On failure no subscription is recorded, so a later request for this feeder tries to
            ' connect again.
            Return fids
        End If

        If Not buffer.ContainsKey(feeder) Then
            buffer(feeder) = New Hashtable(KeyNum)
        End If

        If Not buffer(feeder).ContainsKey(key) Then
            buffer(feeder)(key) = New Hashtable(FidsNum)
        End If

        If Not requesters.ContainsKey(feeder) Then
            requesters(feeder) = New Hashtable(KeyNum)
        End If

        If Not requesters(feeder).ContainsKey(key) Then
            requesters(feeder)(key) = New Hashtable(FidsNum)
        End If


        For i As Integer = 0 To fids.Length - 1
            If Not requesters(feeder)(key).ContainsKey(CShort(fids(i))) Then
                requesters(feeder)(key)(CShort(fids(i))) = New Hashtable(RequesterNum)
            End If

            ' Evaluated before iReq is counted, so only the first subscriber to a field triggers
            ' monitoring. Later subscribers, and fids greater than 300, get the cached value
            ' replayed instead.
            Dim repeatList As Boolean = requesters(feeder)(key)(CShort(fids(i))).count > 0 OrElse fids(i) > "300"
            If Not requesters(feeder)(key).item(CShort(fids(i))).ContainsKey(iReq) Then
                requesters(feeder)(key)(CShort(fids(i)))(iReq) = 0
            End If
            ' Counts repeat subscriptions; each needs its own release before the requester is
            ' dropped.
            requesters(feeder)(key)(CShort(fids(i)))(iReq) += 1

            If repeatList Then
                ' If nothing has been cached yet, pushRecord exits on the Nothing value and the
                ' requester waits for the next update.
                pushRecord(feeder, key, CShort(fids(i)), buffer(feeder)(key)(CShort(fids(i))))
            Else
                ss2.SLS2_MonitorField(fcIDmap.getConID(feeder), feeder, key, fids(i))
            End If
        Next i
        Return fids
    End Function
    Sub release(ByVal iReq As iRequester, ByVal feeder As String, ByVal key As String, ByVal fids As Integer(), Optional ByVal unMonitor As Boolean = True)

        ' Any error inside the loop is skipped and processing continues with the next statement.
        On Error Resume Next

        If fcIDmap.containsFeeder(feeder) = False Then Exit Sub
        If requesters.ContainsKey(feeder) = False Then Exit Sub

        If Not requesters(feeder).ContainsKey(key) Then Exit Sub
        For i As Integer = 0 To fids.Length - 1
            If requesters(feeder)(key).ContainsKey(CShort(fids(i))) Then
                If requesters(feeder)(key).item(CShort(fids(i))).ContainsKey(iReq) Then
                    Dim num As Integer = requesters(feeder)(key)(CShort(fids(i)))(iReq) - 1
                    If num <= 0 Then
                        requesters(feeder)(key)(CShort(fids(i))).remove(iReq)
                    Else
                        requesters(feeder)(key)(CShort(fids(i)))(iReq) = num
                    End If
                End If
                ' The emptied field table is kept, so a later request sees a count of zero and
                ' starts monitoring again.
                If requesters(feeder)(key)(CShort(fids(i))).count = 0 Then
                    ' Fids greater than 300 were never monitored by request, so they are not
                    ' unmonitored either.
                    If unMonitor AndAlso fids(i) <= "300" Then
                        ss2.SLS2_UnMonitorField(fcIDmap.getConID(feeder), feeder, key, fids(i))
                    End If
                End If
            End If
        Next

    End Sub

    Sub pushRecord(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String)
        Try
            If value Is Nothing Then Exit Sub
            ' A lone dash is delivered as an empty string.
            If (value = "-") Then
                value = ""
            End If
            If Not requesters.ContainsKey(feeder) Then Exit Sub
            If Not requesters(feeder).ContainsKey(key) Then Exit Sub
            If Not requesters(feeder)(key).ContainsKey(fid) Then Exit Sub
            ' Requesters are copied to an array first so a callback that subscribes or releases
            ' does not change the table being enumerated.
            Dim toUpdate(requesters(feeder)(key)(fid).Keys.Count - 1) As iRequester

            requesters(feeder)(key)(fid).Keys.CopyTo(toUpdate, 0)
            For Each r As iRequester In toUpdate
                If IsNothing(r) = False Then
                    ' Only requesters with a positive count are notified; a count of zero or less
                    ' is skipped.
                    If requesters(feeder)(key)(fid)(r) > 0 Then
                        r.updateCallback(feeder, key, fid, value)
                    End If
                End If
            Next
        Catch ex As Exception
            writeError("Null point exception error in pricefeed - " & ex.Message, False)
        End Try

    End Sub
    ''' <summary>
    ''' Stores the value before delivery, so the cache is updated even if a requester's callback
    ''' throws; such exceptions are swallowed here.
    ''' </summary>
    Sub putRecord(ByVal cID As Integer, ByVal feeder As String, ByVal Key As String, ByVal Fid As Short, ByVal Value As Object)

        If IsNothing(Value) Then Exit Sub

        If (buffer.ContainsKey(feeder) = False) Then
            buffer(feeder) = New Hashtable(KeyNum)
        End If
        If Not buffer(feeder).ContainsKey(Key) Then
            buffer(feeder)(Key) = New Hashtable(FidsNum)
        End If
        buffer(feeder)(Key)(Fid) = Value
        Try
            pushRecord(feeder, Key, Fid, Value)
        Catch ex As Exception

        End Try
    End Sub
    Sub putRecord(ByVal cID As Integer, ByVal feeder As String, ByVal Key As String, ByVal Fid As Short, ByVal Value As String, ByVal State As Short, ByVal Offset As Short, ByVal Flags As Integer)
        ' Updates with a non-zero state are dropped without being cached.
        If (State <> 0) Then Exit Sub
        If Value Is Nothing Then Exit Sub
        If (Value = "-") Then
            Value = ""
        End If
        If (buffer.ContainsKey(feeder) = False) Then
            buffer(feeder) = New Hashtable(KeyNum)
        End If
        If Not buffer(feeder).ContainsKey(Key) Then
            buffer(feeder)(Key) = New Hashtable(FidsNum)
        End If
        buffer(feeder)(Key)(Fid) = Value
        pushRecord(feeder, Key, Fid, Value)

    End Sub
    ''' <summary>
    ''' Returns the cached value at once if one exists; otherwise it subscribes through request and
    ''' returns Nothing, and the value arrives later via updateCallback.
    ''' </summary>
    Function getRecord(ByVal iReq As iRequester, ByVal feeder As String, ByVal key As String, ByVal fid As Short) As Object
        If (key.Equals("")) Then
            Return Nothing
        End If
        If buffer.ContainsKey(feeder) Then
            If buffer(feeder).containskey(key) Then
                If buffer(feeder)(key).containskey(fid) Then
                    ' A cache hit still registers the requester and increments its count without
                    ' starting any monitoring, so it later needs a matching release.
                    If Not IsNothing(iReq) Then
                        If requesters.ContainsKey(feeder) = False Then
                            requesters(feeder) = New Hashtable(KeyNum)
                        End If
                        If Not requesters(feeder).ContainsKey(key) Then
                            requesters(feeder)(key) = New Hashtable(FidsNum)
                        End If

                        If Not requesters(feeder)(key).ContainsKey(fid) Then
                            requesters(feeder)(key)(fid) = New Hashtable(RequesterNum)
                        End If


                        If Not requesters(feeder)(key)(fid).ContainsKey(iReq) Then
                            requesters(feeder)(key)(fid)(iReq) = 0
                        End If
                        requesters(feeder)(key)(fid)(iReq) += 1
                    End If

                    Return buffer(feeder)(key)(fid)
                End If
            End If
        End If
        If Not IsNothing(iReq) Then
            ' Passing Nothing as iReq only reads the cache and never subscribes.
            request(iReq, feeder, key, New Integer() {fid})
        End If


        Return Nothing

    End Function
    Sub ReleaseAllAndStop()
        For Each feeder As String In requesters.Keys
            For Each key As String In requesters(feeder).Keys
                ' Collects all field ids monitored for this record so the whole record can be
                ' unmonitored in one call.
                Dim fids(requesters(feeder)(key).Keys.Count - 1) As Integer
                requesters(feeder)(key).Keys.CopyTo(fids, 0)
                ss2.SLS2_UnMonitorRecord(fcIDmap.getConID(feeder), feeder, key, fids.Length, fids(0))
            Next
        Next
        ' Connections are closed only after every record has been unmonitored. The requester and
        ' buffer tables are left as they are.
        For Each conid As Integer In fcIDmap.getConIDs()
            ss2.SLS2_DisconnectService(conid)
        Next

    End Sub

    Function getStatus(ByVal feeder As String) As Integer
        ' Resolves the feeder to its connection id and asks the client for that connection's
        ' state.
        Return getStatus(fcIDmap.getConID(feeder))
    End Function
    Function getStatus(ByVal conID As Integer) As Integer
        Return ss2.SLS2_GetState(conID)
    End Function
End Class
