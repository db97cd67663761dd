Imports System.IO
Imports Xunit

' Settings (ctlSetting in frmFull and frmSimpleSetting) and the simple-mode windows (frmSimple's
' button bar), kept in CONFIG\SETTING.CFG, ACCOUNT.CFG, LAYOUT.CFG and C1FGLAYOUT.CFG by modFiles.
Public Class SettingsTests

    ''' <summary>
    ''' Calls Program.Config with no lines for each of the ten config files except the names passed
    ''' in, which the caller then writes with its own lines; Except compares names exactly, so a
    ''' name not in the list changes nothing.
    ''' </summary>
    Private Shared Sub configFiles(ByVal ParamArray except() As String)
        For Each name As String In {"SETTING.CFG", "DEFINE.CFG", "STORED.CFG", "STOREDM.CFG", "OALERT.CFG", "SLIMIT.CFG", "ACCOUNT.CFG", "LAYOUT.CFG", "C1FGLAYOUT.CFG", "POSITIONS.CFG"}.Except(except)
            Program.Config(name)
        Next
    End Sub

    ''' <summary>
    ''' Reads back what the program left in CONFIG under Program.Folder; an empty file gives an
    ''' empty array, which Assert.Empty accepts.
    ''' </summary>
    Private Shared Function configFile(ByVal name As String) As String()
        Return File.ReadAllLines(Path.Combine(Program.Folder, "CONFIG", name))
    End Function

    ' Clicks as a user does until the click has taken effect: a message box shown from a worker thread
    ' (the order panel's account lookup) disables the window meanwhile, and a click then does nothing.
    Private Shared Sub click(ByVal b As Button, ByVal done As Func(Of Boolean))
        ' The predicate is both the action and the check: each poll clicks only while done is
        ' false, so a click that has taken effect is never repeated, which matters for toggle
        ' buttons where a second click would undo the first.
        Program.WaitFor(Function()
                            If Not done() Then b.PerformClick()
                            Return done()
                        End Function, b.Name)
    End Sub

    ''' <summary>
    ''' SETTING.CFG holds a valid SpreadLimit and a checkTradeLimit that is not a Boolean;
    ''' LAYOUT.CFG's fSimpleNews line has five fields against fSimple's six; both files are reported
    ''' and emptied at the start.
    ''' </summary>
    <Fact>
    Public Sub SettingAndLayoutFilesThatFailTheirCheckAreEmptied()
        If Program.InRunner() Then Return
        configFiles("SETTING.CFG", "LAYOUT.CFG")
        Program.Config("SETTING.CFG", "SpreadLimit=9", "checkTradeLimit=maybe")
        Program.Config("LAYOUT.CFG", "fSimple~:~300~:~10~:~168~:~75~:~True", "fSimpleNews~:~400~:~300~:~500~:~350")
        ' ACCOUNT.CFG is empty, as a failed check leaves it: its backup keeps the accounts.
        Program.Config("ACCOUNT2.CFG", "BOB~:~C1001~:~555 0101~:~Bob Chan")
        Program.Start()
        Program.WaitFor(Function() fLogin.Visible, "the login window")
        ' The backup account file is left as written by the start.
        Assert.Equal({"BOB~:~C1001~:~555 0101~:~Bob Chan"}, configFile("ACCOUNT2.CFG"))

        Assert.Contains("Setting file is colapsed. Default setting will be used.", Program.Messages)
        Assert.Contains("Layout file is colasped. Layout is reset.", Program.Messages)
        Assert.Empty(configFile("SETTING.CFG"))
        Assert.Empty(configFile("LAYOUT.CFG"))
        ' SpreadLimit=9 is still applied though the file is emptied, while checkTradeLimit ends up
        ' True rather than the unreadable "maybe".
        Assert.Equal(9, SpreadLimit)
        Assert.True(checkTradeLimit)

        ' The exit writes the settings back; the layout stays reset.
        Program.UI(Sub() fLogin.btnCancel.PerformClick())
        Program.WaitForEnd()
        ' SpreadLimit=9 comes back at exit because the value read before the emptying is what gets
        ' saved.
        Assert.Contains("SpreadLimit=9", configFile("SETTING.CFG"))
        Assert.Empty(configFile("LAYOUT.CFG"))
    End Sub

    <Fact>
    Public Sub SettingsComeFromTheFilesAndConfirmedOnesAreSavedAtExit()
        If Program.InRunner() Then Return
        configFiles("SETTING.CFG", "ACCOUNT.CFG")
        Program.Config("SETTING.CFG", "quickQty=1~:~2~:~3~:~4~:~5~:~+1~:~+10~:~-1~:~-10~:~$50K", "checkTradeLimit=False", "TradeLimit=250000", "SpreadLimit=7", "popDone=False", "langCode=0", "includeOutstanding=False")
        Program.Config("ACCOUNT.CFG", "BOB~:~C1001~:~555 0101~:~Bob Chan", "ANN~:~C1002~:~555 0102~:~Ann Lee")
        Program.Start()
        Program.Login("ae01", "pass01")
        Dim c As ctlSetting = fFull.CtlSetting1
        Program.UI(Sub() fFull.tabMain.SelectedTab = fFull.tpSetting)
        Program.WaitFor(Function() c.Visible, "the Setting tab")

        ' Expected in order: checkTradeLimit=False leaves cbAlertAmount unticked, 250000 shows as
        ' "250,000", langCode=0 ticks rbEnglish, the tenth quickQty value sits in cell (1, 4), ANN
        ' is listed before BOB although the file has BOB first, and Confirm stays disabled until
        ' something changes.
        Assert.Equal({"False", "250,000", "7", "False", "True", "$50K", "ANN", "BOB", "False"}, Program.UI(Function() New String() {c.cbAlertAmount.Checked, c.txtAlertAmount.Text, c.txtSpreadLimit.Text, c.cbDonePopup.Checked, c.rbEnglish.Checked, c.c1fgQty.GetData(1, 4), c.c1fgAcctList.GetData(1, 0), c.c1fgAcctList.GetData(2, 0), c.btnSettingConfirm.Enabled}))
        ' A right-click on the small panel shows the service and feed addresses.
        Program.UI(Sub() c.panClickWSDL.GetType().GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c.panClickWSDL, {New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0)}))
        ' The feed label shows only the part of SEHKFeedIP from its last slash on.
        Assert.Equal({"True", SATSws.Url, SEHKFeedIP.Substring(SEHKFeedIP.LastIndexOf("/"))}, Program.UI(Function() New String() {c.labSettingWSDL.Visible, c.labSettingWSDL.Text, c.labSettingSEHKFeedIP.Text}))

        Program.UI(Sub()
                       c.cbAlertAmount.Checked = True
                       c.txtAlertAmount.Text = "1000000"
                       c.cbPlaySound.Checked = False
                       c.rbTraditional.Checked = True
                   End Sub)
        ' Two accounts plus the header make 3 rows; Add appends an empty fourth, which row 3 then
        ' fills as CAT / C1004.
        click(c.btnAdd, Function() c.c1fgAcctList.Rows.Count = 4)
        Program.UI(Sub()
                       c.c1fgAcctList.SetData(3, 0, "CAT")
                       c.c1fgAcctList.SetData(3, 1, "C1004")
                       ' Row 1 holds ANN, so Remove drops ANN and leaves BOB and CAT in 3 rows.
                       c.c1fgAcctList.Select(1, 0)
                   End Sub)
        click(c.btnRemove, Function() c.c1fgAcctList.Rows.Count = 3)
        ' Confirm disables itself once the settings are applied, which is the click's done
        ' condition.
        click(c.btnSettingConfirm, Function() Not c.btnSettingConfirm.Enabled)
        ' The language re-labels every form at once.
        Assert.Equal({lsetPlaySound(1), ltabSetting(1), ltabSetting(1), lconfirm(1)}, Program.UI(Function() New String() {c.cbPlaySound.Text, fFull.tpSetting.Text, fSimple.btnSetting.Text, fLogin.btnConfirm.Text}))

        ' Closing while a message box holds the window would do nothing, so the close waits for it
        ' to be enabled again.
        Program.WaitFor(Function() fFull.Enabled, "the window free of message boxes")
        Program.UI(Sub() fFull.Close())
        Program.WaitForEnd()
        Dim setting() As String = configFile("SETTING.CFG")
        ' Typed values replace file ones (TradeLimit=1000000, checkTradeLimit=True,
        ' playSound=False, langCode=1 from rbTraditional) while untouched ones such as
        ' SpreadLimit=7 are written back as read.
        For Each line As String In {"quickQty=1~:~2~:~3~:~4~:~5~:~+1~:~+10~:~-1~:~-10~:~$50K", "checkTradeLimit=True", "TradeLimit=1000000", "SpreadLimit=7", "popDone=False", "playSound=False", "langCode=1", "includeOutstanding=False"}
            Assert.Contains(line, setting)
        Next
        ' CAT was given no phone or name, so its last two fields are empty; lines are sorted
        ' because their written order is not fixed.
        Assert.Equal({"BOB~:~C1001~:~555 0101~:~Bob Chan", "CAT~:~C1004~:~~:~"}, configFile("ACCOUNT.CFG").OrderBy(Function(l) l))
    End Sub

    <Fact>
    Public Sub SimpleWindowsOpenAndCloseAndKeepTheirLayout()
        If Program.InRunner() Then Return
        configFiles("LAYOUT.CFG", "C1FGLAYOUT.CFG")
        ' fSimpleNews starts shown and fSimpleSetting hidden, so toggling each once below flips
        ' both flags at exit.
        Program.Config("LAYOUT.CFG", "fSimple~:~300~:~10~:~168~:~75~:~True", "fSimpleNews~:~400~:~300~:~500~:~350~:~True", "fSimpleSetting~:~50~:~60~:~656~:~403~:~False")
        Program.Config("C1FGLAYOUT.CFG", "fSimpleSetting~:~CtlSetting1~:~c1fgAcctList~:~40~:~100~:~70~:~80")
        Program.Start()
        Program.Login("ae02", "pass02")
        Program.WaitFor(Function() fSimpleNews.Visible, "the news window")

        ' The four numbers after the name are left, top, width and height: fSimple at 300, 10,
        ' size 168 by 75.
        Assert.Equal({New System.Drawing.Rectangle(300, 10, 168, 75), New System.Drawing.Rectangle(400, 300, 500, 350)}, Program.UI(Function() {fSimple.Bounds, fSimpleNews.Bounds}))
        ' Column widths 0 to 3 come from the fSimpleSetting line of C1FGLAYOUT.CFG.
        Assert.Equal({40, 100, 70, 80}, Program.UI(Function() Enumerable.Range(0, 4).Select(Function(i) fSimpleSetting.CtlSetting1.c1fgAcctList.Cols(i).Width).ToArray()))
        ' Each button opens its window and closes it again; btnLayout unfolds the bar.
        Dim windows As New Dictionary(Of Button, Form) From {{fSimple.btnNews, fSimpleNews}, {fSimple.btnSetting, fSimpleSetting}, {fSimple.btnPosition, fSimplePositions}, {fSimple.btnStore, fSimpleStore}, {fSimple.btnMessage, fSimpleMessage}, {fSimple.btnMRatio, fSimpleMargin}, {fSimple.btnINotes, fSimpleINotes}, {fSimple.btnUID, fSimpleOrder}}
        For Each w As KeyValuePair(Of Button, Form) In windows
            ' Visibility is read before the click, so each window counts as done once it has
            ' flipped either way.
            Dim shown As Boolean = Program.UI(Function() w.Value.Visible)
            click(w.Key, Function() w.Value.Visible <> shown)
        Next
        ' fSimple starts 75 high from its layout line, so a greater height shows the bar unfolded.
        click(fSimple.btnLayout, Function() fSimple.Height > 75)

        Program.WaitFor(Function() fSimple.Enabled, "the window free of message boxes")
        Program.UI(Sub() fSimple.Close())
        Program.WaitForEnd()
        Dim layout() As String = configFile("LAYOUT.CFG")
        Assert.Contains("fSimpleNews~:~400~:~300~:~500~:~350~:~False", layout)
        ' The bounds read at the start are kept while the visible flag records the state at exit.
        Assert.Contains("fSimpleSetting~:~50~:~60~:~656~:~403~:~True", layout)
        ' Each window's layout line has six fields, name, four bounds and visibility, as in the
        ' lines checked above.
        Assert.Equal(17, layout.Where(Function(l) Split(l, "~:~").Length = 6).Count)
        Assert.Contains("fSimpleSetting~:~CtlSetting1~:~c1fgAcctList~:~40~:~100~:~70~:~80", configFile("C1FGLAYOUT.CFG"))
    End Sub

End Class
