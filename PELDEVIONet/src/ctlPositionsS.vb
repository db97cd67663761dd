' Shows the operating account's summary, its per-currency balance, cheque and fund-transfer
' breakdowns, and its stock positions in FlexGrids, and stores a per-position highlight, price and
' remark in cPData. Pressing Enter in the account box, Refresh, committing a selection or the
' control becoming visible all call GetAcct, which updates the order form and starts
' setOperatingAccount on a background thread. setOperatingAccountCallback sends
' postSetOperatingAccountCallback to the UI thread, which repaints every grid from operatingAcct
' while holding the shared mutex. Mouse and edit handlers on the positions grid write back into
' cPData, and a left click raises OrderInfoUpdated.
Imports System.Threading
Imports C1.Win.C1FlexGrid

Public Class ctlPositionsS
    Implements iSetText

    ''' <summary>
    ''' Used by setOperatingAccountCallback to run postSetOperatingAccountCallback on the control's
    ''' UI thread.
    ''' </summary>
    Private Delegate Sub _postSetOperatingAccountCallback()
    ''' <summary>
    ''' Raised by a left click on a position with side "A" and the net quantity, and by an account
    ''' selection with empty side, code and quantity; the Long quantity is converted to decimal text
    ''' for the String parameter.
    ''' </summary>
    Public Event OrderInfoUpdated(ByVal accode As String, ByVal side As String, ByVal code As String, ByVal quantity As String)
    ''' <summary>
    ''' Shared by every instance, so only one repaint of any ctlPositionsS runs at a time; a Mutex
    ''' must be released by the thread that acquired it, which the Finally in
    ''' postSetOperatingAccountCallback does.
    ''' </summary>
    Private Shared muxUpdate As New Mutex
    Private Const POS_COL_STOCK As Integer = 0
    Private Const POS_COL_QTY As Integer = 1
    Private Const POS_COL_MARGIN_R As Integer = 2
    Private Const POS_COL_PRICE As Integer = 3
    ''' <summary>
    ''' Holds a Boolean flag read by c1fgPositions_OwnerDrawCell rather than shown text, which is
    ''' why setText gives it no header.
    ''' </summary>
    Private Const POS_COL_HIGHLIGHT As Integer = 4
    Private Const POS_COL_REMARK As Integer = 5

    ''' <summary>
    ''' Row indexes in c1fgACInfo, with the label in column 0 and the value in column 1.
    ''' </summary>
    Private Const AC_ROW_CODE As Integer = 0
    Private Const AC_ROW_NAME As Integer = 1
    Private Const AC_ROW_STATUS As Integer = 2
    Private Const AC_ROW_AECODE As Integer = 3
    Private Const AC_ROW_BALANCE As Integer = 4
    Private Const AC_ROW_ALLOWANCE As Integer = 5
    Private Const AC_ROW_CASH_FLOW As Integer = 6
    Private Const AC_ROW_CHEQUE As Integer = 7
    Private Const AC_ROW_FUND_TRANSFER As Integer = 8
    Private Const AC_ROW_MARKET_VALUE As Integer = 9
    Private Const AC_ROW_MARGIN_VALUE As Integer = 10
    Private Const AC_ROW_OPTIONS_MV As Integer = 11
    Private Const AC_ROW_BONDS_MV As Integer = 12
    Private Const AC_ROW_MARGIN_CAPACITY As Integer = 13
    Private Const AC_ROW_EQUITY_AVAILABLE As Integer = 14
    Private Const AC_ROW_CAPITAL As Integer = 15

    ''' <summary>
    ''' Row indexes shared by the balance, cheque and fund-transfer grids.
    ''' </summary>
    Private Const CUR_ROW_HKD As Integer = 0
    Private Const CUR_ROW_CNY As Integer = 1
    Private Const CUR_ROW_USD As Integer = 2

    ''' <summary>
    ''' Writes localized labels into column 0 of the account and currency grids and row 0 of the
    ''' positions grid. The transfer button reads ltranToMain only when periodType is 1 and
    ''' ltranToGrey for any other value.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        c1fgACInfo(AC_ROW_CODE, 0) = laccount(langcode)
        c1fgACInfo(AC_ROW_NAME, 0) = lname(langcode)
        c1fgACInfo(AC_ROW_STATUS, 0) = lstatus(langcode)
        c1fgACInfo(AC_ROW_AECODE, 0) = laecode(langcode)
        c1fgACInfo(AC_ROW_BALANCE, 0) = lbalance(langcode)
        c1fgACInfo(AC_ROW_ALLOWANCE, 0) = lallowance(langcode)
        c1fgACInfo(AC_ROW_CASH_FLOW, 0) = lcashFlow(langcode)
        c1fgACInfo(AC_ROW_CHEQUE, 0) = lcheque(langcode)
        c1fgACInfo(AC_ROW_FUND_TRANSFER, 0) = lfundTransfer(langcode)
        c1fgACInfo(AC_ROW_MARKET_VALUE, 0) = lmarketValue(langcode)
        c1fgACInfo(AC_ROW_MARGIN_VALUE, 0) = lmarginValue(langcode)
        c1fgACInfo(AC_ROW_MARGIN_CAPACITY, 0) = lmarginCapacity(langcode)
        c1fgACInfo(AC_ROW_EQUITY_AVAILABLE, 0) = lequityAvailable(langcode)
        c1fgACInfo(AC_ROW_CAPITAL, 0) = lcapital(langcode)
        c1fgACInfo(AC_ROW_OPTIONS_MV, 0) = loptionsMV(langcode)
        c1fgACInfo(AC_ROW_BONDS_MV, 0) = lbondsMV(langcode)
        c1fgPositions(0, POS_COL_STOCK) = lstock(langcode)
        c1fgPositions(0, POS_COL_QTY) = lquantity(langcode)
        c1fgPositions(0, POS_COL_MARGIN_R) = lmarginRate(langcode)
        c1fgPositions(0, POS_COL_PRICE) = lprice(langcode)
        c1fgPositions(0, POS_COL_REMARK) = lremark(langcode)
        c1fgACBal(CUR_ROW_HKD, 0) = lHKDBallance(langcode)
        c1fgACBal(CUR_ROW_CNY, 0) = lCNYBallance(langcode)
        c1fgACBal(CUR_ROW_USD, 0) = lUSDBallance(langcode)
        btnCurrencyConfirm.Text = lconfirm(langcode)
        c1fgACCheque(CUR_ROW_HKD, 0) = lHKDCheque(langcode)
        c1fgACCheque(CUR_ROW_CNY, 0) = lCNYCheque(langcode)
        c1fgACCheque(CUR_ROW_USD, 0) = lUSDCheque(langcode)
        btnChequeConfirm.Text = lconfirm(langcode)
        c1fgACFundTrf(CUR_ROW_HKD, 0) = lHKDFundTrf(langcode)
        c1fgACFundTrf(CUR_ROW_CNY, 0) = lCNYFundTrf(langcode)
        c1fgACFundTrf(CUR_ROW_USD, 0) = lUSDFundTrf(langcode)
        btnFundTrfConfirm.Text = lconfirm(langcode)

        btnSearch.Text = lsearch(langcode)
        btnRefresh.Text = lrefresh(langcode)
        cbIncludeOutstanding.Text = lincludeOutstanding(langcode)
        If periodType = 1 Then
            btnTransferStock.Text = ltranToMain(langcode)
        Else
            btnTransferStock.Text = ltranToGrey(langcode)
        End If
    End Sub

    ''' <summary>
    ''' Setting Checked to a different value fires cbIncludeOutstanding_CheckedChanged, which
    ''' recomputes operatingAcct; if there is no account yet, that handler's exception is swallowed.
    ''' Only the currency panel is hidden here.
    ''' </summary>
    Private Sub ctlPositions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbIncludeOutstanding.Checked = includeOutstanding
        panCurrency.Visible = False
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        fAccounts.Show(Me)
        fAccounts.BringToFront()
    End Sub

    ''' <summary>
    ''' Focus leaves the account box for the Refresh button while the load starts, then comes back
    ''' to the box.
    ''' </summary>
    Private Sub cbbACcode_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbACcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnRefresh.Focus()
            GetAcct()
            cbbACcode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. The Exit Sub taken when there is no account is inside the Try, so the
    ''' Finally still releases the mutex.
    ''' </summary>
    Private Sub postSetOperatingAccountCallback()
        If Me.Created = False Then Return
        If IsNothing(Me.Handle) Then Return
        Try
            muxUpdate.WaitOne()

            labACName.Text = ""
            labACName.ForeColor = Color.Black
            ' Clears the content of every non-fixed row from column 1 to the last column, keeping
            ' the labels in column 0.
            c1fgACInfo.Clear(ClearFlags.Content, c1fgACInfo.Rows.Fixed, c1fgACInfo.Cols.Count - 1, c1fgACInfo.Rows.Count - 1, 1)

            ' Cutting the row count back to the fixed rows removes every position row before the
            ' list is rebuilt.
            c1fgPositions.Rows.Count = c1fgPositions.Rows.Fixed
            If IsNothing(operatingAcct) Then
                ' actionLock makes cbbACcode_SelectionChangeCommitted exit, so the code that sets
                ' the box text here cannot reload the account.
                actionLock = True
                cbbACcode.Text = ""
                actionLock = False
                labACName.Text = lacctNotFind(langCode)
                Exit Sub
            Else
                actionLock = True
                cbbACcode.Text = operatingAcct.ACCode
                actionLock = False
                labACName.Text = operatingAcct.DisplayName
            End If

            ' Redraw is switched off while the cells are filled and back on afterwards, so the
            ' grid paints once.
            c1fgACInfo.Redraw = False

            c1fgACInfo(AC_ROW_CODE, 1) = operatingAcct.ACCode
            c1fgACInfo(AC_ROW_NAME, 1) = operatingAcct.DisplayName
            c1fgACInfo(AC_ROW_STATUS, 1) = operatingAcct.Status
            c1fgACInfo(AC_ROW_AECODE, 1) = operatingAcct.AECode
            ' "#,##0.00#" keeps two decimals and allows a third, so 1234.5 gives "1,234.50" and
            ' 1234.5678 gives "1,234.568".
            c1fgACInfo(AC_ROW_BALANCE, 1) = Format(operatingAcct.Balance, "#,##0.00#")
            c1fgACInfo(AC_ROW_ALLOWANCE, 1) = Format(operatingAcct.Allowance, "#,##0.00#")
            c1fgACInfo(AC_ROW_CASH_FLOW, 1) = Format(operatingAcct.CashFlow, "#,##0.00#")
            c1fgACInfo(AC_ROW_CHEQUE, 1) = Format(operatingAcct.ChequeDW, "#,##0.00#")
            c1fgACInfo(AC_ROW_FUND_TRANSFER, 1) = Format(operatingAcct.FundTransfer, "#,##0.00#")
            c1fgACInfo(AC_ROW_MARKET_VALUE, 1) = Format(operatingAcct.MarketValue, "#,##0.00#")
            c1fgACInfo(AC_ROW_MARGIN_VALUE, 1) = Format(operatingAcct.MarginValue, "#,##0.00#")
            c1fgACInfo(AC_ROW_MARGIN_CAPACITY, 1) = Format(operatingAcct.LoanLimit, "#,##0.00#")
            c1fgACInfo(AC_ROW_EQUITY_AVAILABLE, 1) = Format(operatingAcct.Equity, "#,##0.00#")
            ' Capital is summed from oCashFlow and oMarketValue, not from the CashFlow and
            ' MarketValue shown above; for example 1000 + 200 + 5000 + 0 + (-100) gives
            ' "6,100.00".
            c1fgACInfo(AC_ROW_CAPITAL, 1) = Format(operatingAcct.Balance + operatingAcct.oCashFlow + operatingAcct.oMarketValue + operatingAcct.FundTransfer + operatingAcct.ChequeDW, "#,##0.00#")
            c1fgACInfo(AC_ROW_OPTIONS_MV, 1) = Format(operatingAcct.optionsMV, "#,##0.00#")
            c1fgACInfo(AC_ROW_BONDS_MV, 1) = Format(operatingAcct.bondsMV, "#,##0.00#")
            c1fgACInfo.Redraw = True

            c1fgACBal(CUR_ROW_HKD, 1) = Format(operatingAcct.HKDBal, "#,##0.00#")
            c1fgACBal(CUR_ROW_CNY, 1) = Format(operatingAcct.CNYBal, "#,##0.00#")
            c1fgACBal(CUR_ROW_USD, 1) = Format(operatingAcct.USDBal, "#,##0.00#")

            c1fgACCheque(CUR_ROW_HKD, 1) = Format(operatingAcct.HKDChequeDW, "#,##0.00#")
            c1fgACCheque(CUR_ROW_CNY, 1) = Format(operatingAcct.CNYChequeDW, "#,##0.00#")
            c1fgACCheque(CUR_ROW_USD, 1) = Format(operatingAcct.USDChequeDW, "#,##0.00#")

            c1fgACFundTrf(CUR_ROW_HKD, 1) = Format(operatingAcct.HKDFundTrf, "#,##0.00#")
            c1fgACFundTrf(CUR_ROW_CNY, 1) = Format(operatingAcct.CNYFundTrf, "#,##0.00#")
            c1fgACFundTrf(CUR_ROW_USD, 1) = Format(operatingAcct.USDFundTrf, "#,##0.00#")

            c1fgPositions.Redraw = False
            Dim cPE As clsPositionDataEntry
            ' Saved highlight, price and remark entries for this account; Nothing when none have
            ' been stored.
            Dim cPD As clsPositionData = cPData(operatingAcct.ACCode)
            For Each cSP As clsSimplePosition In operatingAcct.Positions.Values
                ' A per-row Try lets one failing position skip its remaining cells without
                ' stopping the others; the row may already have been added.
                Try
                    Dim row As C1.Win.C1FlexGrid.Row = c1fgPositions.Rows.Add()
                    row.Item(POS_COL_STOCK) = cSP.Code
                    row.Item(POS_COL_QTY) = Format(cSP.Quantity, "#,##0")
                    row.Item(POS_COL_MARGIN_R) = cSP.Margin
                    If Not IsNothing(cPD) Then
                        cPE = cPD.Item(cSP.Code)
                        If Not IsNothing(cPE) Then
                            row.Item(POS_COL_HIGHLIGHT) = cPE.highlight
                            row.Item(POS_COL_PRICE) = cPE.price
                            row.Item(POS_COL_REMARK) = cPE.remark
                        End If
                    End If
                Catch ex As Exception
                End Try
            Next
            ' Drops saved entries whose code is no longer among the account's positions. After
            ' each Remove, enumeration restarts from the first entry of the changed collection, so
            ' the loop ends only after a full pass that removes nothing.
            If Not IsNothing(cPD) Then
                With cPD
                    Dim enumPD As IEnumerator = .Values.GetEnumerator()
                    While enumPD.MoveNext()
                        Dim cPDE As clsPositionDataEntry = enumPD.Current
                        If operatingAcct.Positions.Contains(cPDE.code) = False Then
                            cPD.Remove(cPDE.code)
                            enumPD = cPD.Values.GetEnumerator()
                        End If
                    End While
                End With
            End If
            ' Sorting after all rows are added puts the positions in ascending stock-code order
            ' whatever order Positions.Values returned them in.
            c1fgPositions.Sort(SortFlags.Ascending, POS_COL_STOCK)
            c1fgPositions.Redraw = True

        Catch ex As Exception
            writeError("ctlPositions:postSetOperatingAccountCallback - " & ex.ToString, False)
        Finally
            muxUpdate.ReleaseMutex()
        End Try
    End Sub

    Delegate Sub _setOperatingAccountCallback()
    ''' <summary>
    ''' BeginInvoke queues the repaint on the UI thread, and EndInvoke blocks the caller until the
    ''' repaint has finished. Any failure is logged with its message only.
    ''' </summary>
    Public Sub setOperatingAccountCallback()
        Try
            If Me.Created = False Then Return
            If IsNothing(Me.Handle) Then Return

            Dim ipost As New _postSetOperatingAccountCallback(AddressOf postSetOperatingAccountCallback)
            Me.EndInvoke(Me.BeginInvoke(ipost))
        Catch ex As Exception
            writeError("ctlPositionsS:setOperatingAccountCallback - " & ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' Written in the shape of an AsyncCallback; AsyncState must be the
    ''' _setOperatingAccountCallback delegate that began the call, and any exception from ending it
    ''' is discarded.
    ''' </summary>
    Public Sub setOperatingAccountCallbackEnd(ByVal iresult As IAsyncResult)
        Try
            CType(iresult.AsyncState, _setOperatingAccountCallback).EndInvoke(iresult)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub c1fgACInfo_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgACInfo.OwnerDrawCell
        Try
            ' Only the account-name value cell gets the "Name" style.
            If e.Row = AC_ROW_NAME AndAlso e.Col = 1 Then
                e.Style = c1fgACInfo.Styles("Name")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the label to red "downloading" text, which postSetOperatingAccountCallback resets to
    ''' black. It also copies the code into whichever of the F8 and F9 buttons is checked and into
    ''' the order form's account box.
    ''' </summary>
    Private Sub GetAcct()
        labACName.ForeColor = Color.Red()
        labACName.Text = ldownloadingAcct(langCode)
        If fSimpleOrder.rbtnF8.Checked = True Then
            fSimpleOrder.rbtnF8.Text = "[F8] " + cbbACcode.Text
        Else
            fSimpleOrder.rbtnF9.Text = "[F9] " + cbbACcode.Text
        End If

        fSimpleOrder.cbbO1Account.Text = cbbACcode.Text

        Dim i2set As New _setOperatingAccount(AddressOf setOperatingAccount)
        ' The delegate's BeginInvoke runs setOperatingAccount on a thread-pool thread with no
        ' callback or state, so the UI thread is not blocked and nothing here waits for it.
        i2set.BeginInvoke(cbbACcode.Text, OperatingAccountType.OrderAccount, Nothing, Nothing)
    End Sub

    Private Sub cbbACcode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbACcode.LostFocus
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        GetAcct()
    End Sub

    Private Sub ctlPositionsS_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            ' On becoming visible, the box takes the current account's code and reloads it;
            ' nothing loads while the box is empty.
            If IsNothing(operatingAcct) = False Then cbbACcode.Text = operatingAcct.ACCode
            If cbbACcode.Text <> "" Then GetAcct()
        End If
    End Sub

    Private Sub c1fgPositions_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c1fgPositions.MouseUp
        Try
            ' Clicks on the header row are ignored.
            If c1fgPositions.MouseRow < c1fgPositions.Rows.Fixed Then Exit Sub

            Dim row As Integer = c1fgPositions.MouseRow
            Dim accode As String = operatingAcct.ACCode
            Dim code As String = c1fgPositions.Item(row, POS_COL_STOCK)
            Dim price As String = c1fgPositions.Item(row, POS_COL_PRICE)
            ' A position with no saved entry has an empty highlight cell, which converts to False.
            Dim highlight As Boolean = c1fgPositions.Item(row, POS_COL_HIGHLIGHT)
            Dim remark As String = c1fgPositions.Item(row, POS_COL_REMARK)
            ' A right click flips the highlight in the grid and stores the flipped value, creating
            ' the account's clsPositionData and the position's entry when missing, then repaints.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                c1fgPositions.Item(row, POS_COL_HIGHLIGHT) = Not highlight
                Dim cPD As clsPositionData = cPData.Item(accode)
                If IsNothing(cPD) Then
                    cPD = New clsPositionData
                    cPData.Item(accode) = cPD
                End If
                Dim cPDE As clsPositionDataEntry = cPD.Item(code)
                If IsNothing(cPDE) Then
                    cPDE = New clsPositionDataEntry(accode, code, price, Not highlight, remark)
                    cPD.Item(code) = cPDE
                Else
                    cPDE.highlight = Not highlight
                    cPDE.price = price
                    cPDE.remark = remark
                End If

                refresh()
            Else
                ' A left click anywhere except the price column raises OrderInfoUpdated. Only
                ' numeric codes query the net quantity, and CInt turns "00700" into 700; any other
                ' code sends 0.
                If c1fgPositions.ColSel <> POS_COL_PRICE Then
                    Dim quantity As Long = 0
                    If IsNumeric(code) Then
                        quantity = SATSws.GetNetQuantity(accode, CInt(code))
                    End If
                    RaiseEvent OrderInfoUpdated(accode, "A", code, quantity)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub c1fgACInfo_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgACInfo.SizeChanged
        Try
            ' Column 1 takes the remaining width less 8 pixels: a 300-pixel grid with a 120-pixel
            ' label column gives 172.
            c1fgACInfo.Cols(1).Width = c1fgACInfo.Width - c1fgACInfo.Cols(0).Width - 8
        Catch ex As Exception

        End Try
    End Sub

    Private Sub c1fgPositions_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles c1fgPositions.AfterEdit
        Try
            ' Only price and remark edits are saved. The entry is created or updated the same way
            ' as on a right click, but the current highlight value is kept.
            If (e.Col = POS_COL_PRICE Or e.Col = POS_COL_REMARK) Then
                Dim accode As String = operatingAcct.ACCode
                Dim code As String = c1fgPositions.Item(e.Row, POS_COL_STOCK)
                Dim price As String = c1fgPositions.Item(e.Row, POS_COL_PRICE)
                Dim highlight As Boolean = c1fgPositions.Item(e.Row, POS_COL_HIGHLIGHT)
                Dim remark As String = c1fgPositions.Item(e.Row, POS_COL_REMARK)
                Dim cPD As clsPositionData = cPData.Item(accode)
                If IsNothing(cPD) Then
                    cPD = New clsPositionData
                    cPData.Item(accode) = cPD
                End If
                Dim cPDE As clsPositionDataEntry = cPD.Item(code)
                If IsNothing(cPDE) Then
                    cPDE = New clsPositionDataEntry(accode, code, price, highlight, remark)
                    cPD.Item(code) = cPDE
                Else
                    cPDE.highlight = highlight
                    cPDE.price = price
                    cPDE.remark = remark
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub c1fgPositions_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgPositions.OwnerDrawCell
        Try
            If e.Row >= c1fgPositions.Rows.Fixed Then
                ' An empty highlight cell converts to False and keeps the normal style.
                If c1fgPositions.Item(e.Row, POS_COL_HIGHLIGHT) Then
                    e.Style = c1fgPositions.Styles.Highlight
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbbACcode_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbACcode.SelectionChangeCommitted
        Try
            ' While actionLock is set, a change to the box text made in code is ignored.
            If actionLock = True Then Exit Sub
            cbbACcode.Text = cbbACcode.SelectedItem
            ' Listeners first receive only the new account with empty order fields, and then the
            ' account is reloaded.
            RaiseEvent OrderInfoUpdated(cbbACcode.Text, "", "", "")
            GetAcct()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbIncludeOutstanding_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbIncludeOutstanding.CheckedChanged
        Try
            ' The shared flag is stored before operatingAcct is used, so it changes even when
            ' there is no account and the swallowed exception skips the broadcast.
            includeOutstanding = cbIncludeOutstanding.Checked
            operatingAcct.ChangeToIncludeOutstanding(includeOutstanding)
            BroadcastOperatingAcct()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnTransferStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransferStock.Click
        ' An empty status does nothing. A status starting with "T" opens the transfer form, and
        ' any other status shows a warning.
        Dim OpenStatus As String = SATSws.GetGreyMarketStatus

        If OpenStatus <> "" Then
            If Strings.Left(OpenStatus, 1) = "T" Then
                fGreyTran.Show()
                fGreyTran.BringToFront()
            Else
                Msgbox(Nothing, lcyrirelMartNotReady(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            End If
        End If
    End Sub

    Private Sub c1fgACInfo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgACInfo.DoubleClick
        Dim Info As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
        ' Only value rows respond. Balance, cheque and fund-transfer rows each open their currency
        ' breakdown panel, which its confirm button hides again.
        If Info.RowSel >= Info.Rows.Fixed Then
            If Info.RowSel >= Info.Rows.Count Then Exit Sub

            If Info.RowSel = AC_ROW_BALANCE Then
                panCurrency.Visible = True
            ElseIf Info.RowSel = AC_ROW_CHEQUE Then
                panCheque.Visible = True
            ElseIf Info.RowSel = AC_ROW_FUND_TRANSFER Then
                panFundTrf.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Confirming only hides the panel; it writes no values.
    ''' </summary>
    Private Sub btnCurrencyConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCurrencyConfirm.Click
        panCurrency.Visible = False
    End Sub

    Private Sub btnChequeConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChequeConfirm.Click
        panCheque.Visible = False
    End Sub

    Private Sub btnFundTrfConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFundTrfConfirm.Click
        panFundTrf.Visible = False
    End Sub
End Class
