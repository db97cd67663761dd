Imports System.IO
Imports System.IO.Directory
Imports System.Net
Imports System.Threading
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

Public Class frmMain

    ''' <summary>
    ''' When True, iniWebService points the service proxy at testingWS instead of the URL looked up
    ''' by brokerID.
    ''' </summary>
    Public isTesting As Boolean = False
    ''' <summary>
    ''' Field separator in guidance-page lines and service replies; initGuidanceParameter swaps it
    ''' for Chr(4) so that a single-character Split can be used.
    ''' </summary>
    Public Const DELIMITER As String = "~:~"
    Public Const testingWS As String = "http://192.168.18.56/PELDEVIO/stockRM.asmx"

    ''' <summary>
    ''' Created by iniWebService and then queried by isUpdateRequired; its Url is shown in the error
    ''' message if setup fails.
    ''' </summary>
    Public SATSws As Launcher.WebServ.StockRM

    ''' <summary>
    ''' Relative file name, so StartProcess launches it from the working directory, while
    ''' isUpdateRequired reads its version from the startup path.
    ''' </summary>
    Public programExe As String = "PELDEVIO.NET.exe"
    Public processName() As String = {"PELDEVIO.NET", "PELDEVIO.NET_Launcher"}
    ''' <summary>
    ''' Parallel to guidanceAddressDelayPenaltyArray: entry i is raced after an extra wait of entry
    ''' i ms. The first address is also the fallback whenever no race winner is known.
    ''' </summary>
    Public guidanceAddressArray() As String = {"http://guide.brokerage.example/ats/satsip.asp", "http://203.0.113.3/ats/satsip.asp"}
    Public guidanceAddressDelayPenaltyArray() As Integer = {0, 3000}
    ''' <summary>
    ''' Key into SOAPAddress; StartProcess replaces this default with getBrokerID before any lookup.
    ''' </summary>
    Public brokerID As String = "6825"
    ''' <summary>
    ''' Maps broker IDs to service URLs, filled from the first line of the guidance page.
    ''' </summary>
    Public SOAPAddress As Hashtable = New Hashtable
    Public userType As String = ""
    Public blockedUser() As String

    ''' <summary>
    ''' Used after launch to bring the started program's main window to the front.
    ''' </summary>
    Public Declare Function SetForegroundWindow Lib "user32" Alias "SetForegroundWindow" (ByVal hwnd As IntPtr) As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Races one clsGuidanceConnector thread per guidance address and keeps the first address that
    ''' answers. It then reads the guidance page from that address to fill SOAPAddress, userType and
    ''' blockedUser. It returns False only if that final read fails.
    ''' </summary>
    Public Function initGuidanceParameter() As Boolean
        Dim waitHandles(guidanceAddressArray.Length - 1) As AutoResetEvent
        Dim threads(guidanceAddressArray.Length - 1) As Thread
        ' The shared winner fields are reset before any thread starts, because connectors only
        ' write them while addressIsSet is False.
        clsGuidanceConnector.addressIsSet = False
        clsGuidanceConnector.successGuidanceAddress = ""
        Try
            For i As Integer = 0 To guidanceAddressArray.Length - 1
                waitHandles(i) = New AutoResetEvent(False)
                Dim conn As clsGuidanceConnector = New clsGuidanceConnector()
                conn.wh = waitHandles(i)
                conn.address = guidanceAddressArray(i)
                conn.delay = guidanceAddressDelayPenaltyArray(i)
                threads(i) = New Thread(AddressOf conn.connect)
            Next

            ' Threads are started only after every handle exists, so WaitAny never sees an empty
            ' slot.
            For i As Integer = 0 To guidanceAddressArray.Length - 1
                threads(i).Start()
            Next

            ' The waits share one 20 s budget; each WaitAny gets what is left, e.g. after 7 s it
            ' waits at most 13 s. Each connector signals once whether it succeeded or failed. The
            ' loop therefore ends when a winner is set, when time runs out, or after one wait per
            ' handle.
            Dim x As Integer = WaitHandle.WaitTimeout
            Dim waitStart As DateTime = DateTime.Now
            For n As Integer = 0 To waitHandles.Length - 1
                Dim remaining As Integer = Math.Max(0, 20000 - CInt((DateTime.Now - waitStart).TotalMilliseconds))
                x = WaitHandle.WaitAny(waitHandles, remaining, True)
                If x = WaitHandle.WaitTimeout OrElse clsGuidanceConnector.addressIsSet Then Exit For
            Next
            Thread.Sleep(500)
            ' Both branches and the Catch give the same result: if no connector set a winner, the
            ' first address is used, so successGuidanceAddress is never empty below.
            If x = WaitHandle.WaitTimeout Then
                If clsGuidanceConnector.addressIsSet = False Then
                    clsGuidanceConnector.addressIsSet = True
                    clsGuidanceConnector.successGuidanceAddress = guidanceAddressArray(0)
                End If
            Else
                If clsGuidanceConnector.addressIsSet = False Then
                    clsGuidanceConnector.addressIsSet = True
                    clsGuidanceConnector.successGuidanceAddress = guidanceAddressArray(0)
                End If
            End If
        Catch ex As Exception
            clsGuidanceConnector.addressIsSet = True
            clsGuidanceConnector.successGuidanceAddress = guidanceAddressArray(0)
        End Try

        Dim tryTime As Integer = 0
        Dim wb As WebClient = Nothing
        Dim sr As StreamReader = Nothing
        Try
            pbTask.PerformStep()
            wb = New WebClient()
            ' The page is expected to hold three lines. Line one has alternating key and value
            ' fields. For example, "6825~:~urlA~:~6835~:~urlB" gives two SOAPAddress entries. Line
            ' two is the user type, and line three holds the blocked users separated by DELIMITER.
            ' An odd field count makes Info(i + 1) go out of range and lands in the Catch.
            Dim sin As Stream = wb.OpenRead(clsGuidanceConnector.successGuidanceAddress)
            sr = New StreamReader(sin)
            Dim readLine As String = sr.ReadLine().Replace(DELIMITER, Chr(4))
            Dim Info() As String = readLine.Split(Chr(4))
            For i As Integer = 0 To Info.Length - 1 Step 2
                SOAPAddress(Info(i)) = Info(i + 1)
            Next
            userType = sr.ReadLine()
            readLine = sr.ReadLine()
            blockedUser = Split(readLine, DELIMITER)
            sr.Close()
            sr = Nothing
            wb.Dispose()
        Catch ex As WebException
            SOAPAddress(brokerID) = testingWS
            Return False
        Catch ex As Exception
            SOAPAddress(brokerID) = testingWS
            Return False
        Finally
            ' Closes the reader and client only if the success path has not already released and
            ' cleared them.
            If Not IsNothing(sr) Then sr.Close() : sr = Nothing
            If Not IsNothing(wb) Then wb.Dispose() : wb = Nothing
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Builds the service proxy and picks its URL. Around construction it sets HKCU Console
    ''' LoadConIme to 0 and restores the earlier value (default 1) in Finally. If the Console key is
    ''' missing, SetValue on Nothing throws and the function returns False.
    ''' </summary>
    Public Function iniWebService() As Boolean
        Dim consoleKey As RegistryKey = Nothing
        Dim oldLoadConIme As Object = 1
        Try
            pbTask.PerformStep()
            consoleKey = Registry.CurrentUser.OpenSubKey("Console", True)
            oldLoadConIme = consoleKey.GetValue("LoadConIme", 1)
            consoleKey.SetValue("LoadConIme", 0)

            SATSws = New Launcher.WebServ.StockRM
            If isTesting = True Then
                SATSws.Url = testingWS
            Else
                SATSws.Url = CStr(SOAPAddress(brokerID))
            End If

            Return True
        Catch ex As Exception
            Return False
        Finally
            If Not IsNothing(consoleKey) Then
                consoleKey.SetValue("LoadConIme", oldLoadConIme)
                consoleKey.Close()
            End If
        End Try
    End Function

    Public Function isUpdateRequired() As Boolean
        Try
            pbTask.PerformStep()
            Dim current As FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.StartupPath & "\" & programExe)
            Dim withMode As String = SATSws.GetLatestInfo("EXE")
            Dim temp() As String = Split(withMode, DELIMITER)
            Dim latestVersion As String = temp(0)
            Dim currVer() As String = Split(latestVersion, ".")

            ' A reply with n files has 1 + 2n fields, so the upper bound is n - 1; e.g. 5 fields
            ' give indices 0 and 1. A version-only reply gives bound -1, which means empty arrays
            ' and no downloads.
            ReDim filesDownloadPath(CInt((temp.Length - 1) / 2 - 1))
            ReDim filesSizeFromServer(filesDownloadPath.Length - 1)
            ReDim filesSize(filesDownloadPath.Length - 1)
            ReDim filesName(filesDownloadPath.Length - 1)

            For i As Integer = 0 To filesDownloadPath.Length - 1
                filesDownloadPath(i) = temp(2 * i + 1)
                filesSizeFromServer(i) = CLng(temp(2 * i + 2))
                ' The local name is the URL text after its last slash, later used relative to the
                ' working directory.
                filesName(i) = filesDownloadPath(i).Substring(filesDownloadPath(i).LastIndexOf("/") + 1)
            Next

            Dim updateRequired As Boolean = False

            If CInt(currVer(0)) > current.FileMajorPart Then
                updateRequired = True
            ElseIf CInt(currVer(0)) = current.FileMajorPart Then
                If CInt(currVer(1)) > current.FileMinorPart Then
                    updateRequired = True
                ElseIf CInt(currVer(1)) = current.FileMinorPart Then
                    If CInt(currVer(2)) > current.FileBuildPart Then
                        updateRequired = True
                    ElseIf CInt(currVer(2)) = current.FileBuildPart Then
                        If CInt(currVer(3)) > current.FilePrivatePart Then
                            updateRequired = True
                        End If
                    End If
                End If
            End If

            ' When no download follows, the bar takes the step here that downloadFiles would
            ' otherwise take.
            If updateRequired = False Then pbTask.PerformStep()
            Return updateRequired
        Catch ex As Exception
            ' A failure shows the exception and returns False, so StartProcess skips updating but
            ' still launches.
            MessageBox.Show(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' These four arrays are indexed by file and sized by isUpdateRequired. filesSize receives each
    ''' response's Content-Length during download.
    ''' </summary>
    Public filesDownloadPath() As String
    Public filesSizeFromServer() As Long
    Public filesSize() As Long
    Public filesName() As String
    ''' <summary>
    ''' Downloads every file to name.update and checks each size. Only if all downloads pass are the
    ''' originals replaced; otherwise every .update file is deleted. The result is kept in the
    ''' function-name variable.
    ''' </summary>
    Public Function downloadFiles() As Boolean
        Try
            pbTask.PerformStep()

            ' Holds 1026 bytes, but each read asks for at most bytesize (1024) bytes.
            Dim outbuf(1025) As Byte
            Dim bw As BinaryWriter
            Dim bytesize, bytes As Integer
            Dim br As BinaryReader
            downloadFiles = True

            For i As Integer = 0 To filesDownloadPath.Length - 1

                Dim hwr As HttpWebRequest
                hwr = DirectCast(HttpWebRequest.Create(filesDownloadPath(i)), HttpWebRequest)
                Dim hws As HttpWebResponse = DirectCast(hwr.GetResponse(), HttpWebResponse)

                ' A zero length marks the whole run as failed, but the file is still fetched.
                Dim length As Integer = CInt(hws.ContentLength)
                filesSize(i) = length
                If length = 0 Then
                    MessageBox.Show("Error in connecting! No file exists in server!")
                    downloadFiles = False
                End If
                bytesize = 1024
                Try
                    ' A relative path, so temporary files land in the current working directory.
                    Dim fs As FileStream = New FileStream(filesName(i) & ".update", FileMode.Create, FileAccess.Write, FileShare.None)
                    bw = New BinaryWriter(fs)
                    br = New BinaryReader(hws.GetResponseStream())
                    bytes = br.Read(outbuf, 0, bytesize)
                    Do While bytes > 0
                        bw.Write(outbuf, 0, bytes)
                        bw.Flush()
                        bytes = br.Read(outbuf, 0, bytesize)
                    Loop
                Finally
                    ' bw and br are declared outside the loop and reset to Nothing here, so a
                    ' later file never closes an earlier file's objects.
                    If Not IsNothing(bw) Then bw.Close() : bw = Nothing
                    If Not IsNothing(br) Then br.Close() : br = Nothing
                    If Not IsNothing(hws) Then hws.Close() : hws = Nothing
                End Try
                Dim fi As New FileInfo(filesName(i) & ".update")
                ' A file passes if its length matches either the response's Content-Length or the
                ' size the service reported. For example, with 2048 expected, a 2048-byte file
                ' passes and a 1500-byte file fails the run.
                If fi.Length <> filesSize(i) AndAlso fi.Length <> filesSizeFromServer(i) Then
                    downloadFiles = False
                End If
            Next


            ' Replacement starts only after every file has passed, so a failed run leaves old
            ' files untouched. Existing targets are deleted first because File.Move throws if the
            ' destination exists.
            If downloadFiles = True Then
                For i As Integer = 0 To filesName.Length - 1
                    If File.Exists(filesName(i) & ".update") Then
                        If File.Exists(filesName(i)) Then File.Delete(filesName(i))
                        Dim fi As FileInfo = New FileInfo(filesName(i) & ".update")
                        File.Move(filesName(i) & ".update", filesName(i))
                    End If
                Next
            Else
                pbTask.PerformStep()
                For i As Integer = 0 To filesName.Length - 1
                    If File.Exists(filesName(i) & ".update") Then
                        File.Delete(filesName(i) & ".update")
                    End If
                Next
            End If
        Catch ex As Exception
            downloadFiles = False
            MessageBox.Show(ex.ToString)
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Runs each downloaded .bat file hidden and without the shell, reading its redirected output
    ''' asynchronously. It waits up to 100 s per batch before starting the next; other files are
    ''' only replaced, never run.
    ''' </summary>
    Private Sub runFiles()
        Try
            pbTask.PerformStep()
            For i As Integer = 0 To filesName.Length - 1
                If filesName(i).EndsWith(".bat") Then
                    Dim start As New System.Diagnostics.ProcessStartInfo(filesName(i))
                    start.RedirectStandardOutput = True
                    start.WindowStyle = System.Diagnostics.ProcessWindowStyle.Hidden
                    start.UseShellExecute = False
                    Dim batchProcess As Process = Process.Start(start)
                    batchProcess.BeginOutputReadLine()
                    batchProcess.WaitForExit(100000)
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads key=value lines from CONFIG\SETTING.CFG; the last BrokerID line wins. It returns
    ''' "6835" if the CONFIG folder is missing or no line matches. OpenOrCreate creates an empty
    ''' file when the folder exists. A "BrokerID" line without "=" throws, and the Catch then
    ''' truncates the file to empty.
    ''' </summary>
    Private Function getBrokerID() As String
        Dim id As String = "6835"
        If Exists(Application.StartupPath & PATH_CONFIG) Then
            Dim fs As FileStream = New FileStream(Application.StartupPath & PATH_CONFIG & "\" & PATH_SETTING, FileMode.OpenOrCreate)
            Dim sr As StreamReader = New StreamReader(fs)
            Dim configs As String
            configs = sr.ReadLine()
            Try
                Do While Not IsNothing(configs)
                    Dim info() As String
                    info = Split(configs, "=")
                    If info(0).Equals("BrokerID") Then id = info(1)
                    configs = sr.ReadLine()
                Loop
                sr.Close()
            Catch ex As Exception
                sr.Close()
                fs = New FileStream(Application.StartupPath & PATH_CONFIG & "\" & PATH_SETTING, FileMode.Create)
                fs.Close()
            End Try
        End If
        Return id
    End Function

    Public Const PATH_CONFIG As String = "\CONFIG"
    Public Const PATH_SETTING As String = "SETTING.CFG"
    ''' <summary>
    ''' Runs on a background thread: resolve the broker ID, pick the guidance address, set up the
    ''' service, then check, download and run updates. The update steps run only if the service was
    ''' set up. Whatever fails, Finally launches programExe and closes this form through Invoke,
    ''' because this thread is not the UI thread.
    ''' </summary>
    Private Sub StartProcess()
        Try
            brokerID = getBrokerID()

            If initGuidanceParameter() = False Then MessageBox.Show("Error in getting guiding page")

            If iniWebService() = False Then
                MessageBox.Show("Error in loading webservice! " & SATSws.Url)
            Else
                If isUpdateRequired() = True Then
                    If downloadFiles() = True Then
                        Call runFiles()
                    End If
                End If
            End If
        Catch ex As Exception
        Finally
            Dim start As New ProcessStartInfo(programExe)
            Dim launchProcess As New Process
            launchProcess.StartInfo = start
            start.WindowStyle = System.Diagnostics.ProcessWindowStyle.Normal
            launchProcess.Start()
            ' The 200 ms pause gives the new process time to create its window before
            ' MainWindowHandle is read.
            Thread.Sleep(200)
            SetForegroundWindow(launchProcess.MainWindowHandle)
            Me.Invoke(New MethodInvoker(AddressOf Me.Close))
        End Try
    End Sub

    Private Delegate Sub _StartProcess()
    ''' <summary>
    ''' EndInvoke pairs with the BeginInvoke in frmMain_Load; the delegate comes back through
    ''' AsyncState.
    ''' </summary>
    Private Sub _StartProcessCallback(ByVal result As IAsyncResult)
        Dim ar As _StartProcess = CType(result.AsyncState, _StartProcess)
        ar.EndInvoke(result)
    End Sub

    Private Delegate Sub _increasingOpacity()
    Private Delegate Sub _setOpacity(ByVal value As Double)
    Private Sub setOpacity(ByVal value As Double)
        Me.Opacity = value
    End Sub
    ''' <summary>
    ''' Fades the form in from 0 to 1 in ten 0.1 steps, 100 ms apart, so about 1 s in total. Every
    ''' change goes through Invoke because this runs on a pool thread.
    ''' </summary>
    Private Sub increasingOpacity()
        Me.Invoke(New _setOpacity(AddressOf setOpacity), 0.0)
        For i As Integer = 0 To 9
            Me.Invoke(New _setOpacity(AddressOf setOpacity), Me.Opacity + 0.1)
            Thread.Sleep(100)
        Next
    End Sub

    ''' <summary>
    ''' Starts the fade and StartProcess together on delegate BeginInvoke threads, so the form stays
    ''' responsive while the update checks run.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Opacity = 1
        Dim opacityProcess As New _increasingOpacity(AddressOf increasingOpacity)
        Dim ar0 As IAsyncResult = opacityProcess.BeginInvoke(Nothing, Nothing)
        Dim runInBackground As New _StartProcess(AddressOf StartProcess)
        Dim ar1 As IAsyncResult = runInBackground.BeginInvoke(New AsyncCallback(AddressOf _StartProcessCallback), runInBackground)
    End Sub


End Class

''' <summary>
''' One instance per guidance address. The shared fields hold the single winner across all
''' instances, and the winner is the first instance that reads a line from its address.
''' </summary>
Public Class clsGuidanceConnector
    Public Shared addressIsSet As Boolean = False
    Public Shared successGuidanceAddress As String = ""
    Public wh As AutoResetEvent
    Public address As String = ""
    Public delay As Integer = 0

    Public Sub connect()
        Dim wb As WebClient = Nothing
        Dim sr As StreamReader = Nothing
        Try
            ' The delay is clamped to -500..10000, so the sleep lasts 0 to 10500 ms; e.g. a
            ' penalty of 3000 sleeps 3500 ms.
            If delay > 10000 Then
                delay = 10000
            ElseIf delay < -500 Then
                delay = -500
            End If
            Thread.Sleep(500 + delay)

            wb = New WebClient()
            Dim sin As Stream = wb.OpenRead(address)
            sr = New StreamReader(sin)
            Dim readLine As String = sr.ReadLine()

            ' Locking makes the check and set atomic, so only the first successful connector
            ' becomes the winner.
            SyncLock GetType(clsGuidanceConnector)
                If addressIsSet = False Then
                    successGuidanceAddress = address
                    addressIsSet = True
                End If
            End SyncLock

            wh.Set()
            sr.Close() : sr = Nothing
            wb.Dispose() : wb = Nothing
        Catch ex As Exception
            ' The handle is also set on failure, so initGuidanceParameter can move on instead of
            ' waiting out its full budget.
            wh.Set()
            If Not IsNothing(sr) Then sr.Close() : sr = Nothing
            If Not IsNothing(wb) Then wb.Dispose() : wb = Nothing
        End Try
    End Sub
End Class
