''' <summary>
''' Wraps functions of the native SLCClientAPI.dll in SLS2_-prefixed methods that pass their
''' arguments straight through and return the native result unchanged. SLS2_ConnectService returns a
''' connection id, and most of the other methods take that id to pick the connection. The update,
''' status and log handlers are also stored in fields as they are registered. This keeps a managed
''' reference to each delegate while native code holds a pointer to it, since otherwise the garbage
''' collector could reclaim it. Updates, status changes, field lists, insert replies and log lines
''' all arrive through these delegates, on whatever thread the native library uses.
''' </summary>
Public Class clsSSClient
    ''' <summary>
    ''' The delegate is marshaled to native code as a function pointer, so its parameter types and
    ''' order must match what the library calls back with.
    ''' </summary>
    Public Delegate Sub UpdateCallBack(ByVal conID As Integer, ByVal SvcName As String, ByVal Key As String, ByVal Fid As Short, ByVal Value As String, ByVal State As Short, ByVal Offset As Short, ByVal Flags As Integer)
    ''' <summary>
    ''' Holds the single update handler. The native registration takes no connection id, so one
    ''' handler serves every connection, and a later call replaces this reference.
    ''' </summary>
    Dim m_UpdateCallBack As UpdateCallBack
    ''' <summary>
    ''' Declare statements with no Ansi or Unicode modifier marshal String arguments as ANSI.
    ''' </summary>
    Private Declare Function ConnectService Lib "SLCClientAPI.dll" (ByVal urlStr As String, ByVal proxySrvUrlStr As String) As Integer
    Private Declare Sub DisconnectService Lib "SLCClientAPI.dll" (ByVal conID As Integer)
    Public Delegate Sub StatusCallBack(ByVal conID As Integer, ByVal State As Integer, ByVal stateTxt As String)
    Private Declare Sub SetStatus Lib "SLCClientAPI.dll" (ByVal conID As Integer, ByVal StatusHandler As StatusCallBack)

    ''' <summary>
    ''' Only the most recently registered status handler is kept here, even when handlers are set
    ''' for several connection ids.
    ''' </summary>
    Dim m_StatusCallBack As StatusCallBack
    Private Declare Sub SetFieldUpdateCallbackHandler Lib "SLCClientAPI.dll" (ByVal UpdateHandler As UpdateCallBack)
    Private Declare Function GetState Lib "SLCClientAPI.dll" (ByVal conID As Integer) As Integer
    Private Declare Function GetFieldList Lib "SLCClientAPI.dll" (ByVal conID As Integer, ByVal service As String, ByVal key As String, ByVal fieldListHandler As FieldListCallBack) As Boolean

    Private Declare Function MonitorField Lib "SLCClientAPI.dll" (ByVal conID As Integer, ByVal service As String, ByVal key As String, ByVal fieldId As Integer) As Integer

    ''' <summary>
    ''' fieldId is declared Short here, while the public wrapper takes Integer.
    ''' </summary>
    Private Declare Function UnMonitorField Lib "SLCClientAPI.dll" (ByVal conID As Integer, ByVal service As String, ByVal key As String, ByVal fieldId As Short) As Integer
    ''' <summary>
    ''' FirstFid is passed by reference, so native code gets the variable's address, and any write
    ''' it makes is visible to the caller through the ByRef wrapper parameters.
    ''' </summary>
    Private Declare Function MonitorRecord Lib "SLCClientAPI.dll" (ByVal SvcId As Integer, ByVal StrSvc As String, ByVal StrKey As String, ByVal numFid As Integer, ByRef FirstFid As Integer) As Integer
    Private Declare Function UnmonitorRecord Lib "SLCClientAPI.dll" (ByVal SvcId As Integer, ByVal StrSvc As String, ByVal StrKey As String, ByVal numFid As Integer, ByRef FirstFid As Integer) As Integer

    Private Declare Function ResumeUpdate Lib "SLCClientAPI.dll" (ByVal conID As Integer, ByVal service As String, ByVal key As String) As Integer
    Private Declare Function PauseUpdate Lib "SLCClientAPI.dll" (ByVal conID As Integer, ByVal service As String, ByVal key As String) As Integer

    Private Declare Function GetResentRequestTime Lib "SLCClientAPI.dll" (ByVal conID As Integer) As Integer
    Private Declare Sub SetResentRequestTime Lib "SLCClientAPI.dll" (ByVal conID As Integer, ByVal retryTime As Integer)

    Private Declare Sub SetMoMerge Lib "SLCClientAPI.dll" (ByVal conID As Integer)
    ''' <summary>
    ''' Unlike MonitorRecord, FirstFid is passed here by value.
    ''' </summary>
    Private Declare Function NoMergeRecord Lib "SLCClientAPI.dll" (ByVal conID As Integer, ByVal service As String, ByVal key As String, ByVal numFields As Integer, ByVal FirstFid As Integer) As Integer
    Private Declare Sub SetDebugMode Lib "SLCClientAPI.dll" (ByVal conID As Integer, ByVal debugMode As Boolean)
    Private Declare Function IsServiceRunning Lib "SLCClientAPI.dll" (ByVal conID As Integer) As Boolean

    'Insert 
    Public Delegate Sub InsertCallback(ByVal conId As Integer, ByVal key As String, ByVal fid As Short, ByVal resp As Short, ByVal seq As Long, ByVal txt As String)
    ''' <summary>
    ''' VB.NET Long is 64-bit, so seq and time are passed as 64-bit values.
    ''' </summary>
    Private Declare Function InsertFieldValue Lib "SLCClientAPI.dll" (ByVal conID As Integer, ByVal service As String, ByVal key As String, ByVal fieldid As Short, ByVal value As String, ByVal offset As Integer, ByVal seq As Long, ByVal InsertHandler As InsertCallback, ByVal time As Long) As Integer
    Private Declare Sub SetExternalLogFunction Lib "SLCClientAPI.dll" (ByVal conID As Integer, ByVal LogHandler As LogCallback)
    Public Delegate Sub LogCallback(ByVal msg As String)
    ''' <summary>
    ''' Keyed by connection id. Assigning through the indexer replaces an existing entry rather than
    ''' throwing, so each connection keeps one log handler.
    ''' </summary>
    Dim m_LogCallBacks As New System.Collections.Generic.Dictionary(Of Integer, LogCallback)

    Public Delegate Sub FieldListCallBack(ByVal conID As Integer, ByVal svcName As String, ByVal key As String, ByVal listOfValues As String, ByVal separator As String, ByVal state As Integer)
    ' //This function connects program to S3
    Public Function SLS2_ConnectService(ByVal urlStr As String, ByVal proxySrvUrlStr As String) As Integer
        Dim conID As Integer
        conID = ConnectService(urlStr, proxySrvUrlStr)
        Return conID
    End Function

    ' //This function disconnects program from S3
    Public Sub SLS2_DisconnectService(ByVal conId As Integer)
        DisconnectService(conId)
    End Sub

    'This function returns the connection state: connected/disconnected from S3
    Public Function SLS2_GetState(ByVal conId As Integer) As Integer
        Dim state As Integer

        state = GetState(conId)
        Return state
    End Function

    'This function Sets the status callback function
    Public Sub SLS2_SetStatusCallbackHandler(ByVal conId As Integer, ByVal StatusHandler As StatusCallBack)
        ' The field is set before registering, so the delegate is already held when native code
        ' receives its pointer.
        m_StatusCallBack = StatusHandler
        SetStatus(conId, StatusHandler)
    End Sub

    'This function sets the update callback function
    Public Sub SLS2_SetFieldUpdateCallbackHandler(ByVal UpdateHandler As UpdateCallBack)
        ' Registration goes through the stored field, so native code and this object point at the
        ' same delegate instance.
        m_UpdateCallBack = UpdateHandler
        SetFieldUpdateCallbackHandler(m_UpdateCallBack)
    End Sub


    'Monitor field
    Public Function SLS2_MonitorField(ByVal conId As Integer, ByVal service As String, ByVal feedKey As String, ByVal fieldId As Integer) As Integer
        Dim num As Integer

        num = MonitorField(conId, service, feedKey, fieldId)
        Return num
    End Function

    'Unmonitor field
    Public Function SLS2_UnMonitorField(ByVal conId As Integer, ByVal service As String, ByVal feedKey As String, ByVal fieldId As Integer) As Integer
        Dim num As Integer

        num = UnMonitorField(conId, service, feedKey, fieldId)
        Return num
    End Function

    'This function returns the time interval to resend request
    Public Function SLS2_GetResentRequestTime(ByVal conID As Integer) As Integer
        Dim num As Integer

        num = GetResentRequestTime(conID)
        Return num
    End Function

    'This function sets the time interval to resend request
    Public Sub SLS2_SetResentRequestTime(ByVal conID As Integer, ByVal retryTime As Integer)
        SetResentRequestTime(conID, retryTime)
    End Sub

    'This function pause update
    Public Function SLS2_PauseUpdate(ByVal conID As Integer, ByVal service As String, ByVal key As String) As Integer
        Dim num As Integer
        num = PauseUpdate(conID, service, key)
        Return num
    End Function

    'the function resume update and resend the last request for all monitored fields for a feed key
    Public Function SLS2_ResumeUpdate(ByVal conID As Integer, ByVal service As String, ByVal key As String) As Integer
        Dim num As Integer
        num = ResumeUpdate(conID, service, key)
        Return num
    End Function


    'This function sets merge one after another in the same 30ms for all values for the same field to no merge 
    Public Sub SLS2_SetNoMerge(ByVal conID As Integer)
        SetMoMerge(conID)
    End Sub

    'Debug mode
    Public Sub SLS2_SetDebugMode(ByVal conID As Integer, ByVal debugMode As Boolean)
        SetDebugMode(conID, debugMode)
    End Sub

    Public Function SLS2_IsServiceRunning(ByVal conID As Integer) As Boolean
        Dim numfields As Boolean
        numfields = IsServiceRunning(conID)
        Return numfields
    End Function


    'Field list
    Public Function SLS2_GetFieldList(ByVal conID As Integer, ByVal service As String, ByVal key As String, ByVal fieldListHandler As FieldListCallBack)
        Dim res As Object
        res = GetFieldList(conID, service, key, fieldListHandler)
        Return res
    End Function



    ''' <summary>
    ''' FirstFid is ByRef all the way to native code, so the caller's own variable is what the
    ''' library sees and may change.
    ''' </summary>
    Public Function SLS2_MonitorRecord(ByVal conId As Integer, ByVal service As String, ByVal key As String, ByVal numFields As Integer, ByRef FirstFid As Integer) As Integer
        Dim num As Integer

        num = MonitorRecord(conId, service, key, numFields, FirstFid)
        Return num
    End Function
    Public Function SLS2_UnMonitorRecord(ByVal conId As Integer, ByVal service As String, ByVal key As String, ByVal numFields As Integer, ByRef FirstFid As Integer) As Integer
        Dim num As Integer

        num = UnmonitorRecord(conId, service, key, numFields, FirstFid)
        Return num
    End Function

    'This function sets merge one after another in the same 30ms for all values for the same field to no merge 
    Public Function SLS2_NoMergeRecord(ByVal conID As Integer, ByVal service As String, ByVal key As String, ByVal numFields As Integer, ByVal FirstFid As Integer) As Integer
        Dim res As Integer
        res = NoMergeRecord(conID, service, key, numFields, FirstFid)
        Return res
    End Function

    'insert
    Public Function SLS2_InsertFieldValue(ByVal conID As Integer, ByVal service As String, ByVal key As String, ByVal fieldid As Short, ByVal value As String, ByVal offset As Integer, ByVal seq As Long, ByVal InsertHandler As InsertCallback, ByVal time As Long) As Integer
        Dim res As Integer
        res = InsertFieldValue(conID, service, key, fieldid, value, offset, seq, InsertHandler, time)
        Return res
    End Function
    Public Sub SLS2_SetExternalLogFunction(ByVal conID As Integer, ByVal LogHandler As LogCallback)
        ' Stored before registration so the delegate stays referenced for this connection.
        m_LogCallBacks(conID) = LogHandler
        SetExternalLogFunction(conID, LogHandler)
    End Sub

End Class
