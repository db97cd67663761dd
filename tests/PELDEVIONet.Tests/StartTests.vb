Imports System.IO
Imports Xunit

' The start (modGlobal.Main): config files, guidance page, web service, then the login window.
Public Class StartTests

    ''' <summary>
    ''' English and broker 6835 come from SETTING.CFG; the other nine files exist but are empty,
    ''' which must not raise the missing-config message.
    ''' </summary>
    <Fact>
    Public Sub StartReadsTheConfigAndOpensTheLogin()
        If Program.InRunner() Then Return
        Program.Config("SETTING.CFG", "langCode=0", "BrokerID=6835")
        For Each name As String In {"DEFINE.CFG", "STORED.CFG", "STOREDM.CFG", "OALERT.CFG", "SLIMIT.CFG", "ACCOUNT.CFG", "LAYOUT.CFG", "C1FGLAYOUT.CFG", "POSITIONS.CFG"}
            Program.Config(name)
        Next
        ' The first guidance host refuses at once, so the second one's page is read.
        guidanceAddressArray(0) = "http://127.0.0.1:" & StandIn.FreePort() & "/ats/satsip.asp"
        ' The first guidance address points at a free port with no listener, so the connection is
        ' refused at once and the second address is used.
        Program.Start()
        Program.WaitFor(Function() fLogin.Visible, "the login window")

        Assert.DoesNotContain("cannot get config file. Default setting will be used.", Program.Messages)
        Assert.Equal("6835", brokerID)
        ' The service address read from the guidance page carries the port given in PELDEVIO_PORT.
        Assert.Equal("http://127.0.0.1:" & Environment.GetEnvironmentVariable("PELDEVIO_PORT") & "/PELDEVIO/stockRM.asmx", SATSws.Url)
        ' Broker items are sorted before comparing, so only their set is checked, not their order
        ' in the list.
        Assert.Equal({"6825", "6835"}, Program.UI(Function() fLogin.cbbBroker.Items.Cast(Of String).OrderBy(Function(b) b).ToArray()))
        Assert.Equal(lconfirm(0), Program.UI(Function() fLogin.btnConfirm.Text))
        Assert.Empty(Program.ErrorLog())
    End Sub

    ''' <summary>
    ''' With no config files at all, the start reports it, falls back to langCode 1 and labels
    ''' Confirm in that language.
    ''' </summary>
    <Fact>
    Public Sub StartWithoutConfigTakesTheDefaults()
        If Program.InRunner() Then Return
        Program.Start()
        Program.WaitFor(Function() fLogin.Visible, "the login window")

        Assert.Contains("cannot get config file. Default setting will be used.", Program.Messages)
        Assert.Equal(1, langCode)
        Assert.Equal(lconfirm(1), Program.UI(Function() fLogin.btnConfirm.Text))
        Assert.Empty(Program.ErrorLog())
    End Sub

End Class
