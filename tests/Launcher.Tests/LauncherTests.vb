Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Reflection.Emit
Imports Xunit

Public Class LauncherTests

    ' The launcher's whole job, as a user starts it: guidance page, StockRM URL, GetLatestInfo("EXE"),
    ' the offered files downloaded and put in place, then PELDEVIO.NET.exe started.
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub StartUpdatesWhenOfferedThenStartsTheProgram(ByVal offered As Boolean)
        Using server As New StandIn()
            Dim app As String = StandIn.NewFolder()
            For Each f As String In {"Launcher.exe", "System.Resources.Extensions.dll", "System.Memory.dll", "System.Buffers.dll", "System.Numerics.Vectors.dll", "System.Runtime.CompilerServices.Unsafe.dll", "libuser32.so"}
                File.Copy(Path.Combine(StandIn.OutDir, f), Path.Combine(app, f))
            Next
            server.WriteConfig("Launcher.exe", app)
            MakeProgram(app, "1.0.0.0")
            If offered Then MakeProgram(Directory.CreateDirectory(Path.Combine(server.UpdateDir, "EXE")).FullName, "1.0.0.2")

            Dim p As Process = Process.Start(New ProcessStartInfo("mono", "Launcher.exe") With {.WorkingDirectory = app, .UseShellExecute = False})
            Assert.True(p.WaitForExit(60000), "the launcher ended")
            For i As Integer = 1 To 100
                If File.Exists(Path.Combine(app, "started.txt")) Then Exit For
                Threading.Thread.Sleep(100)
            Next

            Dim expected As String = If(offered, "1.0.0.2", "1.0.0.0")
            Assert.Equal(expected, FileVersionInfo.GetVersionInfo(Path.Combine(app, "PELDEVIO.NET.exe")).FileVersion)
            Assert.Equal(expected, File.ReadAllText(Path.Combine(app, "started.txt")))
            Assert.Empty(Directory.GetFiles(app, "*.update"))
            Directory.Delete(app, True)
        End Using
    End Sub

    ' No guidance page reachable: the launcher falls back to testingWS and downloads nothing.
    <Fact>
    Public Sub NoGuidancePageTakesTheTestingAddress()
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Console")
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & StandIn.FreePort())
        Dim f As New Launcher.frmMain()
        Assert.False(f.initGuidanceParameter())
        Assert.True(f.iniWebService())
        Assert.Equal(Launcher.frmMain.testingWS, f.SATSws.Url)
        Assert.Empty(Directory.GetFiles(Directory.GetCurrentDirectory(), "*.update"))
    End Sub

    ' The first guidance host refuses at once and the second answers: its page is read.
    <Fact>
    Public Sub FirstGuidanceHostDownTakesTheSecond()
        Using server As New StandIn()
            WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & server.Port, True)
            Dim f As New Launcher.frmMain()
            f.guidanceAddressArray = New String() {"http://127.0.0.1:" & StandIn.FreePort() & "/ats/satsip.asp", "http://guide.brokerage.example/ats/satsip.asp"}
            Assert.True(f.initGuidanceParameter())
            Assert.Equal("http://127.0.0.1:" & server.Port & "/PELDEVIO/stockRM.asmx", f.SOAPAddress(f.brokerID))
        End Using
    End Sub

    ' A program of the test's own in PELDEVIO.NET.exe's place (the real one is the trading client): it writes its
    ' file version to started.txt in the folder it is started in.
    Private Shared Sub MakeProgram(ByVal dir As String, ByVal version As String)
        Dim ab As AssemblyBuilder = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName("PELDEVIO.NET"), AssemblyBuilderAccess.Save, dir)
        ab.SetCustomAttribute(New CustomAttributeBuilder(GetType(AssemblyFileVersionAttribute).GetConstructor({GetType(String)}), New Object() {version}))
        ab.DefineVersionInfoResource()
        Dim tb As TypeBuilder = ab.DefineDynamicModule("PELDEVIO.NET.exe", "PELDEVIO.NET.exe").DefineType("Program")
        Dim main As MethodBuilder = tb.DefineMethod("Main", MethodAttributes.Public Or MethodAttributes.Static, Nothing, {GetType(String())})
        Dim il As ILGenerator = main.GetILGenerator()
        il.Emit(OpCodes.Ldstr, "started.txt")
        il.Emit(OpCodes.Ldstr, version)
        il.Emit(OpCodes.Call, GetType(File).GetMethod("WriteAllText", {GetType(String), GetType(String)}))
        il.Emit(OpCodes.Ret)
        tb.CreateType()
        ab.SetEntryPoint(main)
        ab.Save("PELDEVIO.NET.exe")
    End Sub

End Class
