Partial Public Class frmSBLBooking
    Inherits frmTransparentMoveResize
    Implements iSetText

#Region " Windows Form Designer generated code "

#End Region

    Public Delegate Sub _UpdateCombinePosition()
    Public Delegate Sub _UpdateSBL()
    Public Delegate Sub _UpdateSBLCollateral()
    Public Delegate Sub _UpdateSBLPosition()
    Private Delegate Sub _postSetSBLAccountCallback()
    Private Delegate Sub _postSetSBLAccountCallbackEnd(ByVal iresult As System.IAsyncResult)
    Public Delegate Sub _setSBLAccountCallback()

    ''' <summary>
    ''' Gives the data cells of column 1 the grid's named "Quantity" style; rows below Rows.Fixed
    ''' are headers and keep their own look. Any error while drawing is ignored, so one bad cell
    ''' cannot break painting of the grid.
    ''' </summary>
    Private Sub c1fgSBLAvil_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgSBLAvil.OwnerDrawCell
        Try
            Dim c1FG As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            If e.Col = 1 AndAlso e.Row >= c1FG.Rows.Fixed Then
                e.Style = c1FG.Styles.Item("Quantity")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub c1fgPositionAvil_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgPositionAvil.Click
        ' While actionLock is set, clicks on this grid are ignored and the apply info is not
        ' recomputed.
        If actionLock Then Exit Sub
        Try
            ' Clicking column 0 or 1 selects the row's column 0 value in cbbCancelStock. IndexOf
            ' returns -1 when the combo has no such item, which also clears the selection.
            ' Clicking column 2 leaves the combo unchanged.
            If c1fgPositionAvil.ColSel < 2 Then
                cbbCancelStock.SelectedIndex = cbbCancelStock.Items.IndexOf(c1fgPositionAvil.Item(c1fgPositionAvil.Selection.r1, 0))
            ElseIf c1fgPositionAvil.ColSel > 2 Then
                cbbCancelStock.SelectedIndex = -1
            End If
            ' Runs after every handled click, including one that cleared the stock, so the apply
            ' info matches the current selection.
            UpdateApplyInfo()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub c1fgPositionAvil_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgPositionAvil.OwnerDrawCell
        Try
            Dim c1FG As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            If e.Col = 1 AndAlso e.Row >= c1FG.Rows.Fixed Then
                e.Style = c1FG.Styles.Item("Quantity")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub c1fgSBLCollateral_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgSBLCollateral.OwnerDrawCell
        Try
            Dim c1FG As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            ' Same styling as the other grids, but on column 2 of the collateral grid.
            If e.Col = 2 AndAlso e.Row >= c1FG.Rows.Fixed Then
                e.Style = c1FG.Styles.Item("Quantity")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the apply info on every key release, so it follows the text as it is typed. Enter
    ''' only moves focus to the submit button; it does not submit.
    ''' </summary>
    Private Sub txtInQuantityNum_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInQuantityNum.KeyUp
        UpdateApplyInfo()
        If e.KeyCode = Keys.Enter Then
            btnInSubmit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Catches changes that no key release saw, such as a paste with the mouse.
    ''' </summary>
    Private Sub txtInQuantityNum_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInQuantityNum.LostFocus
        UpdateApplyInfo()
    End Sub

    Private Sub txtCancelQuantityNum_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCancelQuantityNum.KeyUp
        UpdateApplyInfo()
        If e.KeyCode = Keys.Enter Then
            btnCancelSubmit.Focus()
        End If
    End Sub

    Private Sub txtCancelQuantityNum_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCancelQuantityNum.LostFocus
        UpdateApplyInfo()
    End Sub

    ''' <summary>
    ''' When an account combo takes focus, both the apply and cancel inputs are disabled and their
    ''' quantities cleared, so nothing can be submitted against the previous account's stock. The
    ''' four account combos share this exact body, and none of these handlers enables the controls
    ''' again.
    ''' </summary>
    Private Sub cbbInAccount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbInAccount.GotFocus
        cbbInStock.Enabled = False
        txtInQuantityNum.Enabled = False
        txtInQuantityNum.Text = ""
        btnInSubmit.Enabled = False
        cbbCancelStock.Enabled = False
        txtCancelQuantityNum.Enabled = False
        txtCancelQuantityNum.Text = ""
        btnCancelSubmit.Enabled = False
    End Sub

    Private Sub cbbCancelAccount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbCancelAccount.GotFocus
        cbbInStock.Enabled = False
        txtInQuantityNum.Enabled = False
        txtInQuantityNum.Text = ""
        btnInSubmit.Enabled = False
        cbbCancelStock.Enabled = False
        txtCancelQuantityNum.Enabled = False
        txtCancelQuantityNum.Text = ""
        btnCancelSubmit.Enabled = False
    End Sub

    Private Sub cbbColAccount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbColAccount.GotFocus
        cbbInStock.Enabled = False
        txtInQuantityNum.Enabled = False
        txtInQuantityNum.Text = ""
        btnInSubmit.Enabled = False
        cbbCancelStock.Enabled = False
        txtCancelQuantityNum.Enabled = False
        txtCancelQuantityNum.Text = ""
        btnCancelSubmit.Enabled = False
    End Sub

    Private Sub cbbPosAccount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbPosAccount.GotFocus
        cbbInStock.Enabled = False
        txtInQuantityNum.Enabled = False
        txtInQuantityNum.Text = ""
        btnInSubmit.Enabled = False
        cbbCancelStock.Enabled = False
        txtCancelQuantityNum.Enabled = False
        txtCancelQuantityNum.Text = ""
        btnCancelSubmit.Enabled = False
    End Sub

    Private Sub c1fgCombinePosition_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgCombinePosition.DoubleClick

        Try
            Dim c1FG As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            ' A double-click on a header row or past the last row does nothing.
            If c1FG.RowSel < c1FG.Rows.Fixed OrElse c1FG.RowSel >= c1FG.Rows.Count Then Exit Sub
            Dim _acCode As String = Me.labCombinedACCodeD.Text
            Dim UnderSettle As String = CStr(c1FG.Item(c1FG.RowSel, 0))
            Dim Quantity As Int64 = 0
            Dim Price As Double = 0

            ' The cached account is used when one exists; otherwise details are fetched from the
            ' web service below.
            Dim acct As clsSimpleAccount = cAct.getAccount(_acCode)

            ' The clicked column picks the order: column 1 sends "S" with the quantity from column
            ' 1 and the price from column 8, column 2 sends "B", and column 3 sends "N". A
            ' double-click in any other column does nothing.
            Select Case c1FG.ColSel
                Case 1
                    Quantity = c1FG.Item(c1FG.RowSel, 1)
                    Price = c1FG.Item(c1FG.RowSel, 8)
                    If IsNothing(acct) Then
                        ' An empty reply ends the handler without opening the order form.
                        Dim sret As String = SATSws.GetAcctDetails2(_acCode)
                        If sret.Equals("") Then Exit Sub
                        ' Split with a Char array splits on single characters, so each
                        ' three-character "~:~" separator is first turned into Chr(4). The
                        ' constructor reads fields up to index 32, so a reply with fewer than 33
                        ' fields throws, and the Catch below logs it.
                        sret = sret.Replace("~"c & ":"c & "~"c, Chr(4))
                        Dim tmps As String() = sret.Split(New Char() {Chr(4)})
                        Dim dacct As New clsDetailedAccount(_acCode.ToUpper, tmps(0), tmps(1), tmps(2), tmps(3), tmps(4), _
                                                    tmps(5), tmps(6), tmps(7), tmps(8), tmps(9), tmps(SBL_COMBINE_COL_PRICE_BUYBACK), tmps(SBL_COMBINE_COL_PRICE_OUTSTANDING_SELL), tmps(SBL_COMBINE_COL_PRICE_DONE_SELL), _
                                                    tmps(SBL_COMBINE_COL_PRICE_OUTSTANDING_BUY), tmps(SBL_COMBINE_COL_PRICE_DONE_BUY), tmps(SBL_COMBINE_COL_SETTLE), tmps(SBL_COMBINE_COL_UNSETTLE), tmps(17), tmps(18), tmps(19), _
                                                    tmps(20), tmps(21), tmps(22), tmps(23), tmps(24), tmps(25), tmps(26), tmps(27), tmps(28), tmps(29), tmps(30), tmps(31), tmps(32))
                        ' CInt on the column 0 text throws when the text is not numeric, and the
                        ' Catch then logs it. The form is re-initialised each time, then given its
                        ' language text, shown and brought to the front.
                        fSBLOrdSubmit.init(CInt(UnderSettle), dacct.ACCode, dacct.AECode, Price, Quantity, "S")
                        fSBLOrdSubmit.setText(langCode)
                        fSBLOrdSubmit.Show()
                        fSBLOrdSubmit.BringToFront()
                    Else
                        fSBLOrdSubmit.init(CInt(UnderSettle), acct.ACCode, acct.AECode, Price, Quantity, "S")
                        fSBLOrdSubmit.setText(langCode)
                        fSBLOrdSubmit.Show()
                        fSBLOrdSubmit.BringToFront()
                    End If
                Case 2
                    ' The quantity is the sum of columns 5, 6 and 7. For example, 100, 200 and 300
                    ' give a quantity of 600.
                    Quantity = c1FG.Item(c1FG.RowSel, 5) + c1FG.Item(c1FG.RowSel, 7) + c1FG.Item(c1FG.RowSel, 6)
                    Price = c1FG.Item(c1FG.RowSel, SBL_COMBINE_COL_PRICE_DONE_SELL)
                    If IsNothing(acct) Then
                        Dim sret As String = SATSws.GetAcctDetails2(_acCode)
                        If sret.Equals("") Then Exit Sub
                        sret = sret.Replace("~"c & ":"c & "~"c, Chr(4))
                        Dim tmps As String() = sret.Split(New Char() {Chr(4)})
                        Dim dacct As New clsDetailedAccount(_acCode.ToUpper, tmps(0), tmps(1), tmps(2), tmps(3), tmps(4), _
                                                    tmps(5), tmps(6), tmps(7), tmps(8), tmps(9), tmps(SBL_COMBINE_COL_PRICE_BUYBACK), tmps(SBL_COMBINE_COL_PRICE_OUTSTANDING_SELL), tmps(SBL_COMBINE_COL_PRICE_DONE_SELL), _
                                                    tmps(SBL_COMBINE_COL_PRICE_OUTSTANDING_BUY), tmps(SBL_COMBINE_COL_PRICE_DONE_BUY), tmps(SBL_COMBINE_COL_SETTLE), tmps(SBL_COMBINE_COL_UNSETTLE), tmps(17), tmps(18), tmps(19), _
                                                    tmps(20), tmps(21), tmps(22), tmps(23), tmps(24), tmps(25), tmps(26), tmps(27), tmps(28), tmps(29), tmps(30), tmps(31), tmps(32))
                        fSBLOrdSubmit.init(CInt(UnderSettle), dacct.ACCode, dacct.AECode, Price, Quantity, "B")
                        fSBLOrdSubmit.setText(langCode)
                        fSBLOrdSubmit.Show()
                        fSBLOrdSubmit.BringToFront()
                    Else
                        fSBLOrdSubmit.init(CInt(UnderSettle), acct.ACCode, acct.AECode, Price, Quantity, "B")
                        fSBLOrdSubmit.setText(langCode)
                        fSBLOrdSubmit.Show()
                        fSBLOrdSubmit.BringToFront()
                    End If
                Case 3
                    ' Column 3 uses only the column 7 quantity, with the done-buy price.
                    Quantity = c1FG.Item(c1FG.RowSel, 7)
                    Price = c1FG.Item(c1FG.RowSel, SBL_COMBINE_COL_PRICE_DONE_BUY)
                    If IsNothing(acct) Then
                        Dim sret As String = SATSws.GetAcctDetails2(_acCode)
                        If sret.Equals("") Then Exit Sub
                        sret = sret.Replace("~"c & ":"c & "~"c, Chr(4))
                        Dim tmps As String() = sret.Split(New Char() {Chr(4)})
                        Dim dacct As New clsDetailedAccount(_acCode.ToUpper, tmps(0), tmps(1), tmps(2), tmps(3), tmps(4), _
                                                    tmps(5), tmps(6), tmps(7), tmps(8), tmps(9), tmps(SBL_COMBINE_COL_PRICE_BUYBACK), tmps(SBL_COMBINE_COL_PRICE_OUTSTANDING_SELL), tmps(SBL_COMBINE_COL_PRICE_DONE_SELL), _
                                                    tmps(SBL_COMBINE_COL_PRICE_OUTSTANDING_BUY), tmps(SBL_COMBINE_COL_PRICE_DONE_BUY), tmps(SBL_COMBINE_COL_SETTLE), tmps(SBL_COMBINE_COL_UNSETTLE), tmps(17), tmps(18), tmps(19), _
                                                    tmps(20), tmps(21), tmps(22), tmps(23), tmps(24), tmps(25), tmps(26), tmps(27), tmps(28), tmps(29), tmps(30), tmps(31), tmps(32))
                        fSBLOrdSubmit.init(CInt(UnderSettle), dacct.ACCode, dacct.AECode, Price, Quantity, "N")
                        fSBLOrdSubmit.setText(langCode)
                        fSBLOrdSubmit.Show()
                        fSBLOrdSubmit.BringToFront()
                    Else
                        fSBLOrdSubmit.init(CInt(UnderSettle), acct.ACCode, acct.AECode, Price, Quantity, "N")
                        fSBLOrdSubmit.setText(langCode)
                        fSBLOrdSubmit.Show()
                        fSBLOrdSubmit.BringToFront()
                    End If
            End Select

        Catch ex As Exception
            writeError("c1fgSBLPosition_DoubleClick - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads whatever account text is in the combo, typed or selected.
    ''' </summary>
    Private Sub btnColRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnColRefresh.Click
        GetAcct(cbbColAccount.Text)
    End Sub

    Private Sub btnPosRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPosRefresh.Click
        GetAcct(cbbPosAccount.Text)
    End Sub

    Private Sub cbIncludeOutstanding_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbIncludeOutstanding.CheckedChanged
        ' The delegate's BeginInvoke runs UpdateCombinePosition on a thread-pool thread, so the
        ' checkbox handler returns at once. The delegate is passed as the async state so that
        ' UpdateCombinePositionCallback can reach it.
        Dim updateCmpPosUI As New _UpdateSBLPosition(AddressOf UpdateCombinePosition)
        updateCmpPosUI.BeginInvoke(AddressOf UpdateCombinePositionCallback, updateCmpPosUI)
    End Sub

    Private Sub btnShowConsign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowConsign.Click
        ' Starts Internet Explorer through COM automation by its ProgID. Each click opens a new
        ' window.
        Dim ie As SHDocVw.InternetExplorer = CType(CreateObject("InternetExplorer.Application"), SHDocVw.InternetExplorer)
        ' A langCode of 0 or 1 picks its own language page; any other value gets the third page.
        If langCode = 0 Then
            ie.Navigate2("https://www.broker.example/Online/Stock/EN/sbl_login.asp?userid=" & userID & "&password=" & encryptPassword)
        ElseIf langCode = 1 Then
            ie.Navigate2("https://www.broker.example/Online/Stock/ZH/sbl_login.asp?userid=" & userID & "&password=" & encryptPassword)
        Else
            ie.Navigate2("https://www.broker.example/Online/Stock/GB/sbl_login.asp?userid=" & userID & "&password=" & encryptPassword)
        End If
        ' The window is fixed at 480 by 640 with no address bar or toolbar. It is made visible
        ' only after these settings, so it opens at its final size.
        ie.Resizable = False
        ie.AddressBar = False
        ie.Width = 480
        ie.Height = 640
        ie.ToolBar = 0
        ie.Visible = True
    End Sub
End Class
