Imports System.Windows.Forms
Imports System.Drawing
''' <summary>
''' A compact button bar that acts as the hub for a set of child trading windows: each button
''' toggles one window, opens a browser page or starts an external program. On load it sits near the
''' right edge, leaving room for the order window beside it, places the order windows, and then
''' replays the saved LayoutInformation string, read six fields per window, to restore positions,
''' sizes and visibility. On a confirmed close it writes that string and the grid column widths
''' back. posX, posY, posW and posH carry its own geometry between loading, the visibility handler
''' and closing. Minimising it minimises the child windows through OnLayout, and disposing it ends
''' the application.
''' </summary>
Public Class frmSimple
    Inherits PELDEVIO.Net.frmSimpleSlaveBase
    Implements iSetText

    ''' <summary>
    ''' These are only starting values: frmSimple_Load recomputes FULL_HEIGHT (the expanded bar),
    ''' HALF_HEIGHT (the collapsed bar) and FULL_WIDTH from the real button and border sizes before
    ''' the layout loop or btnLayout_Click compare against them.
    ''' </summary>
    Dim FULL_HEIGHT As Integer = 192
    Dim HALF_HEIGHT As Integer = 48
    Dim FULL_WIDTH As Integer = 168

    ''' <summary>
    ''' langcode is used as an index into every label array, so it must be within their bounds. Some
    ''' buttons take an array named after a different feature (btnShortSell from lExcelRT,
    ''' btnPlacement from lstockOption, btnFutures from lcyrirelMart), so search by button, not by
    ''' label name, when changing text.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements PELDEVIO.Net.iSetText.setText
        btnStore.Text = lstore(langcode)
        btnPosition.Text = ltabPositions(langcode)
        btnFutures.Text = lcyrirelMart(langcode)
        btnChart.Text = ltabChart(langcode)
        btnNews.Text = ltabNews(langcode)
        btnECheck.Text = lecheck(langcode)
        btnSetting.Text = ltabSetting(langcode)
        btnMRatio.Text = lmRatio(langcode)
        btnINotes.Text = linotes(langcode)
        btnIPO.Text = lipo(langcode)
        btnShortSell.Text = lExcelRT(langcode)
        btnPlacement.Text = lstockOption(langcode)
        btnMoneyWithdraw.Text = lfundTransfer(langcode)
        btnMessage.Text = ltabMessage(langcode)
        btnUnitTrust.Text = lUnitTrust(langcode)
        btnFSTeletext.Text = lFStock(langcode)


        ' Only these eight child windows are relabelled from here; fSimpleNews, fSimpleMargin,
        ' fSimpleINotes, fSimpleShortSell and fSimpleMessage get no setText call in this method.
        fSimpleStore.setText(langcode)
        fSimpleOrder.setText(langcode)
        fSimplePositions.setText(langcode)
        fSimpleSetting.setText(langcode)
        fSimpleGraph.setText(langcode)
        fSimpleOrderBook.setText(langcode)
        fSimpleOrderSlip.setText(langcode)
        fSimpleFutures.setText(langcode)
    End Sub


    Private Sub frmSimple_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim S() As String
        Dim i As Integer

        'init position 
        posX = Math.Max(0, useScreen.WorkingArea.Width - Me.Width - fSimpleOrder.Width)
        posY = 0
        ' Default position before any saved layout is read: x is the working-area width minus this
        ' bar and the order window, floored at 0. With a 1920-pixel area, a 168-pixel bar and a
        ' 400-pixel order window, x = 1352, so the order window placed just after fits flush
        ' against the right edge.
        Me.SetBounds(posX, posY, Me.Width, Me.Height)

        ' Height minus ClientSize.Height is the non-client part (border and title bar). Adding the
        ' nine listed button heights gives the expanded height; with a 30-pixel frame and 18-pixel
        ' buttons that is 30 + 9 × 18 = 192.
        FULL_HEIGHT = Me.Height - Me.ClientSize.Height + btnStore.Height + btnLayout.Height + btnFutures.Height + btnNews.Height + btnMessage.Height + btnMRatio.Height + btnIPO.Height + btnPlacement.Height + btnUnitTrust.Height
        ' The collapsed height keeps only the btnStore and btnLayout heights plus the frame; with
        ' the same numbers, 30 + 18 + 18 = 66.
        HALF_HEIGHT = Me.Height - Me.ClientSize.Height + btnStore.Height + btnLayout.Height
        ' Width is btnStore and btnUID side by side plus the left and right border widths.
        FULL_WIDTH = btnStore.Width + btnUID.Width + Me.Width - Me.ClientSize.Width

        ' Its working area anchors the default order slip at the right edge just below the order
        ' window's height, and the order book at the bottom-left corner.
        Dim thisScreen As System.Windows.Forms.Screen = System.Windows.Forms.Screen.FromPoint(New Point(posX, posY))

        ' These defaults are set before the saved layout is read, so a window whose saved record
        ' passes the size check is overridden by it, and a missing or rejected record leaves these
        ' defaults in place.
        fSimpleOrder.SetLayout(posX + Me.Width, posY, fSimpleOrder.Width, fSimpleOrder.Height, False)
        fSimpleOrderSlip.SetLayout(thisScreen.WorkingArea.Width - fSimpleOrderSlip.Width, fSimpleOrder.Height, fSimpleOrderSlip.Width, fSimpleOrderSlip.Height, False)
        fSimpleOrderBook.SetLayout(thisScreen.WorkingArea.Left, thisScreen.WorkingArea.Height - fSimpleOrderBook.Height, fSimpleOrderBook.Width, fSimpleOrderBook.Height, False)

        ' Each record is consumed as six consecutive fields, namely window name, x, y, width,
        ' height and visibility, which is why the loop steps by six.
        S = Split(LayoutInformation, "~:~")
        For i = 0 To UBound(S) Step 6
            ' Any failure inside one record, such as a non-numeric field or an index past the end
            ' of S when the last record is short, is swallowed. The loop then moves on to the next
            ' six fields, so one bad record does not stop the rest from restoring.
            Try
                'only restore a window whose stored width and height are both more than 50
                If CInt(S(i + 3)) > 50 AndAlso CInt(S(i + 4)) > 50 Then
                    If S(i) = "fSimple" Then
                        ' The saved strings convert implicitly to numbers. SetBounds keeps the
                        ' current size here, so only the position comes from the record at this
                        ' point.
                        posX = S(i + 1)
                        posY = S(i + 2)
                        Me.SetBounds(posX, posY, Me.Width, Me.Height)

                        ' The comparison is numeric. The saved width is only taken when it already
                        ' equals FULL_WIDTH; any other value is replaced by FULL_WIDTH, so the
                        ' bar's width always ends up FULL_WIDTH.
                        If S(i + 3) <> FULL_WIDTH Then
                            Me.Width = FULL_WIDTH
                        Else
                            Me.Width = S(i + 3)
                        End If
                        ' posW and posH hold the accepted size so SetMyLocation can reapply it
                        ' each time the bar becomes visible.
                        posW = Me.Width

                        ' Height is two-valued: a saved height equal to HALF_HEIGHT restores the
                        ' collapsed bar, and anything else expands it. With HALF_HEIGHT 66, a
                        ' saved 66 stays collapsed while a saved 100 becomes FULL_HEIGHT.
                        If S(i + 4) <> HALF_HEIGHT Then
                            Me.Height = FULL_HEIGHT
                        Else
                            Me.Height = S(i + 4)
                        End If
                        posH = Me.Height

                        ' The sixth field converts from "True"/"False" to Boolean. Changing
                        ' Visible raises VisibleChanged, which runs SetMyLocation or
                        ' StoreMyLocation with the posX/posY just set.
                        Me.Visible = S(i + 5)
                    ElseIf S(i) = "fSimpleOrder" Then
                        ' Child windows get their five saved fields passed straight through to
                        ' their own SetLayout.
                        fSimpleOrder.SetLayout(S(i + 1), S(i + 2), S(i + 3), S(i + 4), S(i + 5))
                    ElseIf S(i) = "fSimpleOrderSlip" Then
                        fSimpleOrderSlip.SetLayout(S(i + 1), S(i + 2), S(i + 3), S(i + 4), S(i + 5))
                    ElseIf S(i) = "fSimpleOrderBook" Then
                        fSimpleOrderBook.SetLayout(S(i + 1), S(i + 2), S(i + 3), S(i + 4), S(i + 5))
                    ElseIf S(i) = "fSimpleStore" Then
                        fSimpleStore.SetLayout(S(i + 1), S(i + 2), S(i + 3), S(i + 4), S(i + 5))
                    ElseIf S(i) = "fSimplePositions" Then
                        fSimplePositions.SetLayout(S(i + 1), S(i + 2), S(i + 3), S(i + 4), S(i + 5))
                    ElseIf S(i) = "fSimpleSetting" Then
                        fSimpleSetting.SetLayout(S(i + 1), S(i + 2), S(i + 3), S(i + 4), S(i + 5))
                    ElseIf S(i) = "fSimpleNews" Then
                        fSimpleNews.SetLayout(S(i + 1), S(i + 2), S(i + 3), S(i + 4), S(i + 5))
                    ElseIf S(i) = "fSimpleMargin" Then
                        fSimpleMargin.SetLayout(S(i + 1), S(i + 2), S(i + 3), S(i + 4), S(i + 5))
                    ElseIf S(i) = "fSimpleINotes" Then
                        fSimpleINotes.SetLayout(S(i + 1), S(i + 2), S(i + 3), S(i + 4), S(i + 5))
                    ElseIf S(i) = "fSimpleShortSell" Then
                        fSimpleShortSell.SetLayout(S(i + 1), S(i + 2), S(i + 3), S(i + 4), S(i + 5))
                    ElseIf S(i) = "fSimpleGraph" Then
                        fSimpleGraph.SetLayout(S(i + 1), S(i + 2), S(i + 3), S(i + 4), S(i + 5))
                    ElseIf S(i) = "fSimpleMessage" Then
                        fSimpleMessage.SetLayout(S(i + 1), S(i + 2), S(i + 3), S(i + 4), S(i + 5))
                    ElseIf S(i) = "fSimpleFutures" Then
                        fSimpleFutures.SetLayout(S(i + 1), S(i + 2), S(i + 3), S(i + 4), S(i + 5))
                    ElseIf S(i) = "fOrdDetails" Then
                        ' For the three order-dialog windows only the geometry is taken from the
                        ' record; the saved visibility field is ignored and False is passed
                        ' instead.
                        fOrdDetails.SetLayout(S(i + 1), S(i + 2), S(i + 3), S(i + 4), False)
                    ElseIf S(i) = "fSOrdAmend" Then
                        fSOrdAmend.SetLayout(S(i + 1), S(i + 2), S(i + 3), S(i + 4), False)
                    ElseIf S(i) = "fOrdCancel" Then
                        fOrdCancel.SetLayout(S(i + 1), S(i + 2), S(i + 3), S(i + 4), False)
                    End If
                End If
            Catch ex As Exception

            End Try
        Next

        ' The btnLayout image follows the bar's state, 1 when expanded to FULL_HEIGHT and 0
        ' otherwise, the same mapping btnLayout_Click keeps when it toggles.
        If Me.Height = FULL_HEIGHT Then
            btnLayout.ImageIndex = 1
        Else
            btnLayout.ImageIndex = 0
        End If

        ' Both buttons start disabled and are enabled only when the permission string contains "M"
        ' (withdrawal) or "I" (IPO). IndexOf is case-sensitive, so lowercase letters do not enable
        ' them.
        btnMoneyWithdraw.Enabled = False
        btnIPO.Enabled = False
        If permission.IndexOf("M") <> -1 Then btnMoneyWithdraw.Enabled = True
        If permission.IndexOf("I") <> -1 Then btnIPO.Enabled = True

        ' For user types 0, 2 and 3 the two web buttons end up disabled only when userLocation is
        ' exactly "I", and enabled otherwise. Other user types keep whatever Enabled state the
        ' buttons already had.
        If userType = 3 Or userType = 0 Or userType = 2 Then
            btnUnitTrust.Enabled = False
            btnFSTeletext.Enabled = False
            If userLocation <> "I" Then
                btnUnitTrust.Enabled = True
                btnFSTeletext.Enabled = True
            End If
        End If

        ' This runs after the layout loop, so the order window ends up visible at start-up
        ' whatever the loop did to it.
        If Not fSimpleOrder.Visible Then
            fSimpleOrder.Show()
        End If

        btnUID.Text = userID

        ' btnStore is highlighted while cSOrd holds at least one entry. btnLayout is always set
        ' green at load, the same colour ShowMessage sets.
        If cSOrd.Count > 0 Then
            btnStore.BackColor = COLOR_SAFETY_GREEN
        Else
            btnStore.BackColor = Control.DefaultBackColor
        End If
        btnLayout.BackColor = COLOR_SAFETY_GREEN
    End Sub

    ''' <summary>
    ''' This runs when the bar becomes visible. It clamps posX/posY to the working area of the
    ''' screen containing that point: a point left of or above the area moves to its edge, and a
    ''' point leaving less than half the bar on screen moves so the whole bar fits. Any exception is
    ''' swallowed and leaves the bar where it was.
    ''' </summary>
    Private Sub SetMyLocation()
        Dim useScreen As System.Windows.Forms.Screen

        Try
            Dim pp As Point
            pp = New Point(posX, posY)
            useScreen = System.Windows.Forms.Screen.FromPoint(pp)

            If posX < useScreen.WorkingArea.Left Then
                posX = useScreen.WorkingArea.Left
            ElseIf posX > useScreen.WorkingArea.Left + useScreen.WorkingArea.Width - (Me.Width * 0.5) Then
                posX = useScreen.WorkingArea.Left + useScreen.WorkingArea.Width - Me.Width
            End If
            If posY < useScreen.WorkingArea.Top Then
                posY = useScreen.WorkingArea.Top
            ElseIf posY > useScreen.WorkingArea.Top + useScreen.WorkingArea.Height - (Me.Height * 0.5) Then
                posY = useScreen.WorkingArea.Top + useScreen.WorkingArea.Height - Me.Height
            End If
            ' The position is applied first with the current size, and then posW/posH override the
            ' width and height. A value of zero or less means no size has been stored yet, so the
            ' current size is recorded instead.
            Me.SetBounds(posX, posY, Me.Width, Me.Height)
            If posW > 0 Then
                Me.Width = posW
            Else
                posW = Me.Width
            End If

            If posH > 0 Then
                Me.Height = posH
            Else
                posH = Me.Height
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This runs when the bar is hidden. The position is recorded only if the top-left corner lies
    ''' inside the working area and at least half the bar's width and height fit before its right
    ''' and bottom edges, the same half-size threshold SetMyLocation uses. A bar dragged mostly
    ''' off-screen therefore keeps its previous posX/posY.
    ''' </summary>
    Private Sub StoreMyLocation()
        Dim useScreen As System.Windows.Forms.Screen

        Try
            Dim pp As Point
            pp = New Point(Me.Left, Me.Top)
            useScreen = System.Windows.Forms.Screen.FromPoint(pp)
            If Me.Left >= useScreen.WorkingArea.Left AndAlso Me.Left + (Me.Width * 0.5) <= useScreen.WorkingArea.Left + useScreen.WorkingArea.Width Then
                posX = Me.Left
            End If
            If Me.Top >= useScreen.WorkingArea.Top AndAlso Me.Top + (Me.Height * 0.5) <= useScreen.WorkingArea.Top + useScreen.WorkingArea.Height Then
                posY = Me.Top
            End If
            ' Size is stored only in the Normal state, so minimised or maximised dimensions never
            ' overwrite posW/posH.
            If Me.WindowState = FormWindowState.Normal Then
                posW = Me.Width
                posH = Me.Height
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmSimple_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Application.Exit closes every open form and ends the message loop, so the application
        ' lives exactly as long as this bar.
        Application.Exit()
    End Sub

    Private Sub frmSimple_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Showing restores the remembered position and size, and hiding records them, so the bar
        ' reappears where it was last left.
        If Visible = True Then
            SetMyLocation()
        Else
            StoreMyLocation()
        End If
    End Sub

    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        ' Any height above HALF_HEIGHT collapses, so a bar resized by hand to a height between the
        ' two values collapses first rather than expanding.
        If Me.Height > HALF_HEIGHT Then
            Me.Height = HALF_HEIGHT
            btnLayout.ImageIndex = 0
        Else
            Me.Height = FULL_HEIGHT
            btnLayout.ImageIndex = 1
        End If
    End Sub

    Private Sub btnUID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUID.Click
        ShowOrder(False)
    End Sub

    Private Sub btnPosition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPosition.Click
        ShowPositions(False)
    End Sub

    Private Sub btnStore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStore.Click
        ShowStore(False)
    End Sub

    ''' <summary>
    ''' All the Show* toggles follow this pattern. A minimised window is only restored and its
    ''' Visible flag is left alone. Otherwise Visible becomes absolute OrElse Not Visible: absolute
    ''' = True always shows, and False toggles, so a visible window hides and a hidden one shows.
    ''' </summary>
    Public Sub ShowOrder(Optional ByVal absolute As Boolean = False)
        If fSimpleOrder.WindowState = FormWindowState.Minimized Then
            fSimpleOrder.WindowState = FormWindowState.Normal
        Else
            fSimpleOrder.Visible = Not ((Not absolute) AndAlso fSimpleOrder.Visible)
        End If
    End Sub

    Public Sub ShowPositions(Optional ByVal absolute As Boolean = False)
        If fSimplePositions.WindowState = FormWindowState.Minimized Then
            fSimplePositions.WindowState = FormWindowState.Normal
        Else
            fSimplePositions.Visible = Not ((Not absolute) AndAlso fSimplePositions.Visible)
        End If
    End Sub

    Public Sub ShowStore(Optional ByVal absolute As Boolean = False)
        If fSimpleStore.WindowState = FormWindowState.Minimized Then
            fSimpleStore.WindowState = FormWindowState.Normal
        Else
            fSimpleStore.Visible = Not ((Not absolute) AndAlso fSimpleStore.Visible)
        End If
    End Sub

    Public Sub ShowSetting(Optional ByVal absolute As Boolean = False)
        If fSimpleSetting.WindowState = FormWindowState.Minimized Then
            fSimpleSetting.WindowState = FormWindowState.Normal
        Else
            fSimpleSetting.Visible = Not ((Not absolute) AndAlso fSimpleSetting.Visible)
        End If
    End Sub

    Public Sub ShowNews(Optional ByVal absolute As Boolean = False)
        If fSimpleNews.WindowState = FormWindowState.Minimized Then
            fSimpleNews.WindowState = FormWindowState.Normal
        Else
            fSimpleNews.Visible = Not ((Not absolute) AndAlso fSimpleNews.Visible)
        End If
    End Sub

    ''' <summary>
    ''' absolute is ignored. Each call starts a new Internet Explorer instance through late-bound
    ''' COM, navigates it, turns off the toolbar and then makes it visible.
    ''' </summary>
    Public Sub ShowECheck(Optional ByVal absolute As Boolean = False)
        Dim eCheckWin As SHDocVw.InternetExplorer

        eCheckWin = CreateObject("InternetExplorer.Application")
        eCheckWin.Navigate2("http://www.cyberquote.com.hk/redirect.asp")
        eCheckWin.ToolBar = 0
        eCheckWin.Visible = True
    End Sub
    Public Sub ShowMargin(Optional ByVal absolute As Boolean = False)
        If fSimpleMargin.WindowState = FormWindowState.Minimized Then
            fSimpleMargin.WindowState = FormWindowState.Normal
        Else
            fSimpleMargin.Visible = Not ((Not absolute) AndAlso fSimpleMargin.Visible)
        End If
    End Sub

    Public Sub ShowINotes(Optional ByVal absolute As Boolean = False)
        If fSimpleINotes.WindowState = FormWindowState.Minimized Then
            fSimpleINotes.WindowState = FormWindowState.Normal
        Else
            fSimpleINotes.Visible = Not ((Not absolute) AndAlso fSimpleINotes.Visible)
        End If
    End Sub

    Public Sub ShowShortSell(Optional ByVal absolute As Boolean = False)
        If fSimpleShortSell.WindowState = FormWindowState.Minimized Then
            fSimpleShortSell.WindowState = FormWindowState.Normal
        Else
            fSimpleShortSell.Visible = Not ((Not absolute) AndAlso fSimpleShortSell.Visible)
        End If
    End Sub
    Public Sub ShowGraph(Optional ByVal absolute As Boolean = False)
        If fSimpleGraph.WindowState = FormWindowState.Minimized Then
            fSimpleGraph.WindowState = FormWindowState.Normal
        Else
            fSimpleGraph.Visible = Not ((Not absolute) AndAlso fSimpleGraph.Visible)
        End If
    End Sub

    Public Sub ShowMessage(Optional ByVal absolute As Boolean = False)
        ' Unlike the other toggles, this one also paints btnLayout green before showing or hiding
        ' the message window.
        btnLayout.BackColor = COLOR_SAFETY_GREEN
        If fSimpleMessage.WindowState = FormWindowState.Minimized Then
            fSimpleMessage.WindowState = FormWindowState.Normal
        Else
            fSimpleMessage.Visible = Not ((Not absolute) AndAlso fSimpleMessage.Visible)
        End If
    End Sub

    Public Sub ShowIPO(Optional ByVal absolute As Boolean = False)
        ' Until ipoHaveShown is True the button toggles the fIPOTerm window instead of fIPO. After
        ' that fIPO is restored if minimised, shown and brought to front when absolute is set or
        ' it is hidden, and hidden otherwise.
        If ipoHaveShown = False Then
            fIPOTerm.Visible = Not ((Not absolute) AndAlso fIPOTerm.Visible)
        ElseIf fIPO.WindowState = FormWindowState.Minimized Then
            fIPO.WindowState = FormWindowState.Normal
        ElseIf absolute OrElse Not fIPO.Visible Then
            fIPO.Show()
            fIPO.BringToFront()
        Else
            fIPO.Hide()
        End If
    End Sub

    Public Sub ShowFutures(Optional ByVal absolute As Boolean = False)
        If fSimpleFutures.WindowState = FormWindowState.Minimized Then
            fSimpleFutures.WindowState = FormWindowState.Normal
        Else
            fSimpleFutures.Visible = Not ((Not absolute) AndAlso fSimpleFutures.Visible)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when a key is consumed. F8 and F9 check the matching radio button on the order
    ''' window. Divide flips rbtnF8 and then sets rbtnF9 to the opposite of F8's new state, so
    ''' exactly one ends up checked: F8 checked becomes F9 checked. A swallowed exception falls out
    ''' of the Try and returns the Boolean default, False.
    ''' </summary>
    Public Function HotKeyPressed(ByVal keyData As Keys) As Boolean
        Try
            ' A disposed form reports the key as handled, so ProcessDialogKey does not pass it to
            ' the base class.
            If Me.IsDisposed Then Return True
            If IsNothing(Me.Handle) Then Return True


            Select Case keyData
                Case Keys.F8
                    fSimpleOrder.rbtnF8.Checked = True
                    Return True
                Case Keys.F9
                    fSimpleOrder.rbtnF9.Checked = True
                    Return True
                Case Keys.Divide
                    fSimpleOrder.rbtnF8.Checked = Not fSimpleOrder.rbtnF8.Checked
                    fSimpleOrder.rbtnF9.Checked = Not fSimpleOrder.rbtnF8.Checked
                    Return True

                Case Else
                    Return False
            End Select
        Catch ex As Exception

        End Try
    End Function

    Protected Overloads Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        ' The hotkeys are tried first, and only keys they do not claim reach the base dialog-key
        ' handling, so F8, F9 and Divide are taken here whenever this form processes dialog keys.
        Return HotKeyPressed(keyData) OrElse MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        ShowSetting(False)
    End Sub

    Private Sub btnNews_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNews.Click
        ShowNews(False)
    End Sub
    Private Sub btnECheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnECheck.Click
        ShowECheck(False)
    End Sub

    Private Sub btnMRatio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMRatio.Click
        ShowMargin(False)
    End Sub

    Private Sub btnINotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnINotes.Click
        ShowINotes(False)
    End Sub

    Private Sub btnShortSell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShortSell.Click
        ' Without the full version an advertisement form is shown, owned by fFull when displayType
        ' is 0 and by fSimple otherwise. The same fallback runs at the end when neither launch
        ' attempt succeeds.
        If hasFullVersion = False Then
            Dim tmpAd As New frmAdvertisement
            If displayType = 0 Then
                tmpAd.Owner = fFull
            Else
                tmpAd.Owner = fSimple
            End If
            tmpAd.Show()
            tmpAd.TopMost = False
        Else
            Try
                Dim launch As String
                Dim bStartSuccess As Boolean

                bStartSuccess = False
                ' The wait cursor is reset in the Finally block, so it is cleared even when an
                ' unexpected exception is swallowed.
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                Dim regInfo As Microsoft.Win32.RegistryKey
                ' First attempt: the launcher is taken from the folder stored in the "Path" value
                ' of this App Paths registry key, and "-o PELDEVIO" plus the user ID is passed as
                ' arguments. When the key is absent, this attempt is skipped entirely.
                regInfo = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\Excel RealTime.exe")
                If Not IsNothing(regInfo) Then
                    launch = regInfo.GetValue("Path") & "\Launcher.exe"
                    Try
                        Dim p As System.Diagnostics.Process
                        p = New System.Diagnostics.Process()
                        p.StartInfo.RedirectStandardOutput = False
                        p.StartInfo.UseShellExecute = True
                        p.StartInfo.WorkingDirectory = regInfo.GetValue("Path") & "\"
                        System.Diagnostics.Process.Start(launch, "-o PELDEVIO" & " " & userID)
                        p.Dispose()
                        ' bStartSuccess only becomes True when Process.Start returns without
                        ' throwing; whether the started program works afterwards is not checked.
                        bStartSuccess = True
                    Catch ex As Exception
                        bStartSuccess = False
                    End Try
                    regInfo.Close()
                End If

                ' Second attempt: the same launcher and arguments under a fixed Program Files
                ' folder, tried only when the registry route was missing or failed.
                If Not bStartSuccess Then
                    Try
                        launch = "C:\Program Files\Cyrirel Securities\Excel RealTime\Launcher.exe"
                        Dim p As System.Diagnostics.Process
                        p = New System.Diagnostics.Process()
                        p.StartInfo.RedirectStandardOutput = False
                        p.StartInfo.UseShellExecute = True
                        p.StartInfo.WorkingDirectory = "C:\Program Files\Cyrirel Securities\Excel RealTime\"
                        System.Diagnostics.Process.Start(launch, "-o PELDEVIO" & " " & userID)
                        p.Dispose()
                        bStartSuccess = True
                    Catch ex As Exception
                        bStartSuccess = False
                    End Try
                End If

                If Not bStartSuccess Then
                    Dim tmpAd As New frmAdvertisement
                    If displayType = 0 Then
                        tmpAd.Owner = fFull
                    Else
                        tmpAd.Owner = fSimple
                    End If
                    tmpAd.Show()
                    tmpAd.TopMost = False
                End If
            Catch ex As Exception

            Finally
                System.Windows.Forms.Cursor.Current = Cursors.Default
            End Try
        End If

    End Sub

    Private Sub btnChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChart.Click
        ShowGraph(False)
    End Sub

    Private Sub btnIPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIPO.Click
        ShowIPO(False)
    End Sub

    Protected Overrides Sub OnLayout(ByVal levent As System.Windows.Forms.LayoutEventArgs)
        Try
            ' Whenever layout runs, the bar's window state is copied to the ten listed child
            ' windows unless the bar is maximised. Minimising the bar minimises them, and
            ' restoring it to Normal restores them. Exceptions, including any from the base
            ' OnLayout, are swallowed.
            If Me.WindowState <> FormWindowState.Maximized Then
                fSimpleStore.WindowState = Me.WindowState
                fSimpleOrder.WindowState = Me.WindowState
                fSimplePositions.WindowState = Me.WindowState
                fSimpleSetting.WindowState = Me.WindowState
                fSimpleNews.WindowState = Me.WindowState
                fSimpleMargin.WindowState = Me.WindowState
                fSimpleINotes.WindowState = Me.WindowState
                fSimpleShortSell.WindowState = Me.WindowState
                fSimpleGraph.WindowState = Me.WindowState
                fSimpleMessage.WindowState = Me.WindowState
            End If
            MyBase.OnLayout(levent)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMessage.Click
        ShowMessage(False)
    End Sub

    Private Sub btnFutures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFutures.Click

        Dim runNewFunctions As New System.Diagnostics.Process
        runNewFunctions.StartInfo.RedirectStandardOutput = False
        runNewFunctions.StartInfo.UseShellExecute = True

        System.Diagnostics.Process.Start(IO.Path.Combine(Application.StartupPath, "PELDEVIO.NET.exe"), userID & "~:~" & SATSws.GetEncryptStr(userID))
        runNewFunctions.Dispose()
    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        Dim result As DialogResult

        ' The confirmation defaults to the second button (No). Any answer other than Yes cancels
        ' the close, and then nothing is saved.
        result = Msgbox(Me, lexitConfirmation(langCode), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If result = DialogResult.Yes Then
            ' At closing the position is kept only when the whole bar lies inside its screen's
            ' working area, which is stricter than the half-bar rule in StoreMyLocation. The size
            ' is always taken.
            If (Me.Left >= System.Windows.Forms.Screen.FromControl(Me).WorkingArea.Left) AndAlso _
                (Me.Left + Me.Width <= System.Windows.Forms.Screen.FromControl(Me).WorkingArea.Left + System.Windows.Forms.Screen.FromControl(Me).WorkingArea.Width) Then
                    posX = Me.Left
            End If
            If (Me.Top >= System.Windows.Forms.Screen.FromControl(Me).WorkingArea.Top) AndAlso _
                (Me.Top + Me.Height <= System.Windows.Forms.Screen.FromControl(Me).WorkingArea.Top + System.Windows.Forms.Screen.FromControl(Me).WorkingArea.Height) Then
                    posY = Me.Top
            End If
            posW = Me.Width
            posH = Me.Height


            ' The bar's record carries name, x, y, width, height and visibility, the same six
            ' fields the load loop reads. Each following record is the window name plus whatever
            ' that window's GetLayoutString returns, and records are joined by vbCrLf with none
            ' after the last one, fSimpleGraph.
            LayoutInformation = "fSimple" & "~:~" & posX & "~:~" & posY & "~:~" & posW & "~:~" & posH & "~:~" & Me.Visible & vbCrLf
            LayoutInformation = LayoutInformation & "fSimpleStore" & "~:~" & fSimpleStore.GetLayoutString & vbCrLf
            LayoutInformation = LayoutInformation & "fSimpleOrderSlip" & "~:~" & fSimpleOrderSlip.GetLayoutString & vbCrLf
            LayoutInformation = LayoutInformation & "fSimpleOrderBook" & "~:~" & fSimpleOrderBook.GetLayoutString & vbCrLf
            LayoutInformation = LayoutInformation & "fSimpleFutures" & "~:~" & fSimpleFutures.GetLayoutString & vbCrLf

            LayoutInformation = LayoutInformation & "fSimpleOrder" & "~:~" & fSimpleOrder.GetLayoutString & vbCrLf
            LayoutInformation = LayoutInformation & "fSimplePositions" & "~:~" & fSimplePositions.GetLayoutString & vbCrLf
            LayoutInformation = LayoutInformation & "fSimpleSetting" & "~:~" & fSimpleSetting.GetLayoutString & vbCrLf
            LayoutInformation = LayoutInformation & "fSimpleNews" & "~:~" & fSimpleNews.GetLayoutString & vbCrLf
            LayoutInformation = LayoutInformation & "fSimpleMargin" & "~:~" & fSimpleMargin.GetLayoutString & vbCrLf
            LayoutInformation = LayoutInformation & "fSimpleINotes" & "~:~" & fSimpleINotes.GetLayoutString & vbCrLf
            LayoutInformation = LayoutInformation & "fSimpleShortSell" & "~:~" & fSimpleShortSell.GetLayoutString & vbCrLf
            LayoutInformation = LayoutInformation & "fSimpleMessage" & "~:~" & fSimpleMessage.GetLayoutString & vbCrLf

            LayoutInformation = LayoutInformation & "fOrdCancel" & "~:~" & fOrdCancel.GetLayoutString & vbCrLf
            LayoutInformation = LayoutInformation & "fOrdDetails" & "~:~" & fOrdDetails.GetLayoutString & vbCrLf
            LayoutInformation = LayoutInformation & "fSOrdAmend" & "~:~" & fSOrdAmend.GetLayoutString & vbCrLf
            LayoutInformation = LayoutInformation & "fSimpleGraph" & "~:~" & fSimpleGraph.GetLayoutString

            ' Each grid's column widths are stored under a key of the form
            ' form~:~control~:~grid~:~, including the trailing separator, so any reader must build
            ' the key in exactly the same way.
            c1fgLayout("fSimpleOrderBook~:~CtlTrading1~:~c1fgCashComplete" & "~:~") = _
                   GetColumnWidthString(fSimpleOrderBook.CtlTrading1.c1fgCashComplete)

            c1fgLayout("fSimpleOrderBook~:~CtlTrading1~:~c1fgCashTrading" & "~:~") = _
                   GetColumnWidthString(fSimpleOrderBook.CtlTrading1.c1fgCashTrading)

            c1fgLayout("fSimpleOrderBook~:~CtlTrading1~:~c1fgIPOComplete" & "~:~") = _
                   GetColumnWidthString(fSimpleOrderBook.CtlTrading1.c1fgIPOComplete)

            c1fgLayout("fSimpleOrderBook~:~CtlTrading1~:~c1fgIPOOutstanding" & "~:~") = _
                   GetColumnWidthString(fSimpleOrderBook.CtlTrading1.c1fgIPOOutstanding)

            c1fgLayout("fSimpleOrderBook~:~CtlTrading1~:~c1fgLStkComplete" & "~:~") = _
                   GetColumnWidthString(fSimpleOrderBook.CtlTrading1.c1fgLStkComplete)

            c1fgLayout("fSimpleOrderBook~:~CtlTrading1~:~c1fgLStkOutstanding" & "~:~") = _
                   GetColumnWidthString(fSimpleOrderBook.CtlTrading1.c1fgLStkOutstanding)

            c1fgLayout("fSimpleOrderBook~:~CtlTrading1~:~c1fgLStkPending" & "~:~") = _
                   GetColumnWidthString(fSimpleOrderBook.CtlTrading1.c1fgLStkPending)

            c1fgLayout("fSimpleOrderBook~:~CtlTrading1~:~c1fgPlcComplete" & "~:~") = _
                   GetColumnWidthString(fSimpleOrderBook.CtlTrading1.c1fgPlcComplete)

            c1fgLayout("fSimpleOrderBook~:~CtlTrading1~:~c1fgPlcTrading" & "~:~") = _
                   GetColumnWidthString(fSimpleOrderBook.CtlTrading1.c1fgPlcTrading)

            c1fgLayout("fSimpleOrderBook~:~CtlTrading1~:~c1fgSBLOutstanding" & "~:~") = _
                   GetColumnWidthString(fSimpleOrderBook.CtlTrading1.c1fgSBLOutstanding)

            c1fgLayout("fSimpleOrderBook~:~CtlTrading1~:~c1fgSBLPosition" & "~:~") = _
                   GetColumnWidthString(fSimpleOrderBook.CtlTrading1.c1fgSBLPosition)

            c1fgLayout("fSimpleOrderBook~:~CtlTrading1~:~c1fgSBLReturn" & "~:~") = _
                   GetColumnWidthString(fSimpleOrderBook.CtlTrading1.c1fgSBLReturn)

            c1fgLayout("fSimpleOrderBook~:~CtlTrading1~:~c1fgSBLComplete" & "~:~") = _
                    GetColumnWidthString(fSimpleOrderBook.CtlTrading1.c1fgSBLComplete)

            c1fgLayout("fSimplePositions~:~CtlPositionsS1~:~c1fgPositions" & "~:~") = _
                   GetColumnWidthString(fSimplePositions.CtlPositionsS1.c1fgPositions)

            c1fgLayout("fSimpleSetting~:~CtlSetting1~:~c1fgAcctList" & "~:~") = _
                  GetColumnWidthString(fSimpleSetting.CtlSetting1.c1fgAcctList)

            c1fgLayout("fSimpleStore~:~CtlStoredOrder1~:~c1fgMain" & "~:~") = _
                 GetColumnWidthString(fSimpleStore.CtlStoredOrder1.c1fgMain)

        Else
            ' Cancelling here keeps the bar open, so the application does not exit through
            ' Disposed.
            e.Cancel = True
        End If
    End Sub

    Private Sub btnMoneyWithdraw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoneyWithdraw.Click
        Try
            ' This toggles like ShowIPO's later branches, but without an absolute flag: a
            ' minimised window is restored, a hidden one is shown and brought to front, and a
            ' visible one is hidden. Errors are swallowed.
            If fMoney.WindowState = FormWindowState.Minimized Then
                fMoney.WindowState = FormWindowState.Normal
            Else
                If Not fMoney.Visible Then
                    fMoney.Show()
                    fMoney.BringToFront()
                Else
                    fMoney.Hide()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmSimple_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    End Sub

    Private Sub btnUnitTrust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnitTrust.Click
        ShowUnitTrust(False)
    End Sub

    ''' <summary>
    ''' absolute is ignored and a new Internet Explorer instance opens on each call. langCode 0
    ''' picks the EN page, 1 the ZH page, and any other value the GB page. The user ID and
    ''' encryptPassword are passed as query parameters, and the window is a fixed 900 × 700 with no
    ''' address bar or toolbar.
    ''' </summary>
    Public Sub ShowUnitTrust(Optional ByVal absolute As Boolean = False)
        Dim IE As SHDocVw.InternetExplorer
        IE = CreateObject("InternetExplorer.Application")
        If langCode = 0 Then
            IE.Navigate2("https://www.broker.example/Trade/UnitTrust_PELDEVIO_NET/EN/index.asp?userid=" & userID & "&password=" & encryptPassword)
        ElseIf langCode = 1 Then
            IE.Navigate2("https://www.broker.example/Trade/UnitTrust_PELDEVIO_NET/ZH/index.asp?userid=" & userID & "&password=" & encryptPassword)
        Else
            IE.Navigate2("https://www.broker.example/Trade/UnitTrust_PELDEVIO_NET/GB/index.asp?userid=" & userID & "&password=" & encryptPassword)
        End If
        IE.Resizable = False
        IE.AddressBar = False
        IE.Width = 900
        IE.Height = 700
        IE.ToolBar = 0
        IE.Visible = True
    End Sub

    Private Sub btnFSTeletext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFSTeletext.Click
        ShowOverseaStocks(False)
    End Sub

    ''' <summary>
    ''' langCode 0 opens the fs_EN page, and every other value, including 2, opens the fs_ZH page.
    ''' Unlike ShowUnitTrust the 1150 × 800 window stays resizable and the address bar setting is
    ''' left unchanged.
    ''' </summary>
    Public Sub ShowOverseaStocks(Optional ByVal absolute As Boolean = False)

        Dim IE As SHDocVw.InternetExplorer
        IE = CreateObject("InternetExplorer.Application")
        If langCode = 0 Then
            IE.Navigate2("https://www.broker.example/Trade/Fostock/SA/fs_EN/index.asp?userid=" & userID & "&password=" & encryptPassword)
        ElseIf langCode = 1 Then
            IE.Navigate2("https://www.broker.example/Trade/Fostock/SA/fs_ZH/index.asp?userid=" & userID & "&password=" & encryptPassword)
        Else
            IE.Navigate2("https://www.broker.example/Trade/Fostock/SA/fs_ZH/index.asp?userid=" & userID & "&password=" & encryptPassword)
        End If
        IE.Resizable = True
        IE.Width = 1150
        IE.Height = 800
        IE.ToolBar = 0
        IE.Visible = True
    End Sub

    Private Sub btnPlacement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlacement.Click
        ' Starts OATS.exe from the application folder with four "~:~"-joined fields: the user ID,
        ' its GetEncryptStr form, langCode and the literal 1.
        Dim runNewFunctions As New System.Diagnostics.Process
        runNewFunctions.StartInfo.RedirectStandardOutput = False
        runNewFunctions.StartInfo.UseShellExecute = True

        System.Diagnostics.Process.Start(Application.StartupPath & "\OATS.exe", userID & "~:~" & SATSws.GetEncryptStr(userID) & "~:~" & langCode & "~:~1")

        runNewFunctions.Dispose()
    End Sub
End Class
