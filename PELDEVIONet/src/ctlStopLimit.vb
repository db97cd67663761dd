' Manages a grid of conditional stop-limit entries. Each entry has a watched stock, a price kind
' (bid, ask or last), a comparator and a target price, plus the order to place when the condition
' is met. Adding an entry stores it in the shared cSLimit collection, shows it in c1fgMain and
' subscribes to its stock through cDCr. Feed updates reach updateCallback, are queued onto the UI
' thread and handled by processAlert, which scans the entries under a shared mutex; each fired
' entry is unsubscribed and removed, then its order is validated by isValidOrder and sent with
' submitOrder. Grid edits are checked in ValidateEdit, copied back to the entry in AfterEdit and
' re-tested at once against cached prices.
Option Explicit On
Imports System.Threading


''' <summary>
''' Implements iSetText so setText can relabel the control for a language, and iRequester so cDCr
''' can deliver field updates through updateCallback.
''' </summary>
Public Class ctlStopLimit
    Inherits System.Windows.Forms.UserControl
    Implements iSetText, iRequester

#Region "local constants"
    ''' <summary>
    ''' Grid column indexes. Column 0 holds the entry key that processAlert, AfterEdit and btnRemove
    ''' use to find the clsAStopLimit, and columns 2 and 7 are blank separators. The edit, editor
    ''' and draw handlers repeat these numbers as literals, so reordering columns means changing
    ''' both places.
    ''' </summary>
    Private Const ORD_COL_KEY As Integer = 0
    Private Const ORD_COL_ACCODE As Integer = 1
    Private Const ORD_COL_SEPARATOR As Integer = 2
    Private Const ORD_COL_STOCK As Integer = 3
    Private Const ORD_COL_COMPARE_TYPE As Integer = 4
    Private Const ORD_COL_COMPARATOR As Integer = 5
    Private Const ORD_COL_PRICE As Integer = 6
    Private Const ORD_COL_SEPARATOR2 As Integer = 7
    Private Const ORD_COL_IN_STOCK As Integer = 8
    Private Const ORD_COL_IN_PRICE As Integer = 9
    Private Const ORD_COL_IN_QUANTITY As Integer = 10
    Private Const ORD_COL_IN_SIDE As Integer = 11
    Private Const ORD_COL_IN_TYPE As Integer = 12
#End Region

#Region "local variables"
    ''' <summary>
    ''' Field ids requested from cDCr for each watched stock. Load fills slots 0 to 7, and the same
    ''' array is passed to every request and release, so both calls always name the same fields.
    ''' </summary>
    Private AlertFids(15) As Integer
    ''' <summary>
    ''' Shared by every instance of the control, so scans and removals on the shared cSLimit
    ''' collection never overlap. A Mutex counts repeated waits by its owning thread, so the UI
    ''' thread can enter it again while it already holds it.
    ''' </summary>
    Private Shared muxStop As New Mutex
#End Region

    ''' <summary>
    ''' Runs on the UI thread, either queued by updateCallback or called directly from AfterEdit,
    ''' and fires every entry on the given stock that isInTheMoney accepts for this price. A fired
    ''' entry loses its feed subscription, grid row and collection slot before its order is checked
    ''' and sent, so it cannot fire a second time.
    ''' </summary>
    Public Overloads Sub processAlert(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String)
        Dim CompType As clsAStopLimit._CompareType
        Try
            ' Maps the field id to the price kind passed to isInTheMoney: 32 is bid, 33 is ask and
            ' 5 is last. These are the same ids Load puts into AlertFids.
            If fid = "32" Then   'bid
                CompType = clsAStopLimit._CompareType.Bid
            ElseIf fid = "33" Then  'ask
                CompType = clsAStopLimit._CompareType.Ask
            ElseIf fid = "5" Then  'last
                CompType = clsAStopLimit._CompareType.Last
            End If
            ' An empty or zero price returns before the mutex is taken, so a cleared quote never
            ' triggers an entry. A non-numeric value makes CDbl throw, and the outer Catch only
            ' logs it.
            If value = "" OrElse CDbl(value) = 0 Then Exit Sub
            ' Held for the whole scan. The Finally below releases it even when a step throws.
            muxStop.WaitOne()
            Try
            Dim dataStopLimit As clsAStopLimit
            Dim enStopLimit As IEnumerator = cSLimit.Values.GetEnumerator()
            ' Removing an entry invalidates the enumerator, so after each fire the scan restarts
            ' from the first entry. Entries already passed are tested again with the same price,
            ' and the loop ends after a full pass in which nothing fires.
            While enStopLimit.MoveNext()
                dataStopLimit = CType(enStopLimit.Current, clsAStopLimit)
                If dataStopLimit.stock = key AndAlso dataStopLimit.isInTheMoney(CompType, CDbl(value)) Then
                    Dim r As Integer
                    With c1fgMain
                        ' Searches column 0 from the first non-fixed row for the entry key, using
                        ' a case-insensitive, full-cell match that wraps around. It returns -1
                        ' when no row carries the key.
                        r = .FindRow(CStr(dataStopLimit.key), .Rows.Fixed, 0, False, True, True)
                        If r <> -1 Then
                            ' The subscription, the row and the entry are all dropped before the
                            ' order is attempted. A rejected or failed order therefore leaves the
                            ' stop limit gone rather than re-armed.
                            cDCr.release(Me, SEHKFeed, dataStopLimit.stock, AlertFids, True)
                            .Rows.Remove(r)
                            cSLimit.Remove(dataStopLimit.key)
                            ' Errors from validation or submission are caught here, so the sound
                            ' and the enumeration restart after End Try still run.
                            Try
                                'Execute Stop Limit
                                Dim inSide As String = ""
                                Dim inType As String = ""
                                ' Converts the side and type enums into the one-letter codes that
                                ' isValidOrder and submitOrder take. An enum value outside these
                                ' cases leaves the string empty, which is reported just below.
                                If dataStopLimit.inSide = clsAStopLimit._Side.B Then
                                    inSide = "B"
                                ElseIf dataStopLimit.inSide = clsAStopLimit._Side.A Then
                                    inSide = "A"
                                End If
                                If dataStopLimit.inType = clsAStopLimit._Type.A Then
                                    inType = "A"
                                ElseIf dataStopLimit.inType = clsAStopLimit._Type.E Then
                                    inType = "E"
                                ElseIf dataStopLimit.inType = clsAStopLimit._Type.I Then
                                    inType = "I"
                                ElseIf dataStopLimit.inType = clsAStopLimit._Type.S Then
                                    inType = "S"
                                End If

                                ' Exit Try skips the submission but not the code after End Try, so
                                ' a rejected entry still plays the sound and restarts the scan.
                                If inSide = "" Then
                                    Msgbox(Nothing, lstoplimit(langCode) & " " & lsideError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                    Exit Try
                                ElseIf inType = "" Then
                                    Msgbox(Nothing, lstoplimit(langCode) & " " & ltypeError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                    Exit Try
                                ElseIf isValidOrder(dataStopLimit.accode, dataStopLimit.inStock, CStr(dataStopLimit.inPrice), CStr(dataStopLimit.inQuantity), inSide, inType) Then
                                    ' The literal flags after userID are passed unchanged for
                                    ' every triggered order.
                                    submitOrder(dataStopLimit.accode, _
                                        dataStopLimit.inStock, _
                                        dataStopLimit.inPrice, _
                                        dataStopLimit.inQuantity, _
                                        inSide, _
                                        inType, _
                                        "", _
                                        userID, _
                                        "F", _
                                        "N", _
                                        "N", _
                                        "N", _
                                        "B", _
                                        "N")
                                End If
                            Catch ex As Exception
                                ' The error is logged and also shown with the stop-limit title.
                                ' The entry stays removed.
                                writeError("ctlStopLimit:processAlert - " & ex.Message, False)
                                Msgbox(Nothing, lstoplimit(langCode) & " " & lmiscError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                            End Try

                            'Play sound
                            If playSound Then cSound.PlaySLimit()

                            'restart the enumeration as the collection has been changed
                            enStopLimit = cSLimit.Values.GetEnumerator()
                        Else
                            ' Reached when the entry is in cSLimit but no grid row has its key.
                            ' The entry stays in the collection and the enumeration goes on
                            ' without restarting, so a later matching price tries again.
                            writeError("cannot find stop limit row.", False)
                        End If
                    End With
                End If
            End While
            Finally
                ' Released only by the thread that took it, on every path out of the scan.
                muxStop.ReleaseMutex()
            End Try
        Catch ex As Exception
            writeError("ctlStopLimit:processAlert - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Delegate with processAlert's signature, so processAlert can be queued through BeginInvoke.
    ''' </summary>
    Private Delegate Sub _processAlert(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String)
    ''' <summary>
    ''' Called by cDCr with field updates. It drops empty values, fields other than bid (32), ask
    ''' (33) and last (5), and zero prices. It then queues processAlert on the control's thread and
    ''' returns without waiting.
    ''' </summary>
    Public Sub updateCallback(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String) Implements iRequester.updateCallback
        Dim args() As Object
        Try
            ' A Nothing value makes Equals throw; the Catch below only logs it.
            If value.Equals("") Then Exit Sub
            If Not (fid = "32" OrElse fid = "33" OrElse fid = "5") Then
                Exit Sub
            End If
            If CDbl(value) = 0 Then Exit Sub

            args = New Object() {feeder, key, fid, value}
            ' BeginInvoke marshals the call to the thread that created the control, where c1fgMain
            ' may be touched. The arguments travel in the same order as the delegate's parameters.
            Me.BeginInvoke(New _processAlert(AddressOf processAlert), args)

        Catch ex As Exception
            writeError("ctlStopLimit:updateCallback" & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Shows fAccounts with this control as its owner and brings it to the front if it is already
    ''' open.
    ''' </summary>
    Private Sub btnAcctSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcctSearch.Click
        fAccounts.Show(Me)
        fAccounts.BringToFront()
    End Sub

    ''' <summary>
    ''' Checks the entry form in a fixed order: watched stock, order stock, account rights, target
    ''' price, order price, quantity. It stops at the first failure, shows a message, turns that
    ''' field's label red, clears the field and focuses it. The TextChanged handlers turn the label
    ''' black again once the user types.
    ''' </summary>
    Private Function isValidStop() As Boolean
        Try
            ' An exception from isValidCode is treated the same as an unknown code.
            If Not isValidCode(txtStock.Text) Then
                Msgbox(Me, lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                labStock.ForeColor = Color.Red
                txtStock.Clear()
                txtStock.Focus()
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            labStock.ForeColor = Color.Red
            txtStock.Clear()
            txtStock.Focus()
            Return False
        End Try

        'INSTOCK
        Try
            If Not isValidCode(txtInStock.Text) Then
                Msgbox(Me, lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                labInStock.ForeColor = Color.Red
                txtInStock.Clear()
                txtInStock.Focus()
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            labInStock.ForeColor = Color.Red
            txtInStock.Clear()
            txtInStock.Focus()
            Return False
        End Try

        Try
            ' AndAlso binds tighter than OrElse, so the test has two alternatives. For user types
            ' 3 and 0 it fails when there is no operating account, or its status is neither "A"
            ' nor empty, and GetAcctDetails2 also returns an empty string for the typed account.
            ' For user types 2 and 1 it fails when cAct has no such account. Other user types
            ' pass.
            If (IsNothing(operatingAcct) OrElse (operatingAcct.Status <> "A" AndAlso operatingAcct.Status <> "")) AndAlso (userType = 3 OrElse userType = 0) AndAlso SATSws.GetAcctDetails2(cbbAccount.Text) = "" OrElse (userType = 2 OrElse userType = 1) AndAlso IsNothing(cAct.getAccount(cbbAccount.Text)) Then  'no rights
                Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Return False
        End Try


        Try
            ' Only the numeric form of the target and order prices is checked here. The sign rules
            ' for the order price are applied later by isValidOrder, when the stop fires.
            If Not IsNumeric(txtPrice.Text) Then
                Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                labPrice.ForeColor = Color.Red
                txtPrice.Clear()
                txtPrice.Focus()
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            labPrice.ForeColor = Color.Red
            txtPrice.Clear()
            txtPrice.Focus()
            Return False
        End Try

        Try
            If Not IsNumeric(txtInPrice.Text) Then
                Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                labInPrice.ForeColor = Color.Red
                txtInPrice.Clear()
                txtInPrice.Focus()
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            labInPrice.ForeColor = Color.Red
            txtInPrice.Clear()
            txtInPrice.Focus()
            Return False
        End Try

        Try
            ' Field 15 of the order stock acts as both the minimum quantity and the required
            ' multiple. With 500 there, 300 fails as too small, 1200 fails as an odd lot (1200 Mod
            ' 500 = 200) and 1500 passes. A non-integer quantity, or a zero in field 15 (Mod by
            ' zero throws), lands in the Catch and shows the integer message.
            Dim iLoL As Integer = cDCr.getRecord(Nothing, SEHKFeed, txtInStock.Text, 15)
            Dim ilQty As Long = CInt(txtInQuantity.Text)
            If ilQty < iLoL Then
                Msgbox(Me, lquantityTooSmall(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                labInQuantity.ForeColor = Color.Red
                txtInQuantity.Clear()
                txtInQuantity.Focus()
                Return False
            End If

            If ilQty Mod iLoL <> 0 Then
                Msgbox(Me, loddLot(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                labInQuantity.ForeColor = Color.Red
                txtInQuantity.Clear()
                txtInQuantity.Focus()
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, lquantityMustBeInteger(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            labInQuantity.ForeColor = Color.Red
            txtInQuantity.Clear()
            txtInQuantity.Focus()
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Returns the entry fields and combos to their defaults. The account box and its name label
    ''' are kept, so several stops can be entered for one account.
    ''' </summary>
    Private Sub ResetMe()
        txtStock.Clear()
        cbbType.SelectedIndex = 0
        cbbComparator.SelectedIndex = 0
        txtPrice.Clear()
        txtInStock.Clear()
        txtInPrice.Clear()
        txtInQuantity.Clear()
        cbbInSide.SelectedIndex = 0
        cbbInType.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' Validates the form and builds a string array in the order cSLimit.Add reads it. It then
    ''' creates the entry, shows it in a new grid row, subscribes to the watched stock and clears
    ''' the form. On a validation failure the form stays filled for correction.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim row As C1.Win.C1FlexGrid.Row
        Dim iOrd As clsAStopLimit

        Try
            If isValidStop() Then
                ' ORD_COL_IN_QUANTITY - 1 is 9, which gives ten slots indexed 0 to 9. These
                ' indexes follow cSLimit.Add's order, not the grid column constants.
                Dim args(ORD_COL_IN_QUANTITY - 1) As String

                'set myarg
                args(0) = cbbAccount.Text   'ACCode
                args(1) = txtStock.Text     'Stock
                args(2) = txtPrice.Text     'TargetPrice
                ' Combo selections are stored as index text, for example "1", so the item order in
                ' each combo has to stay aligned with what cSLimit.Add reads from these slots.
                args(3) = cbbComparator.SelectedIndex   'Comparator
                args(4) = cbbType.SelectedIndex     'Compare Type

                args(5) = txtInStock.Text   'IN Stock
                args(6) = txtInPrice.Text   'IN Price
                args(7) = txtInQuantity.Text 'IN Quantity
                args(8) = cbbInSide.SelectedIndex   'Side
                args(9) = cbbInType.SelectedIndex   'IN Type


                'create stop limit
                iOrd = cSLimit.Add(args)

                'add row
                row = c1fgMain.Rows.Add()   'add row
                ' SetRowData writes the entry key into column 0, which processAlert, AfterEdit and
                ' btnRemove use to map the row back to the entry.
                SetRowData(row, iOrd)

                'request data
                cDCr.request(Me, SEHKFeed, iOrd.stock, AlertFids)

                'reset control
                ResetMe()
            End If
        Catch ex As Exception
            writeError("ctlStopLimit:btnAdd_Click - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Delegates that run the account display update on the UI thread and end an asynchronous
    ''' setOperatingAccountCallback call.
    ''' </summary>
    Private Delegate Sub _postSetOperatingAccountCallback()
    Public Delegate Sub _setOperatingAccountCallback()
    ''' <summary>
    ''' Copies operatingAcct's code and display name into the account box and its label. When no
    ''' account is set, it clears the box and shows the not-tradable text instead.
    ''' </summary>
    Private Sub postSetOperatingAccountCallback()
        If Not IsNothing(operatingAcct) Then
            ' actionLock makes the guarded account handlers ignore this programmatic text change,
            ' so it starts no new lookup.
            actionLock = True
            cbbAccount.Text = operatingAcct.ACCode
            labName.Text = operatingAcct.DisplayName
            actionLock = False
        Else
            actionLock = True
            cbbAccount.Text = ""
            labName.Text = laccountNotTradable(langCode)
            actionLock = False
        End If
    End Sub
    ''' <summary>
    ''' Can be called from any thread. BeginInvoke queues the display update on the control's
    ''' thread, and EndInvoke makes the caller wait until the update has run.
    ''' </summary>
    Public Sub setOperatingAccountCallback()
        Dim psc As New _postSetOperatingAccountCallback(AddressOf postSetOperatingAccountCallback)

        Me.EndInvoke(Me.BeginInvoke(psc))
    End Sub
    ''' <summary>
    ''' Completion handler for an asynchronous call. AsyncState must be the
    ''' _setOperatingAccountCallback delegate that was started, and its EndInvoke finishes the call.
    ''' Any error is ignored.
    ''' </summary>
    Public Sub setOperatingAccountCallbackEnd(ByVal iresult As IAsyncResult)
        Try
            CType(iresult.AsyncState, _setOperatingAccountCallback).EndInvoke(iresult)
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus forward through the entry fields, and on the later fields the keypad * key
    ''' moves back one field. The KeyPress handlers mark Enter and * as handled, so they are never
    ''' typed into the boxes.
    ''' </summary>
    Private Sub cbbAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbAccount.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtStock.Focus()
        End If
    End Sub

    ''' <summary>
    ''' On the stock box, * jumps back to the account box and selects its text for retyping.
    ''' </summary>
    Private Sub txtStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStock.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbbType.Focus()
        ElseIf e.KeyCode = Keys.Multiply Then
            cbbAccount.Focus()
            cbbAccount.SelectAll()
        End If
    End Sub

    Private Sub cbbType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbType.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbbComparator.Focus()
        ElseIf e.KeyCode = Keys.Multiply Then
            txtStock.Focus()
        End If
    End Sub

    Private Sub cbbComparator_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbComparator.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPrice.Focus()
        ElseIf e.KeyCode = Keys.Multiply Then
            cbbType.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Raises the target price by the step that cSpd.getUpSpread returns for the current price.
    ''' Nothing happens when the box is disabled, actionLock is set or the text is not numeric.
    ''' </summary>
    Private Sub btnPrcUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrcUp.Click
        Dim price As Double
        Try
            If txtPrice.Enabled Then
                If actionLock Then Exit Sub
                If Not IsNumeric(txtPrice.Text) Then Exit Sub
            Else
                Exit Sub
            End If

            price = CDbl(txtPrice.Text)
            txtPrice.Text = CStr(price + cSpd.getUpSpread(price))
        Catch ex As Exception
            writeError("btnPrcUp_Click - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Lowers the target price by the step getDownSpread returns for the current price. The up and
    ''' down steps are requested separately and need not be equal.
    ''' </summary>
    Private Sub btnPrcDn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrcDn.Click
        Dim price As Double
        Try
            If txtPrice.Enabled Then
                If actionLock Then Exit Sub
                If Not IsNumeric(txtPrice.Text) Then Exit Sub
            Else
                Exit Sub
            End If

            price = CDbl(txtPrice.Text)
            txtPrice.Text = CStr(price - cSpd.getDownSpread(price))
        Catch ex As Exception
            writeError("btnPrcDn_Click - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Relabels the grid headers in row 0, the buttons and the labels for the given language, then
    ''' refills the compare-type and order-side combos. cbbComparator and cbbInType are not refilled
    ''' here.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        With c1fgMain
            .Item(0, ORD_COL_ACCODE) = laccode(langcode)
            .Item(0, ORD_COL_COMPARATOR) = lcomparator(langcode)
            .Item(0, ORD_COL_PRICE) = lprice(langcode)
            .Item(0, ORD_COL_STOCK) = lstock(langcode)
            .Item(0, ORD_COL_COMPARE_TYPE) = ltype(langcode)
            .Item(0, ORD_COL_IN_STOCK) = lstock(langcode)
            .Item(0, ORD_COL_IN_PRICE) = lprice(langcode)
            .Item(0, ORD_COL_IN_QUANTITY) = lquantity(langcode)
            .Item(0, ORD_COL_IN_SIDE) = lside(langcode)
            .Item(0, ORD_COL_IN_TYPE) = ltype(langcode)
        End With
        btnAcctSearch.Text = lsearch(langcode)
        btnAdd.Text = ladd(langcode)
        btnRemove.Text = lremove(langcode)
        labStop.Text = lstoplimit(langcode)

        labAccount.Text = laccode(langcode)
        labStock.Text = lstock(langcode)
        labType.Text = lcompareType(langcode)
        labPrice.Text = lprice(langcode)
        labComparator.Text = lcomparator(langcode)

        labInStock.Text = lstock(langcode)
        labInPrice.Text = lprice(langcode)
        labInQuantity.Text = lquantity(langcode)
        labInSide.Text = lside(langcode)
        labInType.Text = ltype(langcode)

        ' Clearing the items resets SelectedIndex to -1, so the old indexes are saved first and
        ' put back afterwards; Math.Max turns a saved -1 into 0. actionLock keeps the guarded
        ' handlers quiet while this happens.
        Dim typeIdx As Integer = cbbType.SelectedIndex
        Dim sideIdx As Integer = cbbInSide.SelectedIndex
        actionLock = True
        cbbType.Items.Clear()
        cbbType.Items.Add(lbid(langcode))
        cbbType.Items.Add(lask(langcode))
        ' Compare types are listed as bid, ask, nominal. btnAdd stores the selected index, so this
        ' order defines what each stored index means.
        cbbType.Items.Add(lnominal(langcode))

        cbbInSide.Items.Clear()
        cbbInSide.Items.Add(lbid(langcode))
        cbbInSide.Items.Add(lask(langcode))
        cbbType.SelectedIndex = Math.Max(typeIdx, 0)
        cbbInSide.SelectedIndex = Math.Max(sideIdx, 0)
        actionLock = False
    End Sub

    ''' <summary>
    ''' Writes one entry into a grid row as display text. The codes used ("&lt;=" or "&gt;=", A/B/L,
    ''' A/B and E/A/S/I) are the ones ValidateEdit accepts and AfterEdit parses back, so all three
    ''' must change together. An enum value outside the listed cases leaves that cell as it was.
    ''' </summary>
    Private Sub SetRowData(ByVal row As C1.Win.C1FlexGrid.Row, ByVal aOrd As clsAStopLimit)
        row.Item(ORD_COL_ACCODE) = aOrd.accode

        'Comparator
        If aOrd.comparator = clsAStopLimit._Comparator.smaller Then
            row.Item(ORD_COL_COMPARATOR) = "<="
        ElseIf aOrd.comparator = clsAStopLimit._Comparator.larger Then
            row.Item(ORD_COL_COMPARATOR) = ">="
        End If

        'order number
        row.Item(ORD_COL_KEY) = aOrd.key

        'targetprice
        row.Item(ORD_COL_PRICE) = aOrd.price

        'stock
        row.Item(ORD_COL_STOCK) = aOrd.stock

        'CompareType
        If aOrd.type = clsAStopLimit._CompareType.Ask Then
            row.Item(ORD_COL_COMPARE_TYPE) = "A"
        ElseIf aOrd.type = clsAStopLimit._CompareType.Bid Then
            row.Item(ORD_COL_COMPARE_TYPE) = "B"
        ElseIf aOrd.type = clsAStopLimit._CompareType.Last Then
            row.Item(ORD_COL_COMPARE_TYPE) = "L"
        End If

        'inprice
        row.Item(ORD_COL_IN_PRICE) = aOrd.inPrice

        'inQuantity
        row.Item(ORD_COL_IN_QUANTITY) = Format(aOrd.inQuantity, "#,##0")

        'inSide
        If aOrd.inSide = clsAStopLimit._Side.A Then
            row.Item(ORD_COL_IN_SIDE) = "A"
        ElseIf aOrd.inSide = clsAStopLimit._Side.B Then
            row.Item(ORD_COL_IN_SIDE) = "B"
        End If

        'inStock
        row.Item(ORD_COL_IN_STOCK) = aOrd.inStock

        'inType
        If aOrd.inType = clsAStopLimit._Type.E Then
            row.Item(ORD_COL_IN_TYPE) = "E"
        ElseIf aOrd.inType = clsAStopLimit._Type.A Then
            row.Item(ORD_COL_IN_TYPE) = "A"
        ElseIf aOrd.inType = clsAStopLimit._Type.S Then
            row.Item(ORD_COL_IN_TYPE) = "S"
        ElseIf aOrd.inType = clsAStopLimit._Type.I Then
            row.Item(ORD_COL_IN_TYPE) = "I"
        End If
    End Sub


    ''' <summary>
    ''' Sets the combo defaults and fills the alert field list. It then adds one grid row per entry
    ''' already in cSLimit, subscribes each entry's stock again, and attaches a shared editor to the
    ''' editable columns.
    ''' </summary>
    Private Sub ctlStopLimit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbbType.SelectedIndex = 0
        cbbComparator.SelectedIndex = 0

        cbbInType.SelectedIndex = 0
        cbbInSide.SelectedIndex = 0


        'set alertfids
        AlertFids(0) = CInt("300")  'stockcode
        AlertFids(1) = CInt("138")  'stockname
        AlertFids(2) = CInt("200")  'tick size
        AlertFids(3) = CInt("201")  'quote size
        AlertFids(4) = CInt("1")    'lot size
        AlertFids(5) = CInt("5")    'last price
        AlertFids(6) = CInt("32")   'bid price
        AlertFids(7) = CInt("33")   'ask price

        'populate existing stop limit
        Try
            Dim datastlimit As clsAStopLimit
            ' Entries already present in cSLimit when the control loads are shown again and get
            ' fresh feed subscriptions. A failure stops the loop and is only logged.
            For Each datastlimit In cSLimit.Values
                Dim row As C1.Win.C1FlexGrid.Row
                row = c1fgMain.Rows.Add()   'add row
                SetRowData(row, datastlimit)
                'request data
                cDCr.request(Me, SEHKFeed, datastlimit.stock, AlertFids)
            Next
        Catch ex As Exception
            writeError("ctlStopLimit_Load - " & ex.Message, False)
        End Try


        ' One ctlHighLightTextBox serves columns 1, 3, 6, 8, 9 and 10, and c1fgMain_SetupEditor
        ' restyles it for each row. The code columns 4, 5, 11 and 12 get no custom editor here.
        Dim tbData As New ctlHighLightTextBox
        tbData.BorderStyle = BorderStyle.None
        c1fgMain.Cols(1).Editor = tbData
        c1fgMain.Cols(6).Editor = tbData
        c1fgMain.Cols(3).Editor = tbData
        c1fgMain.Cols(8).Editor = tbData
        c1fgMain.Cols(9).Editor = tbData
        c1fgMain.Cols(10).Editor = tbData
    End Sub

    ''' <summary>
    ''' Leaving the account box starts an account lookup unless actionLock is set.
    ''' </summary>
    Private Sub cbbAccount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbAccount.LostFocus
        If actionLock Then Exit Sub

        GetAcct()
    End Sub
    ''' <summary>
    ''' Starts setOperatingAccount for the typed account through the delegate's BeginInvoke, so the
    ''' lookup runs on a pool thread and this method returns at once. No completion callback or
    ''' state is passed.
    ''' </summary>
    Private Sub GetAcct()
        Dim args As New _setOperatingAccount(AddressOf setOperatingAccount)
        args.BeginInvoke(cbbAccount.Text, OperatingAccountType.OrderAccount, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Typing turns a label that validation made red back to black. actionLock skips this during
    ''' programmatic changes; the other TextChanged handlers below follow the same rule.
    ''' </summary>
    Private Sub cbbAccount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbAccount.TextChanged
        If actionLock Then Exit Sub
        labAccount.ForeColor = Color.Black
    End Sub

    Private Sub txtStock_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStock.TextChanged
        If actionLock Then Exit Sub
        labStock.ForeColor = Color.Black
    End Sub

    Private Sub txtPrice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.TextChanged
        If actionLock Then Exit Sub
        labPrice.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Swallows the * and Enter characters so they act only as the navigation keys handled in
    ''' KeyDown.
    ''' </summary>
    Private Sub txtStock_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStock.KeyPress
        Try
            If e.KeyChar = "*" Then 'disallow "*" in textbox
                e.Handled = True
            ElseIf e.KeyChar = vbCr Then
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbbAccount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbbAccount.KeyPress
        Try
            If e.KeyChar = vbCr Then
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrice.KeyPress
        Try
            If e.KeyChar = "*" Then 'disallow "*" in textbox
                e.Handled = True
            ElseIf e.KeyChar = vbCr Then
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbbComparator_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbbComparator.KeyPress
        Try
            If e.KeyChar = "*" Then 'disallow "*" in textbox
                e.Handled = True
            ElseIf e.KeyChar = vbCr Then
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbbType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbbType.KeyPress
        Try
            If e.KeyChar = "*" Then 'disallow "*" in textbox
                e.Handled = True
            ElseIf e.KeyChar = vbCr Then
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Checks an in-grid edit before it is committed. A rejected value shows a message (except in
    ''' the code columns) and FinishEditing(True) cancels the edit, discarding the typed text.
    ''' </summary>
    Private Sub c1fgMain_ValidateEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.ValidateEditEventArgs) Handles c1fgMain.ValidateEdit
        Try
            Dim c1fg As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            If e.Col = 1 Then
                'ACCode
                Dim iAcct As String = c1fg.Editor.Text.ToUpper()
                ' An empty code is rejected before Substring(0, 1), which would throw on an empty
                ' string.
                If iAcct.Length = 0 Then
                    Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    c1fg.FinishEditing(True)
                    Exit Sub
                End If
                ' A leading digit is replaced by a letter: 1 to A, 2 to C, 4 to M, 7 to P, so
                ' "1234" becomes "A234".
                Dim iChar As String = iAcct.Substring(0, 1)
                If iChar = "1" Then
                    iAcct = "A" & iAcct.Substring(1)
                ElseIf iChar = "2" Then
                    iAcct = "C" & iAcct.Substring(1)
                ElseIf iChar = "4" Then
                    iAcct = "M" & iAcct.Substring(1)
                ElseIf iChar = "7" Then
                    iAcct = "P" & iAcct.Substring(1)
                End If
                c1fg.Editor.Text = iAcct

                'check validity
                If (userType <> 3 AndAlso userType <> 0) OrElse SATSws.GetAcctDetails2(iAcct) <> "" Then
                    If (userType <> 2 AndAlso userType <> 1) OrElse Not IsNothing(cAct.getAccount(iAcct)) Then
                        Exit Sub
                    End If
                End If

                Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                c1fg.FinishEditing(True)
            ElseIf e.Col = 6 Then
                'Market Price
                If Not IsNumeric(c1fg.Editor.Text) OrElse CDbl(c1fg.Editor.Text) < 0 Then
                    Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    c1fg.FinishEditing(True)
                    Exit Sub
                End If
                c1fg.Editor.Text = Format(CDbl(c1fg.Editor.Text), "#,##0.00#")
            ElseIf e.Col = 3 Then
                'stock
                If Not isValidCode(c1fg.Editor.Text) Then
                    Msgbox(Me, lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    c1fg.FinishEditing(True)
                    Exit Sub
                End If

                'change cdcr instance subscription
                cDCr.release(Me, SEHKFeed, CStr(c1fg(e.Row, 3)), AlertFids, True)

            ElseIf e.Col = 8 Then
                'instock
                If Not isValidCode(c1fg.Editor.Text) Then
                    Msgbox(Me, lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    c1fg.FinishEditing(True)
                    Exit Sub
                End If
            ElseIf e.Col = 9 Then
                'inprice 
                If Not IsNumeric(c1fg.Editor.Text) OrElse CDbl(c1fg.Editor.Text) < 0 Then
                    Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    c1fg.FinishEditing(True)
                    Exit Sub
                End If
                c1fg.Editor.Text = Format(CDbl(c1fg.Editor.Text), "#,##0.00#")
            ElseIf e.Col = 10 Then
                'inquantity
                Try
                    ' Field 15 of the order stock in column 8 sets the minimum and the multiple,
                    ' as in isValidStop. An accepted quantity is shown with separators, so 2000
                    ' becomes "2,000". A parse failure shows the price message rather than the
                    ' quantity one.
                    Dim iLoL As Integer = cDCr.getRecord(Nothing, SEHKFeed, CStr(c1fg(e.Row, 8)), 15)
                    Dim ilQty As Long = CLng(c1fg.Editor.Text)
                    If ilQty < iLoL Then
                        Msgbox(Me, lquantityTooSmall(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                        c1fg.FinishEditing(True)
                        Exit Sub
                    ElseIf ilQty Mod iLoL <> 0 Then
                        Msgbox(Me, loddLot(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                        c1fg.FinishEditing(True)
                        Exit Sub
                    End If
                    c1fg.Editor.Text = Format(ilQty, "#,##0")
                Catch ex As Exception
                    Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    c1fg.FinishEditing(True)
                    Exit Sub
                End Try

            ElseIf e.Col = 5 Then
                ' The code columns accept only the exact codes SetRowData writes. Anything else is
                ' cancelled without a message.
                If Not (c1fg.Editor.Text = ">=" OrElse c1fg.Editor.Text = "<=") Then
                    c1fg.FinishEditing(True)
                    Exit Sub
                End If
            ElseIf e.Col = 4 Then
                If Not (c1fg.Editor.Text = "B" OrElse c1fg.Editor.Text = "A" OrElse c1fg.Editor.Text = "L") Then
                    c1fg.FinishEditing(True)
                    Exit Sub
                End If
            ElseIf e.Col = 11 Then
                If Not (c1fg.Editor.Text = "B" OrElse c1fg.Editor.Text = "A") Then
                    c1fg.FinishEditing(True)
                    Exit Sub
                End If
            ElseIf e.Col = 12 Then
                If Not (c1fg.Editor.Text = "A" OrElse c1fg.Editor.Text = "E" OrElse c1fg.Editor.Text = "S" OrElse c1fg.Editor.Text = "I") Then
                    c1fg.FinishEditing(True)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            writeError("c1fgMain_ValidateEdit - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the committed cell back into the entry found through the key in column 0. It then
    ''' re-tests the entry against the cached bid, ask and last, so an edit can fire the stop
    ''' immediately and remove this row.
    ''' </summary>
    Private Sub c1fgMain_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles c1fgMain.AfterEdit
        Try
            Dim c1fg As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            Dim iOrd As clsAStopLimit

            iOrd = cSLimit.Item(CInt(c1fg(e.Row, ORD_COL_KEY)))
            If e.Col = 1 Then
                'accode
                iOrd.accode = c1fg(e.Row, e.Col)
            ElseIf e.Col = 5 Then
                'comparator
                If c1fg(e.Row, e.Col) = "<=" Then
                    iOrd.comparator = clsAStopLimit._Comparator.smaller
                ElseIf c1fg(e.Row, e.Col) = ">=" Then
                    iOrd.comparator = clsAStopLimit._Comparator.larger
                End If
            ElseIf e.Col = 6 Then
                'targetprice
                iOrd.price = CDbl(c1fg(e.Row, e.Col))
            ElseIf e.Col = 3 Then
                'stock
                cDCr.request(Me, SEHKFeed, CStr(c1fg(e.Row, 3)), AlertFids)
                iOrd.stock = c1fg(e.Row, e.Col)
            ElseIf e.Col = 4 Then
                'compare type
                If c1fg(e.Row, e.Col) = "A" Then
                    iOrd.type = clsAStopLimit._CompareType.Ask
                ElseIf c1fg(e.Row, e.Col) = "B" Then
                    iOrd.type = clsAStopLimit._CompareType.Bid
                ElseIf c1fg(e.Row, e.Col) = "L" Then
                    iOrd.type = clsAStopLimit._CompareType.Last
                End If
            ElseIf e.Col = 8 Then
                'in stock
                iOrd.inStock = c1fg(e.Row, e.Col)

                Dim iLoL As Integer = cDCr.getRecord(Nothing, SEHKFeed, iOrd.inStock, 15)
                Dim ilQty As Long = CLng(c1fg(e.Row, ORD_COL_IN_QUANTITY))  'inqty
                ' Integer division followed by multiplication rounds the quantity down to a
                ' multiple of the new stock's field 15. For example, 1500 with 400 gives 3, then
                ' 1200. A quantity below that value becomes 0.
                ilQty = ilQty \ iLoL
                ilQty = ilQty * iLoL
                c1fg(e.Row, ORD_COL_IN_QUANTITY) = ilQty
                iOrd.inQuantity = ilQty
            ElseIf e.Col = 9 Then
                'in price
                iOrd.inPrice = CDbl(c1fg(e.Row, e.Col))
            ElseIf e.Col = 10 Then
                'in Quantity
                iOrd.inQuantity = CLng(c1fg(e.Row, e.Col))
            ElseIf e.Col = 11 Then
                'in side
                If c1fg(e.Row, e.Col) = "A" Then
                    iOrd.inSide = clsAStopLimit._Side.A
                ElseIf c1fg(e.Row, e.Col) = "B" Then
                    iOrd.inSide = clsAStopLimit._Side.B
                End If
            ElseIf e.Col = 12 Then
                'in type
                If c1fg(e.Row, e.Col) = "E" Then
                    iOrd.inType = clsAStopLimit._Type.E
                ElseIf c1fg(e.Row, e.Col) = "I" Then
                    iOrd.inType = clsAStopLimit._Type.I
                ElseIf c1fg(e.Row, e.Col) = "S" Then
                    iOrd.inType = clsAStopLimit._Type.S
                ElseIf c1fg(e.Row, e.Col) = "A" Then
                    iOrd.inType = clsAStopLimit._Type.A
                End If
            End If

            'execute based on current data
            processAlert(SEHKFeed, iOrd.stock, "32", CStr(cDCr.getRecord(Nothing, SEHKFeed, iOrd.stock, "32")))
            ' Each call passes one cached price. An empty or zero cached value makes processAlert
            ' return early, and a call that fires removes the entry, so the later calls find no
            ' match for it.
            processAlert(SEHKFeed, iOrd.stock, "33", CStr(cDCr.getRecord(Nothing, SEHKFeed, iOrd.stock, "33")))
            processAlert(SEHKFeed, iOrd.stock, "5", CStr(cDCr.getRecord(Nothing, SEHKFeed, iOrd.stock, "5")))
        Catch ex As Exception
            writeError("c1fgMain_AfterEdit - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Gives the shared editor the font and colours of the row's style: Normal for even rows,
    ''' Alternate for odd ones. Left alignment is forced. Any failure, such as a column without that
    ''' editor, is ignored.
    ''' </summary>
    Private Sub c1fgMain_SetupEditor(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles c1fgMain.SetupEditor
        Try
            Dim iStyle As C1.Win.C1FlexGrid.CellStyle
            Dim c1fg As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            Dim ihlTb As ctlHighLightTextBox

            ihlTb = CType(c1fg.Cols(e.Col).Editor, ctlHighLightTextBox)

            If (e.Row Mod 2) = 0 Then
                iStyle = c1fgMain.Styles.Normal
            Else
                iStyle = c1fgMain.Styles.Alternate
            End If

            ihlTb.Font = CType(iStyle.Font, Font)
            ihlTb.ForeColor = iStyle.ForeColor
            ihlTb.BackColor = iStyle.BackColor
            ihlTb.TextAlign = HorizontalAlignment.Left
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Removes the selected row's entry. The stock subscription is released first, then the grid
    ''' row and the cSLimit entry are removed. Any failure, such as a selection whose key cell is
    ''' not a number, is only logged.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim row As Integer
        Dim iOrd As clsAStopLimit
        Try
            With c1fgMain
                row = .RowSel
                iOrd = cSLimit.Item(CInt(.Item(row, ORD_COL_KEY)))

                'Unrequest stock
                cDCr.release(Me, SEHKFeed, iOrd.stock, AlertFids, True)

                .Rows.Remove(row)
                cSLimit.Remove(iOrd.key)
            End With
        Catch ex As Exception
            writeError("btnRemove_Click - " & ex.Message, False)
        End Try

    End Sub

    ''' <summary>
    ''' Picking an item from the list copies it into the text and starts the account lookup, unless
    ''' actionLock is set.
    ''' </summary>
    Private Sub cbbAccount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbAccount.SelectionChangeCommitted
        Try
            If actionLock Then Exit Sub

            cbbAccount.Text = CStr(cbbAccount.SelectedItem)
            GetAcct()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same stepping rules as the target-price buttons, applied to the order price box.
    ''' </summary>
    Private Sub btnInPrcUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInPrcUp.Click
        Dim price As Double
        Try
            If txtInPrice.Enabled Then
                If actionLock Then Exit Sub
                If Not IsNumeric(txtInPrice.Text) Then Exit Sub
            Else
                Exit Sub
            End If

            price = CDbl(txtInPrice.Text)
            txtInPrice.Text = CStr(price + cSpd.getUpSpread(price))
        Catch ex As Exception
            writeError("btnInPrcUp_Click - " & ex.Message, False)
        End Try
    End Sub

    Private Sub btnInPrcDn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInPrcDn.Click
        Dim price As Double
        Try
            If txtInPrice.Enabled Then
                If actionLock Then Exit Sub
                If Not IsNumeric(txtInPrice.Text) Then Exit Sub
            Else
                Exit Sub
            End If

            price = CDbl(txtInPrice.Text)
            txtInPrice.Text = CStr(price - cSpd.getDownSpread(price))
        Catch ex As Exception
            writeError("btnInPrcDn_Click - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Columns 2 and 7 are drawn in the EmptyArea style, so they show as gaps between the condition
    ''' columns and the order columns.
    ''' </summary>
    Private Sub c1fgMain_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgMain.OwnerDrawCell
        Try
            If e.Col = 2 OrElse e.Col = 7 Then
                e.Style = Me.c1fgMain.Styles.EmptyArea
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtPrice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPrice.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                txtInStock.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtInStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInStock.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                txtInPrice.Focus()
            ElseIf e.KeyCode = Keys.Multiply Then
                txtPrice.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtInStock_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInStock.KeyPress
        Try
            If e.KeyChar = vbCr Then
                e.Handled = True
            ElseIf e.KeyChar = "*" Then 'disallow "*" in textbox
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtInPrice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInPrice.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                txtInQuantity.Focus()
            ElseIf e.KeyCode = Keys.Multiply Then
                txtInStock.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtInPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInPrice.KeyPress
        Try
            If e.KeyChar = vbCr Then
                e.Handled = True
            ElseIf e.KeyChar = "*" Then 'disallow "*" in textbox
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtInQuantity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInQuantity.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                cbbInSide.Focus()
            ElseIf e.KeyCode = Keys.Multiply Then
                txtInPrice.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtInQuantity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInQuantity.KeyPress
        Try
            If e.KeyChar = vbCr Then
                e.Handled = True
            ElseIf e.KeyChar = "*" Then 'disallow "*" in textbox
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter moves on to the order type combo; * goes back to the quantity box.
    ''' </summary>
    Private Sub cbbInSide_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbInSide.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                cbbInType.Focus()
            ElseIf e.KeyCode = Keys.Multiply Then
                txtInQuantity.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbbInSide_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbbInSide.KeyPress
        Try
            If e.KeyChar = vbCr Then
                e.Handled = True
            ElseIf e.KeyChar = "*" Then 'disallow "*" in textbox
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter on the last field moves focus to btnAdd, so the form can be completed from the
    ''' keyboard.
    ''' </summary>
    Private Sub cbbInType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbInType.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                btnAdd.Focus()
            ElseIf e.KeyCode = Keys.Multiply Then
                cbbInSide.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbbInType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbbInType.KeyPress
        Try
            If e.KeyChar = vbCr Then
                e.Handled = True
            ElseIf e.KeyChar = "*" Then 'disallow "*" in textbox
                e.Handled = True
            ElseIf e.KeyChar = "0" OrElse Char.ToUpper(e.KeyChar) = "E" Then
                cbbInType.SelectedIndex = 0
            ElseIf e.KeyChar = "3" OrElse Char.ToUpper(e.KeyChar) = "S" Then
                cbbInType.SelectedIndex = 1
            ElseIf e.KeyChar = "7" OrElse Char.ToUpper(e.KeyChar) = "A" Then
                cbbInType.SelectedIndex = 3
            ElseIf e.KeyChar = "9" OrElse Char.ToUpper(e.KeyChar) = "I" Then
                cbbInType.SelectedIndex = 2
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtInStock_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInStock.TextChanged
        If actionLock Then Exit Sub
        labInStock.ForeColor = Color.Black
    End Sub

    Private Sub txtInPrice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInPrice.TextChanged
        If actionLock Then Exit Sub
        labInPrice.ForeColor = Color.Black
    End Sub

    Private Sub txtInQuantity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInQuantity.TextChanged
        If actionLock Then Exit Sub
        labInQuantity.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Checks an order built from a fired stop before submission. At the first failed rule it shows
    ''' a message prefixed by the stop-limit title and returns False. The rules run in this order:
    ''' stock code, price rules by order type, quantity against the stock's field 15, account rights
    ''' by user type, and, when checkSpreadLimit is set, a spread-limit confirmation.
    ''' </summary>
    Private Function isValidOrder(ByVal accode As String, ByVal stock As String, ByVal price As String, ByVal quantity As String, ByVal side As String, ByVal type As String) As Boolean
        'standard input
        Dim strParam(), strLast As String
        Dim iBoard, iQty As Integer
        Dim curPrice, marketPrice As Double
        Dim strCnfm As String
        stock = stock
        curPrice = 0
        iQty = 0
        type = type

        If Not isValidCode(stock) Then
            Msgbox(Me, lstoplimit(langCode) & " " & lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Return False
        End If

        ' An empty cached field 15 or 5 counts as 0, which triggers the fallback lookup below.
        If CStr(cDCr.getRecord(Nothing, SEHKFeed, stock, 15)) = "" Then
            iBoard = 0
        Else
            iBoard = CInt(cDCr.getRecord(Nothing, SEHKFeed, stock, 15))
        End If
        If CStr(cDCr.getRecord(Nothing, SEHKFeed, stock, 5)) <> "" Then marketPrice = CDbl(cDCr.getRecord(Nothing, SEHKFeed, stock, 5))

        ' When either cached value is zero, both are taken from SATSws.GetLastPrice, whose reply
        ' is split on "~:~" into the price and the field 15 value. Only the field 15 value is
        ' written back into cDCr. An exception here goes to the caller, where processAlert shows
        ' its general error.
        If IsNothing(marketPrice) OrElse marketPrice = 0 OrElse IsNothing(iBoard) OrElse iBoard = 0 Then
            strLast = SATSws.GetLastPrice(CInt(stock))
            strParam = Split(strLast, "~:~")
            marketPrice = CDbl(strParam(0))
            iBoard = CInt(strParam(1))
            cDCr.putRecord(0, SEHKFeed, stock, 15, iBoard)
        End If

        Try
            If Not IsNumeric(price) Then
                Msgbox(Me, lstoplimit(langCode) & " " & lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Return False
            End If
            curPrice = CDbl(price)
            ' Type "A" orders must carry a price of 0, and every other type needs a positive
            ' price. For example, 0 passes for "A" but fails as too small for "E".
            If type <> "A" Then
                If curPrice <= 0 Then
                    Msgbox(Me, lstoplimit(langCode) & " " & lpriceTooSmall(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Return False
                End If
            End If
            If type = "A" Then
                If curPrice <> 0 Then
                    Msgbox(Me, lstoplimit(langCode) & " " & lpriceMustZeroAO(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Return False
                End If
            End If
        Catch ex As Exception
            Msgbox(Me, lstoplimit(langCode) & " " & lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Return False
        End Try

        Try
            ' Same field 15 rule as the entry form: with 1000 there, 500 is too small and 2500 is
            ' an odd lot. A zero field 15 value makes Mod throw, which shows the integer message.
            iQty = CInt(quantity)
            If iQty < iBoard Then
                Msgbox(Me, lstoplimit(langCode) & " " & lquantityTooSmall(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Return False
            ElseIf iQty Mod iBoard <> 0 Then
                Msgbox(Me, lstoplimit(langCode) & " " & loddLot(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, lstoplimit(langCode) & " " & lquantityMustBeInteger(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Return False
        End Try

        Try
            ' Same per-user-type account rule as isValidStop, without the operatingAcct test,
            ' applied to the entry's own account code.
            If (userType = 3 OrElse userType = 0) AndAlso SATSws.GetAcctDetails2(accode) = "" OrElse (userType = 2 OrElse userType = 1) AndAlso IsNothing(cAct.getAccount(accode)) Then  'no rights
                Msgbox(Me, lstoplimit(langCode) & " " & laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, lstoplimit(langCode) & " " & laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Return False
        End Try

        Try
            strCnfm = ""

            'Market Price Confirmation
            If type <> "A" Then
                If checkSpreadLimit Then
                    If Not inSpreadLimit(marketPrice, curPrice, side) Then strCnfm = strCnfm & lstoplimit(langCode) & " " & loverSpreadLimit(langCode) & vbCrLf
                End If
            End If

            ' A non-empty message makes the result depend on the user's answer in
            ' fOrderPriceConfirm. An exception in this block is logged and the function then
            ' returns True.
            If strCnfm <> "" Then
                fOrderPriceConfirm.setContent(strCnfm, stock, CStr(curPrice), CStr(iQty), side)
                fOrderPriceConfirm.ShowDialog(Me)
                If fOrderPriceConfirm.isConfirmed Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            writeError("isValidInput - " & ex.Message, False)
        End Try

        Return True
    End Function
End Class
