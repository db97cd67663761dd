' Runs each test as a user runs PELDEVIO.NET: in a program of its own, started in a fresh folder with
' the stand-in server beside it. In the xunit runner a test's first line, Program.InRunner(), starts this
' exe for that test and checks its outcome; in this exe the same test method then runs its body, which
' starts modGlobal.Main (Program.Start) and drives the forms on their own thread (Program.UI). Message
' boxes are read and answered as a user would (Program.Messages, Program.Answers).
Imports System.Collections.Generic
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Threading
Imports Xunit

Public Class Program

    Private Const TEST_VARIABLE As String = "PELDEVIO_TEST"
    Public Shared ReadOnly Messages As New List(Of String)
    Public Shared ReadOnly Answers As New Queue(Of DialogResult)
    Private Shared invoker As Control
    Private Shared mainThread As Thread

    ' Starts the calling test in a program of its own and checks that it passed; True in the runner,
    ' False in that program, where the test goes on. The program gets the command line made for the
    ' server, if any, and the server's update folder in PELDEVIO_UPDATES.
    Public Shared Function InRunner(Optional ByVal commandLine As Func(Of StandIn, String) = Nothing) As Boolean
        If Environment.GetEnvironmentVariable(TEST_VARIABLE) IsNot Nothing Then Return False
        Dim test As MethodBase = New StackFrame(1).GetMethod()
        Using server As New StandIn()
            Dim dir As String = StandIn.NewFolder()
            For Each folder As String In {StandIn.OutDir, Path.GetDirectoryName(GetType(Program).Assembly.Location)}
                For Each f As String In Directory.GetFiles(folder, "*", SearchOption.AllDirectories)
                    Dim target As String = Path.Combine(dir, f.Substring(folder.TrimEnd("/"c).Length + 1))
                    Directory.CreateDirectory(Path.GetDirectoryName(target))
                    File.Copy(f, target, True)
                Next
            Next
            Dim start As New ProcessStartInfo("mono", "PELDEVIONet.Tests.exe " & If(commandLine Is Nothing, "", commandLine(server))) With {.WorkingDirectory = dir, .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
            start.EnvironmentVariables(TEST_VARIABLE) = test.DeclaringType.FullName & " " & test.Name
            start.EnvironmentVariables("PELDEVIO_PORT") = server.Port.ToString()
            start.EnvironmentVariables("PELDEVIO_UPDATES") = server.UpdateDir
            start.EnvironmentVariables("MONO_IOMAP") = "all"
            Dim p As Process = Process.Start(start)
            Dim err As Threading.Tasks.Task(Of String) = p.StandardError.ReadToEndAsync()
            Dim out As Threading.Tasks.Task(Of String) = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(180000) Then p.Kill() : p.WaitForExit()
            Directory.Delete(dir, True)
            Assert.True(p.ExitCode = 0, out.Result & err.Result)
        End Using
        Return True
    End Function

    ' In the test's own program: runs the test named by the runner and ends with its outcome.
    Public Shared Sub Main()
        Dim name() As String = Environment.GetEnvironmentVariable(TEST_VARIABLE).Split(" "c)
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & Environment.GetEnvironmentVariable("PELDEVIO_PORT"), True)
        Dim code As Integer = 0
        Try
            Dim t As Type = Type.GetType(name(0))
            t.GetMethod(name(1)).Invoke(Activator.CreateInstance(t), Nothing)
        Catch ex As TargetInvocationException
            Console.WriteLine(ex.InnerException.ToString())
            Console.WriteLine("Messages shown: " & String.Join(" | ", Messages))
            code = 1
        End Try
        ' Ends at once, and the programs it started with it: Mono's finalizers of the forms' double
        ' buffers may throw at a normal exit.
        endPrograms(startedPrograms())
        Console.Out.Flush()
        _exit(code)
    End Sub

    <Runtime.InteropServices.DllImport("libc")>
    Private Shared Sub _exit(ByVal code As Integer)
    End Sub

    ' The program's folder (Application.StartupPath), where its CONFIG and logs are.
    Public Shared ReadOnly Property Folder As String
        Get
            Return AppDomain.CurrentDomain.BaseDirectory
        End Get
    End Property

    ' Writes CONFIG\<name> before the program starts.
    Public Shared Sub Config(ByVal name As String, ByVal ParamArray lines() As String)
        Directory.CreateDirectory(Path.Combine(Folder, "CONFIG"))
        File.WriteAllLines(Path.Combine(Folder, "CONFIG", name), lines)
    End Sub

    ' Starts modGlobal.Main on a UI thread of its own, as PELDEVIO.NET.exe does.
    Public Shared Sub Start()
        Dim ready As New ManualResetEvent(False)
        mainThread = New Thread(Sub()
                                    invoker = New Control()
                                    invoker.CreateControl()
                                    Dim answering As New Windows.Forms.Timer() With {.Interval = 100}
                                    AddHandler answering.Tick, AddressOf answerMessageBoxes
                                    answering.Start()
                                    ready.Set()
                                    modGlobal.Main()
                                End Sub)
        mainThread.SetApartmentState(ApartmentState.STA)
        mainThread.IsBackground = True
        mainThread.Start()
        ready.WaitOne()
    End Sub

    ' Whether modGlobal.Main has returned.
    Public Shared ReadOnly Property Ended As Boolean
        Get
            Return Not mainThread.IsAlive
        End Get
    End Property

    ' Reads each message box the program shows and answers it with the next of Answers, else with its
    ' first button (OK or Yes).
    Private Shared Sub answerMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible AndAlso f.DialogResult = DialogResult.None Then
                Dim text As String = CStr(field(f, "msgbox_text"))
                Dim buttons As MessageBoxButtons = CType(field(f, "msgbox_buttons"), MessageBoxButtons)
                SyncLock Messages
                    Messages.Add(text)
                    f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), If(buttons = MessageBoxButtons.YesNo OrElse buttons = MessageBoxButtons.YesNoCancel, DialogResult.Yes, DialogResult.OK))
                End SyncLock
                Exit For
            End If
        Next
    End Sub

    Private Shared Function field(ByVal f As Form, ByVal name As String) As Object
        Return f.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    ' Runs an action on the program's UI thread, as a user's click or key would.
    Public Shared Sub UI(ByVal action As Action)
        invoker.Invoke(action)
    End Sub

    Public Shared Function UI(Of T)(ByVal f As Func(Of T)) As T
        Return DirectCast(invoker.Invoke(f), T)
    End Function

    ' Starts an action on the program's UI thread without waiting for it, as a click that opens a
    ' modal dialog does.
    Public Shared Sub Post(ByVal action As Action)
        invoker.BeginInvoke(action)
    End Sub

    ' Starts with the settings given (the other config files empty) and logs in as ae01 in the full
    ' window (display 0) or the simple one (1).
    Public Shared Sub StartAs(ByVal display As Integer, ByVal ParamArray settings() As String)
        Config("SETTING.CFG", settings)
        For Each name As String In {"DEFINE.CFG", "STORED.CFG", "STOREDM.CFG", "OALERT.CFG", "SLIMIT.CFG", "ACCOUNT.CFG", "LAYOUT.CFG", "C1FGLAYOUT.CFG", "POSITIONS.CFG"}
            Config(name)
        Next
        Start()
        Login("ae01", "pass01", display)
    End Sub

    ' The rows of a grid from its first data row: the text of each cell, joined by "|".
    Public Shared Function Rows(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid) As String()
        Return UI(Function() Enumerable.Range(grid.Rows.Fixed, grid.Rows.Count - grid.Rows.Fixed).Select(Function(r) String.Join("|", Enumerable.Range(0, grid.Cols.Count).Select(Function(c) CStr(grid(r, c))))).ToArray())
    End Function

    ' Raises a control's event as the user's mouse or key does (its protected On<Event> method).
    Public Shared Sub Raise(ByVal c As Control, ByVal onEvent As String, ByVal e As EventArgs)
        c.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ' Sets a market value or pushes a record on the feed, as GET /feed?service=&key=&fid=&value= does.
    Public Shared Sub Feed(ByVal service As String, ByVal key As String, ByVal fid As Integer, ByVal value As String)
        Using w As New WebClient()
            w.DownloadString(String.Format("http://127.0.0.1:{0}/feed?service={1}&key={2}&fid={3}&value={4}", Environment.GetEnvironmentVariable("PELDEVIO_PORT"), service, key, fid, Uri.EscapeDataString(value)))
        End Using
    End Sub

    ' Waits until the condition, read on the UI thread, holds; fails after the time.
    Public Shared Sub WaitFor(ByVal condition As Func(Of Boolean), ByVal what As String, Optional ByVal seconds As Integer = 30)
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until UI(condition)
            Assert.False(Ended, "the program ended before: " & what)
            Assert.True(Now < until, "timed out waiting for: " & what)
            Thread.Sleep(100)
        Loop
    End Sub

    ' Waits until modGlobal.Main has returned; fails after the time.
    Public Shared Sub WaitForEnd(Optional ByVal seconds As Integer = 30)
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until Ended
            Assert.True(Now < until, "timed out waiting for the program to end")
            Thread.Sleep(100)
        Loop
    End Sub

    ' Logs in as a user does: user ID, then to the password box (the program then asks whether the user
    ' has the full version), the display (0 full, where the user has it, or 1 simple), Confirm, Accept
    ' on the disclaimer, Confirm on the system message; then waits for the trading window (frmFull, or
    ' frmSimple in simple mode).
    Public Shared Sub Login(ByVal user As String, ByVal password As String, Optional ByVal display As Integer = 0)
        WaitFor(Function() fLogin.Visible, "the login window")
        UI(Sub()
               fLogin.txtUserID.Focus()
               fLogin.txtUserID.Text = user
               fLogin.txtPassword.Focus()
               fLogin.txtPassword.Text = password
               If fLogin.cbbTeletext.Enabled Then fLogin.cbbTeletext.SelectedIndex = display
               fLogin.btnConfirm.PerformClick()
           End Sub)
        WaitFor(Function() fDisclaimer.Visible, "the disclaimer")
        UI(Sub() fDisclaimer.btnAccept.PerformClick())
        WaitFor(Function() fMessage.Visible, "the system message")
        UI(Sub() fMessage.btnConfirm.PerformClick())
        WaitFor(Function() fFull.Visible OrElse fSimple.Visible, "the trading window", 60)
    End Sub

    ' The command lines (the program run by mono and its arguments, joined by spaces) of the programs
    ' the program has started, once there is one; each is ended.
    Public Shared Function Started() As String()
        WaitFor(Function() startedPrograms().Length > 0, "a program started")
        Dim programs() As String = startedPrograms()
        Started = programs.Select(Function(d) String.Join(" ", proc(d, "cmdline").TrimEnd(Chr(0)).Split(Chr(0)).Skip(1))).ToArray()
        endPrograms(programs)
    End Function

    ' The /proc folders of the programs started from this one (they have its PELDEVIO_PORT).
    Private Shared Function startedPrograms() As String()
        Dim mark As String = Chr(0) & "PELDEVIO_PORT=" & Environment.GetEnvironmentVariable("PELDEVIO_PORT") & Chr(0)
        Dim self As String = CStr(Process.GetCurrentProcess().Id)
        Return Directory.GetDirectories("/proc").Where(Function(d) IsNumeric(Path.GetFileName(d)) AndAlso Path.GetFileName(d) <> self AndAlso proc(d, "cmdline").Contains(".exe") AndAlso (Chr(0) & proc(d, "environ")).Contains(mark)).ToArray()
    End Function

    Private Shared Sub endPrograms(ByVal programs() As String)
        For Each d As String In programs
            Try
                Process.GetProcessById(CInt(Path.GetFileName(d))).Kill()
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Shared Function proc(ByVal d As String, ByVal name As String) As String
        Try
            Return File.ReadAllText(Path.Combine(d, name))
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ' The errors the program has logged (its error log less the date line).
    Public Shared Function ErrorLog() As String()
        Dim logs() As String = Directory.GetFiles(Folder, "Error_*.log")
        Return If(logs.Length = 0, {}, File.ReadAllLines(logs(0)).Where(Function(l) l <> Now.ToString("MMddyyyy")).ToArray())
    End Function

End Class
