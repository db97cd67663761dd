' Shows and edits the user's trading preferences, which are kept in module-level variables that
' this control reads and writes by name. Load copies those values into check boxes, text boxes, a
' quick-quantity grid and an account alias grid. Any user edit enables Confirm and Cancel. Confirm
' writes the controls back to the variables and rebuilds cAlias from the grid, while Cancel
' restores the controls from the variables. The shared actionLock flag stops the change handlers
' from reacting while code sets controls, and events tell the host about quick-quantity,
' number-selection and keep-account changes.
Option Explicit On
Public Class ctlSetting
    Implements iSetText

    ''' <summary>
    ''' The integer literal is converted implicitly, so each of these four strings starts as the
    ''' text "0".
    ''' </summary>
    Dim hsiValue As String = 0
    Dim hsiChange As String = 0
    Dim hhiValue As String = 0
    Dim hhiChange As String = 0
    ''' <summary>
    ''' QuickQtyChanged is raised after every quick-quantity cell edit. The two number events carry
    ''' 1 or 2 from the radio buttons, and KeepAccountChanged is raised on every Confirm, even when
    ''' the value did not change.
    ''' </summary>
    Public Event QuickQtyChanged()
    Public Event UpperTeletextNumChanged(ByVal number As Integer)
    Public Event LowerTeletextNumChanged(ByVal number As Integer)
    Public Event DefaultOrderTypeChanged()
    Public Event KeepAccountChanged()
    ''' <summary>
    ''' Holds a quick-quantity cell's text as it was before an edit, so AfterEdit can put it back
    ''' when the new input has no number in it.
    ''' </summary>
    Dim c1fgQtyBak As String = ""

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region "Constants List"
    ''' <summary>
    ''' Column indexes of c1fgAcctList. Code further down uses the literals 0 to 3 in the same
    ''' order.
    ''' </summary>
    Const ACCT_COL_ALIAS = 0
    Const ACCT_COL_ACCODE = 1
    Const ACCT_COL_TELEPHONE = 2
    Const ACCT_COL_NAME = 3
#End Region

    ''' <summary>
    ''' Relabels the controls for langcode. The three language buttons use fixed entries of
    ''' llanguage, so each language name reads the same whichever language is active. Row 0 of the
    ''' account grid is its header, which SetData fills.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        labTeleNumLower.Text = lsetTeleNumLower(langcode)
        labTeleNumUpper.Text = lsetTeleNumUpper(langcode)
        rbEnglish.Text = llanguage(0)
        rbTraditional.Text = llanguage(1)
        rbSimplify.Text = llanguage(2)
        cbAlertAmount.Text = lsetAlertAmount(langcode)
        cbDonePopup.Text = lsetPopDone(langcode)
        cbRejectPopup.Text = lsetPopReject(langcode)
        cbMessagePopup.Text = lsetPopMessage(langcode)
        cbPlaySound.Text = lsetPlaySound(langcode)
        cbEnableKM.Text = lsetDotToKM(langcode)
        cbIncludeDone.Text = lsetIncludeDone(langcode)
        cbKeepAccount.Text = lsetKeepAccount(langcode)
        cbReConfirm.Text = lsetReconfirm(langcode)
        cbSpreadWarning.Text = lsetAlertSpread(langcode)
        cbDefaultOrderType.Text = lsetDefaultType(langcode)
        cbDefaultOrderLot.Text = lsetDefaultLot(langcode)
        btnSettingConfirm.Text = lconfirm(langcode)
        btnSettingCancel.Text = lcancel(langcode)
        cbReConfirmMaxLot.Text = lsetReconfirmMaxLot(langcode)
        btnAdd.Text = ladd(langcode)
        btnRemove.Text = lremove(langcode)
        c1fgAcctList.SetData(0, 0, lsetAlias(langcode))
        c1fgAcctList.SetData(0, 1, laccode(langcode))
        c1fgAcctList.SetData(0, 2, lsetTelephone(langcode))
        c1fgAcctList.SetData(0, 3, lname(langcode))
        gbAcctlist.Text = lsetAccountList(langcode)
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both on the button being cleared and on the one being set, and the
    ''' Checked test keeps only the new choice. actionLock keeps Load's own selection from setting
    ''' langCode and relabelling.
    ''' </summary>
    Private Sub rbSimplify_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSimplify.CheckedChanged
        If actionLock Then Exit Sub
        If Not rbSimplify.Checked Then Exit Sub
        langCode = 2
        setAllText()
    End Sub

    Private Sub rbTraditional_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTraditional.CheckedChanged
        If actionLock Then Exit Sub
        If Not rbTraditional.Checked Then Exit Sub
        langCode = 1
        setAllText()
    End Sub


    Private Sub rbEnglish_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEnglish.CheckedChanged
        If actionLock Then Exit Sub
        If Not rbEnglish.Checked Then Exit Sub
        langCode = 0
        setAllText()
    End Sub

    ''' <summary>
    ''' Values other than 1 or 2 are ignored. Setting Checked fires the button's handler, which
    ''' raises UpperTeletextNumChanged back to the caller unless actionLock is set.
    ''' </summary>
    Public Sub SetUpperTeletextNum(ByVal num As Integer)
        If num = 1 Then
            rbtnTeleNumUpper1.Checked = True
        ElseIf num = 2 Then
            rbtnTeleNumUpper2.Checked = True
        End If
    End Sub

    Public Sub SetLowerTeletextNum(ByVal num As Integer)
        If num = 1 Then
            rbtnTeleNumLower1.Checked = True
        ElseIf num = 2 Then
            rbtnTeleNumLower2.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The Checked test keeps the number from being raised again for the button being cleared.
    ''' </summary>
    Private Sub rbtnTeleNumLower2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnTeleNumLower2.CheckedChanged
        If actionLock Then Exit Sub
        If Not rbtnTeleNumLower2.Checked Then Exit Sub
        RaiseEvent LowerTeletextNumChanged(2)
    End Sub

    Private Sub rbtnTeleNumLower1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnTeleNumLower1.CheckedChanged
        If actionLock Then Exit Sub
        If Not rbtnTeleNumLower1.Checked Then Exit Sub
        RaiseEvent LowerTeletextNumChanged(1)
    End Sub

    Private Sub rbtnTeleNumUpper2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnTeleNumUpper2.CheckedChanged
        If actionLock Then Exit Sub
        If Not rbtnTeleNumUpper2.Checked Then Exit Sub
        RaiseEvent UpperTeletextNumChanged(2)
    End Sub

    Private Sub rbtnTeleNumUpper1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnTeleNumUpper1.CheckedChanged
        If actionLock Then Exit Sub
        If Not rbtnTeleNumUpper1.Checked Then Exit Sub
        RaiseEvent UpperTeletextNumChanged(1)
    End Sub

    ''' <summary>
    ''' The amount box is shown only while its check box is ticked, and any change marks the
    ''' settings as changed.
    ''' </summary>
    Private Sub cbAlertAmount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAlertAmount.CheckedChanged
        If actionLock Then Exit Sub
        If cbAlertAmount.Checked Then
            txtAlertAmount.Show()
        Else
            txtAlertAmount.Hide()
        End If
        enableSettingConfirm(True)
    End Sub

    Private Sub cbReConfirm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbReConfirm.CheckedChanged
        If actionLock Then Exit Sub
        enableSettingConfirm(True)
    End Sub
    Private Sub cbReConfirmMaxLot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbReConfirmMaxLot.CheckedChanged
        If actionLock Then Exit Sub
        enableSettingConfirm(True)
    End Sub

    Private Sub cbSpreadWarning_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSpreadWarning.CheckedChanged
        If actionLock Then Exit Sub
        If cbSpreadWarning.Checked Then
            txtSpreadLimit.Show()
        Else
            txtSpreadLimit.Hide()
        End If
        enableSettingConfirm(True)
    End Sub

    ''' <summary>
    ''' Shows or hides the default lot box to match the check box.
    ''' </summary>
    Private Sub cbDefaultOrderQty_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDefaultOrderLot.CheckedChanged
        If actionLock Then Exit Sub
        If cbDefaultOrderLot.Checked Then
            txtDefaultOrderLot.Show()
        Else
            txtDefaultOrderLot.Hide()
        End If
        enableSettingConfirm(True)
    End Sub

    Private Sub cbKeepAccount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbKeepAccount.CheckedChanged
        If actionLock Then Exit Sub
        enableSettingConfirm(True)
    End Sub
    Private Sub cbRejectPopup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRejectPopup.CheckedChanged
        If actionLock Then Exit Sub
        enableSettingConfirm(True)
    End Sub

    Private Sub cbDonePopup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDonePopup.CheckedChanged
        If actionLock Then Exit Sub
        enableSettingConfirm(True)
    End Sub

    Private Sub cbIncludeDone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbIncludeDone.CheckedChanged
        If actionLock Then Exit Sub
        enableSettingConfirm(True)
    End Sub

    Private Sub cbEnableKM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEnableKM.CheckedChanged
        If actionLock Then Exit Sub
        enableSettingConfirm(True)
    End Sub

    Private Sub txtAlertAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAlertAmount.LostFocus

    End Sub

    Private Sub txtSpreadLimit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSpreadLimit.LostFocus

    End Sub

    ''' <summary>
    ''' Shows or hides the default order type list to match the check box.
    ''' </summary>
    Private Sub cbDefaultOrderTye_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDefaultOrderType.CheckedChanged
        If actionLock Then Exit Sub
        If cbDefaultOrderType.Checked Then
            cbbDefaultOrderType.Show()
        Else
            cbbDefaultOrderType.Hide()
        End If
        enableSettingConfirm(True)
    End Sub

    ''' <summary>
    ''' Reformats with thousands separators and moves the caret to the end. For example, "12345"
    ''' becomes "12,345" and "1234.6" rounds to "1,235". The formatting runs before the actionLock
    ''' test, so it also applies when Load or Cancel sets the text. Setting Text here raises this
    ''' handler again, but the text is already formatted then.
    ''' </summary>
    Private Sub txtAlertAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAlertAmount.TextChanged
        If IsNumeric(txtAlertAmount.Text) Then
            txtAlertAmount.Text = Format(CDbl(txtAlertAmount.Text), "#,##0")
            txtAlertAmount.Select(txtAlertAmount.Text.Length, 0)
        End If
        If actionLock Then Exit Sub
        enableSettingConfirm(True)
    End Sub

    Private Sub txtSpreadLimit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpreadLimit.TextChanged
        If actionLock Then Exit Sub
        enableSettingConfirm(True)
    End Sub

    ''' <summary>
    ''' Saves each check box into its matching variable. No test is made against the stored values,
    ''' so every field is written on each Confirm.
    ''' </summary>
    Private Sub btnSettingConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettingConfirm.Click
        checkTradeLimit = cbAlertAmount.Checked
        orderReconfirm = cbReConfirm.Checked
        checkSpreadLimit = cbSpreadWarning.Checked
        keepAccount = cbKeepAccount.Checked
        RaiseEvent KeepAccountChanged()
        'Save the settings of "reject popup", "Play sound" and "popMessage"
        popDone = cbDonePopup.Checked
        playSound = cbPlaySound.Checked
        popReject = cbRejectPopup.Checked
        popMessage = cbMessagePopup.Checked
        includeDone = cbIncludeDone.Checked
        enableKM = cbEnableKM.Checked
        enableDefaultOrderLot = cbDefaultOrderLot.Checked
        orderReconfirmMaxLot = cbReConfirmMaxLot.Checked
        ' Empty text saves 0. Text that is not a number leaves TradeLimit as it was, and the next
        ' line rewrites the box from the stored value, so invalid text is replaced by the old
        ' amount.
        If txtAlertAmount.Text = "" Then
            TradeLimit = 0
        ElseIf IsNumeric(txtAlertAmount.Text) Then
            TradeLimit = CDbl(txtAlertAmount.Text)
        End If
        txtAlertAmount.Text = Format(TradeLimit, "#,##0")
        ' Same rule as the amount: empty gives 0, and text that is not a number keeps the previous
        ' SpreadLimit and is overwritten. CInt rounds any fraction.
        If txtSpreadLimit.Text = "" Then
            SpreadLimit = 0
        ElseIf IsNumeric(txtSpreadLimit.Text) Then
            SpreadLimit = CInt(txtSpreadLimit.Text)
        End If
        txtSpreadLimit.Text = Format(SpreadLimit, "#,##0")
        ' The default lot changes only for numeric text. Empty or invalid text keeps the old
        ' value, and the box itself is left as typed.
        If IsNumeric(txtDefaultOrderLot.Text) Then
            defaultOrderLot = CInt(txtDefaultOrderLot.Text)
        End If
        ' cAlias is replaced with a new collection keyed by alias, built from the data rows of the
        ' grid.
        cAlias = New clsAlias()
        Dim tmpRow As C1.Win.C1FlexGrid.Row
        Dim tmpAliasEntry As clsAliasEntry
        For i As Integer = c1fgAcctList.Rows.Fixed To c1fgAcctList.Rows.Count - 1
            Try
                tmpRow = c1fgAcctList.Rows(i)
                ' A row is removed from the grid if its alias is blank or already used by an
                ' earlier row, or if its account code is blank. For example, with rows A/123 then
                ' A/456, only the first is kept.
                If IsNothing(tmpRow(0)) OrElse Trim(CStr(tmpRow(0))) = "" OrElse cAlias.ContainsKey(CStr(tmpRow(0))) OrElse _
                    IsNothing(tmpRow(1)) OrElse Trim(CStr(tmpRow(1))) = "" Then
                    c1fgAcctList.Rows.Remove(i)
                    ' Steps the index back so the row that moved up into this slot is checked
                    ' next. Any exception for a row is discarded, and the loop goes on.
                    i -= 1
                Else
                    tmpAliasEntry = New clsAliasEntry(CStr(tmpRow(0)), CStr(tmpRow(1)), CStr(tmpRow(2)), CStr(tmpRow(3)))
                    cAlias(tmpAliasEntry._Alias) = tmpAliasEntry
                End If
            Catch ex As Exception
            End Try
        Next
        ' The saved state is now current, so both buttons go back to disabled.
        enableSettingConfirm(False)
    End Sub

    ''' <summary>
    ''' Setting Checked raises each check box handler, which shows or hides its box and enables the
    ''' buttons because actionLock is not set. That is why enableSettingConfirm(False) has to come
    ''' last.
    ''' </summary>
    Private Sub btnSettingCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettingCancel.Click
        cbAlertAmount.Checked = checkTradeLimit
        cbReConfirm.Checked = orderReconfirm
        cbSpreadWarning.Checked = checkSpreadLimit
        cbKeepAccount.Checked = keepAccount
        cbDonePopup.Checked = popDone
        cbPlaySound.Checked = playSound
        cbRejectPopup.Checked = popReject
        cbMessagePopup.Checked = popMessage
        cbIncludeDone.Checked = includeDone
        cbEnableKM.Checked = enableKM
        ' The two-decimal format is short-lived: the TextChanged handler reformats numeric text to
        ' whole units, so 5000 shows as "5,000.00" and then "5,000".
        txtAlertAmount.Text = Format(TradeLimit, "#,##0.00#")
        txtSpreadLimit.Text = Format(SpreadLimit, "#,##0")
        cbReConfirmMaxLot.Checked = orderReconfirmMaxLot
        cbDefaultOrderLot.Checked = enableDefaultOrderLot
        txtDefaultOrderLot.Text = CStr(CInt(defaultOrderLot))
        ' Drops every data row and re-adds one row per cAlias entry, sorted ascending by alias.
        ' Redraw is off meanwhile, so the grid does not repaint for each row.
        With c1fgAcctList
            .Redraw = False
            .Rows.Count = .Rows.Fixed
            For Each tmpAliasEntry As clsAliasEntry In cAlias.Values
                With .Rows.Add()
                    .Item(0) = tmpAliasEntry._Alias
                    .Item(1) = tmpAliasEntry.ACCode
                    .Item(2) = tmpAliasEntry.Telephone
                    .Item(3) = tmpAliasEntry.DisplayName
                End With
            Next
            .Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, 0)
            .Redraw = True
        End With
        enableSettingConfirm(False)
    End Sub

    Private Sub cbbDefaultOrderType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbDefaultOrderType.SelectedIndexChanged
        If actionLock Then Exit Sub
        enableSettingConfirm(True)
    End Sub
    ''' <summary>
    ''' True marks the settings as changed and colours Confirm green and Cancel red. False disables
    ''' both buttons and gives them the same grey, whose three colour components are equal.
    ''' </summary>
    Private Sub enableSettingConfirm(ByVal enabled As Boolean)
        If enabled Then
            btnSettingConfirm.Enabled = True
            btnSettingConfirm.BackColor = COLOR_SAFETY_GREEN

            btnSettingCancel.Enabled = True
            btnSettingCancel.BackColor = COLOR_WARNING_RED
        Else
            btnSettingConfirm.Enabled = False
            btnSettingConfirm.BackColor = Color.FromArgb(CType(184, Byte), CType(184, Byte), CType(184, Byte))
            'Normmal
            btnSettingCancel.Enabled = False
            btnSettingCancel.BackColor = Color.FromArgb(CType(184, Byte), CType(184, Byte), CType(184, Byte))
        End If
    End Sub

    ''' <summary>
    ''' A right click swaps the views. If any of the four connection labels is visible, all four are
    ''' hidden and the broker label is shown; otherwise the four are shown and the broker label is
    ''' hidden.
    ''' </summary>
    Private Sub panClickWSDL_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panClickWSDL.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If labSettingWSDL.Visible OrElse labSettingSEHKFeedIP.Visible OrElse _
                  labSettingHKFEFeedIP.Visible OrElse labSettingSTKADVIP.Visible Then
                labSettingWSDL.Hide()
                labSettingSEHKFeedIP.Hide()
                labSettingHKFEFeedIP.Hide()
                labSettingSTKADVIP.Hide()
                labBrokerID.Show()
            Else
                labSettingWSDL.Show()
                labSettingSEHKFeedIP.Show()
                labSettingHKFEFeedIP.Show()
                labSettingSTKADVIP.Show()
                labBrokerID.Hide()
            End If
        End If
    End Sub

    Private Sub txtDefaultOrderLot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefaultOrderLot.TextChanged
        If actionLock Then Exit Sub
        enableSettingConfirm(True)
    End Sub

    ''' <summary>
    ''' With displayType 1, the account list box moves to the top left and is resized, and its
    ''' buttons are placed under the grid.
    ''' </summary>
    Private Sub ctlSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If displayType = 1 Then
                gbAcctlist.Height = 368
                gbAcctlist.Location = New System.Drawing.Point(8, 0)
                c1fgAcctList.Size = New Size(298, 318)
                btnAdd.Location = New System.Drawing.Point(32, 334)
                btnRemove.Location = New System.Drawing.Point(176, 334)
            End If
            ' These assignments run without actionLock, so their handlers fire and enable the
            ' buttons. The call to enableSettingConfirm(False) below resets that.
            cbAlertAmount.Checked = checkTradeLimit
            If checkTradeLimit Then
                txtAlertAmount.Show()
            Else
                txtAlertAmount.Hide()
            End If
            txtAlertAmount.Text = Format(CDbl(TradeLimit), "#,##0")
            cbDonePopup.Checked = popDone
            cbPlaySound.Checked = playSound
            cbRejectPopup.Checked = popReject
            cbMessagePopup.Checked = popMessage
            cbEnableKM.Checked = enableKM
            cbIncludeDone.Checked = includeDone
            cbKeepAccount.Checked = keepAccount
            cbReConfirm.Checked = orderReconfirm
            cbSpreadWarning.Checked = checkSpreadLimit
            If checkSpreadLimit Then
                txtSpreadLimit.Show()
            Else
                txtSpreadLimit.Hide()
            End If
            txtSpreadLimit.Text = Format(CInt(SpreadLimit), "#,##0")
            cbReConfirmMaxLot.Checked = orderReconfirmMaxLot
            cbDefaultOrderLot.Checked = enableDefaultOrderLot
            If enableDefaultOrderLot Then
                txtDefaultOrderLot.Show()
            Else
                txtDefaultOrderLot.Hide()
            End If
            txtDefaultOrderLot.Text = CStr(CInt(defaultOrderLot))
            enableSettingConfirm(False)

            ' Under actionLock, the number and language buttons are set without raising the number
            ' events or relabelling. Upper always starts at 1 and lower at 2.
            actionLock = True
            rbtnTeleNumUpper1.Checked = True
            rbtnTeleNumLower2.Checked = True
            If langCode = 0 Then
                rbEnglish.Checked = True
            ElseIf langCode = 1 Then
                rbTraditional.Checked = True
            ElseIf langCode = 2 Then
                rbSimplify.Checked = True
            End If
            actionLock = False

            ' The quick-quantity grid is 2 rows by 5 columns and maps to quickQty(row * 5 + col),
            ' so row 1, column 3 is entry 8. A failing cell is logged, and the loop continues.
            For i As Integer = 0 To 1
                For j As Integer = 0 To 4
                    Try
                        c1fgQty.SetData(i, j, quickQty(i * 5 + j))
                    Catch ex As Exception
                        writeError("frmFull:Load:Looping - " & ex.Message, False)
                    End Try
                Next
            Next

            ' Splits 98% of the grid size evenly. For example, a width of 500 with 5 columns gives
            ' CInt(500 * 0.98 / 5) = 98 per column.
            For j As Integer = 0 To c1fgQty.Cols.Count - 1
                c1fgQty.Cols(j).Width = CInt(c1fgQty.Width * 0.98 / c1fgQty.Cols.Count)
            Next

            For i As Integer = 0 To c1fgQty.Rows.Count - 1
                c1fgQty.Rows(i).Height = CInt(c1fgQty.Height * 0.98 / c1fgQty.Rows.Count)
            Next

            ' The URL label is set only when SATSws exists.
            If Not IsNothing(SATSws) Then labSettingWSDL.Text = SATSws.Url
            ' Each label shows its address from the last "/" onward, slash included, so "x/y"
            ' shows "/y". Without a slash, LastIndexOf gives -1 and Substring throws. The catch
            ' then leaves that label and the ones after it unchanged.
            Try
                labSettingSEHKFeedIP.Text = SEHKFeedIP.Substring(SEHKFeedIP.LastIndexOf("/"))
                labSettingHKFEFeedIP.Text = HKFEFeedIP.Substring(HKFEFeedIP.LastIndexOf("/"))
                labSettingSTKADVIP.Text = STKADVIP.Substring(STKADVIP.LastIndexOf("/"))
            Catch ex As Exception
            End Try
            labBrokerID.Text = brokerID
            ' Adds one row per alias entry, with no clearing first, then sorts by alias.
            With c1fgAcctList
                .Redraw = False
                For Each tmpAliasEntry As clsAliasEntry In cAlias.Values
                    With .Rows.Add()
                        .Item(0) = tmpAliasEntry._Alias
                        .Item(1) = tmpAliasEntry.ACCode
                        .Item(2) = tmpAliasEntry.Telephone
                        .Item(3) = tmpAliasEntry.DisplayName
                    End With
                Next
                .Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, 0)
                .Redraw = True
            End With

        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If actionLock Then Exit Sub
        ' Does nothing unless the selection is a data row inside the grid.
        If c1fgAcctList.RowSel < c1fgAcctList.Rows.Fixed Then
            Exit Sub
        ElseIf c1fgAcctList.RowSel >= c1fgAcctList.Rows.Count Then
            Exit Sub
        End If
        Try
            c1fgAcctList.Rows.Remove(c1fgAcctList.RowSel)
            enableSettingConfirm(True)
        Catch ex As Exception
            writeError("btnRemove_Click - " & ex.ToString, False)
        End Try
        enableSettingConfirm(True)
    End Sub

    ''' <summary>
    ''' The alias cell starts as the new row's index, so Confirm does not drop the row for a blank
    ''' alias. Its account code still has to be filled in, or Confirm removes the row.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        With c1fgAcctList.Rows.Add()
            .Item(0) = .Index
        End With
        enableSettingConfirm(True)
    End Sub

    ''' <summary>
    ''' Every edited account grid cell is stored in upper case.
    ''' </summary>
    Private Sub c1fgAcctList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles c1fgAcctList.AfterEdit
        If actionLock Then
            Exit Sub
        End If
        c1fgAcctList.SetData(e.Row, e.Col, CStr(c1fgAcctList.GetData(e.Row, e.Col)).ToUpper)
        enableSettingConfirm(True)
    End Sub

    ''' <summary>
    ''' Clicking a data row with an account code selects that account. Header rows and blank codes
    ''' are ignored, and any exception is discarded.
    ''' </summary>
    Private Sub c1fgAcctList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgAcctList.Click
        Try
            With CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
                If .RowSel < .Rows.Fixed Then
                    Exit Sub
                End If
                Dim strAcct As String = CStr(.Item(.RowSel, ACCT_COL_ACCODE))
                If strAcct = "" Then Exit Sub

                ' With displayType 0, setOperatingAccount runs asynchronously through the
                ' delegate's BeginInvoke, on a thread-pool thread. Otherwise the account is put
                ' into fSimpleOrder's account box, focus moves on, and GetAcct looks up the
                ' account.
                If displayType = 0 Then
                    Dim setAccount As _setOperatingAccount = New _setOperatingAccount(AddressOf setOperatingAccount)
                    setAccount.BeginInvoke(strAcct, OperatingAccountType.OrderAccount, Nothing, Nothing)
                Else
                    With fSimpleOrder
                        .cbbO1Account.Text = strAcct
                        Call .FocusNextField(.cbbO1Account)
                        .GetAcct(strAcct)
                    End With
                End If

            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the cell's text so AfterEdit can restore it.
    ''' </summary>
    Private Sub c1fgQty_BeforeEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles c1fgQty.BeforeEdit
        c1fgQtyBak = CStr(c1fgQty.GetData(e.Row, e.Col))
    End Sub

    ''' <summary>
    ''' Normalises a quick-quantity entry. The input may start with one of + - * $ and end with K or
    ''' M, and the number is rescaled to the largest unit that fits. For example, "+1500" becomes
    ''' "+1.5K" and "2500k" becomes "2.5M".
    ''' </summary>
    Private Sub c1fgQty_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles c1fgQty.AfterEdit
        Dim strInputNum As String
        Dim strInputOperator As String
        Dim strInputMultiplier As String
        Try
            Dim strInput As String
            strInput = CStr(c1fgQty.GetData(e.Row, e.Col))
            strInputOperator = strInput.Substring(0, 1)
            strInputMultiplier = strInput.Substring(strInput.Length - 1, 1).ToUpper
            ' A first character that is not a digit is taken off as the operator. A last character
            ' that is not a digit is taken off as the multiplier.
            If Not IsNumeric(strInputOperator) Then
                strInputNum = strInput.Substring(1)
            Else
                strInputNum = strInput.Substring(0)
            End If
            If Not IsNumeric(strInputMultiplier) Then
                strInputNum = strInputNum.Substring(0, strInputNum.Length - 1)
            End If
            ' If nothing numeric is left, such as "abc", which reduces to "b", the old text comes
            ' back.
            If IsNumeric(strInputNum) Then
                Dim inputNum As Double
                inputNum = CDbl(strInputNum)
                ' Any other leading symbol is dropped, so "#100" becomes "100". The same holds for
                ' an unknown suffix, so "100x" becomes "100".
                If strInputOperator <> "+" AndAlso strInputOperator <> "-" AndAlso strInputOperator <> "*" AndAlso _
                    strInputOperator <> "$" Then
                    strInputOperator = ""
                End If
                If strInputMultiplier <> "K" AndAlso strInputMultiplier <> "M" Then
                    strInputMultiplier = ""
                ElseIf strInputMultiplier = "K" Then
                    inputNum *= 1000
                ElseIf strInputMultiplier = "M" Then
                    inputNum *= 1000000
                End If
                ' Values of at least a million show in M and values of at least a thousand in K,
                ' each with up to three decimals. For example, 2,500,000 becomes "2.5M" and 999
                ' stays "999".
                If inputNum >= 1000000 Then
                    strInputNum = Format(inputNum / 1000000, "#,##0.###")
                    strInputMultiplier = "M"
                ElseIf inputNum >= 1000 Then
                    strInputNum = Format(inputNum / 1000, "#,##0.###")
                    strInputMultiplier = "K"
                Else
                    strInputNum = Format(inputNum, "#,##0.###")
                    strInputMultiplier = ""
                End If

                c1fgQty.SetData(e.Row, e.Col, strInputOperator & strInputNum & strInputMultiplier)

            Else
                c1fgQty.SetData(e.Row, e.Col, c1fgQtyBak)
            End If

        Catch ex As Exception
            ' Input that makes the parsing throw, such as empty text, resets the cell to 1.
            c1fgQty.SetData(e.Row, e.Col, 1)
            writeError("c1fgQty_AfterEdit - " & ex.Message, False)
        Finally
            ' The Finally block always stores the cell's final text in quickQty and notifies the
            ' host, even when the old text was restored.
            quickQty(e.Row * 5 + e.Col) = CStr(c1fgQty.GetData(e.Row, e.Col))
            RaiseEvent QuickQtyChanged()
        End Try
    End Sub

    Private Sub c1fgQty_MouseHoverCell(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgQty.MouseHoverCell
        ' The tooltip follows the current langCode.
        ToolTip1.SetToolTip(sender, lqtyListTips(langCode))
    End Sub

    Private Sub cbPlaySound_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPlaySound.CheckedChanged
        If actionLock Then Exit Sub
        enableSettingConfirm(True)
    End Sub

    Private Sub cbMessagePopup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMessagePopup.CheckedChanged
        If actionLock Then Exit Sub
        enableSettingConfirm(True)
    End Sub
End Class
