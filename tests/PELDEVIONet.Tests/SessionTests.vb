Imports System.IO
Imports Xunit

' The session jobs: log in, the extended session, the disclaimer and message, change password, the
' choices at login, the heartbeat, the program's own update and exit (jobs J1-J8).
Public Class SessionTests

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
        Assert.Equal({9, 8, 3, 2}, {tradableStock.Count, futuresMonth.Count, cIPO.Count, warrantIssuer.Count})
        Assert.Equal("滙豐控股", ChineseStockList(1).sctyN)
        Assert.Equal("PEAK SECURITIES", cBkr.getBroker("2842").EngName)
        Assert.Equal("25712.18", cDCr.getRecord(Nothing, "HKFEFeed", "HSI_INDEX", 3))
        Assert.Equal(0.01, cSpd.getUpSpread(5))
        Program.WaitFor(Function() Not fFull.CtlOrder1.labS.Visible AndAlso Not fFull.CtlOrder1.labO.Visible AndAlso Not fFull.CtlOrder1.labF.Visible, "the feed lights")
    End Sub

End Class
