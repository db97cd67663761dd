Imports System.IO
Imports System.Reflection.Emit
Imports Xunit

' The session jobs: log in, the extended session, the disclaimer and message, change password, the
' choices at login, the heartbeat, the program's own update and exit.
Public Class SessionTests

    ' Another client of the server at the program's address (another user's PC, or the back office).
    Private Shared Function Client(ByVal url As String) As WebServ.StockRM
        Return New WebServ.StockRM() With {.Url = url, .CookieContainer = New Net.CookieContainer()}
    End Function

    ' Types the user ID and password into the login window and confirms; returns the message shown.
    Private Shared Function Refused(ByVal user As String, ByVal password As String) As String
        Dim shown As Integer = Program.Messages.Count
        Program.UI(Sub()
                       fLogin.txtUserID.Text = user
                       fLogin.txtPassword.Text = password
                       fLogin.btnConfirm.PerformClick()
                   End Sub)
        Return Program.Messages.Skip(shown).FirstOrDefault()
    End Function

    <Fact>
    Public Sub LoginLoadsTheStartDataAndOpensTheFullWindow()
        If Program.InRunner() Then Return
        Program.Start()
        Program.Login("ae01", "pass01")

        Assert.True(Program.UI(Function() fFull.Visible))
        Assert.Equal("ae01", userID)
        Assert.Equal(1, userType)
        Assert.Equal({"C1001", "C1002", "M1003", "C1004"}, cAct.keys.Cast(Of String).ToArray())
        Assert.Equal("IPMLDSN", permission)
        Assert.Equal({26, 8, 4, 2}, {tradableStock.Count, futuresMonth.Count, cIPO.Count, warrantIssuer.Count})
        Assert.Equal("滙豐控股", ChineseStockList(1).sctyN)
        Assert.Equal("PEAK SECURITIES", cBkr.getBroker("2842").EngName)
        Assert.Equal("25712.18", cDCr.getRecord(Nothing, "HKFEFeed", "HSI_INDEX", FID_HKFE_PrevClose))
        Assert.Equal(0.01, cSpd.getUpSpread(5))
        Program.WaitFor(Function() Not fFull.CtlOrder1.labS.Visible AndAlso Not fFull.CtlOrder1.labO.Visible AndAlso Not fFull.CtlOrder1.labF.Visible, "the feed lights")
    End Sub

    ' Wrong password, a blocked prefix, a suspended user, a user logged in elsewhere or on F1 today,
    ' and a supervisor over the internet each keep the login window with their message.
    <Fact>
    Public Sub LoginRefusals()
        If Program.InRunner() Then Return
        Program.Start()
        Program.WaitFor(Function() fLogin.Visible, "the login window")
        Client(SATSws.Url).CheckLogin("dl01", "pass04", "ANOTHER-PC")

        Assert.Equal(linvalidPassword(1), Refused("ae01", "wrong1"))
        Assert.Equal(luserBlocked(1), Refused("BLK01", "pass01"))
        Assert.Equal(laccountSuspend(1), Refused("ae09", "pass09"))
        Assert.Equal(lmultipleLogin(1), Refused("dl01", "pass04"))
        Assert.Equal(lhaveF1Login(1), Refused("ae05", "pass05"))
        Assert.Equal("Supervisor is not allowed to access via internet.", Refused("sv01", "pass00"))
        Assert.True(Program.UI(Function() fLogin.Visible AndAlso fLogin.btnConfirm.Enabled AndAlso fLogin.txtUserID.Text = ""))
        Assert.False(fDisclaimer.Visible)
    End Sub

    <Fact>
    Public Sub ExtendedSessionOpensTheGreyMarketWindow()
        If Program.InRunner() Then Return
        Program.Start()
        Program.WaitFor(Function() fLogin.Visible, "the login window")
        Program.UI(Sub() fLogin.rbExtendedSession.Checked = True)
        Program.Login("ae01", "pass01")

        Assert.EndsWith("/cyrirelats/ats.asmx", SATSws.Url)
        Assert.Equal({"PFeeder", "PADV", "LD"}, {SEHKFeed, STKADV, permission})
        Assert.Equal(26, defineListGrey.Count)
        Assert.True(Program.UI(Function() fFull.Visible))
    End Sub

    ' The grey-market window starts: PELDEVIO.NET.exe user~:~token logs in to the extended session
    ' by itself, while the user stays logged in to the normal one.
    <Fact>
    Public Sub CommandLineLogsInToTheExtendedSession()
        If Program.InRunner(Function(server)
                                Dim normal As WebServ.StockRM = Client("http://127.0.0.1:" & server.Port & "/PELDEVIO/stockRM.asmx")
                                normal.CheckLogin("ae01", "pass01", "PC")
                                Return "ae01~:~" & normal.GetEncryptStr("ae01")
                            End Function) Then Return
        Program.Start()
        Program.WaitFor(Function() fDisclaimer.Visible, "the disclaimer")
        Program.UI(Sub() fDisclaimer.btnAccept.PerformClick())
        Program.WaitFor(Function() fMessage.Visible, "the system message")
        Program.UI(Sub() fMessage.btnConfirm.PerformClick())
        Program.WaitFor(Function() fFull.Visible, "the trading window", 60)

        Assert.Equal({"ae01", "PFeeder", "PADV"}, {userID, SEHKFeed, STKADV})
        Assert.EndsWith("/cyrirelats/ats.asmx", SATSws.Url)
    End Sub

    ' Without the grey-market permission the command-line login is refused.
    <Fact>
    Public Sub CommandLineLoginNeedsTheGreyMarketPermission()
        If Program.InRunner(Function(server)
                                Dim normal As WebServ.StockRM = Client("http://127.0.0.1:" & server.Port & "/PELDEVIO/stockRM.asmx")
                                normal.CheckLogin("ae02", "pass02", "PC")
                                Return "ae02~:~" & normal.GetEncryptStr("ae02")
                            End Function) Then Return
        Program.Start()
        Program.WaitFor(Function() Program.Messages.Contains("No Permission To Trade Cyrirel Mart"), "the refusal")
        Assert.True(Program.UI(Function() fLogin.Visible AndAlso Not fDisclaimer.Visible))
    End Sub

    <Fact>
    Public Sub DisclaimerAndMessageInTheChosenLanguage()
        If Program.InRunner() Then Return
        Program.Start()
        Program.WaitFor(Function() fLogin.Visible, "the login window")
        Program.UI(Sub() fLogin.rbSimplify.Checked = True)
        Program.Login("ae01", "pass01")

        Assert.StartsWith("风险披露及免责声明" & vbCrLf & vbCrLf & "证券价格", Program.UI(Function() fDisclaimer.labDisclaimer.Text))
        Assert.Equal(laccept(2), Program.UI(Function() fDisclaimer.btnAccept.Text))
        Assert.StartsWith("系统信息" & vbCrLf, Program.UI(Function() fMessage.labMessage.Text))
    End Sub

    <Fact>
    Public Sub RejectingTheDisclaimerEndsTheProgram()
        If Program.InRunner() Then Return
        Program.Start()
        Program.WaitFor(Function() fLogin.Visible, "the login window")
        Assert.Null(Refused("ae01", "pass01"))
        Program.WaitFor(Function() fDisclaimer.Visible, "the disclaimer")
        Program.UI(Sub() fDisclaimer.btnCancel.PerformClick())

        Program.WaitForEnd()
        Assert.False(fMessage.Visible OrElse fFull.Visible OrElse fSimple.Visible)
    End Sub

    ' New passwords that differ or are shorter than 6, or a wrong old password, change nothing; then
    ' the password is changed and the next login takes the new one only.
    <Fact>
    Public Sub ChangePassword()
        If Program.InRunner() Then Return
        Program.Start()
        Program.WaitFor(Function() fLogin.Visible, "the login window")
        Dim change = Function(old As String, new1 As String, new2 As String) As String
                         Program.UI(Sub()
                                        fLogin.cbChangePassword.Checked = True
                                        fLogin.txtNewPassword.Text = new1
                                        fLogin.txtNewPasswordConfirm.Text = new2
                                    End Sub)
                         Return Refused("ae01", old)
                     End Function
        Assert.Equal(lnewPwdNotMatch(1), change("pass01", "secret9", "secret8"))
        Assert.Equal(lnewPwdNotMatch(1), change("pass01", "abc12", "abc12"))
        Assert.Equal(lpasswordChangeFailed(1), change("wrong1", "secret9", "secret9"))
        Assert.Equal(lpasswordChanged(1), change("pass01", "secret9", "secret9"))

        Program.UI(Sub() fLogin.cbChangePassword.Checked = False)
        Assert.Equal(linvalidPassword(1), Refused("ae01", "pass01"))
        Program.Login("ae01", "secret9")
        Assert.Equal("secret9", password)
    End Sub

    ' Broker 6825, English and a user with the simple version only: the simple window, in English,
    ' with broker 6825's order feed.
    <Fact>
    Public Sub BrokerLanguageAndSimpleDisplay()
        If Program.InRunner() Then Return
        Program.Start()
        Program.WaitFor(Function() fLogin.Visible, "the login window")
        Program.UI(Sub()
                       fLogin.cbbBroker.SelectedItem = "6825"
                       GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(fLogin.cbbBroker, {EventArgs.Empty})
                       fLogin.rbEnglish.Checked = True
                   End Sub)
        Assert.Equal(lconfirm(0), Program.UI(Function() fLogin.btnConfirm.Text))
        Program.Login("ae02", "pass02", 0)

        Assert.True(Program.UI(Function() fSimple.Visible AndAlso Not fFull.Visible))
        Assert.Equal({"6825", "STKADV25", "Q"}, {brokerID, STKADV, userLocation})
        Assert.Equal({"C2001", "C2002", "M2003"}, cAct.keys.Cast(Of String).ToArray())
        Assert.Equal(laccept(0), Program.UI(Function() fDisclaimer.btnAccept.Text))
    End Sub

    ' The heartbeat finds the login gone (ended by the back office) and logs in again; a red light on
    ' the order panel logs in again when clicked.
    <Fact>
    Public Sub HeartbeatAndTheRedLightLogInAgain()
        If Program.InRunner() Then Return
        Program.Start()
        Program.Login("ae01", "pass01")
        Dim office As WebServ.StockRM = Client(SATSws.Url)
        tmrHeartbeat.Interval = 1000
        office.LogOut("ae01")

        Program.WaitFor(Function() Program.ErrorLog().Any(Function(l) l.EndsWith("Session expired.")), "the heartbeat")
        Program.WaitFor(Function() SATSws.GetHeartBeat() = "T", "the new login")
        Assert.Equal("X", office.CheckLogin("ae01", "pass01", "PC"))

        tmrHeartbeat.Stop()
        office.LogOut("ae01")
        Program.UI(Sub()
                       fFull.CtlOrder1.labW.BackColor = COLOR_WARNING_RED
                       GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(fFull.CtlOrder1.labW, {EventArgs.Empty})
                   End Sub)
        Assert.Equal(COLOR_SAFETY_GREEN, Program.UI(Function() fFull.CtlOrder1.labW.BackColor))
        Assert.Equal("X", office.CheckLogin("ae01", "pass01", "PC"))
    End Sub

    ' A newer Launcher.exe on the server: it is downloaded in place of the old one, the program says so
    ' and ends without a login.
    <Fact>
    Public Sub NewerLauncherIsInstalledAndTheProgramEnds()
        If Program.InRunner() Then Return
        Dim dir As String = Directory.CreateDirectory(Path.Combine(Environment.GetEnvironmentVariable("PELDEVIO_UPDATES"), "LAUNCHER")).FullName
        Dim ab As AssemblyBuilder = AppDomain.CurrentDomain.DefineDynamicAssembly(New Reflection.AssemblyName("Launcher"), AssemblyBuilderAccess.Save, dir)
        ab.SetCustomAttribute(New CustomAttributeBuilder(GetType(Reflection.AssemblyFileVersionAttribute).GetConstructor({GetType(String)}), New Object() {"9.0.0.1"}))
        ab.DefineVersionInfoResource()
        ab.DefineDynamicModule("Launcher.exe", "Launcher.exe")
        ab.Save("Launcher.exe")
        Program.Start()

        Program.WaitForEnd(60)
        Assert.Contains(lcriticalUpdate(1), Program.Messages)
        Assert.Equal("9.0.0.1", FileVersionInfo.GetVersionInfo(Path.Combine(Program.Folder, "Launcher.exe")).FileVersion)
        Assert.Empty(Directory.GetFiles(Program.Folder, "*.update"))
        Assert.False(fLogin.Visible)
    End Sub

    ' Closing the main window asks first: No keeps it; Yes saves the settings and layout, logs out and
    ' releases the feed.
    <Fact>
    Public Sub ExitSavesTheConfigLogsOutAndReleasesTheFeed()
        If Program.InRunner() Then Return
        Program.Start()
        Program.Login("ae01", "pass01")
        Program.WaitFor(Function() cDCr.getStatus("SEHKFeed") = 1, "the feed")
        Program.Answers.Enqueue(DialogResult.No)
        Program.UI(Sub() fFull.Close())
        Assert.True(Program.UI(Function() fFull.Visible))

        Program.UI(Sub() fFull.Close())
        Program.WaitForEnd()
        Assert.Equal(2, Program.Messages.Where(Function(m) m = lexitConfirmation(1)).Count())
        Assert.Contains("langCode=1", File.ReadAllLines(Path.Combine(Program.Folder, "CONFIG", "SETTING.CFG")))
        Assert.Contains("fFull~:~CtlPositions1~:~c1fgPositions~:~", File.ReadAllText(Path.Combine(Program.Folder, "CONFIG", "C1FGLAYOUT.CFG")))
        Assert.Equal(0, cDCr.getStatus("SEHKFeed"))
        Threading.Thread.Sleep(1000)
        Assert.Equal("1", Client(SATSws.Url).CheckLogin("ae01", "pass01", "PC"))
    End Sub

End Class
