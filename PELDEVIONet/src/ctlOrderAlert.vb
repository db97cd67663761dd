''' <summary>
''' A Windows Forms user control that lets the user define price alerts on stocks, keeps them in the
''' shared cOAlert collection, and shows them as rows of the c1fgMain grid. Adding or loading an
''' alert subscribes its stock on SEHKFeed through cDCr with AlertFids. Feed ticks arrive in
''' updateCallback, which filters them and marshals them to the UI thread. There, processAlert tests
''' every alert on that stock, pops a frmOrderAlert for each one that triggers, and deactivates it.
''' Grid edits are checked in ValidateEdit and written back to the alert in AfterEdit, which then
''' re-tests the cached prices. The shared actionLock flag stops the change handlers from reacting
''' while code sets control text itself.
''' </summary>
Public Class ctlOrderAlert
    Implements iRequester
    Implements iSetText

    ''' <summary>
    ''' Has the same signature as processAlert, so updateCallback can hand processAlert to
    ''' BeginInvoke and run it on the control's UI thread.
    ''' </summary>
    Private Delegate Sub _processAlert(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String)
    ''' <summary>
    ''' Grid column indices. The key column holds the alert's key in cOAlert, and FindRow, AfterEdit
    ''' and btnRemove use it to map a row back to its alert.
    ''' </summary>
    Private Const ORD_COL_KEY = 0
    Private Const ORD_COL_ACCODE = 1
    Private Const ORD_COL_STOCK = 2
    Private Const ORD_COL_TYPE = 3
    Private Const ORD_COL_COMPARATOR = 4
    Private Const ORD_COL_PRICE = 5
    Private Const ORD_COL_ACTIVE = 6
    ''' <summary>
    ''' Field list passed to every cDCr.request and cDCr.release, so subscribe and unsubscribe name
    ''' the same fields. Load fills the first eight of its sixteen slots.
    ''' </summary>
    Private AlertFids(15) As Integer

    ''' <summary>
    ''' Delegate type that setOperatingAccountCallbackEnd expects to find in the IAsyncResult's
    ''' AsyncState.
    ''' </summary>
    Public Delegate Sub _setOperatingAccountCallback()
    Private Delegate Sub _postSetOperatingAccountCallback()

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. Fid 32 selects Bid, 33 Ask and 5 Last, and every alert whose stock
    ''' equals key is tested against the value. For example, fid 32 with "10.5" calls
    ''' isInTheMoney(Bid, "10.5") on each alert for that stock. A value that is not numeric throws
    ''' in CDbl, and the error is logged.
    ''' </summary>
    Public Sub processAlert(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String)
        Try
            If value = "" OrElse CDbl(value) = 0 Then Return
            Dim tpe As clsAnOrderAlert._CompareType
            If fid = "32" Then
                tpe = clsAnOrderAlert._CompareType.Bid
            ElseIf fid = "33" Then
                tpe = clsAnOrderAlert._CompareType.Ask
            ElseIf fid = "5" Then
                tpe = clsAnOrderAlert._CompareType.Last
            End If
            Dim bOrd As clsAnOrderAlert
            For Each bOrd In cOAlert.Values
                If bOrd.stock = key Then
                    If bOrd.isInTheMoney(tpe, value) Then
                        Dim sMktInfo As String, tokens() As String
                        sMktInfo = SATSws.GetMarketinfo(bOrd.stock)
                        If Not sMktInfo.Equals("") Then 'empty market info >> no valid feed
                            sMktInfo = sMktInfo.Replace("~:~", ChrW(4))
                            tokens = sMktInfo.Split(ChrW(4))
                            ' The market info string is split on the "~:~" separator, which is
                            ' first swapped for ChrW(4) so that a one-character Split can be used.
                            ' The popup only appears when the fourth token is neither "OI" nor
                            ' "NC".
                            If Not tokens(3) = "OI" And Not tokens(3) = "NC" Then
                                Dim frm As New frmOrderAlert
                                frm.Show(bOrd, value)
                                If displayType = 0 Then '0= full 1='simple
                                    ' The popup is owned by whichever main form is in use, so it
                                    ' stays above that form.
                                    frm.Owner = fFull
                                Else
                                    frm.Owner = fSimple
                                End If
                                frm.BringToFront()
                                If playSound Then
                                    cSound.PlayAlert()
                                End If
                                ' The alert is switched off so it does not fire again on the next
                                ' tick. The grid row is found by an exact match on the key column,
                                ' starting below the fixed rows and wrapping, and its Active cell
                                ' is updated to match.
                                bOrd.active = False
                                With c1fgMain
                                    Dim rowIdx As Integer = .FindRow(bOrd.key, .Rows.Fixed, ORD_COL_KEY, False, True, True)
                                    If rowIdx <> -1 Then
                                        Dim row As C1.Win.C1FlexGrid.Row = .Rows(rowIdx)
                                        row(ORD_COL_ACTIVE) = bOrd.active
                                    End If
                                End With
                            End If
                        End If
                    End If
                End If
            Next bOrd
        Catch ex As Exception
            writeError("processAlert - " & ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' Called from the feed side. Empty values, zero prices and fields other than bid, ask and last
    ''' are dropped here. The others are queued to the UI thread with BeginInvoke, so this call does
    ''' not wait for the alert check to run. Any exception, such as a value that is not numeric, is
    ''' swallowed.
    ''' </summary>
    Public Sub updateCallback(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String) Implements iRequester.updateCallback
        Dim params() As Object
        Try
            If value.Equals("") Then Return
            If fid = "32" OrElse fid = "33" OrElse fid = "5" Then
                If CDbl(value) = 0 Then Return
                params = {feeder, key, fid, value}
                Me.BeginInvoke(New _processAlert(AddressOf processAlert), params)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the account lookup form owned by this control.
    ''' </summary>
    Private Sub btnAcctSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcctSearch.Click
        fAccounts.Show(Me)
        fAccounts.BringToFront()
    End Sub

    ''' <summary>
    ''' Checks the stock first, then the account, then the price, and stops at the first failure
    ''' with a message box. A bad stock or price also marks its label red, clears the box and
    ''' focuses it.
    ''' </summary>
    Private Function isValidAlert() As Boolean
        Dim stk As String = Me.txtStock.Text
        Try 'check stock
            If Not isValidCode(stk) Then
                Msgbox(Me, lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.labStock.ForeColor = Color.Red
                Me.txtStock.Clear()
                Me.txtStock.Focus()
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Me.labStock.ForeColor = Color.Red
            Me.txtStock.Clear()
            Me.txtStock.Focus()
            Return False
        End Try

        Try
            ' In VB, AndAlso binds tighter than OrElse, so this reads as two alternatives. The
            ' first is the operating account missing or having a status other than "A" or empty,
            ' for user type 3 or 0, when GetAcctDetails2 returns nothing. The second is user type
            ' 2 or 1 with cAct not knowing the account. For user types 2 and 1 the operating
            ' account's status plays no part.
            If (IsNothing(operatingAcct) OrElse (Not operatingAcct.Status = "A" AndAlso Not operatingAcct.Status = "")) AndAlso ((userType = 3 OrElse userType = 0) AndAlso SATSws.GetAcctDetails2(cbbAccount.Text) = "") _
            OrElse (userType = 2 OrElse userType = 1) AndAlso (IsNothing(cAct.getAccount(cbbAccount.Text))) Then
                Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End Try

        Try 'check price
            If Not IsNumeric(Me.txtPrice.Text) Then
                Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.labPrice.ForeColor = Color.Red
                Me.txtPrice.Clear()
                Me.txtPrice.Focus()
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Me.labPrice.ForeColor = Color.Red
            Me.txtPrice.Clear()
            Me.txtPrice.Focus()
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Clears the entry fields after an add. The account box is left alone, so several alerts can
    ''' be entered for one account.
    ''' </summary>
    Private Sub ResetMe()
        Me.txtStock.Clear()
        Me.cbbType.SelectedIndex = 0
        Me.cbbComparator.SelectedIndex = 0
        Me.txtPrice.Clear()
    End Sub
    ''' <summary>
    ''' The values go to cOAlert.Add as strings in a fixed order: account, stock, price, comparator
    ''' index, type index. The comparator and type are list indices, so their item order must match
    ''' what Add expects. The new row is filled from the alert that Add returns, and then the stock
    ''' is subscribed so ticks start arriving.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            If Not isValidAlert() Then Return
            Dim ord As clsAnOrderAlert
            Dim row As C1.Win.C1FlexGrid.Row
            Dim temp(4) As String
            temp(0) = Me.cbbAccount.Text
            temp(1) = Me.txtStock.Text
            temp(2) = Me.txtPrice.Text
            temp(3) = Me.cbbComparator.SelectedIndex
            temp(4) = Me.cbbType.SelectedIndex
            ord = cOAlert.Add(temp)
            row = Me.c1fgMain.Rows.Add
            SetRowData(row, ord)
            cDCr.request(Me, SEHKFeed, ord.stock, AlertFids)
            ResetMe()
        Catch ex As Exception
            writeError("ctlOrderAlert:btnAdd_Click - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. actionLock is set around the text change so cbbAccount_TextChanged
    ''' and the other handlers ignore this update.
    ''' </summary>
    Private Sub postSetOperatingAccountCallback()
        If Not IsNothing(operatingAcct) Then
            actionLock = True
            Me.cbbAccount.Text = operatingAcct.ACCode
            Me.labName.Text = operatingAcct.DisplayName
            actionLock = False
        Else
            actionLock = True
            Me.cbbAccount.Text = ""
            Me.labName.Text = laccountNotTradable(langCode)
            actionLock = False
        End If
    End Sub
    ''' <summary>
    ''' Queues the display update onto the UI thread and blocks until it has run, so the caller sees
    ''' the box and label already updated when this returns.
    ''' </summary>
    Public Sub setOperatingAccountCallback()
        Dim d As New _postSetOperatingAccountCallback(AddressOf postSetOperatingAccountCallback)
        Me.EndInvoke(Me.BeginInvoke(d))
    End Sub
    ''' <summary>
    ''' Ends an asynchronous delegate call whose AsyncState holds the _setOperatingAccountCallback
    ''' that was invoked. Errors are swallowed.
    ''' </summary>
    Public Sub setOperatingAccountCallbackEnd(ByVal iresult As System.IAsyncResult)
        Try
            Dim caller As _setOperatingAccountCallback = CType(iresult.AsyncState, _setOperatingAccountCallback)
            caller.EndInvoke(iresult)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus forward through account, stock, type, comparator, price and then Add. The
    ''' numeric keypad Multiply key moves back one field.
    ''' </summary>
    Private Sub cbbAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbAccount.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtStock.Focus()
        End If
    End Sub
    Private Sub txtStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStock.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cbbType.Focus()
        ElseIf e.KeyCode = Keys.Multiply Then
            Me.cbbAccount.Focus()
            Me.cbbAccount.SelectAll()
        End If
    End Sub

    Private Sub cbbType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbType.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cbbComparator.Focus()
        ElseIf e.KeyCode = Keys.Multiply Then
            Me.txtStock.Focus()
        End If
    End Sub

    Private Sub cbbComparator_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbComparator.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtPrice.Focus()
        ElseIf e.KeyCode = Keys.Multiply Then
            Me.cbbType.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Raises the price by the step that cSpd gives for the current price. For example, with "10"
    ''' in the box the result is 10 plus getUpSpread(10). Nothing happens while the box is disabled,
    ''' while actionLock is set, or when the text is not numeric.
    ''' </summary>
    Private Sub btnPrcUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrcUp.Click
        Dim prc As Double
        Try
            If Me.txtPrice.Enabled Then
                If actionLock Then Return
                If Not IsNumeric(Me.txtPrice.Text) Then Return
            Else : Return
            End If
            prc = CDbl(Me.txtPrice.Text)
            Me.txtPrice.Text = prc + cSpd.getUpSpread(prc)
        Catch ex As Exception
            writeError("btnPrcUp_Click - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' The same as btnPrcUp_Click, but subtracts getDownSpread for the current price.
    ''' </summary>
    Private Sub btnPrcDn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrcDn.Click
        Dim prc As Double
        Try
            If Me.txtPrice.Enabled Then
                If actionLock Then Return
                If Not IsNumeric(Me.txtPrice.Text) Then Return
            Else : Return
            End If
            prc = CDbl(Me.txtPrice.Text)
            Me.txtPrice.Text = prc - cSpd.getDownSpread(prc)
        Catch ex As Exception
            writeError("btnPrcDn_Click - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Row 0 is the grid's header row. Column 1 is ORD_COL_ACCODE, written here as a literal index.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        Me.c1fgMain.SetData(0, 1, laccode(langcode))
        Me.c1fgMain.SetData(0, ORD_COL_COMPARATOR, lcomparator(langcode))
        Me.c1fgMain.SetData(0, ORD_COL_PRICE, lprice(langcode))
        Me.c1fgMain.SetData(0, ORD_COL_STOCK, lstock(langcode))
        Me.c1fgMain.SetData(0, ORD_COL_TYPE, ltype(langcode))
        Me.c1fgMain.SetData(0, ORD_COL_ACTIVE, lactive(langcode))

        Me.btnAcctSearch.Text = lsearch(langcode)
        Me.btnAdd.Text = ladd(langcode)
        Me.btnAmend.Text = lamend(langcode)
        Me.btnRemove.Text = lremove(langcode)
        Me.labAlert.Text = lorderAlert(langcode)
        Me.labAccount.Text = laccode(langcode)
        Me.labPrice.Text = lprice(langcode)
        Me.labStock.Text = lstock(langcode)
        Me.labComparator.Text = lcomparator(langcode)
        Me.labType.Text = lcompareType(langcode)

        ' Items must stay in the order Bid, Ask, Last because btnAdd stores the index. Clearing
        ' the list drops the selection, so it is restored after the items are added again.
        Dim typeIdx As Integer = Me.cbbType.SelectedIndex
        ' actionLock keeps the item rebuild and the restored selection from being treated as user
        ' input.
        actionLock = True
        Me.cbbType.Items.Clear()
        Me.cbbType.Items.Add(lbid(langcode))
        Me.cbbType.Items.Add(lask(langcode))
        Me.cbbType.Items.Add(lnominal(langcode))
        Me.cbbType.SelectedIndex = Math.Max(typeIdx, 0)
        actionLock = False
    End Sub
    ''' <summary>
    ''' Writes "&lt;=" or "&gt;=" and "A", "B" or "L". These are the same codes that ValidateEdit
    ''' accepts and AfterEdit turns back into enum values, so the three must stay in step. A
    ''' comparator or type outside these cases leaves its cell unchanged.
    ''' </summary>
    Private Sub SetRowData(ByVal row As C1.Win.C1FlexGrid.Row, ByVal aOrd As clsAnOrderAlert)
        row(ORD_COL_ACCODE) = aOrd.accode
        If aOrd.comparator = clsAnOrderAlert._Comparator.smaller Then
            row(ORD_COL_COMPARATOR) = "<="
        ElseIf aOrd.comparator = clsAnOrderAlert._Comparator.larger Then
            row(ORD_COL_COMPARATOR) = ">="
        End If
        row(ORD_COL_KEY) = aOrd.key
        row(ORD_COL_PRICE) = aOrd.price
        row(ORD_COL_STOCK) = aOrd.stock
        If aOrd.type = clsAnOrderAlert._CompareType.Ask Then
            row(ORD_COL_TYPE) = "A"
        ElseIf aOrd.type = clsAnOrderAlert._CompareType.Bid Then
            row(ORD_COL_TYPE) = "B"
        ElseIf aOrd.type = clsAnOrderAlert._CompareType.Last Then
            row(ORD_COL_TYPE) = "L"
        End If
        ' Each row added here shows the value of aOrd.active.
        row(ORD_COL_ACTIVE) = aOrd.active
    End Sub

    ''' <summary>
    ''' Both combos start at their first item, which btnAdd and ResetMe also rely on.
    ''' </summary>
    Private Sub ctlOrderAlert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.cbbType.SelectedIndex = 0
        Me.cbbComparator.SelectedIndex = 0

        AlertFids(0) = CInt("300")
        AlertFids(1) = CInt("138")
        AlertFids(2) = CInt("200")
        AlertFids(3) = CInt("201")
        AlertFids(4) = CInt("1")
        AlertFids(5) = CInt("5")
        AlertFids(6) = CInt("32")
        AlertFids(7) = CInt("33")

        ' Adds a row for each alert already in cOAlert and subscribes its stock again, so alerts
        ' kept from before this control opened keep receiving ticks. The first failure is logged
        ' and stops the rest of the loop.
        Try
            Dim aOrd As clsAnOrderAlert
            Dim row As C1.Win.C1FlexGrid.Row
            For Each aOrd In cOAlert.Values
                row = Me.c1fgMain.Rows.Add
                SetRowData(row, aOrd)
                cDCr.request(Me, SEHKFeed, aOrd.stock, AlertFids)
            Next
        Catch ex As Exception
            writeError("ctlOrderAlert_Load - " & ex.Message, False)
        End Try
        ' One borderless editor instance is shared by the account, price and stock columns.
        ' SetupEditor restyles it for each row before an edit.
        Dim txt As New ctlHighLightTextBox
        txt.BorderStyle = BorderStyle.None
        Me.c1fgMain.Cols(ORD_COL_ACCODE).Editor = txt
        Me.c1fgMain.Cols(ORD_COL_PRICE).Editor = txt
        Me.c1fgMain.Cols(ORD_COL_STOCK).Editor = txt
    End Sub

    ''' <summary>
    ''' When the account box loses focus, the account lookup starts, unless the text was set by
    ''' code.
    ''' </summary>
    Private Sub cbbAccount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbAccount.LostFocus
        If actionLock Then Return
        GetAcct()
    End Sub
    ''' <summary>
    ''' Runs setOperatingAccount asynchronously through the delegate's BeginInvoke with no
    ''' completion callback, so the UI does not wait for the lookup.
    ''' </summary>
    Private Sub GetAcct()
        Dim caller As New _setOperatingAccount(AddressOf setOperatingAccount)
        caller.BeginInvoke(cbbAccount.Text, OperatingAccountType.OrderAccount, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Typing in a field resets its label from the red error colour that isValidAlert sets.
    ''' </summary>
    Private Sub cbbAccount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbAccount.TextChanged
        If actionLock Then Return
        Me.labAccount.ForeColor = Color.Black
    End Sub

    Private Sub txtStock_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStock.TextChanged
        If actionLock Then Return
        Me.labStock.ForeColor = Color.Black
    End Sub

    Private Sub txtPrice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.TextChanged
        If actionLock Then Return
        Me.labPrice.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Handling '*' (Chr 42) and Enter (Chr 13) here stops them being typed as characters, because
    ''' the KeyDown handlers already use them for navigation. The account box handles only Enter, so
    ''' '*' can still be typed there.
    ''' </summary>
    Private Sub txtStock_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStock.KeyPress
        Try
            If e.KeyChar = Chr(42) Then
                e.Handled = True
                Return
            ElseIf e.KeyChar = Chr(13) Then
                e.Handled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbbAccount_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbbAccount.KeyPress
        Try
            If e.KeyChar = Chr(13) Then
                e.Handled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtPrice_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrice.KeyPress
        Try
            If e.KeyChar = Chr(42) Then
                e.Handled = True
                Return
            ElseIf e.KeyChar = Chr(13) Then
                e.Handled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbbComparator_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbbComparator.KeyPress
        Try
            If e.KeyChar = Chr(42) Then
                e.Handled = True
                Return
            ElseIf e.KeyChar = Chr(13) Then
                e.Handled = True
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub cbbType_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbbType.KeyPress
        Try
            If e.KeyChar = Chr(42) Then
                e.Handled = True
                Return
            ElseIf e.KeyChar = Chr(13) Then
                e.Handled = True
            End If
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' FinishEditing(True) cancels the edit and keeps the old cell value. Empty account text is
    ''' cancelled like an unknown account.
    ''' </summary>
    Private Sub c1fgMain_ValidateEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.ValidateEditEventArgs) Handles c1fgMain.ValidateEdit
        ' Only the account, price, stock, comparator and type columns are checked here. The Active
        ' column passes through to AfterEdit unchecked.
        Try
            Dim fg As C1.Win.C1FlexGrid.C1FlexGrid = sender
            If e.Col = ORD_COL_ACCODE Then
                ' The code is upper-cased, and a leading digit 1, 2, 4 or 7 becomes A, C, M or P.
                ' For example, "1234" becomes "A234". The result is written back into the editor,
                ' so the converted code is what gets stored.
                Dim accode As String = fg.Editor.Text.ToUpper
                If accode.Length = 0 Then
                    Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    fg.FinishEditing(True)
                    Return
                End If
                ' ==== Account checking 
                Dim ACType As String = accode.Substring(0, 1)
                If ACType = "1" Then
                    accode = "A" & accode.Substring(1)
                ElseIf ACType = "2" Then
                    accode = "C" & accode.Substring(1)
                ElseIf ACType = "4" Then
                    accode = "M" & accode.Substring(1)
                ElseIf ACType = "7" Then
                    accode = "P" & accode.Substring(1)
                End If
                fg.Editor.Text = accode
                ' User types 3 and 0 check the account through the web service, while 2 and 1
                ' check it against cAct. Any other user type accepts the code without a check.
                If userType = 3 OrElse userType = 0 Then
                    If SATSws.GetAcctDetails2(accode) = "" Then
                        Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                        fg.FinishEditing(True)
                        Return
                    End If
                ElseIf userType = 2 OrElse userType = 1 Then
                    If IsNothing(cAct.getAccount(accode)) Then
                        Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                        fg.FinishEditing(True)
                        Return
                    End If
                End If
            ElseIf e.Col = ORD_COL_PRICE Then
                ' Rejects prices that are not numeric or are below zero. Zero is accepted.
                If Not IsNumeric(fg.Editor.Text) OrElse CDbl(fg.Editor.Text) < 0 Then
                    Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    fg.FinishEditing(True)
                End If
            ElseIf e.Col = ORD_COL_STOCK Then
                If Not isValidCode(fg.Editor.Text) Then
                    Msgbox(Me, lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    fg.FinishEditing(True)
                    Return
                Else
                    ' During validation the cell still holds the old stock, so this releases the
                    ' old subscription. AfterEdit then requests the new one.
                    cDCr.release(Me, SEHKFeed, fg.GetData(e.Row, ORD_COL_STOCK), AlertFids, True)
                End If
            ElseIf e.Col = ORD_COL_COMPARATOR Then
                ' Comparator and type cells that do not hold one of the grid codes are cancelled
                ' without a message.
                If Not fg.Editor.Text = ">=" AndAlso Not fg.Editor.Text = "<=" Then
                    fg.FinishEditing(True)
                End If
            ElseIf e.Col = ORD_COL_TYPE Then
                If Not fg.Editor.Text = "B" AndAlso Not fg.Editor.Text = "A" AndAlso Not fg.Editor.Text = "L" Then
                    fg.FinishEditing(True)
                End If
            End If
        Catch ex As Exception
            writeError("c1fgMain_ValidateEdit - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' The edited row's alert is found through its key column. Only the field for the edited column
    ''' is copied back, after conversion from the grid code to the enum value.
    ''' </summary>
    Private Sub c1fgMain_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles c1fgMain.AfterEdit
        Try
            Dim fg As C1.Win.C1FlexGrid.C1FlexGrid = sender
            Dim aOrd As clsAnOrderAlert = cOAlert.Item(CInt(fg.GetData(e.Row, ORD_COL_KEY)))
            If e.Col = ORD_COL_ACCODE Then
                aOrd.accode = fg.GetData(e.Row, e.Col)
            ElseIf e.Col = ORD_COL_ACTIVE Then
                aOrd.active = fg.GetData(e.Row, e.Col)
            ElseIf e.Col = ORD_COL_COMPARATOR Then
                If fg.GetData(e.Row, e.Col) = "<=" Then
                    aOrd.comparator = clsAnOrderAlert._Comparator.smaller
                ElseIf fg.GetData(e.Row, e.Col) = ">=" Then
                    aOrd.comparator = clsAnOrderAlert._Comparator.larger
                End If
            ElseIf e.Col = ORD_COL_PRICE Then
                aOrd.price = fg.GetData(e.Row, e.Col)
            ElseIf e.Col = ORD_COL_STOCK Then
                ' Subscribes the new stock before the alert takes it, matching the release of the
                ' old stock in ValidateEdit.
                cDCr.request(Me, SEHKFeed, fg.GetData(e.Row, ORD_COL_STOCK), AlertFids)
                aOrd.stock = fg.GetData(e.Row, e.Col)
            ElseIf e.Col = ORD_COL_TYPE Then
                If fg.GetData(e.Row, e.Col) = "A" Then
                    aOrd.type = clsAnOrderAlert._CompareType.Ask
                ElseIf fg.GetData(e.Row, e.Col) = "B" Then
                    aOrd.type = clsAnOrderAlert._CompareType.Bid
                ElseIf fg.GetData(e.Row, e.Col) = "L" Then
                    aOrd.type = clsAnOrderAlert._CompareType.Last
                End If
            End If
            ' Cached bid, ask and last are rechecked right away, so an edit or re-activation that
            ' already meets its target fires without waiting for a tick. They check all alerts on
            ' the stock.
            processAlert(SEHKFeed, aOrd.stock, CShort("32"), cDCr.getRecord(Nothing, SEHKFeed, aOrd.stock, CShort("32")))
            processAlert(SEHKFeed, aOrd.stock, CShort("33"), cDCr.getRecord(Nothing, SEHKFeed, aOrd.stock, CShort("33")))
            processAlert(SEHKFeed, aOrd.stock, CShort("5"), cDCr.getRecord(Nothing, SEHKFeed, aOrd.stock, CShort("5")))

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Styles the shared editor like the row it edits: even rows use the Normal style and odd rows
    ''' use Alternate. Columns without a ctlHighLightTextBox editor give Nothing here, the style
    ''' copy fails into the empty Catch, and the editor is left as it is.
    ''' </summary>
    Private Sub c1fgMain_SetupEditor(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles c1fgMain.SetupEditor
        Dim s As C1.Win.C1FlexGrid.CellStyle
        Try
            Dim fg As C1.Win.C1FlexGrid.C1FlexGrid = sender
            Dim txt As ctlHighLightTextBox = fg.Cols(e.Col).Editor
            If (e.Row Mod 2 = 0) Then
                s = c1fgMain.Styles.Normal
            Else 'odd
                s = c1fgMain.Styles.Alternate
            End If
            txt.Font = s.Font
            txt.ForeColor = s.ForeColor
            txt.BackColor = s.BackColor
            txt.TextAlign = HorizontalAlignment.Left
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Acts on the grid's RowSel. The stock is released while the alert is still at hand, then the
    ''' row and then the alert are removed. An exception is logged, and the steps after the one that
    ''' failed do not run.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        'remove from list and datamgr
        Try
            Dim rowSel As Integer
            With Me.c1fgMain
                rowSel = .RowSel
                Dim bOrd As clsAnOrderAlert = cOAlert.Item(CInt(.GetData(rowSel, ORD_COL_KEY)))
                cDCr.release(Me, SEHKFeed, bOrd.stock, AlertFids, True)
                .Rows.Remove(rowSel)
                cOAlert.Remove(bOrd.key)
            End With
        Catch ex As Exception
            writeError("btnRemove_Click - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen item into Text before the lookup. When this event fires, Text may still
    ''' hold the previous value, and GetAcct reads Text.
    ''' </summary>
    Private Sub cbbAccount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbAccount.SelectionChangeCommitted
        Try
            If actionLock Then Return
            cbbAccount.Text = cbbAccount.SelectedItem
            GetAcct()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter on the price moves focus to Add, so the whole form can be filled from the keyboard.
    ''' Multiply goes back to the comparator.
    ''' </summary>
    Private Sub txtPrice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPrice.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Me.btnAdd.Focus()
            ElseIf e.KeyCode = Keys.Multiply Then
                Me.cbbComparator.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
