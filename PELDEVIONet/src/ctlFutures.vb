Imports C1.Win.C1FlexGrid

''' <summary>
''' Shows futures prices in three grids: a list of up to seven default contracts, plus a details
''' grid and a depth grid for the one contract picked with the two combo boxes. Feed updates reach
''' this control through updateCallback, which passes them to the UI thread; updateFutures then
''' routes each field id to the matching cell.
''' </summary>
Public Class ctlFutures
    Inherits UserControl
    Implements iSetText
    Implements iRequester

    ' FUTURES GRID FOR LEFT LIST
    Const FUT_LST_COL_CODE As Integer = 0
    Const FUT_LST_COL_NOMINAL As Integer = 1
    Const FUT_LST_COL_BID As Integer = 2
    Const FUT_LST_COL_ASK As Integer = 3
    Const FUT_LST_COL_OPEN As Integer = 4
    Const FUT_LST_COL_HIGH As Integer = 5
    Const FUT_LST_COL_LOW As Integer = 6
    Const FUT_LST_COL_TOVER As Integer = 7

    ' FUTURES GRID FOR BOTTOM NUMERIC
    Const FUT_DTL_COL_NOMINAL As Integer = 0
    Const FUT_DTL_COL_OPEN As Integer = 1
    Const FUT_DTL_COL_HIGH As Integer = 2
    Const FUT_DTL_COL_LOW As Integer = 3
    Const FUT_DTL_COL_TOVER As Integer = 4

    ' FUTURES GRID FOR TOP NUMERIC
    Const FUT_DEP_COL_B5 As Integer = 0
    Const FUT_DEP_COL_B4 As Integer = 1
    Const FUT_DEP_COL_B3 As Integer = 2
    Const FUT_DEP_COL_B2 As Integer = 3
    ''' <summary>
    ''' Bid levels run right to left and ask levels left to right, so level 1 bid (column 4) and
    ''' level 1 ask (column 5) meet in the middle; c1fgDepth_OwnerDrawCell splits its Bid and Ask
    ''' styles at this same boundary.
    ''' </summary>
    Const FUT_DEP_COL_B1 As Integer = 4
    Const FUT_DEP_COL_A1 As Integer = 5
    Const FUT_DEP_COL_A2 As Integer = 6
    Const FUT_DEP_COL_A3 As Integer = 7
    Const FUT_DEP_COL_A4 As Integer = 8
    Const FUT_DEP_COL_A5 As Integer = 9

    ''' <summary>
    ''' Field ids requested for each contract in the left list; every id here has a column case in
    ''' the list part of updateFutures.
    ''' </summary>
    Private FuturesListFids() As Integer = {11, 18, 23, 12, 13, 41, 17}
    ''' <summary>
    ''' Field ids requested for the selected contract: the five detail fields, then ids 18 to 37,
    ''' which updateFutures maps onto two rows of five bid and five ask levels.
    ''' </summary>
    Private FuturesDepthFids() As Integer = {11, 12, 13, 41, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, _
        28, 29, 30, 31, 32, 33, 34, 35, 36, 37}

    ''' <summary>
    ''' Contract codes in list order; a code's index plus the fixed row count gives its row in
    ''' c1fgList.
    ''' </summary>
    Private ViewingList As New Specialized.StringCollection
    ''' <summary>
    ''' Key of the contract shown in the details and depth grids; an empty string means none is
    ''' selected, and updates are matched against it.
    ''' </summary>
    Private ViewingContract As String = ""

    ''' <summary>
    ''' A letter's position plus one is its month number, so "F" is 1 and "Z" is 12.
    ''' </summary>
    Dim monthCode As String = "FGHJKMNQUVXZ"
    Dim thisYear As Integer = 0
    Dim thisMonth As Integer = 0
    Dim nextYear As Integer = 0
    Dim nextMonth As Integer = 0

    Private Function GetMonthFromCode(ByVal code As String) As Integer
        ' Reads the character at index 3 of a contract code; for "H", IndexOf gives 2, so the
        ' result is 3. An unknown letter gives IndexOf -1, so the result is 0, and a code shorter
        ' than four characters throws.
        Return monthCode.IndexOf(code.Substring(3, 1)) + 1
    End Function

    Private Function GetCodeFromMonth(ByVal month As Integer) As String
        ' Expects month 1 to 12; 3 gives "H". Any value outside that range makes Substring throw.
        Return monthCode.Substring(month - 1, 1)
    End Function

    ''' <summary>
    ''' Turns the code's last digit into a full year relative to thisYear, so thisYear must already
    ''' be set by ctlFutures_Load.
    ''' </summary>
    Private Function GetYearFromCode(ByVal code As String) As Integer
        Try
            Dim year As Integer = CInt(code.Substring(code.Length - 1))
            ' A digit below the current year's last digit is taken as the next decade. With
            ' thisYear 2019, digit 1 gives 2010 + 10 + 1 = 2021, while digit 9 gives 2019.
            If thisYear Mod 10 > year Then
                Return ((thisYear \ 10) * 10) + 10 + year
            Else
                Return ((thisYear \ 10) * 10) + year
            End If
        Catch ex As Exception
            ' After the error is logged, the function returns the Integer default, 0.
            writeError("GetYearFromCode - " & ex.Message, False)
        End Try
    End Function

    Private Sub ctlFutures_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The year and month strings are converted implicitly to Integer; GetYearFromCode
            ' depends on thisYear being set here.
            thisYear = Now.ToString("yyyy")
            thisMonth = Now.ToString("MM")
            nextYear = CInt(Now.AddMonths(1).ToString("yyyy"))
            nextMonth = Now.AddMonths(1).ToString("MM")
        Catch ex As Exception
        End Try

        Dim numRows As Integer = c1fgList.Rows.Count \ 3
        Dim rowIdx As Integer = 0
        Dim rowCode As String = ""
        Dim rowBond As Integer = c1fgList.Rows.Fixed

        ' STEP 1: BUILD INITIAL COMBO LIST
        For i As Integer = 0 To futuresMonth.Count - 1
            Try
                ' The first two characters of each futuresMonth entry are the commodity code, and
                ' each code is added only once. Entries shorter than two characters throw and are
                ' skipped by the empty Catch.
                Dim commCode As String = futuresMonth(i).Substring(0, 2)
                If cbbComm.Items.IndexOf(commCode) = -1 Then
                    cbbComm.Items.Add(commCode)
                End If
            Catch ex As Exception
            End Try
        Next

        If displayType = 0 Then
            Dim defaultContracts As String
            ' STEP 2: GET DEFAULT VIEWING CONTRACT FROM SERVER
            Try
                defaultContracts = SATSws.GetDefaultContracts()
                If defaultContracts <> "" Then
                    ' The server returns the contracts joined by "~:~"; an empty reply leaves
                    ' ViewingList empty, so the loops below do nothing.
                    Dim ctr() As String = Split(defaultContracts, "~:~")
                    ViewingList.AddRange(ctr)
                End If
                ' At most seven contracts are shown, in rows 1 to 7 of column 0, and the same
                ' seven are subscribed below.
                For i As Integer = 0 To Math.Min(ViewingList.Count, 7) - 1
                    c1fgList(i + 1, 0) = ViewingList.Item(i)
                Next

                For i As Integer = 0 To Math.Min(ViewingList.Count, 7) - 1
                    ' Subscribes each listed contract for the list fields only; the depth fields
                    ' are requested only for the contract picked in cbbMonth.
                    cDCr.request(Me, "HKFEFeed", ViewingList.Item(i), FuturesListFids)
                Next
            Catch ex As Exception
                writeError("ctlFutures_Load - " & ex.Message, False)
            End Try
        Else
            Try
                ' For any other displayType, no list is loaded and the list grid is hidden.
                c1fgList.Visible = False
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Delegate Sub _updateFutures(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String)

    ''' <summary>
    ''' Runs on the UI thread through BeginInvoke. The two Try blocks are separate, so a failure in
    ''' the details or depth part still lets the list row update.
    ''' </summary>
    Private Sub updateFutures(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String)
        Try
            ' Only updates for the contract selected in the combos reach the details and depth
            ' grids; row 1 of each grid holds the data, and row 0 holds the headers written by
            ' setText.
            If ViewingContract = key Then
                Select Case fid
                    Case 12
                        c1fgDetails(1, FUT_DTL_COL_OPEN) = value
                    Case 11
                        c1fgDetails(1, FUT_DTL_COL_NOMINAL) = value
                        FutureValue = value
                        ' The nominal price also rebuilds the main form's title, which shows the
                        ' user, the trade limit and both index values, and adds "contract:value"
                        ' when FutureContract is set.
                        fFull.Text = "PELDEVIO.NET " & Application.ProductVersion & "--" & userID & "     (" & lsingleTradeLimit(langCode) & ": $" & Format(singleTradeLimit, "#,##0") & ")     " & lHSI(langCode) & ":" & fFull.hsiValue & "(" & fFull.hsiChange & ")     " & lHHI(langCode) & ":" & fFull.hhiValue & "(" & fFull.hhiChange & ")     "
                        If FutureContract <> "" Then
                            fFull.Text &= FutureContract & ":" & FutureValue
                        End If
                    Case 13
                        c1fgDetails(1, FUT_DTL_COL_HIGH) = value
                    Case 41
                        c1fgDetails(1, FUT_DTL_COL_LOW) = value
                    Case 17
                        c1fgDetails(1, FUT_DTL_COL_TOVER) = value
                    Case 18
                        c1fgDepth(1, FUT_DEP_COL_B1) = value
                    Case 19
                        c1fgDepth(1, FUT_DEP_COL_B2) = value
                    Case 20
                        c1fgDepth(1, FUT_DEP_COL_B3) = value
                    Case 21
                        c1fgDepth(1, FUT_DEP_COL_B4) = value
                    Case 22
                        c1fgDepth(1, FUT_DEP_COL_B5) = value
                    Case 23
                        c1fgDepth(1, FUT_DEP_COL_A1) = value
                    Case 24
                        c1fgDepth(1, FUT_DEP_COL_A2) = value
                    Case 25
                        c1fgDepth(1, FUT_DEP_COL_A3) = value
                    Case 26
                        c1fgDepth(1, FUT_DEP_COL_A4) = value
                    Case 27
                        c1fgDepth(1, FUT_DEP_COL_A5) = value
                    ' Ids 28 to 37 repeat the bid and ask layout of ids 18 to 27 on row 2 of the
                    ' depth grid.
                    Case 28
                        c1fgDepth(2, FUT_DEP_COL_B1) = value
                    Case 29
                        c1fgDepth(2, FUT_DEP_COL_B2) = value
                    Case 30
                        c1fgDepth(2, FUT_DEP_COL_B3) = value
                    Case 31
                        c1fgDepth(2, FUT_DEP_COL_B4) = value
                    Case 32
                        c1fgDepth(2, FUT_DEP_COL_B5) = value
                    Case 33
                        c1fgDepth(2, FUT_DEP_COL_A1) = value
                    Case 34
                        c1fgDepth(2, FUT_DEP_COL_A2) = value
                    Case 35
                        c1fgDepth(2, FUT_DEP_COL_A3) = value
                    Case 36
                        c1fgDepth(2, FUT_DEP_COL_A4) = value
                    Case 37
                        c1fgDepth(2, FUT_DEP_COL_A5) = value
                End Select
            End If

        Catch ex As Exception
        End Try
        Try
            ' A contract that is both listed and selected updates both its list row and the
            ' details grid from the same call.
            If ViewingList.IndexOf(key) <> -1 Then
                Dim idx As Integer = ViewingList.IndexOf(key) + c1fgList.Rows.Fixed
                Dim row As Row = c1fgList.Rows(idx)
                Select Case fid
                    Case 11
                        row.Item(FUT_LST_COL_NOMINAL) = value
                    Case 18
                        row.Item(FUT_LST_COL_BID) = value
                    Case 23
                        row.Item(FUT_LST_COL_ASK) = value
                    Case 12
                        row.Item(FUT_LST_COL_OPEN) = value
                    Case 13
                        row.Item(FUT_LST_COL_HIGH) = value
                    Case 41
                        row.Item(FUT_LST_COL_LOW) = value
                    Case 17
                        row.Item(FUT_LST_COL_TOVER) = value
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub updateCallback(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String) Implements iRequester.updateCallback
        Try
            ' Feed callbacks may come after the control is disposed; BeginInvoke would throw then,
            ' so they are dropped.
            If IsDisposed Then Return
            If IsNothing(Handle) Then Return
            Dim args() As Object = {feeder, key, fid, value}
            ' BeginInvoke queues the update without blocking the calling thread; updates then run
            ' in order on the UI thread.
            BeginInvoke(New _updateFutures(AddressOf updateFutures), args)
        Catch ex As Exception
            writeError("Teletext:UpdateCallback - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every header cell in row 0 of the three grids and the labels in the given language;
    ''' labCommD is tied to the commodity shown in cbbComm.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        labComm.Text = ltype(langcode)
        labMonth.Text = lmonth(langcode)
        If cbbComm.Text = "HS" Then
            labCommD.Text = lHSI(langcode)
        ElseIf cbbComm.Text = "MH" Then
            labCommD.Text = lMHI(langcode)
        ElseIf cbbComm.Text = "HH" Then
            labCommD.Text = lHHI(langcode)
        Else
            labCommD.Text = ""
        End If

        c1fgDetails(0, FUT_DTL_COL_OPEN) = lopen(langcode)
        c1fgDetails(0, FUT_DTL_COL_HIGH) = lhigh(langcode)
        c1fgDetails(0, FUT_DTL_COL_LOW) = llow(langcode)
        c1fgDetails(0, FUT_DTL_COL_NOMINAL) = lnominal(langcode)
        c1fgDetails(0, FUT_DTL_COL_TOVER) = ltover(langcode)
        c1fgDetails(0, FUT_DTL_COL_OPEN) = lopen(langcode)
        c1fgDetails(0, FUT_DTL_COL_OPEN) = lopen(langcode)

        c1fgDepth(0, FUT_DEP_COL_A1) = la1(langcode)
        c1fgDepth(0, FUT_DEP_COL_A2) = la2(langcode)
        c1fgDepth(0, FUT_DEP_COL_A3) = la3(langcode)
        c1fgDepth(0, FUT_DEP_COL_A4) = la4(langcode)
        c1fgDepth(0, FUT_DEP_COL_A5) = la5(langcode)

        c1fgDepth(0, FUT_DEP_COL_B1) = lb1(langcode)
        c1fgDepth(0, FUT_DEP_COL_B2) = lb2(langcode)
        c1fgDepth(0, FUT_DEP_COL_B3) = lb3(langcode)
        c1fgDepth(0, FUT_DEP_COL_B4) = lb4(langcode)
        c1fgDepth(0, FUT_DEP_COL_B5) = lb5(langcode)

        c1fgList(0, FUT_LST_COL_ASK) = lask(langcode)
        c1fgList(0, FUT_LST_COL_BID) = lbid(langcode)
        c1fgList(0, FUT_LST_COL_CODE) = lcontract(langcode)
        c1fgList(0, FUT_LST_COL_HIGH) = lhigh(langcode)
        c1fgList(0, FUT_LST_COL_LOW) = llow(langcode)
        c1fgList(0, FUT_LST_COL_NOMINAL) = lnominal(langcode)
        c1fgList(0, FUT_LST_COL_OPEN) = lopen(langcode)
        c1fgList(0, FUT_LST_COL_TOVER) = ltover(langcode)
    End Sub

    Private Sub cbbComm_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbComm.SelectionChangeCommitted
        Try
            ' Copies the selection into Text, because the code below reads cbbComm.Text.
            cbbComm.Text = cbbComm.SelectedItem
        Catch ex As Exception
            writeError(ex.Message, False)
        End Try

        cbbMonth.Items.Clear()

        For i As Integer = 0 To futuresMonth.Count - 1
            Try
                If cbbComm.Text = futuresMonth.Item(i).Substring(0, 2) Then
                    ' Lists each contract of the chosen commodity as "MM/yyyy": month 3 and year
                    ' 2021 give "03/2021". cbbMonth_SelectionChangeCommitted parses this format
                    ' back.
                    cbbMonth.Items.Add(Format(GetMonthFromCode(futuresMonth.Item(i)), "0#") & "/" & GetYearFromCode(futuresMonth.Item(i)))
                End If
            Catch ex As Exception
            End Try
        Next

        If cbbComm.Text = "HS" Then
            labCommD.Text = lHSI(langCode)
        ElseIf cbbComm.Text = "MH" Then
            labCommD.Text = lMHI(langCode)
        ElseIf cbbComm.Text = "HH" Then
            labCommD.Text = lHHI(langCode)
        Else
            labCommD.Text = ""
        End If
        labMonthD.Text = ""

        ' Changing the commodity drops the depth subscription of the current contract and clears
        ' grid rows from 1 down. The header row 0 is kept.
        If ViewingContract <> "" Then
            cDCr.release(Me, "HKFEFeed", ViewingContract, FuturesDepthFids, True)
            c1fgDetails.Clear(ClearFlags.Content, 1, 0, c1fgDetails.Rows.Count - 1, c1fgDetails.Cols.Count - 1)
            c1fgDepth.Clear(ClearFlags.Content, 1, 0, c1fgDepth.Rows.Count - 1, c1fgDepth.Cols.Count - 1)
        End If
        ' Once the keys are emptied, any late updates for the old contract no longer match in
        ' updateFutures.
        ViewingContract = ""
        FutureContract = ""
    End Sub

    Private Sub c1fgList_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgList.OwnerDrawCell
        Try
            ' Row style depends on column 0 of the row, so every cell of the "HSI_INDEX" row gets
            ' the Index style.
            If c1fgList(e.Row, 0) = "HSI_INDEX" Then
                e.Style = c1fgList.Styles("Index")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub c1fgDepth_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgDepth.OwnerDrawCell
        Try
            ' Row 0 is the header row and keeps its default style.
            If e.Row >= 1 Then
                If e.Col <= 4 Then
                    e.Style = c1fgDepth.Styles("Bid")
                ElseIf e.Col >= 5 Then
                    e.Style = c1fgDepth.Styles("Ask")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbbMonth_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbMonth.SelectionChangeCommitted
        Try
            cbbMonth.Text = cbbMonth.SelectedItem
            If cbbComm.Text = "" Or cbbMonth.Text = "" Then Return
            labMonthD.Text = cbbMonth.Text
            Dim tComm As String = cbbComm.Text
            ' From "03/2021", characters 0 to 1 give month 3, so the letter is "H". Substring(6)
            ' keeps only the last year digit, "1", which is matched against the contract code
            ' below.
            Dim tMonth As String = GetCodeFromMonth(cbbMonth.Text.Substring(0, 2))
            Dim tYear As String = cbbMonth.Text.Substring(6)
            Dim tCode As String = ""

            If tComm = "" Or tMonth = "" Or tYear = "" Then Return

            For i As Integer = 0 To futuresMonth.Count - 1
                Try
                    ' The first entry that contains the commodity, has the month letter at index 3
                    ' and contains the year digit wins. If no entry matches, tCode stays empty.
                    If futuresMonth.Item(i).IndexOf(tComm) <> -1 AndAlso _
                       futuresMonth.Item(i).Substring(3, 1) = tMonth AndAlso _
                       futuresMonth.Item(i).IndexOf(tYear) <> -1 Then
                        tCode = futuresMonth.Item(i)
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next

            ' Picking the contract already shown does nothing. Otherwise the old depth
            ' subscription is released and the grids are cleared before the new one is requested,
            ' so cells from two contracts never mix.
            If ViewingContract <> tCode Then
                If ViewingContract <> "" Then
                    cDCr.release(Me, "HKFEFeed", ViewingContract, FuturesDepthFids, True)
                    c1fgDetails.Clear(ClearFlags.Content, 1, 0, c1fgDetails.Rows.Count - 1, c1fgDetails.Cols.Count - 1)
                    c1fgDepth.Clear(ClearFlags.Content, 1, 0, c1fgDepth.Rows.Count - 1, c1fgDepth.Cols.Count - 1)
                End If
                ViewingContract = tCode
                FutureContract = tCode
                cDCr.request(Me, "HKFEFeed", ViewingContract, FuturesDepthFids)
            End If

        Catch ex As Exception
        End Try
    End Sub


End Class
