''' <summary>
''' A UserControl that shows live quotes for one underlying (a stock code, or the HSI or HHI index)
''' in one grid and a paged list of its call or put warrants in another. Picking an underlying
''' subscribes its fields with CDCr.request, then fills callWarrant and putWarrant from lists stored
''' under fids 338 and 339, fetching them from SATSws when CDCr returns Nothing. FilterIssuer and
''' then SetPageNumber narrow those lists and cut them into pages; setDisplayWarrant subscribes only
''' the codes on the current page. Feed updates arrive through updateCallback on any thread and are
''' posted to updateWarrant, which writes grid cells and recomputes warrant figures. The shared
''' actionLock flag is set around programmatic control changes so that their change handlers do not
''' rebuild the pages twice.
''' </summary>
Public Class ctlWarrant
    Inherits System.Windows.Forms.UserControl
    Implements iSetText
    Implements iRequester

    ''' <summary>
    ''' Raised when a row of either grid is clicked, carrying the code in column 0 and "EQTY" for
    ''' the underlying grid or "WRNT" for the warrant grid.
    ''' </summary>
    Public Event SctySelected(ByVal code As String, ByVal type As String)

    ''' <summary>
    ''' Page size: each page of cbbPage shows at most this many warrants, and only those are
    ''' subscribed on the feed.
    ''' </summary>
    Const MAX_WARRANT_CNT As Integer = 10

    ''' <summary>
    ''' Column indices of c1fgUnderlying, used for the header row in setText; updateWarrant writes
    ''' the same positions by literal index, so the two must be changed together.
    ''' </summary>
    Const UND_COL_CODE As Integer = 0
    Const UND_COL_NAME As Integer = 1
    Const UND_COL_NOMINAL As Integer = 2
    Const UND_COL_CHANGE As Integer = 3
    Const UND_COL_BID As Integer = 4
    Const UND_COL_ASK As Integer = 5
    Const UND_COL_HIGH As Integer = 6
    Const UND_COL_LOW As Integer = 7
    Const UND_COL_PRE_CLS As Integer = 8
    Const UND_COL_TOVER As Integer = 9

    ''' <summary>
    ''' Column indices of c1fgWarrant; updateWarrant writes columns 0 to 10 by literal index in this
    ''' order, and columns 11 to 14 through these names.
    ''' </summary>
    Const WAR_COL_CODE As Integer = 0
    Const WAR_COL_STRIKE As Integer = 1
    Const WAR_COL_C_RATIO As Integer = 2
    Const WAR_COL_MATURITY As Integer = 3
    Const WAR_COL_NOMINAL As Integer = 4
    Const WAR_COL_CHANGE As Integer = 5
    Const WAR_COL_BID As Integer = 6
    Const WAR_COL_ASK As Integer = 7
    Const WAR_COL_HIGH As Integer = 8
    Const WAR_COL_LOW As Integer = 9
    Const WAR_COL_T_OVER As Integer = 10
    Const WAR_COL_PRIMIUM As Integer = 11
    Const WAR_COL_E_GEARING As Integer = 12
    Const WAR_COL_I_VOLATILITY As Integer = 13
    Const WAR_COL_H_DELTA As Integer = 14

    ''' <summary>
    ''' Code of the underlying now shown, or "" when none is; releaseStock and requestIndex compare
    ''' against it to decide whether anything must be unsubscribed.
    ''' </summary>
    Dim underlying As String = ""
    ''' <summary>
    ''' Call and put warrant codes for the current underlying after the issuer filter; they are the
    ''' source of the page list and are rebuilt by FilterIssuer.
    ''' </summary>
    Dim callWarrant As New Specialized.StringCollection
    Dim putWarrant As New Specialized.StringCollection
    ''' <summary>
    ''' Codes on the current page, each subscribed with WarrantFids; updateWarrant only handles keys
    ''' in this list, and it must be released before it is cleared.
    ''' </summary>
    Dim displayWarrant As New Specialized.StringCollection

    ''' <summary>
    ''' Fid lists passed to CDCr.request and CDCr.release; they hold 16 and 19 entries and are
    ''' filled in ctlWarrant_Load.
    ''' </summary>
    Dim UnderlyingFids(15) As Integer
    Dim WarrantFids(18) As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Sets group-box captions and grid header rows for the given language index, then re-reads the
    ''' name column of the underlying grid using the name fid that belongs to that language.
    ''' </summary>
    Public Sub setText(ByVal lang As Integer) Implements iSetText.setText
        Dim i As Integer

        Me.gbCallPut.Text = lcallput(lang)
        Me.gbIssuer.Text = lissuer(lang)
        Me.gbUnderlying.Text = lunderlying(lang)
        Me.gbPage.Text = lpage(lang)

        Me.rbtnStock.Text = lstock(lang)

        ' Row 0 is the header row; data rows begin at Rows.Fixed.
        With Me.c1fgUnderlying
            .Item(0, UND_COL_CODE) = lstock(lang)
            .Item(0, UND_COL_NAME) = lstockName(lang)
            .Item(0, UND_COL_NOMINAL) = lnominal(lang)
            .Item(0, UND_COL_CHANGE) = lchange(lang)
            .Item(0, UND_COL_BID) = lbid(lang)
            .Item(0, UND_COL_ASK) = lask(lang)
            .Item(0, UND_COL_HIGH) = lhigh(lang)
            .Item(0, UND_COL_LOW) = llow(lang)
            .Item(0, UND_COL_PRE_CLS) = lprevClose(lang)
            .Item(0, UND_COL_TOVER) = lTOMoney(lang)

            ' The name fid follows the language the same way as in updateWarrant: 0 reads fid 2, 2
            ' reads fid 4, and any other value reads fid 3.
            If lang = 0 Then
                For i = .Rows.Fixed To .Rows.Count - 1
                    .Item(i, 1) = CDCr.getRecord(Me, SEHKFeed, CStr(.Item(i, 0)), CShort("2"))
                Next
            ElseIf lang = 2 Then
                For i = .Rows.Fixed To .Rows.Count - 1
                    .Item(i, 1) = CDCr.getRecord(Me, SEHKFeed, CStr(.Item(i, 0)), CShort("4"))
                Next
            Else
                For i = .Rows.Fixed To .Rows.Count - 1
                    .Item(i, 1) = CDCr.getRecord(Me, SEHKFeed, CStr(.Item(i, 0)), CShort("3"))
                Next
            End If
        End With

        With Me.c1fgWarrant
            .Item(0, WAR_COL_CODE) = lwarrant(lang)
            .Item(0, WAR_COL_STRIKE) = lstrike(lang)
            .Item(0, WAR_COL_C_RATIO) = lconvertionRatio(lang)
            .Item(0, WAR_COL_MATURITY) = lmaturity(lang)
            .Item(0, WAR_COL_NOMINAL) = lnominal(lang)
            .Item(0, WAR_COL_CHANGE) = lchange(lang)
            .Item(0, WAR_COL_BID) = lbid(lang)
            .Item(0, WAR_COL_ASK) = lask(lang)
            .Item(0, WAR_COL_HIGH) = lhigh(lang)
            .Item(0, WAR_COL_LOW) = llow(lang)
            .Item(0, WAR_COL_PRIMIUM) = lpremium(lang)
            .Item(0, WAR_COL_E_GEARING) = leffectiveGearing(lang)
            .Item(0, WAR_COL_I_VOLATILITY) = limpliedVolatility(lang)
            .Item(0, WAR_COL_H_DELTA) = lhedgeDelta(lang)
            .Item(0, WAR_COL_T_OVER) = lTOMoney(lang)
        End With

        Me.cbSelect.Text = lselect(langCode)
        Me.rbtnStock.Text = lstock(lang)

    End Sub

    ''' <summary>
    ''' Setting rbtnStock raises rbtnStock_CheckedChanged, which runs the Enter handling on the
    ''' still empty stock-code box before the fid arrays below are filled.
    ''' </summary>
    Private Sub ctlWarrant_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.rbtnStock.Checked = True

        ' Subscription fids for the underlying; every fid that the underlying branch of
        ' updateWarrant handles is in this list.
        UnderlyingFids(0) = CInt("300")
        UnderlyingFids(1) = CInt("138")
        UnderlyingFids(2) = CInt("200")
        UnderlyingFids(3) = CInt("201")
        UnderlyingFids(4) = CInt("1")
        UnderlyingFids(5) = CInt("2")
        UnderlyingFids(6) = CInt("3")
        UnderlyingFids(7) = CInt("4")
        UnderlyingFids(8) = CInt("5")
        UnderlyingFids(9) = CInt("7")
        UnderlyingFids(10) = CInt("32")
        UnderlyingFids(11) = CInt("33")
        UnderlyingFids(12) = CInt("10")
        UnderlyingFids(13) = CInt("11")
        UnderlyingFids(14) = CInt("6")
        UnderlyingFids(15) = CInt("14")

        ' The first twelve warrant fids are quote fields; fids 331 to 337 are the extra warrant
        ' fields that updateWarrant either reads as inputs or writes back after computing them.
        WarrantFids(0) = CInt("300")
        WarrantFids(1) = CInt("138")
        WarrantFids(2) = CInt("200")
        WarrantFids(3) = CInt("201")
        WarrantFids(4) = CInt("1")
        WarrantFids(5) = CInt("5")
        WarrantFids(6) = CInt("7")
        WarrantFids(7) = CInt("32")
        WarrantFids(8) = CInt("33")
        WarrantFids(9) = CInt("10")
        WarrantFids(10) = CInt("11")
        WarrantFids(11) = CInt("14")

        WarrantFids(12) = CInt("332")
        WarrantFids(13) = CInt("331")
        WarrantFids(14) = CInt("333")
        WarrantFids(15) = CInt("336")
        WarrantFids(16) = CInt("334")
        WarrantFids(17) = CInt("337")
        WarrantFids(18) = CInt("335")

        Me.cbbIssuer.Items.Clear()

        Dim i As Integer
        ' warrantIssuer is read in pairs, so each combo entry is "first second"; FilterIssuer
        ' later compares only the first two characters of the selected entry.
        For i = 0 To warrantIssuer.Count - 1 Step 2
            Me.cbbIssuer.Items.Add(String.Concat(warrantIssuer(i), " ", warrantIssuer(i + 1)))
        Next

        ' This raises cbbIssuer_SelectedIndexChanged, which does nothing yet because underlying is
        ' still "".
        If Me.cbbIssuer.Items.Count > 0 Then Me.cbbIssuer.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Inserts a code at the given index of the stock-code drop-down without selecting or
    ''' requesting it.
    ''' </summary>
    Public Sub insertCode(ByVal index As Integer, ByVal code As String)
        Me.cbbStkCode.Items.Insert(index, code)
    End Sub

    ''' <summary>
    ''' Delegate used by updateCallback to post updateWarrant onto the control's UI thread.
    ''' </summary>
    Private Delegate Sub _updateWarrant(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String)


    ''' <summary>
    ''' Runs on the UI thread for one field update; a key equal to underlying updates data row 1 of
    ''' the underlying grid, a key on the current page updates its warrant row, and any other key is
    ''' ignored.
    ''' </summary>
    Private Sub updateWarrant(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String)
        Dim row As C1.Win.C1FlexGrid.Row
        Try
            If key = underlying Then
                ' Rows(1) assumes one fixed header row and the single data row created in
                ' cbbStkCode_KeyUp.
                row = Me.c1fgUnderlying.Rows(1)
                If isValidCode(key) Then
                    addCodeHistory(key)
                    Select Case fid
                        Case CShort("1")
                            row.Item(0) = value
                        Case CShort("2")
                            ' The name fid shown depends on the language: langCode 0 uses fid 2, 1
                            ' uses fid 3 and 2 uses fid 4, so names in the other languages are
                            ' dropped.
                            If langCode = 0 Then row.Item(1) = value
                        Case CShort("3")
                            If langCode = 1 Then row.Item(1) = value
                        Case CShort("4")
                            If langCode = 2 Then row.Item(1) = value
                        ' A new underlying price changes every displayed warrant's figures, so
                        ' each one on the page is recomputed with its own stored inputs and this
                        ' price.
                        Case CShort("5")
                            Dim i As Integer
                            row.Item(2) = value
                            Dim wrt As String
                            For i = 0 To Me.displayWarrant.Count - 1
                                ' Each warrant has its own Try, so a missing or non-numeric input
                                ' skips only that warrant and the loop goes on with the rest.
                                Try
                                    wrt = displayWarrant(i)
                                    Dim par As Double = CDCr.getRecord(Nothing, SEHKFeed, wrt, CShort("5"))
                                    Dim cr As Double = CDCr.getRecord(Nothing, SEHKFeed, key, CShort("324"))
                                    Dim k As Double = CDCr.getRecord(Nothing, SEHKFeed, wrt, CShort("331"))
                                    Dim prim As Double = CDCr.getRecord(Nothing, SEHKFeed, wrt, CShort("332"))
                                    Dim mtyDate As String = CDCr.getRecord(Nothing, SEHKFeed, wrt, CShort("333"))
                                    Dim callPut As String = CDCr.getRecord(Nothing, SEHKFeed, wrt, CShort("138"))
                                    ' ImpVol and delta get the underlying price as a Double, the
                                    ' fid 324 value of the underlying, and the warrant's fid 5,
                                    ' 331, 332, 333 and 138 values.
                                    Dim iv As Double = ImpVol(CDbl(value), cr, par, k, prim, mtyDate, callPut)
                                    Dim hd As Double = delta(CDbl(value), prim, iv, mtyDate, cr, callPut)
                                    Dim el As Double = 0
                                    Dim e As Double = 0
                                    ' For a call, e = (prim + par*k - S)/S with S as the
                                    ' underlying price; for example prim 10, par 0.5, k 10 and S
                                    ' 12 give (10 + 5 - 12)/12 = 0.25. Any other fid 138 value
                                    ' uses (S - prim + par*k)/S, and e stays 0 when S is not
                                    ' positive.
                                    If CDbl(value) > 0 Then
                                        If (callPut).Equals("C") Then
                                            e = (prim + par * k - CDbl(value)) / CDbl(value)
                                        Else
                                            e = (CDbl(value) - prim + par * k) / CDbl(value)
                                        End If
                                        ' el = hd*S/par/k, so hd 0.6, S 12, par 0.5 and k 10 give
                                        ' 1.44; el stays 0 unless k is positive.
                                        If k > 0 Then
                                            el = hd * CDbl(value) / par / k
                                        End If
                                    End If
                                    ' Results are stored under fids 336, 337, 335 and 334; their
                                    ' grid cells are filled only when updates for those fids reach
                                    ' the warrant branch below.
                                    CDCr.putRecord(0, SEHKFeed, wrt, CShort("336"), iv)
                                    CDCr.putRecord(0, SEHKFeed, wrt, CShort("337"), hd)
                                    CDCr.putRecord(0, SEHKFeed, wrt, CShort("335"), el)
                                    CDCr.putRecord(0, SEHKFeed, wrt, CShort("334"), e)
                                Catch ex As Exception

                                End Try
                            Next
                        Case CShort("7")
                            ' Keeps at most the first five characters and adds a percent sign, so
                            ' "1.23456" shows as "1.234%" and "0.5" as "0.5%".
                            row.Item(3) = value.Substring(0, Math.Min(5, value.Length)) & "%"
                        Case CShort("32")
                            row.Item(4) = value
                        Case CShort("33")
                            row.Item(5) = value
                        Case CShort("10")
                            row.Item(6) = value
                        Case CShort("11")
                            row.Item(7) = value
                        Case CShort("6")
                            row.Item(8) = value
                        Case CShort("14")
                            row.Item(9) = value
                    End Select
                End If
            ElseIf displayWarrant.Contains(key) Then
                ' Exact, case-insensitive search of column 0 starting at row 0; -1 means the code
                ' has no row.
                Dim x As Integer = Me.c1fgWarrant.FindRow(key, 0, 0, False, True, True)
                If x <> -1 Then
                    row = Me.c1fgWarrant.Rows(x)
                    Select Case fid
                        Case CShort("1")
                            row.Item(0) = value
                        ' A new warrant price recomputes this warrant alone, using the
                        ' underlying's stored price from fid 5 and the same formulas as the
                        ' underlying branch.
                        Case CShort("5")
                            row.Item(4) = value

                            Dim imp As Double
                            Dim und As Double = CDCr.getRecord(Nothing, SEHKFeed, underlying, CShort("5"))
                            Dim cr As Double = CDCr.getRecord(Nothing, SEHKFeed, underlying, CShort("324"))
                            Dim k As Double = CDCr.getRecord(Nothing, SEHKFeed, key, CShort("331"))
                            Dim s As Double = CDCr.getRecord(Nothing, SEHKFeed, key, CShort("332"))
                            Dim t As String = CDCr.getRecord(Nothing, SEHKFeed, key, CShort("333"))
                            Dim c As String = CDCr.getRecord(Nothing, SEHKFeed, key, CShort("138"))

                            imp = ImpVol(und, cr, CDbl(value), k, s, t, c)

                            Dim dta As Double
                            Dim eff As Double = 0
                            Dim e As Double = 0
                            dta = delta(und, s, imp, t, cr, c)
                            If und > 0 Then
                                If (c).Equals("C") Then
                                    e = (s + CDbl(value) * k - und) / und
                                Else
                                    e = (und - s + CDbl(value) * k) / und
                                End If
                                If k > 0 Then
                                    eff = dta * und / CDbl(value) / k
                                End If
                            End If
                            ' Same fids as in the underlying branch, so the cells are filled when
                            ' these values come back as updates.
                            CDCr.putRecord(0, SEHKFeed, key, CShort("336"), imp)
                            CDCr.putRecord(0, SEHKFeed, key, CShort("337"), dta)
                            CDCr.putRecord(0, SEHKFeed, key, CShort("335"), eff)
                            CDCr.putRecord(0, SEHKFeed, key, CShort("334"), e)

                        Case CShort("7")
                            row.Item(5) = value.Substring(0, Math.Min(5, value.Length)) & "%"
                        Case CShort("32")
                            row.Item(6) = value
                        Case CShort("33")
                            row.Item(7) = value
                        Case CShort("10")
                            row.Item(8) = value
                        Case CShort("11")
                            row.Item(9) = value
                        Case CShort("14")
                            row.Item(10) = value
                        ' Fid 331 goes to column 2, fid 333 to column 3 and fid 332 to column 1.
                        Case CShort("331")
                            row.Item(2) = value
                        Case CShort("333")
                            row.Item(3) = value
                        Case CShort("332")
                            row.Item(1) = value
                        Case CShort("336")
                            row.Item(WAR_COL_I_VOLATILITY) = value
                        Case CShort("334")
                            row.Item(WAR_COL_PRIMIUM) = value
                        Case CShort("337")
                            row.Item(WAR_COL_H_DELTA) = value
                        Case CShort("335")
                            row.Item(WAR_COL_E_GEARING) = value
                    End Select
                End If
            End If
        Catch ex As Exception
            writeError("updateWarrant - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Feed callback; it can run on any thread, so it only posts the update to the UI thread and
    ''' changes nothing itself.
    ''' </summary>
    Public Sub updateCallback(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String) Implements iRequester.updateCallback
        Try
            If Me.IsDisposed Then Exit Sub
            If IsNothing(Me.Handle) Then Exit Sub
            ' Empty values are dropped and never clear a cell.
            If value.Equals("") Then Exit Sub
            Dim arg() As Object = New Object() {feeder, key, fid, value}
            ' BeginInvoke returns at once; updates for one control run later on the UI thread in
            ' the order they were posted.
            Me.BeginInvoke(New _updateWarrant(AddressOf updateWarrant), arg)
        Catch ex As Exception
            writeError("updateCallback - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' The numeric-keypad plus and minus keys step the stock code up or down by one and load it as
    ''' if Enter had been pressed.
    ''' </summary>
    Private Sub cbbStkCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbStkCode.KeyDown
        Dim i As Integer = 0
        Try
            ' Text that is not a number leaves i at 0, so plus gives "1" and minus gives "-1".
            i = CInt(Me.cbbStkCode.Text)
        Catch ex As Exception
        End Try
        If e.KeyCode = Keys.Add Then
            Me.cbbStkCode.Text = CStr(i + 1)
            ' Calls the KeyUp handler directly with a made-up Enter key, which loads the new code
            ' if isValidCode accepts it.
            cbbStkCode_KeyUp(sender, New KeyEventArgs(Keys.Enter))
        ElseIf e.KeyCode = Keys.Subtract Then
            Me.cbbStkCode.Text = CStr(i - 1)
            cbbStkCode_KeyUp(sender, New KeyEventArgs(Keys.Enter))
        End If
    End Sub

    Private Sub cbbStkCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbbStkCode.KeyPress
        ' Stops the plus and minus characters from being typed into the box, since KeyDown already
        ' used those keys for stepping.
        If CStr(e.KeyChar) = "+" OrElse CStr(e.KeyChar) = "-" Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Blanks every non-fixed cell, leaving header rows and fixed columns alone.
    ''' </summary>
    Private Sub resetC1fg(ByVal c1fg As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim i, j As Integer

        For i = c1fg.Rows.Fixed To c1fg.Rows.Count - 1
            For j = c1fg.Cols.Fixed To c1fg.Cols.Count - 1
                c1fg.Item(i, j) = ""
            Next
        Next
    End Sub

    ''' <summary>
    ''' Clears the grids and page list, unsubscribes the underlying and the current page's warrants,
    ''' and empties all three warrant lists; the order matters because the codes must still be in
    ''' displayWarrant when they are released.
    ''' </summary>
    Private Sub releaseStock()
        Dim ctl As Control
        ' Only direct child controls are visited; any that is not a C1FlexGrid fails the
        ' conversion to resetC1fg's parameter, and that exception is ignored.
        For Each ctl In Me.Controls
            Try
                resetC1fg(ctl)
            Catch ex As Exception

            End Try
        Next

        cbbPage.Text = ""
        cbbPage.Items.Clear()

        ' underlying is set to "" only after its fields are released, so the release call still
        ' has the code.
        If Not underlying = "" Then CDCr.release(Me, SEHKFeed, underlying, UnderlyingFids, True)
        underlying = ""

        Dim str As String
        Try
            ' Only the current page's warrants are subscribed, so these are the only warrant
            ' subscriptions to release.
            For Each str In displayWarrant
                CDCr.release(Me, SEHKFeed, str, WarrantFids, True)
            Next
        Catch ex As Exception
            writeError("releaseStock - release put warrant - " & ex.Message, False)
        End Try

        displayWarrant.Clear()
        callWarrant.Clear()
        putWarrant.Clear()
    End Sub

    ''' <summary>
    ''' Posted to the control's thread with its BeginInvoke, as it fills the grids. Each list is a
    ''' "~:~"-separated run of six fields per warrant: the code, then the values for fids 330, 138,
    ''' 331, 332 and 333.
    ''' </summary>
    Private Sub GetWarrantList()
        Dim wList As String
        Dim arr(), rrr() As String
        Dim cont As Specialized.StringCollection
        Dim iCount As Integer

        Try
            ' The HHI underlying is looked up on the service as "HSCEI"; the lists are still
            ' stored under the code "HHI".
            If underlying.Equals("HHI") Then
                wList = SATSws.GetWarrantList("HSCEI", "C")
            Else
                wList = SATSws.GetWarrantList(underlying, "C")
            End If

            ' A reply of zero or one character is treated as no warrants, and the call list is
            ' left empty.
            If wList.Length > 1 Then
                Try
                    arr = Split(wList, "~:~")
                    ' Each step of six reads one warrant record; a field count that is not a
                    ' multiple of six throws on the last record, and the Catch then skips storing
                    ' the fid 338 list.
                    For iCount = 0 To arr.Length - 1 Step 6
                        CDCr.putRecord(0, SEHKFeed, arr(iCount), CShort("1"), arr(iCount))
                        CDCr.putRecord(0, SEHKFeed, arr(iCount), CShort("330"), arr(iCount + 1))
                        CDCr.putRecord(0, SEHKFeed, arr(iCount), CShort("138"), arr(iCount + 2))
                        CDCr.putRecord(0, SEHKFeed, arr(iCount), CShort("331"), arr(iCount + 3))
                        CDCr.putRecord(0, SEHKFeed, arr(iCount), CShort("332"), arr(iCount + 4))
                        CDCr.putRecord(0, SEHKFeed, arr(iCount), CShort("333"), arr(iCount + 5))
                        Me.callWarrant.Add(arr(iCount))
                    Next

                    ' Stores a separate StringCollection under fid 338, so the later clearing of
                    ' callWarrant in FilterIssuer does not empty the stored list.
                    Dim testArray(Me.callWarrant.Count - 1) As String
                    Me.callWarrant.CopyTo(testArray, 0)
                    cont = New Specialized.StringCollection
                    cont.AddRange(testArray)
                    CDCr.putRecord(0, SEHKFeed, underlying, CShort("338"), cont)
                Catch ex As Exception
                    writeError("GetWarrantList:CallWarrant - " & ex.Message, False)
                End Try
            End If

            If underlying.Equals("HHI") Then
                wList = SATSws.GetWarrantList("HSCEI", "P")
            Else
                wList = SATSws.GetWarrantList(underlying, "P")
            End If

            If wList.Length > 1 Then
                Try
                    rrr = Split(wList, "~:~")
                    For iCount = 0 To rrr.Length - 1 Step 6
                        CDCr.putRecord(0, SEHKFeed, rrr(iCount), CShort("1"), rrr(iCount))
                        CDCr.putRecord(0, SEHKFeed, rrr(iCount), CShort("330"), rrr(iCount + 1))
                        CDCr.putRecord(0, SEHKFeed, rrr(iCount), CShort("138"), rrr(iCount + 2))
                        CDCr.putRecord(0, SEHKFeed, rrr(iCount), CShort("331"), rrr(iCount + 3))
                        CDCr.putRecord(0, SEHKFeed, rrr(iCount), CShort("332"), rrr(iCount + 4))
                        CDCr.putRecord(0, SEHKFeed, rrr(iCount), CShort("333"), rrr(iCount + 5))
                        Me.putWarrant.Add(rrr(iCount))
                    Next

                    Dim testArray(Me.putWarrant.Count - 1) As String
                    Me.putWarrant.CopyTo(testArray, 0)
                    cont = New Specialized.StringCollection
                    cont.AddRange(testArray)
                    CDCr.putRecord(0, SEHKFeed, underlying, CShort("339"), cont)
                Catch ex As Exception
                    writeError("GetWarrantList:PutWarrant - " & ex.Message, False)
                End Try
            End If

            ' actionLock stops rbtnCall_CheckedChanged from building pages before FilterIssuer has
            ' run; SetPageNumber is then called once, explicitly.
            actionLock = True
            Me.rbtnCall.Checked = True
            actionLock = False
            FilterIssuer()
            SetPageNumber()

        Catch ex As Exception
            writeError("GetWarrantList - " & ex.Message, False)
        End Try
    End Sub

    Private Delegate Sub _GetWarrantList()

    ''' <summary>
    ''' Completes an asynchronous invocation of a _GetWarrantList delegate passed as the state
    ''' object; any exception it raises is ignored.
    ''' </summary>
    Private Sub GetWarrantListCallback(ByVal iresult As System.IAsyncResult)
        Try
            Dim getstkdesc As _GetWarrantList
            getstkdesc = CType(iresult.AsyncState, _GetWarrantList)
            getstkdesc.EndInvoke(iresult)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the page list from the call or put list chosen by the radio buttons, colours the
    ''' warrant grid to match, selects page 1 and fills the grid; it does nothing while actionLock
    ''' is set.
    ''' </summary>
    Private Sub SetPageNumber()
        Dim pCount As Integer = 0
        Dim i As Integer
        Try
            If actionLock Then Exit Sub

            pCount = 0
            cbbPage.Items.Clear()
            cbbPage.Text = ""
            If Me.rbtnCall.Checked Then
                ' Pages are rounded up, so 23 call warrants give Ceiling(2.3) = 3 pages and an
                ' empty list gives none.
                pCount = CInt(Fix(Math.Ceiling(callWarrant.Count / MAX_WARRANT_CNT)))
                c1fgWarrant.Styles.Normal.BackColor = Color.PapayaWhip
            Else
                pCount = CInt(Fix(Math.Ceiling(putWarrant.Count / MAX_WARRANT_CNT)))
                c1fgWarrant.Styles.Normal.BackColor = Color.Honeydew
            End If
            For i = 1 To pCount
                Me.cbbPage.Items.Add(i)
            Next
            If Me.cbbPage.Items.Count > 0 Then
                ' The lock keeps SelectedIndexChanged from filling the grid here;
                ' setDisplayWarrant below does it once, with the lock cleared again.
                actionLock = True
                Me.cbbPage.SelectedIndex = 0
                actionLock = False
            End If

            ' Also runs when there are no pages; setDisplayWarrant then releases the old page and
            ' leaves the grid empty because cbbPage.Text is "".
            setDisplayWarrant()
        Catch ex As Exception
            writeError("SetPageNumber - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Enter loads the typed stock code as the new underlying when isValidCode accepts it and it
    ''' differs from the current one; otherwise it only selects the text.
    ''' </summary>
    Private Sub cbbStkCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbStkCode.KeyUp
        Dim callBack As _GetWarrantList
        If e.KeyCode = Keys.Enter Then
            Try
                If isValidCode(Me.cbbStkCode.Text) AndAlso Not underlying.Equals(Me.cbbStkCode.Text) Then
                    ' Releases the previous underlying and page first, so that old subscriptions
                    ' are not left running.
                    If Not underlying.Equals("") AndAlso isValidCode(underlying) Then
                        releaseStock()
                    End If

                    underlying = Me.cbbStkCode.Text
                    rbtnStock.Checked = True
                    ' The underlying is subscribed before its grid gets its single data row;
                    ' updates are posted through BeginInvoke, so they run only after this handler
                    ' has finished.
                    CDCr.request(Me, SEHKFeed, underlying, UnderlyingFids)

                    Me.c1fgUnderlying.Rows.Count = Me.c1fgUnderlying.Rows.Fixed + 1
                    Me.c1fgWarrant.Rows.Count = Me.c1fgWarrant.Rows.Fixed

                    Dim call1, put1 As Specialized.StringCollection
                    ' Warrant lists already stored under fids 338 and 339 are reused; if either is
                    ' Nothing, both are fetched again through GetWarrantList.
                    call1 = CType(CDCr.getRecord(Nothing, SEHKFeed, underlying, CShort("338")), Specialized.StringCollection)
                    put1 = CType(CDCr.getRecord(Nothing, SEHKFeed, underlying, CShort("339")), Specialized.StringCollection)
                    Me.callWarrant.Clear()
                    Me.putWarrant.Clear()
                    ' GetWarrantList is posted with BeginInvoke, so it runs on the UI thread after
                    ' this handler returns and builds the pages itself.
                    If IsNothing(call1) OrElse IsNothing(put1) Then
                        callBack = New _GetWarrantList(AddressOf GetWarrantList)
                        Me.BeginInvoke(callBack)
                    Else
                        Dim testArray(call1.Count - 1) As String
                        call1.CopyTo(testArray, 0)
                        Me.callWarrant.AddRange(testArray)

                        ReDim testArray(put1.Count - 1)
                        put1.CopyTo(testArray, 0)
                        Me.putWarrant.AddRange(testArray)

                        ' Same lock pattern as in GetWarrantList: choosing Call does not build
                        ' pages until FilterIssuer has rebuilt the lists.
                        actionLock = True
                        Me.rbtnCall.Checked = True
                        actionLock = False

                        FilterIssuer()

                        SetPageNumber()
                    End If
                End If
                cbbStkCode.SelectAll()
            Catch ex As Exception
                writeError("cbbStkCode_KeyUp - " & ex.Message, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Fires for both the unchecked and the newly checked button, so a switch builds the pages
    ''' twice; the second call, with the final button state, is the one that stays.
    ''' </summary>
    Private Sub rbtnCall_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnCall.CheckedChanged
        SetPageNumber()
    End Sub

    Private Sub rbtnPut_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnPut.CheckedChanged
        SetPageNumber()
    End Sub

    ''' <summary>
    ''' Shows the page named in cbbPage for the current call or put list: it releases the old page's
    ''' warrants, copies the page's codes into displayWarrant, and subscribes each one.
    ''' </summary>
    Private Sub setDisplayWarrant()
        Dim i As Integer
        Dim idx As Integer

        ' Returns before anything is released, so callers that set actionLock must call this
        ' afterwards themselves.
        If actionLock Then Exit Sub
        Me.c1fgWarrant.Rows.Count = Me.c1fgWarrant.Rows.Fixed

        If displayWarrant.Count > 0 Then
            For i = 0 To displayWarrant.Count - 1
                CDCr.release(Me, SEHKFeed, displayWarrant(i), WarrantFids, True)
            Next
            displayWarrant.Clear()
        End If

        ' A blank or non-numeric page leaves displayWarrant empty and the grid with only its fixed
        ' rows.
        If Not IsNumeric(Me.cbbPage.Text) Then Exit Sub

        ' Page 3 starts at index (3 - 1) * 10 = 20; the loop stops at 30 or at the end of the
        ' list, so with 23 warrants it shows indices 20 to 22.
        idx = (CStr(Me.cbbPage.Text) - 1) * MAX_WARRANT_CNT

        If Me.rbtnCall.Checked Then
            While idx < Me.cbbPage.Text * MAX_WARRANT_CNT AndAlso idx < callWarrant.Count
                displayWarrant.Add(callWarrant(idx))
                idx += 1
            End While
        Else
            While idx < Me.cbbPage.Text * MAX_WARRANT_CNT AndAlso idx < putWarrant.Count
                displayWarrant.Add(putWarrant(idx))
                idx += 1
            End While
        End If

        ' Rows are sized first, so the code for displayWarrant(i) goes into grid row i + Fixed,
        ' and FindRow in updateWarrant can find it there.
        Me.c1fgWarrant.Rows.Count = displayWarrant.Count + Me.c1fgWarrant.Rows.Fixed
        For i = 0 To displayWarrant.Count - 1
            Me.c1fgWarrant.Item(i + Me.c1fgWarrant.Rows.Fixed, 0) = displayWarrant(i)
            ' Codes that fail isValidCode get a row but no subscription, so their other cells stay
            ' empty.
            If isValidCode(displayWarrant(i)) Then CDCr.request(Me, SEHKFeed, displayWarrant(i), WarrantFids)
        Next

    End Sub

    ''' <summary>
    ''' Page changes from the combo and from the Next and Prev buttons all go through here.
    ''' </summary>
    Private Sub cbbPage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbPage.SelectedIndexChanged
        setDisplayWarrant()
    End Sub

    ''' <summary>
    ''' Moving the selected index raises cbbPage_SelectedIndexChanged, which loads the new page; the
    ''' checks keep the index inside the list.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If cbbPage.SelectedIndex < cbbPage.Items.Count - 1 Then
            cbbPage.SelectedIndex += 1
        End If
    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        If cbbPage.SelectedIndex > 0 Then
            cbbPage.SelectedIndex -= 1
        End If
    End Sub

    ''' <summary>
    ''' The code comes from column 0 of the top selected row; any exception, such as when no valid
    ''' row is selected, is ignored and nothing is raised.
    ''' </summary>
    Private Sub c1fgUnderlying_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgUnderlying.Click
        Try
            RaiseEvent SctySelected(CStr(c1fgUnderlying.Item(c1fgUnderlying.Selection.TopRow, 0)), "EQTY")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub c1fgWarrant_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgWarrant.Click
        Try
            RaiseEvent SctySelected(CStr(c1fgWarrant.Item(c1fgWarrant.Selection.TopRow, 0)), "WRNT")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds callWarrant and putWarrant from the full lists stored under fids 338 and 339 for
    ''' the current underlying, keeping only one issuer's warrants when cbSelect is checked.
    ''' </summary>
    Private Sub FilterIssuer()
        Dim i As Integer
        Dim tmpwrt, str As String
        Dim tmpWarrant As Specialized.StringCollection

        callWarrant.Clear()
        putWarrant.Clear()

        ' Filtering needs the box checked and an issuer selected; otherwise both full lists are
        ' copied.
        If Me.cbSelect.Checked AndAlso Me.cbbIssuer.SelectedIndex >= 0 Then
            tmpWarrant = CType(CDCr.getRecord(Nothing, SEHKFeed, underlying, CShort("338")), Specialized.StringCollection)
            If Not IsNothing(tmpWarrant) Then
                For i = 0 To tmpWarrant.Count - 1
                    ' A warrant matches when the first two characters of its fid 320 value equal
                    ' the first two characters of the selected issuer entry; a warrant that
                    ' returns Nothing there is left out.
                    tmpwrt = CStr(CDCr.getRecord(Nothing, SEHKFeed, tmpWarrant(i), CShort("320")))
                    If Not IsNothing(tmpwrt) Then
                        str = tmpwrt.Substring(0, 2)
                        If str.Equals(cbbIssuer.Text.Substring(0, 2)) Then
                            callWarrant.Add(tmpWarrant(i))
                        End If
                    End If
                Next
            End If

            tmpWarrant = CType(CDCr.getRecord(Nothing, SEHKFeed, underlying, CShort("339")), Specialized.StringCollection)
            If Not IsNothing(tmpWarrant) Then
                For i = 0 To tmpWarrant.Count - 1
                    tmpwrt = CStr(CDCr.getRecord(Nothing, SEHKFeed, tmpWarrant(i), CShort("320")))
                    If Not IsNothing(tmpwrt) Then
                        str = tmpwrt.Substring(0, 2)
                        If str.Equals(cbbIssuer.Text.Substring(0, 2)) Then
                            putWarrant.Add(tmpWarrant(i))
                        End If
                    End If
                Next
            End If
        Else
            ' Copied into the existing collections rather than assigned, so the collections stored
            ' under fids 338 and 339 are never changed by later clears.
            tmpWarrant = CType(CDCr.getRecord(Nothing, SEHKFeed, underlying, CShort("338")), Specialized.StringCollection)
            If Not IsNothing(tmpWarrant) Then
                Dim testArray(tmpWarrant.Count - 1) As String
                tmpWarrant.CopyTo(testArray, 0)
                callWarrant.AddRange(testArray)
            End If

            tmpWarrant = CType(CDCr.getRecord(Nothing, SEHKFeed, underlying, CShort("339")), Specialized.StringCollection)
            If Not IsNothing(tmpWarrant) Then
                Dim testArray(tmpWarrant.Count - 1) As String
                tmpWarrant.CopyTo(testArray, 0)
                putWarrant.AddRange(testArray)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switching the issuer filter on or off rebuilds the lists and pages, but only once an
    ''' underlying is loaded and not during a locked update.
    ''' </summary>
    Private Sub cbOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSelect.CheckedChanged
        If actionLock Then Exit Sub
        If underlying = "" Then Exit Sub
        FilterIssuer()
        SetPageNumber()
    End Sub

    ''' <summary>
    ''' A new issuer matters only while the filter box is checked.
    ''' </summary>
    Private Sub cbbIssuer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbIssuer.SelectedIndexChanged
        If actionLock Then Exit Sub
        If underlying = "" Then Exit Sub
        If Not Me.cbSelect.Checked Then Exit Sub
        FilterIssuer()
        SetPageNumber()
    End Sub

    ''' <summary>
    ''' Loads an index code as the underlying: it releases the previous one and fills the warrant
    ''' pages like cbbStkCode_KeyUp, but it does not subscribe the underlying's own fields and
    ''' leaves the underlying grid with no data row.
    ''' </summary>
    Private Sub requestIndex(ByVal index As String)
        Dim callBack As _GetWarrantList
        Try
            If Not underlying.Equals(index) Then
                If Not underlying.Equals("") AndAlso isValidCode(underlying) Then
                    releaseStock()
                End If

                underlying = index

                ' With only fixed rows, updateWarrant's Rows(1) for this key throws, and its Catch
                ' logs the error.
                Me.c1fgUnderlying.Rows.Count = Me.c1fgUnderlying.Rows.Fixed
                Me.c1fgWarrant.Rows.Count = Me.c1fgWarrant.Rows.Fixed

                Dim call1, put1 As Specialized.StringCollection
                call1 = CType(CDCr.getRecord(Nothing, SEHKFeed, underlying, CShort("338")), Specialized.StringCollection)
                put1 = CType(CDCr.getRecord(Nothing, SEHKFeed, underlying, CShort("339")), Specialized.StringCollection)
                Me.callWarrant.Clear()
                Me.putWarrant.Clear()
                If IsNothing(call1) OrElse IsNothing(put1) Then
                    callBack = New _GetWarrantList(AddressOf GetWarrantList)
                    Me.BeginInvoke(callBack)
                Else
                    Dim testArray(call1.Count - 1) As String
                    call1.CopyTo(testArray, 0)
                    Me.callWarrant.AddRange(testArray)

                    ReDim testArray(put1.Count - 1)
                    put1.CopyTo(testArray, 0)
                    Me.putWarrant.AddRange(testArray)

                    actionLock = True
                    Me.rbtnCall.Checked = True
                    actionLock = False

                    FilterIssuer()

                    SetPageNumber()
                End If

            End If
            cbbStkCode.SelectAll()
        Catch ex As Exception
            writeError("cbbStkCode_KeyUp - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Only the button being checked acts, and the stock-code box is blanked once the index is
    ''' loaded.
    ''' </summary>
    Private Sub rbtnHSI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnHSI.CheckedChanged
        If actionLock Then Exit Sub
        If Not rbtnHSI.Checked Then Exit Sub
        requestIndex("HSI")
        cbbStkCode.Text = ""
    End Sub

    Private Sub rbtnHHI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnHHI.CheckedChanged
        If actionLock Then Exit Sub
        If Not rbtnHHI.Checked Then Exit Sub
        requestIndex("HHI")
        cbbStkCode.Text = ""
    End Sub

    ''' <summary>
    ''' Fires on both check and uncheck and re-runs the Enter handling on the current text, which
    ''' only reloads when the text is a valid code that differs from the underlying now shown.
    ''' </summary>
    Private Sub rbtnStock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnStock.CheckedChanged
        cbbStkCode_KeyUp(cbbStkCode, New KeyEventArgs(Keys.Enter))
    End Sub

    Private Sub c1fgWarrant_BeforeSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles c1fgWarrant.BeforeSort

    End Sub

    Private Sub c1fgWarrant_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles c1fgWarrant.AfterSort

    End Sub
End Class
