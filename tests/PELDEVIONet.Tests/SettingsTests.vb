Imports System.IO
Imports Xunit

' Settings (J48: ctlSetting in frmFull and frmSimpleSetting) and the simple-mode windows (frmSimple's
' button bar), kept in CONFIG\SETTING.CFG, ACCOUNT.CFG, LAYOUT.CFG and C1FGLAYOUT.CFG by modFiles.
Public Class SettingsTests

    Private Shared Sub configFiles(ByVal ParamArray except() As String)
        For Each name As String In {"SETTING.CFG", "DEFINE.CFG", "STORED.CFG", "STOREDM.CFG", "OALERT.CFG", "SLIMIT.CFG", "ACCOUNT.CFG", "LAYOUT.CFG", "C1FGLAYOUT.CFG", "POSITIONS.CFG"}.Except(except)
            Program.Config(name)
        Next
    End Sub

    Private Shared Function configFile(ByVal name As String) As String()
        Return File.ReadAllLines(Path.Combine(Program.Folder, "CONFIG", name))
    End Function

    ' The exit ends modGlobal.Main; its thread is then gone, so this waits without Program.UI.
    Private Shared Sub waitForTheEnd()
        Dim until As Date = Now.AddSeconds(30)
        Do Until Program.Ended
            Assert.True(Now < until, "timed out waiting for the program to end")
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    <Fact>
    Public Sub SettingAndLayoutFilesThatFailTheirCheckAreEmptied()
        If Program.InRunner() Then Return
        configFiles("SETTING.CFG", "LAYOUT.CFG")
        Program.Config("SETTING.CFG", "SpreadLimit=9", "checkTradeLimit=maybe")
        Program.Config("LAYOUT.CFG", "fSimple~:~300~:~10~:~168~:~75~:~True", "fSimpleNews~:~400~:~300~:~500~:~350")
        Program.Start()
        Program.WaitFor(Function() fLogin.Visible, "the login window")

        Assert.Contains("Setting file is colapsed. Default setting will be used.", Program.Messages)
        Assert.Contains("Layout file is colasped. Layout is reset.", Program.Messages)
        Assert.Empty(configFile("SETTING.CFG"))
        Assert.Empty(configFile("LAYOUT.CFG"))
        Assert.Equal(9, SpreadLimit)
        Assert.True(checkTradeLimit)

        ' The exit writes the settings back; the layout stays reset.
        Program.UI(Sub() fLogin.btnCancel.PerformClick())
        waitForTheEnd()
        Assert.Contains("SpreadLimit=9", configFile("SETTING.CFG"))
        Assert.Empty(configFile("LAYOUT.CFG"))
    End Sub

End Class
