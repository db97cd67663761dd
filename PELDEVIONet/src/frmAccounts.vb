''' <summary>
''' An account picker window. On load it fills c1fgMain with every account in cAct. Unless
''' periodType is 1, it also copies into c1fgSBL each account whose ACCode appears in the list
''' returned by SATSws.GetSBLAcct. Show(iSource) stores the calling form in InputSource and chooses
''' which grid is visible. The Select button, a double-click on a data row, or Enter in the name box
''' runs setAcct, which writes the chosen code into the caller's fields and starts
''' setOperatingAccount without waiting for it. Closing is turned into hiding, so the same instance
''' is reused across calls.
''' </summary>
Public Class frmAccounts
    Inherits frmTransparentMoveResize
    Implements iSetText

    ''' <summary>
    ''' Column positions shared by both grids; setText writes the headers with literal indices 0 to
    ''' 5 in this same order.
    ''' </summary>
    Private Const ACC_COL_ACCODE As Integer = 0
    Private Const ACC_COL_DISPLAY_NAME As Integer = 1
    Private Const ACC_COL_AECODE As Integer = 2
    Private Const ACC_COL_BALANCE As Integer = 3
    Private Const ACC_COL_ALLOWANCE As Integer = 4
    Private Const ACC_COL_STATUS As Integer = 5

    Public InputSource As Object

    Private Sub frmAccounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' lOffset is the side border width, half of the outer width minus the client width. For
        ' example, a width of 816 with a client width of 800 gives 8.
        Dim lOffset As Integer = CInt((Me.Width - Me.ClientSize.Width) / 2)
        Dim lToolHeight As Integer = Me.Height - Me.ClientSize.Height - (2 * lOffset)

        Dim sblOffset As Integer = CInt((fFull.Width - fFull.ClientSize.Width) / 2)
        Dim sblToolHeight As Integer = fFull.Height - fFull.ClientSize.Height - (2 * sblOffset)

        ' Places the window just inside fFull.tabMain. With fFull.Left 100, tabMain.Left 4,
        ' sblOffset 8 and lOffset 8, Left becomes 120.
        Me.Left = fFull.tabMain.Left + fFull.Left + sblOffset + lOffset
        Me.Top = fFull.tabMain.Top + fFull.Top + sblToolHeight + lOffset

        Dim htSBL As New Hashtable
        Dim sbl As String
        Dim sbls() As String
        Dim i As Integer
        ' The reply uses "~:~" as its separator; it is turned into Chr(4) so the single-character
        ' Split can cut on it. When periodType is 1, htSBL stays empty and c1fgSBL gets no rows.
        If periodType <> 1 Then
            sbl = ""
            sbl = SATSws.GetSBLAcct(userID)
            sbl = sbl.Replace("~:~", Chr(4))
            sbls = sbl.Split(Chr(4))
            For i = 0 To sbls.Length - 1 Step 1
                ' Keys are list positions, so a code that repeats in the reply does not make Add
                ' throw; only the values are searched later.
                htSBL.Add(i, sbls(i))
            Next i
        End If
        With c1fgMain
            Dim clsAct As clsSimpleAccount
            Dim key As Object
            For Each key In cAct.keys
                clsAct = cAct.getAccount(key)
                With .Rows.Add()
                    .Item(ACC_COL_ACCODE) = clsAct.ACCode
                    .Item(ACC_COL_DISPLAY_NAME) = clsAct.DisplayName
                    .Item(ACC_COL_AECODE) = clsAct.AECode
                    .Item(ACC_COL_BALANCE) = clsAct.Balance
                    .Item(ACC_COL_ALLOWANCE) = clsAct.Allowance
                    .Item(ACC_COL_STATUS) = clsAct.Status
                End With
                ' ContainsValue compares with Equals, so an account appears in c1fgSBL only when
                ' its code matches an SBL entry exactly, including case.
                If htSBL.ContainsValue(clsAct.ACCode) Then
                    With c1fgSBL.Rows.Add()
                        .Item(ACC_COL_ACCODE) = clsAct.ACCode
                        .Item(ACC_COL_DISPLAY_NAME) = clsAct.DisplayName
                        .Item(ACC_COL_AECODE) = clsAct.AECode
                        .Item(ACC_COL_BALANCE) = clsAct.Balance
                        .Item(ACC_COL_ALLOWANCE) = clsAct.Allowance
                        .Item(ACC_COL_STATUS) = clsAct.Status
                    End With
                End If
            Next
        End With

    End Sub
    ''' <summary>
    ''' Saves the c1fgMain column widths, hides the window and brings the owner forward, then
    ''' cancels the close so the instance survives. An exception before e.Cancel is set is
    ''' swallowed, and the close then goes ahead.
    ''' </summary>
    Private Sub frmAccounts_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            c1fgLayout("fAccounts~:~~:~c1fgMain~:~") = GetColumnWidthString(c1fgMain)
            Me.Hide()
            If Not IsNothing(Me.Owner) Then
                Me.Owner.Show()
                Me.Owner.BringToFront()
            End If
            e.Cancel = True
        Catch ex As Exception

        End Try

    End Sub

    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        btnShow.Text = lshow(langcode)
        btnClose.Text = lclose(langcode)
        btnSelect.Text = lselect(langcode)

        ' Row 0 is the header row of each grid.
        c1fgMain.Item(0, 0) = laccount(langcode)
        c1fgMain.Item(0, 1) = lname(langcode)
        c1fgMain.Item(0, 2) = laecode(langcode)
        c1fgMain.Item(0, 3) = lbalance(langcode)
        c1fgMain.Item(0, 4) = lallowance(langcode)
        c1fgMain.Item(0, 5) = lstatus(langcode)

        c1fgSBL.Item(0, 0) = laccount(langcode)
        c1fgSBL.Item(0, 1) = lname(langcode)
        c1fgSBL.Item(0, 2) = laecode(langcode)
        c1fgSBL.Item(0, 3) = lbalance(langcode)
        c1fgSBL.Item(0, 4) = lallowance(langcode)
        c1fgSBL.Item(0, 5) = lstatus(langcode)

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Repeats the placement from Load; VisibleChanged calls it so the window follows fFull
    ''' wherever that form has moved.
    ''' </summary>
    Public Sub setMyLocation()
        Dim lOffset As Integer = CInt(((Me.Width - Me.ClientSize.Width) / 2))
        Dim lToolHeight As Integer = Me.Height - Me.ClientSize.Height - (2 * lOffset)

        Dim sblOffset As Integer = CInt(((fFull.Width - fFull.ClientSize.Width) / 2))
        Dim sblToolHeight As Integer = fFull.Height - fFull.ClientSize.Height - (2 * sblOffset)
        Me.Left = fFull.tabMain.Left + fFull.Left + sblOffset + lOffset
        Me.Top = fFull.tabMain.Top + fFull.Top + sblToolHeight + lOffset

    End Sub
    Private Sub setAcct()
        Try
            If (Not IsNothing(InputSource)) Then
                ' Takes column 0 of the top selected row in c1fgMain. For fSBLBooking the code
                ' comes from c1fgSBL instead, because that is the only grid Show made visible for
                ' that caller.
                Dim lAcc As String = c1fgMain.Item(c1fgMain.Selection.TopRow, 0)
                If InputSource Is fSBLBooking Then
                    lAcc = c1fgSBL.Item(c1fgSBL.Selection.TopRow, ACC_COL_ACCODE)
                End If
                If InputSource Is fSimpleOrder Then
                    With fSimpleOrder
                        .cbbO1Account.Text = lAcc
                        .Focus()
                        .FocusNextField(.cbbO1Account)
                        .GetAcct(.cbbO1Account.Text)
                    End With
                ElseIf InputSource Is fIPO Then
                    fIPO.cbbInAccount.Text = lAcc
                    ' BeginInvoke runs setOperatingAccount on a thread-pool thread, so setAcct
                    ' carries on and hides the window without waiting for it.
                    Dim action1 As New _setOperatingAccount(AddressOf setOperatingAccount)
                    action1.BeginInvoke(lAcc, OperatingAccountType.IPOAccount, Nothing, Nothing)
                ElseIf InputSource Is fMoney Then
                    fMoney.cbbInACCode.Text = lAcc
                    Dim action1 As New _setOperatingAccount(AddressOf setOperatingAccount)
                    action1.BeginInvoke(lAcc, OperatingAccountType.MoneyAccount, Nothing, Nothing)
                ElseIf InputSource Is fSBLBooking Then
                    fSBLBooking.cbbInAccount.Text = lAcc
                    fSBLBooking.cbbCancelAccount.Text = lAcc
                    fSBLBooking.cbbColAccount.Text = lAcc
                    Dim action1 As New _setOperatingAccount(AddressOf setOperatingAccount)
                    action1.BeginInvoke(lAcc, OperatingAccountType.SBLAccount, Nothing, Nothing)
                Else
                    If fSimpleOrder.rbtnF8.Checked Then
                        fSimpleOrder.rbtnF8.Text = "[F8] " & lAcc
                    Else
                        fSimpleOrder.rbtnF9.Text = "[F9] " & lAcc
                    End If


                    fSimpleOrder.cbbO1Account.Text = lAcc

                    Dim action As New _setOperatingAccount(AddressOf setOperatingAccount)
                    action.BeginInvoke(lAcc, OperatingAccountType.OrderAccount, Nothing, Nothing)
                End If
                ' Once InputSource is cleared, a second selection made before Show is called again
                ' only hides the window.
                InputSource = Nothing

            End If
            Me.Hide()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shadows hides the inherited Show, so callers must pass the source form that setAcct later
    ''' uses to route the selected code.
    ''' </summary>
    Public Shadows Sub Show(ByVal iSource As ContainerControl)
        txtDisplayName.Clear()

        Me.InputSource = iSource

        If InputSource Is fSBLBooking Then
            c1fgMain.Visible = False
            c1fgMain.Enabled = False
            c1fgSBL.Visible = True
            c1fgSBL.Enabled = True
        Else
            c1fgMain.Visible = True
            c1fgMain.Enabled = True
            c1fgSBL.Visible = False
            c1fgSBL.Enabled = False
        End If

        MyBase.Show()
        txtDisplayName.Focus()

    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        setAcct()
    End Sub

    Private Sub c1fgMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgMain.DoubleClick
        ' MouseRow is 0 on the header and -1 outside the rows, so only data rows trigger a
        ' selection.
        If c1fgMain.MouseRow > 0 Then
            setAcct()
        End If

    End Sub
    Private Sub c1fgSBL_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgSBL.DoubleClick
        If c1fgSBL.MouseRow > 0 Then
            setAcct()
        End If

    End Sub

    Private Sub frmAccounts_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        setMyLocation()
        ' Sorts c1fgMain by display name on every show and hide, so the prefix search below finds
        ' the first match in alphabetical order.
        c1fgMain.Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, 1)
    End Sub

    Private Sub txtDisplayName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDisplayName.TextChanged
        Try

            Dim iTemp, iIndex As Integer
            Dim strText1, strText2 As String
            ' Defaults to the first data row when nothing matches. For example, typing "ab"
            ' against rows "ACME" and "ABC" stops at "ABC". Empty text matches the first row,
            ' because a zero-length prefix always matches. A cell holding Nothing makes ToUpper
            ' throw, and the catch then leaves the selection unchanged.
            iIndex = c1fgMain.Rows.Fixed
            For iTemp = c1fgMain.Rows.Fixed To c1fgMain.Rows.Count - 1
                strText1 = CType(c1fgMain.Item(iTemp, 1), String).ToUpper
                strText2 = txtDisplayName.Text.ToUpper
                If strText1.Length >= strText2.Length AndAlso strText2 = strText1.Substring(0, strText2.Length) Then
                    iIndex = iTemp
                    Exit For
                End If
            Next iTemp
            c1fgMain.TopRow = iIndex
            c1fgMain.Select(iIndex, 1, True)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtDisplayName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisplayName.KeyPress
        ' Enter (Chr 13) selects only when the current row is past the header; setAcct then reads
        ' the selection's top row.
        If c1fgMain.Row > 0 And e.KeyChar = Chr(13) Then
            setAcct()
        End If
    End Sub
End Class
