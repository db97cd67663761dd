' Runs the main full-size window: it fills a tab control with trading panels, passes selections
' between the quote (teletext), portfolio, position, warrant, trading and order controls, and
' keeps the window title showing the user, trade limit and live index figures. Most control flows
' through event handlers: a code picked in one panel goes into CtlTeletext1 or CtlTeletext3, and a
' price and quantity go into CtlOrder1. Load builds one of two tab layouts from periodType and
' registers the form with cDCr for index fields. Feed updates then arrive in updateCallback, which
' stores formatted strings in the public hsi/hhi fields and marshals updateMyText to the UI
' thread. The tab painter and the tab-selection handler share the hasNewMessage flag, and closing
' asks for confirmation before saving grid column widths and letting Disposed exit the
' application.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Windows.Forms.TabControl

Public Class frmFull
    Inherits frmTransparentMoveResize
    Implements iSetText, iRequester

    ''' <summary>
    ''' These are display strings for the title bar. Each starts as "0" until the first feed update.
    ''' updateCallback writes them and updateMyText reads them.
    ''' </summary>
    Public hsiValue As String = CStr(0)
    Public hsiChange As String = CStr(0)
    Public hhiValue As String = CStr(0)
    Public hhiChange As String = CStr(0)
    Public hsiTurnover As String = CStr(0)
#Region "Language Setting"
    ''' <summary>
    ''' These exist only in the special-period layout built in Load and stay Nothing otherwise.
    ''' setText checks that before touching them.
    ''' </summary>
    Private tpNotice As TabPage
    Private labCyrirelMart As Label
    ''' <summary>
    ''' Walks the whole control tree depth-first and calls setText on every control that implements
    ''' iSetText.
    ''' </summary>
    Private Sub setAllUserCtrlTextInCtrl(ByVal container As Control, ByVal langCode As Integer)
        For Each ctrl As Control In container.Controls()
            Try
                Dim usrCtrl As iSetText
                ' A control that does not implement iSetText makes CType throw, and the empty
                ' Catch skips it. The recursion below still runs, so user controls nested inside
                ' plain panels are reached at any depth.
                usrCtrl = CType(ctrl, iSetText)
                usrCtrl.setText(langCode)
            Catch ex As Exception
            End Try
            setAllUserCtrlTextInCtrl(ctrl, langCode)
        Next
    End Sub
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        ' Each tab title is looked up in a language table indexed by langcode, so langcode must be
        ' a valid index for every table used here.
        tpPortfolio.Text = ltabPorfolio(langcode)
        tpWarrant.Text = ltabWarrant(langcode)
        tpTeletext.Text = ltabExtraTeletext(langcode)
        tpStock.Text = ltabStock(langcode)
        tpIndexFutures.Text = ltabIndexFutures(langcode)
        tpStoredOrder.Text = ltabStoredOrder(langcode)
        tpStopLimit.Text = ltabStopLimit(langcode)
        tpOrderAlert.Text = ltabOrderAlert(langcode)
        tpPositions.Text = ltabPositions(langcode)
        tpSetting.Text = ltabSetting(langcode)
        tpChart.Text = ltabChart(langcode)
        tpNews.Text = ltabNews(langcode)
        tpDisclaimer.Text = ltabDisclaimer(langcode)
        tpMessage.Text = ltabMessage(langcode)
        ' tpNotice and labCyrirelMart are created together, only in the special-period layout, so
        ' one check covers both.
        If Not IsNothing(tpNotice) Then
            tpNotice.Text = lnotice(langcode)
            labCyrirelMart.Text = lcyrirelMart(langcode)
        End If

        setAllUserCtrlTextInCtrl(Me, langcode)
        ' A multi-line WinForms TextBox breaks lines only on CR LF, so bare LF characters are
        ' converted first. The message and disclaimer are then joined by one CR LF.
        txtDisclaimer.Text = lmessage(langcode).Replace(Chr(10), Chr(13) & Chr(10)) + _
                            Chr(13) + Chr(10) + ldisclaimer(langcode).Replace(Chr(10), Chr(13) & Chr(10))

        ' for redraw the top page of orderAlert tab and messge tab
        tabMain.SizeMode = TabSizeMode.Fixed
        tabMain.ItemSize = tabMain.ItemSize
    End Sub
#End Region

#Region "Initialization"
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ' Start: 29/06/2006 - add screen mode for imagenext card
    Private Sub frmMain_Load(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles MyBase.Load
        'for screen resolution
        Me.Left = useScreen.WorkingArea.Left
        Me.Top = useScreen.WorkingArea.Top

        ' CtlTeletext3 and CtlTeletext4 start at half width (328 = 656 / 2). CtlTeletext1 is
        ' widened to the full 656 at the end of Load, which matches the one-upper-teletext state
        ' set by CtlSetting1_UpperTeletextNumChanged.
        CtlTeletext3.Width = 328
        CtlTeletext4.Width = 328

        ' With periodType 1 only five pages are shown, and a newly built notice page comes first.
        ' Its label fills the page in 72-point text.
        If periodType = 1 Then 'special workin period
            tabMain.TabPages.Clear()
            tpNotice = New TabPage
            tpNotice.Text = lnotice(langCode)
            labCyrirelMart = New Label
            labCyrirelMart.Font = New Font("Arial", 72, FontStyle.Regular, GraphicsUnit.Point, 0)
            labCyrirelMart.Dock = DockStyle.Fill
            labCyrirelMart.TextAlign = ContentAlignment.MiddleCenter
            labCyrirelMart.Text = lcyrirelMart(langCode)
            tpNotice.Controls.Add(labCyrirelMart)
            tabMain.TabPages.Add(tpNotice)
            tabMain.TabPages.Add(tpSetting)
            tabMain.TabPages.Add(tpPositions)
            tabMain.TabPages.Add(tpDisclaimer)
            tabMain.TabPages.Add(tpPortfolio)

        Else 'normal
            ' In the normal layout every page is shown, the disclaimer text is filled, and the
            ' news browser starts loading.
            tabMain.TabPages.Clear()
            tabMain.TabPages.Add(tpPortfolio)
            tabMain.TabPages.Add(tpTeletext)
            tabMain.TabPages.Add(tpWarrant)
            tabMain.TabPages.Add(tpStoredOrder)
            tabMain.TabPages.Add(tpOrderAlert)
            tabMain.TabPages.Add(tpStopLimit)
            tabMain.TabPages.Add(tpPositions)
            tabMain.TabPages.Add(tpSetting)
            tabMain.TabPages.Add(tpChart)
            tabMain.TabPages.Add(tpNews)
            tabMain.TabPages.Add(tpMessage)
            tabMain.TabPages.Add(tpDisclaimer)
            txtDisclaimer.Text = lmessage(langCode).Replace(Chr(10), Chr(13) & Chr(10)) + _
                                Chr(13) + Chr(10) + ldisclaimer(langCode).Replace(Chr(10), Chr(13) & Chr(10))
            AxWbNews.Navigate("http://www.cyberquote.com.hk/afxNews/index.asp")

            ' Each assignment that changes the selection raises SelectedIndexChanged. The sequence
            ' shows the order-alert and stop-limit pages once each and leaves the portfolio page
            ' selected.
            tabMain.SelectedTab = tpOrderAlert
            tabMain.SelectedTab = tpStopLimit
            tabMain.SelectedTab = tpPortfolio

        End If
        ' End: 29/06/2006 - add screen mode for imagenext card



        ' Start 3/7/2009 - get real time index
        If Not IsNothing(cDCr) Then
            ' Both index keys are asked for field 11 only. Replies come back through
            ' updateCallback with this form as the requester. Nothing is requested when cDCr is
            ' Nothing, so the title keeps its "0" values.
            Dim lstField() As Integer = New Integer() {11}
            cDCr.request(Me, "HKFEFeed", "HSI_INDEX", lstField)
            cDCr.request(Me, "HKFEFeed", "HHI_INDEX", lstField)

            ' The HSI key on SEHKFeed is asked for field 9, which updateCallback turns into
            ' hsiTurnover.
            lstField = New Integer() {9}

            cDCr.request(Me, SEHKFeed, "HSI", lstField)
        End If

        ' End 3/7/2009 -  get real time index
        CtlTeletext1.Width = 656
        CtlTeletext1.BringToFront()
        ' The title is drawn once here, using the initial "0" strings, before any feed value
        ' arrives.
        updateMyText()
    End Sub
    Private Sub frmMain_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Disposing this form ends the whole application.
        Application.Exit()
    End Sub
#End Region

#Region "Teletext Event Handler"
    Private Sub CtlTeletext1_NotEnoughSpace() Handles CtlTeletext1.NotEnoughSpace
        ' When the single upper teletext reports it lacks space, the setting control is told to
        ' switch the upper area to one teletext.
        CtlSetting1.SetUpperTeletextNum(1)
    End Sub

    Private Sub CtlTeletext3_NotEnoughSpace() Handles CtlTeletext3.NotEnoughSpace
        CtlSetting1.SetUpperTeletextNum(1)
        ' The code shown in CtlTeletext3 moves into CtlTeletext1, so it stays visible after the
        ' area collapses to one pane.
        CtlTeletext1.setCode(CtlTeletext3.getCode)
    End Sub

    Private Sub CtlTeletext2_NotEnoughSpace1() Handles CtlTeletext2.NotEnoughSpace
        ' This does the same as the upper case, for the lower pair CtlTeletext2 and CtlTeletext4.
        CtlSetting1.SetLowerTeletextNum(1)
    End Sub

    Private Sub CtlTeletext4_NotEnoughSpace1() Handles CtlTeletext4.NotEnoughSpace
        CtlSetting1.SetLowerTeletextNum(1)
        CtlTeletext2.setCode(CtlTeletext4.getCode)
    End Sub

    Private Sub CtlTeletext1_PriceClicked(ByVal s As String, ByVal p As Double) Handles CtlTeletext1.PriceClicked
        Dim q As Long
        ' 5/8/2005 - update defaultLot
        If CStr(cDCr.getRecord(Nothing, SEHKFeed, s, 15)) = "" Then
            q = 0
        Else
            q = CLng(cDCr.getRecord(Nothing, SEHKFeed, s, 15))
        End If

        If enableDefaultOrderLot Then
            ' When enableDefaultOrderLot is set, the field value is multiplied by defaultOrderLot;
            ' for example 5 * 1000 gives 5000. The False flag is passed on every teletext price
            ' click.
            CtlOrder1.setContent(s, p, defaultOrderLot * q, False)
        Else
            CtlOrder1.setContent(s, p, q, False)
        End If
    End Sub

    ''' <summary>
    ''' This follows the same lookup and quantity rule as CtlTeletext1_PriceClicked.
    ''' </summary>
    Private Sub CtlTeletext2_PriceClicked(ByVal s As String, ByVal p As Double) Handles CtlTeletext2.PriceClicked
        Dim q As Long
        ' 5/8/2005 - update defaultLot
        If CStr(cDCr.getRecord(Nothing, SEHKFeed, s, 15)) = "" Then
            q = 0
        Else
            q = CLng(cDCr.getRecord(Nothing, SEHKFeed, s, 15))
        End If

        If enableDefaultOrderLot Then
            CtlOrder1.setContent(s, p, defaultOrderLot * q, False)
        Else
            CtlOrder1.setContent(s, p, q, False)
        End If
    End Sub

    ''' <summary>
    ''' This follows the same lookup and quantity rule as CtlTeletext1_PriceClicked.
    ''' </summary>
    Private Sub CtlTeletext3_PriceClicked(ByVal s As String, ByVal p As Double) Handles CtlTeletext3.PriceClicked
        ' 5/8/2005 - update defaultLot
        Dim q As Long
        If CStr(cDCr.getRecord(Nothing, SEHKFeed, s, 15)) = "" Then
            q = 0
        Else
            q = CLng(cDCr.getRecord(Nothing, SEHKFeed, s, 15))
        End If

        If enableDefaultOrderLot Then
            CtlOrder1.setContent(s, p, defaultOrderLot * q, False)
        Else
            CtlOrder1.setContent(s, p, q, False)
        End If
    End Sub

    ''' <summary>
    ''' This follows the same lookup and quantity rule as CtlTeletext1_PriceClicked.
    ''' </summary>
    Private Sub CtlTeletext4_PriceClicked(ByVal s As String, ByVal p As Double) Handles CtlTeletext4.PriceClicked
        Dim q As Long
        ' 5/8/2005 - update defaultLot
        If CStr(cDCr.getRecord(Nothing, SEHKFeed, s, 15)) = "" Then
            q = 0
        Else
            q = CLng(cDCr.getRecord(Nothing, SEHKFeed, s, 15))
        End If

        If enableDefaultOrderLot Then
            CtlOrder1.setContent(s, p, defaultOrderLot * q, False)
        Else
            CtlOrder1.setContent(s, p, q, False)
        End If
    End Sub
#End Region

#Region "CtlPortfolio"
    Private Sub CtlPortfolio1_StockSelected(ByVal ss As String, ByVal pp As Double, ByVal qq As Long) Handles CtlPortfolio1.StockSelected
        CtlTeletext1.setCode(ss)
        ' Portfolio and position selections pass their own quantity with the True flag, unlike
        ' teletext clicks, which pass False.
        CtlOrder1.setContent(ss, pp, qq, True)
    End Sub

    Private Sub DrawImage(ByVal g As System.Drawing.Graphics, ByVal tab As System.Windows.Forms.TabControl)
        ' The icon is drawn only while hasNewMessage is set. tabMain_SelectedIndexChanged clears
        ' the flag when the message page is opened.
        If Not hasNewMessage Then Exit Sub

        For i As Integer = 0 To tab.TabCount - 1
            If tab.TabPages(i) Is tpMessage Then
                ' The first image in ImageList1 sits 16 px in from the right edge and 2 px below
                ' the top of the message tab's header rectangle. It is searched by reference, so
                ' it is found in either layout, or skipped when the page is absent.
                g.DrawImage(ImageList1.Images(0), _
                tab.GetTabRect(i).Left + tab.GetTabRect(i).Width - 16, _
                tab.GetTabRect(i).Top + 2)
            End If
        Next
    End Sub
#End Region

#Region "CtlTabMain"
    Private Sub tabMain_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabMain.DrawItem
        Try
            ' Both pens are disposed at the end of the Using block, before DrawImage runs. Any
            ' drawing exception is swallowed, so a failed paint leaves the header partly drawn
            ' instead of stopping the form.
            Using pLight As New Pen(Color.LightGray), pDark As New Pen(Color.Gray)
                DrawTab(e.Graphics, pLight, pDark, sender)
            End Using
            DrawImage(e.Graphics, CType(sender, TabControl))
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "CtlTeletextTab"
    Private Sub tabTeletext_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabTeletext.DrawItem
        Try
            ' The teletext tabs use the COLOR_NORMAL pair of pens and never draw the new-message
            ' icon.
            Using pLight As New Pen(COLOR_NORMAL), pDark As New Pen(COLOR_NORMAL_DARK)
                DrawTab(e.Graphics, pLight, pDark, sender)
            End Using
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "CtlOrder"
    Private Sub CtlOrder1_StockChanged(ByVal code As String) Handles CtlOrder1.StockChanged
        ' A stock change in the order panel always goes to CtlTeletext1, whatever the pane count.
        CtlTeletext1.setCode(code)

    End Sub
#End Region

#Region " CtlPositioning "
    Private Sub CtlPositions1_PositionClicked(ByVal ss As String, ByVal pp As Double, _
                ByVal qq As Integer) Handles CtlPositions1.PositionClicked
        CtlTeletext1.setCode(ss)
        CtlOrder1.setContent(ss, pp, qq, True)
    End Sub
#End Region

#Region " CtlWarrant "
    Private Sub CtlWarrant1_SctySelected(ByVal code As String, ByVal type As String) Handles CtlWarrant1.SctySelected
        ' The type argument is ignored here; only the code is shown in CtlTeletext1.
        CtlTeletext1.setCode(code)
    End Sub
#End Region

#Region "Ctlsetting"
    Private Sub CtlOrder1_OrderStored(ByVal key As Integer) Handles CtlOrder1.OrderStored
        ' The stored order is added by key, and the stored-order page is brought forward unless it
        ' is already selected.
        CtlStoredOrder1.AddOrder(key)
        If tabMain.SelectedTab IsNot tpStoredOrder Then
            tabMain.SelectedTab = tpStoredOrder
        End If
    End Sub
    Private Delegate Sub _updateMyText()
    ''' <summary>
    ''' This is called by cDCr with one field value at a time. It updates the stored strings, and
    ''' only the HKFEFeed branch refreshes the title.
    ''' </summary>
    Public Sub updateCallback(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String) Implements iRequester.updateCallback
        If Me.IsDisposed Then Exit Sub
        If IsNothing(Me.Handle) Then Exit Sub
        ' Empty values are ignored, so the title keeps the last figures it had.
        If value = "" Then Exit Sub
        Dim d As _updateMyText
        Dim media As Double = 0
        Select Case feeder
            Case "HKFEFeed"
                If key = "HSI_INDEX" Then
                    If fid = 3 Then 'change
                        Try
                            ' When field 3 arrives, the change is field 11 minus the incoming
                            ' value. For example, 23456 - 23300 gives "+156"; zero shows as "+0",
                            ' and a negative value takes the second format section.
                            media = cDCr.getRecord(Nothing, "HKFEFeed", "HSI_INDEX", 11) - value
                        Catch ex As Exception
                        End Try

                        hsiChange = Format(media, "+#,##0;-#,##0")
                    ElseIf fid = 11 Then 'last /close
                        Try
                            media = CDbl(value)
                        Catch ex As Exception
                        End Try
                        ' When field 11 arrives, the value is shown rounded: 23456.7 gives
                        ' "23,457". The change is then recomputed against the stored field 3, so
                        ' either field arriving refreshes it.
                        hsiValue = Format(media, "#,##0")
                        Try
                            media = value - cDCr.getRecord(Nothing, "HKFEFeed", "HSI_INDEX", 3)
                        Catch ex As Exception
                        End Try
                        hsiChange = Format(media, "+#,##0;-#,##0")
                    End If
                ElseIf key = "HHI_INDEX" Then
                    If fid = 3 Then 'change
                        Try
                            ' This is the same calculation as for HSI_INDEX, applied to the HHI
                            ' strings.
                            media = cDCr.getRecord(Nothing, "HKFEFeed", "HHI_INDEX", 11) - value
                        Catch ex As Exception
                        End Try
                        hhiChange = Format(media, "+#,##0;-#,##0")
                    ElseIf fid = 11 Then 'last /close
                        Try
                            media = CDbl(value)
                        Catch ex As Exception
                        End Try
                        hhiValue = Format(media, "#,##0")
                        Try
                            media = value - cDCr.getRecord(Nothing, "HKFEFeed", "HHI_INDEX", 3)
                        Catch ex As Exception
                        End Try
                        hhiChange = Format(media, "+#,##0;-#,##0")
                    End If
                End If

                d = New _updateMyText(AddressOf updateMyText)
                ' The feed calls this method, so the title update runs on the form's UI thread,
                ' and Invoke blocks this call until updateMyText has run (on the UI thread itself,
                ' as for the status the form gets while it loads, it runs at once). The turnover
                ' branch below never reaches this line, so a new turnover shows in the title only
                ' after the next HKFEFeed update.
                Me.Invoke(d)
            Case SEHKFeed
                If key = "HSI" Then
                    If fid = 9 Then
                        Try
                            media = CDbl(value)
                        Catch ex As Exception
                        End Try
                        ' Values above one million are shown in whole millions; for example,
                        ' 12,345,678,900 becomes "12,345M". Smaller values, such as 850,000, print
                        ' in full. An unparsable value leaves media at 0.
                        If media > 1000000 Then
                            media = media / 1000000
                            hsiTurnover = Format(Math.Floor(media), "#,##0") & "M"
                        Else
                            hsiTurnover = Format(media, "#,##0")
                        End If
                    End If
                End If
        End Select

    End Sub

    Private Sub updateMyText()
        If periodType = 1 Then
            ' In the special period, the title shows only the user and the single-trade limit,
            ' without index figures.
            Me.Text = "PELDEVIO.NET " & Application.ProductVersion & "--" & _
             userID & "     (" & lsingleTradeLimit(langCode) & ": $" & _
            Format(singleTradeLimit, "#,##0") & ")     "
        Else
            Me.Text = "PELDEVIO.NET " & Application.ProductVersion & "--" & _
             userID & "     (" & lsingleTradeLimit(langCode) & ": $" & _
            Format(singleTradeLimit, "#,##0") & ")     " & _
            lHSI(langCode) & ":" & hsiValue & "(" & hsiChange & ")     " & lHHI(langCode) & ":" & _
            hhiValue & "(" & hhiChange & ")     " & ltover(langCode) & ":" & hsiTurnover
            ' The future contract and value are appended straight after the turnover, with no
            ' separator, and only when FutureContract is non-empty.
            If FutureContract <> "" Then
                Me.Text = Me.Text & FutureContract & ":" & FutureValue
            End If
        End If


    End Sub
    Private Sub CtlSetting1_UpperTeletextNumChanged(ByVal number As Integer) Handles CtlSetting1.UpperTeletextNumChanged
        ' Width 656 means one full-width upper teletext. Two panes means two teletexts of 328
        ' each, with CtlTeletext3 in front and both cleared.
        If number = 1 Then
            CtlTeletext1.Width = 656
            CtlTeletext1.BringToFront()
        ElseIf number = 2 Then
            CtlTeletext1.Width = 328
            CtlTeletext3.Width = 328
            CtlTeletext3.BringToFront()
            CtlTeletext1.clear()
            CtlTeletext3.clear()
        End If
    End Sub

    Private Sub CtlSetting1_LowerTeletextNumChanged(ByVal number As Integer) Handles CtlSetting1.LowerTeletextNumChanged
        ' This applies the same one-or-two-pane switch to the lower pair, CtlTeletext2 and
        ' CtlTeletext4.
        If number = 1 Then
            CtlTeletext2.Width = 656
            CtlTeletext2.BringToFront()
        ElseIf number = 2 Then
            CtlTeletext2.Width = 328
            CtlTeletext4.Width = 328
            CtlTeletext4.BringToFront()
            CtlTeletext2.clear()
            CtlTeletext4.clear()
        End If

    End Sub

    Private Sub CtlSetting1_QuickQtyChanged() Handles CtlSetting1.QuickQtyChanged
        CtlOrder1.setQtyList()
    End Sub

    Private Sub CtlTrading1_HaveNewMessage() Handles CtlTrading1.HaveNewMessage
        ' Refreshing repaints the tab headers through tabMain_DrawItem, which draws the message
        ' icon while hasNewMessage is set.
        tabMain.Refresh()
    End Sub
#End Region

#Region "CtlOrder"
    Private Sub CtlOrder1_AccountLockChanged(ByVal keepAccount As Boolean) Handles CtlOrder1.AccountLockChanged
        ' actionLock is True only while the checkbox is being set from here. Code that reads it
        ' during the resulting check change sees True.
        actionLock = True
        CtlSetting1.cbKeepAccount.Checked = keepAccount
        actionLock = False
    End Sub
#End Region

#Region "Tabcontrol"
    Private Sub tabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabMain.SelectedIndexChanged
        If tabMain.SelectedTab Is tpMessage Then
            hasNewMessage = False
        End If
    End Sub

#End Region

#Region "CtlTrading"
    Private Sub CtlTrading1_StockChanged(ByVal code As String) Handles CtlTrading1.StockChanged
        'bug_fixing 20060303
        If CtlTeletext1.Width <> 328 Then
            CtlTeletext1.setCode(code)
        Else
            CtlTeletext3.setCode(code)
        End If


    End Sub


#End Region

#Region "CtrlTeletext Annonymous"
    Private Sub CtlTeletext1_StockChanged(ByVal code As String) Handles CtlTeletext1.StockChanged
        Try
            Dim prc As Double
            ' The price is the first "~:~" field of GetLastPrice; for example "12.34~:~..." gives
            ' 12.34. A non-numeric reply or any failure skips the order update without notice. The
            ' quantity is always 0.
            prc = CDbl(Split(SATSws.GetLastPrice(code), "~:~")(0))
            CtlOrder1.setContent(code, prc, 0, False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CtlTeletext2_StockChanged(ByVal code As String) Handles CtlTeletext2.StockChanged
        Try
            Dim prc As Double
            ' This uses the same price lookup as CtlTeletext1_StockChanged.
            prc = CDbl(Split(SATSws.GetLastPrice(code), "~:~")(0))
            CtlOrder1.setContent(code, prc, 0, False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CtlTeletext3_StockChanged(ByVal code As String) Handles CtlTeletext3.StockChanged
        Try
            Dim prc As Double
            ' This uses the same price lookup as CtlTeletext1_StockChanged.
            prc = CDbl(Split(SATSws.GetLastPrice(code), "~:~")(0))
            CtlOrder1.setContent(code, prc, 0, False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CtlTeletext4_StockChanged(ByVal code As String) Handles CtlTeletext4.StockChanged
        Try
            Dim prc As Double
            ' This uses the same price lookup as CtlTeletext1_StockChanged.
            prc = CDbl(Split(SATSws.GetLastPrice(code), "~:~")(0))
            CtlOrder1.setContent(code, prc, 0, False)
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "frmFull Annonymous"
    Private Sub frmFull_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The confirmation defaults to No (Button2), so pressing Enter keeps the form open.
        If Msgbox(Me, lexitConfirmation(langCode), _
                MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

            ' Each grid's column widths are saved in c1fgLayout under a key of the form
            ' "fFull~:~control~:~grid~:~". A grid added to the form needs a matching line here to
            ' keep its widths.
            c1fgLayout("fFull~:~CtlPortfolio1~:~c1fgMain~:~") = _
                 GetColumnWidthString(CtlPortfolio1.c1fgMain)
            c1fgLayout("fFull~:~CtlPositions1~:~c1fgPositions~:~") = _
                GetColumnWidthString(CtlPositions1.c1fgPositions)
            c1fgLayout("fFull~:~CtlSetting1~:~c1fgAcctList~:~") = _
                GetColumnWidthString(CtlSetting1.c1fgAcctList)
            c1fgLayout("fFull~:~CtlStoredOrder1~:~c1fgMain~:~") = _
                GetColumnWidthString(CtlStoredOrder1.c1fgMain)
            c1fgLayout("fFull~:~CtlTrading1~:~c1fgCashComplete~:~") = _
                GetColumnWidthString(CtlTrading1.c1fgCashComplete)
            c1fgLayout("fFull~:~CtlTrading1~:~c1fgCashTrading~:~") = _
                GetColumnWidthString(CtlTrading1.c1fgCashTrading)
            c1fgLayout("fFull~:~CtlTrading1~:~c1fgIPOComplete~:~") = _
                GetColumnWidthString(CtlTrading1.c1fgIPOComplete)
            c1fgLayout("fFull~:~CtlTrading1~:~c1fgIPOOutstanding~:~") = _
                GetColumnWidthString(CtlTrading1.c1fgIPOOutstanding)
            c1fgLayout("fFull~:~CtlTrading1~:~c1fgLStkComplete~:~") = _
                GetColumnWidthString(CtlTrading1.c1fgLStkComplete)
            c1fgLayout("fFull~:~CtlTrading1~:~c1fgLStkOutstanding~:~") = _
                GetColumnWidthString(CtlTrading1.c1fgLStkOutstanding)
            c1fgLayout("fFull~:~CtlTrading1~:~c1fgLStkPending~:~") = _
                GetColumnWidthString(CtlTrading1.c1fgLStkPending)
            c1fgLayout("fFull~:~CtlTrading1~:~c1fgPlcComplete~:~") = _
                GetColumnWidthString(CtlTrading1.c1fgPlcComplete)
            c1fgLayout("fFull~:~CtlTrading1~:~c1fgPlcTrading~:~") = _
                GetColumnWidthString(CtlTrading1.c1fgPlcTrading)
            c1fgLayout("fFull~:~CtlWarrant1~:~c1fgUnderlying~:~") = _
                GetColumnWidthString(CtlWarrant1.c1fgUnderlying)
            c1fgLayout("fFull~:~CtlWarrant1~:~c1fgWarrant~:~") = _
                GetColumnWidthString(CtlWarrant1.c1fgWarrant)
            c1fgLayout("fFull~:~CtlOrderAlert1~:~c1fgMain~:~") = _
                GetColumnWidthString(CtlOrderAlert1.c1fgMain)
            c1fgLayout("fFull~:~CtlTrading1~:~c1fgSBLOutstanding~:~") = _
                GetColumnWidthString(CtlTrading1.c1fgSBLOutstanding)
            c1fgLayout("fFull~:~CtlTrading1~:~c1fgSBLPosition~:~") = _
                GetColumnWidthString(CtlTrading1.c1fgSBLPosition)
            c1fgLayout("fFull~:~CtlTrading1~:~c1fgSBLReturn~:~") = _
                GetColumnWidthString(CtlTrading1.c1fgSBLReturn)
            c1fgLayout("fFull~:~CtlTrading1~:~c1fgSBLComplete~:~") = _
                GetColumnWidthString(CtlTrading1.c1fgSBLComplete)
        Else
            ' Answering No cancels the close, so Disposed never runs and the application keeps
            ' going.
            e.Cancel = True
        End If
    End Sub
#End Region

#Region "CtlTrading"
    Private Sub CtlTrading1_OrderStored(ByVal key As Integer) Handles CtlTrading1.OrderStored
        Try
            ' This does the same as CtlOrder1_OrderStored, but any failure is logged through
            ' writeError instead of propagating.
            CtlStoredOrder1.AddOrder(key)
            If tabMain.SelectedTab IsNot tpStoredOrder Then
                tabMain.SelectedTab = tpStoredOrder
            End If
        Catch ex As Exception
            writeError("ffull:CtlTrading1_OrderStored - " + ex.Message, False)
        End Try
    End Sub
#End Region

End Class
