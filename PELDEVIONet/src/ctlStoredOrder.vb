' Shows the stored orders held in cSOrd as rows of a grid and lets the user edit, remove, amend or
' submit them. Each row keeps its order's key in column ORD_COL_KEY, which links the row back to
' its clsAStoredOrder. Cell edits are checked in AfterEdit against the text saved in BeforeEdit,
' and accepted values are written straight into that object. Submitting runs isValidInput and then
' either sends the order at once or opens a confirmation form; in the second case the key is kept
' in SubmitedOrderKey so OrderSubmitCallback can drop the row once that form reports success.
' StoredOrderChanged is raised after this control adds to, removes from or clears the store.
#Region "Imports"
Imports S = PELDEVIO
#End Region

Public Class ctlStoredOrder : Inherits System.Windows.Forms.UserControl
    Implements iSetText
    Implements iStoredOrderInputer
    Implements iOrderInputer

#Region "Declarations"
    ''' <summary>
    ''' Grid column indices. Column 0 holds the cSOrd key, and every handler below reads it to find
    ''' the order behind a row.
    ''' </summary>
    Const ORD_COL_KEY = 0
    Const ORD_COL_ACCODE = 1
    Const ORD_COL_NAME = 2
    Const ORD_COL_STOCK = 3
    Const ORD_COL_PRICE = 4
    Const ORD_COL_BID_QTY = 5
    Const ORD_COL_ASK_QTY = 6
    ''' <summary>
    ''' The side column holds "B" or "A". OwnerDrawCell and SetupEditor read it to pick the Bid or
    ''' Ask style.
    ''' </summary>
    Const ORD_COL_SIDE = 7
    Const ORD_COL_TYPE = 8
    Const ORD_COL_DSI = 9

    ''' <summary>
    ''' Key of the order handed to a confirmation form in btnSubmit_Click. OrderSubmitCallback uses
    ''' it, not its own optional argument, to know which row to drop. It is reset to 0 afterwards.
    ''' </summary>
    Private SubmitedOrderKey As Integer = 0
    ''' <summary>
    ''' Cell text saved by BeforeEdit just before an edit starts. AfterEdit writes it back whenever
    ''' the new value is rejected, so a bad edit leaves the cell as it was.
    ''' </summary>
    Private c1fgMainBak As String = ""
#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Language"
    ''' <summary>
    ''' Fills the header row (row 0) with labels in the given language. The bid and ask quantity
    ''' headers join two labels, for example the bid label followed by the quantity label.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        c1fgMain(0, 0) = ""
        c1fgMain(0, 1) = laccode(langcode)
        c1fgMain(0, 2) = lname1(langcode)
        c1fgMain(0, 3) = lstock(langcode)
        c1fgMain(0, 4) = lprice(langcode)
        c1fgMain(0, 5) = lbid(langcode) & lquantity(langcode)
        c1fgMain(0, 6) = lask(langcode) & lquantity(langcode)
        c1fgMain(0, 8) = ltype(langcode)
        c1fgMain(0, 9) = ldsi(langcode)
        ' Panel 2
        btnRemove.Text = lremove(langcode)
        btnRemoveAll.Text = lall(langcode)
        btnSubmit.Text = lsubmit(langcode)
        btnAmend.Text = lamend(langcode)
    End Sub
#End Region

#Region "Validation"
    ''' <summary>
    ''' Runs the checks in a fixed order and returns at the first failure, showing one message:
    ''' stock code, price against order type, quantity against board lot, account, and then spread
    ''' limit. Only the spread check can end in a confirm dialog, and its answer becomes the result.
    ''' The lot and last price found in the first step are reused by the quantity and spread checks.
    ''' </summary>
    Private Function isValidInput(ByVal accode As String, ByVal stock As String, ByVal price As String, ByVal quantity As String, ByVal side As String, ByVal type As String) As Boolean
        Dim ordAccode As String = accode
        Dim ordStock As String = stock
        Dim ordLot As Integer
        Dim lastPrice As Double
        Dim ordPrice As Double = 0
        Dim ordQty As Integer = 0
        Dim ordType As String = type
        Dim ordSide = side
        If Not isValidCode(ordStock) Then
            Msgbox(Me, lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        Else
            ' Field 15 of the stock's record is read as the board lot. An empty field is taken as
            ' lot 0, which triggers the fallback below.
            If (CStr(cDCr.getRecord(Nothing, SEHKFeed, ordStock, 15)) = "") Then
                ordLot = 0
            Else
                ordLot = cDCr.getRecord(Nothing, SEHKFeed, ordStock, 15)
            End If
            lastPrice = cDCr.getRecord(Nothing, SEHKFeed, ordStock, 5)

            ' When the cached last price or lot is zero, both are fetched from SATSws.GetLastPrice
            ' as "price~:~lot". Only the lot is written back with putRecord, so later lookups of
            ' this stock find it there.
            If IsNothing(lastPrice) OrElse lastPrice = 0 OrElse IsNothing(ordLot) OrElse ordLot = 0 Then
                Dim originalPriceLotStr As String = SATSws.GetLastPrice(CInt(ordStock))
                Dim ayLastPrice As String() = Split(originalPriceLotStr, "~:~")
                lastPrice = CDbl(ayLastPrice(0))
                ordLot = CInt(ayLastPrice(1))
                cDCr.putRecord(0, SEHKFeed, ordStock, 15, ordLot)
            End If
        End If
        Try
            If Not IsNumeric(price) Then
                Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            Else
                ordPrice = CDbl(price)
                ' Type "A" orders must carry a price of exactly 0. Every other type needs a price
                ' above 0, so 0 is rejected for them.
                If Not ordType = "A" Then
                    If ordPrice <= 0 Then
                        Msgbox(Me, lpriceTooSmall(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                        Return False
                    End If
                ElseIf ordType = "A" Then
                    If Not ordPrice = 0 Then
                        Msgbox(Me, lpriceMustZeroAO(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                        Return False
                    End If
                End If
            End If
        Catch ex As Exception
            Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End Try
        Try
            ordQty = CInt(quantity)
            ' The quantity must be at least one lot and a whole number of lots. With a lot of 500:
            ' 300 is too small, 1200 gives 1200 Mod 500 = 200 and is an odd lot, and 1500 passes.
            ' A value CInt cannot convert ends in the integer message.
            If ordQty < ordLot Then
                Msgbox(Me, lquantityTooSmall(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            ElseIf ordQty Mod ordLot <> 0 Then
                Msgbox(Me, loddLot(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, lquantityMustBeInteger(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End Try

        Try
            ' How an account is checked depends on userType. Types 3 and 0 ask SATSws, where an
            ' empty reply means unknown. Types 2 and 1 look in cAct, where Nothing means unknown.
            ' Other user types skip this check.
            If (userType = 3 OrElse userType = 0) AndAlso SATSws.GetAcctDetails2(ordAccode) = "" Then
                Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            ElseIf (userType = 2 OrElse userType = 1) AndAlso IsNothing(cAct.getAccount(ordAccode)) Then
                Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End Try

        Try
            Dim str1 As String = ""
            ' The spread check runs only for non-"A" orders and only while checkSpreadLimit is on.
            ' It compares the order price with the last price found above, for the order's side.
            If Not ordType = "A" Then
                If checkSpreadLimit Then
                    If Not inSpreadLimit(lastPrice, ordPrice, ordSide) Then
                        str1 &= loverSpreadLimit(langCode) & vbCrLf
                    End If
                End If
            End If
            ' A spread warning does not reject the order outright. It opens fOrderPriceConfirm,
            ' and the user's confirm or cancel becomes the result.
            If Not str1 = "" Then
                fOrderPriceConfirm.setContent(str1, ordStock, ordPrice, ordQty, ordSide)
                fOrderPriceConfirm.ShowDialog(Me)
                If fOrderPriceConfirm.isConfirmed Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            ' An error during the spread step is only logged, and execution falls through to
            ' Return True.
            writeError("isValidInput - " & ex.Message, False)
        End Try

        Return True
    End Function
#End Region

    Public Event StoredOrderChanged()
    ''' <summary>
    ''' Submits the selected stored order after isValidInput passes. When any reconfirm condition
    ''' holds, it opens a confirmation form and leaves the row for OrderSubmitCallback to remove.
    ''' Otherwise it calls submitOrder directly and removes the row itself on success.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        Try
            ' Returns when no data row is selected, that is when the selection is in the header
            ' rows or past the last row.
            If c1fgMain.RowSel < c1fgMain.Rows.Fixed OrElse c1fgMain.RowSel >= c1fgMain.Rows.Count Then
                Return
            End If
            Dim ord As clsAStoredOrder = cSOrd(c1fgMain(c1fgMain.RowSel, ORD_COL_KEY))

            If isValidInput(ord.accode, ord.stock, ord.price, ord.quantity, ord.side, ord.type) Then

                'Start support TradeLimit / Double DSI
                Dim oSpread As Long = 0
                Dim bConfirmDSI As Boolean = False
                Dim bResult As Boolean = False
                Dim bResultDSI As Boolean = False
                Dim ex As Exception

                Try
                    ' Flags an order whose value is above TradeLimit when checkTradeLimit is on.
                    ' For example, price 10 × quantity 2000 = 20000 against a limit of 15000 sets
                    ' bResult. A conversion error leaves it False.
                    bResult = checkTradeLimit AndAlso TradeLimit < ord.price * ord.quantity
                Catch ex
                End Try

                Try
                    ' For ask orders, compare the quantity with the net quantity held. If it
                    ' throws, the error is logged and the order is not submitted.
                    If ord.side = "A" Then
                        oSpread = SATSws.GetNetQuantity(ord.accode, CInt(ord.stock))

                        ' When the net holding is smaller than the ask quantity, permission letter
                        ' "D" routes the order to confirmation through bConfirmDSI. Letter "N"
                        ' sets bResultDSI, which also forces confirmation. With neither letter,
                        ' the order is refused. For example, a holding of 1000 against an ask of
                        ' 2000 with "D" present goes to confirmation.
                        If permission.IndexOf("D") <> -1 AndAlso oSpread < ord.quantity Then
                            bConfirmDSI = True
                        End If

                        If permission.IndexOf("N") <> -1 AndAlso oSpread < ord.quantity Then
                            bResultDSI = True
                        End If

                        If permission.IndexOf("D") = -1 AndAlso permission.IndexOf("N") = -1 AndAlso oSpread < ord.quantity Then
                            Msgbox(Me, lDSINotChecked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            Return
                        End If
                    End If
                Catch ex
                    writeError("ctlStoredOrder:btnSubmit_Click - " & ex.Message, False)
                    Return
                End Try

                ' Any one flag sends the order to a form instead of submitting it. displayType
                ' picks between the full confirm form (0) and the simple slip (1). Both forms get
                ' Me as the callback target, and both get oSpread, which stays 0 for bid orders.
                If orderReconfirm OrElse bResult OrElse bConfirmDSI OrElse bResultDSI Then
                    If displayType = 0 Then
                        ' The key must be stored before the form opens, because
                        ' OrderSubmitCallback relies on it when the form later reports its result.
                        SubmitedOrderKey = ord.key
                        fOrdConfirm.Show1(ord.accode, ord.stock, ord.price, ord.quantity, ord.side, ord.type, oSpread, False, Me)
                        fOrdConfirm.BringToFront()
                    ElseIf displayType = 1 Then
                        SubmitedOrderKey = ord.key
                        fSimpleOrderSlip.Show(ord.accode, ord.stock, ord.price, ord.quantity, ord.side, ord.type, oSpread, bConfirmDSI, bResult, False, Me)
                        fSimpleOrderSlip.BringToFront()
                    End If
                Else
                    ' Direct path. Only when submitOrder returns True is the order removed from
                    ' cSOrd and then its row deleted. Both steps read the key from the selected
                    ' row, so the grid row goes second.
                    If submitOrder(ord.accode, ord.stock, ord.price, ord.quantity, ord.side, ord.type, "", userID, ord.DSI, "N", "N", "N", "B", "N") Then
                        cSOrd.Remove(c1fgMain(c1fgMain.RowSel, ORD_COL_KEY))
                        c1fgMain.Rows.Remove(c1fgMain.RowSel)
                        RaiseEvent StoredOrderChanged()
                    End If
                End If
            End If
        Catch ex As Exception
            ' The log line includes the selected row's key cell to identify which order failed.
            writeError("ctlStoredOrder:btnSubmit_Click - " & ex.ToString & vbCrLf & c1fgMain(c1fgMain.RowSel, 0), False)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected order from the store first and then its row. Both steps use the key in
    ''' the still-selected row.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Try
            If c1fgMain.RowSel < c1fgMain.Rows.Fixed OrElse c1fgMain.RowSel >= c1fgMain.Rows.Count Then
                Return
            End If
            cSOrd.Remove(c1fgMain(c1fgMain.RowSel, ORD_COL_KEY))
            c1fgMain.Rows.Remove(c1fgMain.RowSel)
            RaiseEvent StoredOrderChanged()
        Catch ex As Exception
            writeError("ctlStoredOrder:btnRemove_Click - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the grid from cSOrd when the control loads. The row count is sized to the store plus
    ''' the fixed header rows. Rows are then filled in the order of cSOrd.Values, starting at the
    ''' first non-fixed row.
    ''' </summary>
    Private Sub ctlStoredOrder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        c1fgMain.Rows.Count = cSOrd.Count + c1fgMain.Rows.Fixed
        Dim i As Integer = c1fgMain.Rows.Fixed
        For Each st As clsAStoredOrder In cSOrd.Values
            Dim rowSO As C1.Win.C1FlexGrid.Row = c1fgMain.Rows(i)
            i += 1
            rowSO(ORD_COL_ACCODE) = st.accode
            rowSO(ORD_COL_KEY) = st.key
            rowSO(ORD_COL_PRICE) = st.price
            rowSO(ORD_COL_SIDE) = st.side
            ' The quantity is shown in only one of the two quantity columns, chosen by side, and
            ' the other column shows "0". For example, a bid of 12000 shows "12,000" under bid and
            ' "0" under ask.
            If st.side = "B" Then
                rowSO(ORD_COL_BID_QTY) = Format(st.quantity, "#,##0")
                rowSO(ORD_COL_ASK_QTY) = "0"
            ElseIf st.side = "A" Then
                rowSO(ORD_COL_BID_QTY) = "0"
                rowSO(ORD_COL_ASK_QTY) = Format(st.quantity, "#,##0")
            End If
            rowSO(ORD_COL_STOCK) = st.stock
            rowSO(ORD_COL_TYPE) = st.type
            rowSO(ORD_COL_DSI) = st.DSI
            ' The name column is filled only when an alias entry exists for the account code.
            ' Otherwise it stays blank.
            Dim sa As clsAliasEntry = cAlias.GetByACCode(st.accode)
            If Not IsNothing(sa) Then
                rowSO(ORD_COL_NAME) = sa.DisplayName
            End If
        Next
        btnSubmit.BackColor = COLOR_SAFETY_GREEN
        btnRemoveAll.BackColor = COLOR_WARNING_RED
        btnRemove.BackColor = COLOR_WARNING_RED
        btnAmend.BackColor = COLOR_NORMAL

        ' One highlight text box serves as the editor for columns 1 and 3 to 6. SetupEditor
        ' restyles it for each row before editing starts.
        Dim c As New ctlHighLightTextBox
        c.BorderStyle = BorderStyle.None
        c1fgMain.Cols(1).Editor = c
        c1fgMain.Cols(6).Editor = c
        c1fgMain.Cols(5).Editor = c
        c1fgMain.Cols(4).Editor = c
        c1fgMain.Cols(3).Editor = c
    End Sub

    ''' <summary>
    ''' Appends a row for an order already placed in cSOrd under the given key. It then selects that
    ''' row, so the buttons act on the new order, and raises StoredOrderChanged.
    ''' </summary>
    Public Sub AddOrder(ByVal key As Integer)
        Dim ord As clsAStoredOrder = cSOrd(key)
        Dim rowSO As C1.Win.C1FlexGrid.Row = c1fgMain.Rows.Add
        rowSO(ORD_COL_KEY) = ord.key
        rowSO(ORD_COL_ACCODE) = ord.accode
        rowSO(ORD_COL_KEY) = ord.key
        rowSO(ORD_COL_PRICE) = ord.price
        rowSO(ORD_COL_SIDE) = ord.side
        If ord.side = "B" Then
            rowSO(ORD_COL_BID_QTY) = Format(ord.quantity, "#,##0")
            rowSO(ORD_COL_ASK_QTY) = "0"
        ElseIf ord.side = "A" Then
            rowSO(ORD_COL_BID_QTY) = "0"
            rowSO(ORD_COL_ASK_QTY) = Format(ord.quantity, "#,##0")
        End If
        rowSO(ORD_COL_STOCK) = ord.stock
        rowSO(ORD_COL_TYPE) = ord.type
        rowSO(ORD_COL_DSI) = ord.DSI
        Dim sa As clsAliasEntry = cAlias.GetByACCode(ord.accode)
        If Not IsNothing(sa) Then
            rowSO(ORD_COL_NAME) = sa.DisplayName
        End If
        c1fgMain.RowSel = rowSO.Index
        c1fgMain.Select(rowSO.Index, 0, True)
        RaiseEvent StoredOrderChanged()
    End Sub

    ''' <summary>
    ''' Colours data rows by side. The selected row gets the highlight style only while the parent
    ''' form is active and the grid has focus. Otherwise the selected row also shows its Bid or Ask
    ''' colour.
    ''' </summary>
    Private Sub c1fgMain_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgMain.OwnerDrawCell
        If e.Row < c1fgMain.Rows.Fixed Then Return
        If c1fgMain.RowSel = e.Row AndAlso Form.ActiveForm Is Me.ParentForm AndAlso Me.ActiveControl Is c1fgMain Then
            e.Style = c1fgMain.Styles.Highlight
        Else
            Dim rowData As C1.Win.C1FlexGrid.Row = c1fgMain.Rows(e.Row)
            If rowData(ORD_COL_SIDE) = "B" Then
                e.Style = c1fgMain.Styles("Bid")
            ElseIf rowData(ORD_COL_SIDE) = "A" Then
                e.Style = c1fgMain.Styles("Ask")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the amend form for the selected order's key and passes Me. The form reports its
    ''' changes back through StoredOrderChangedCallback.
    ''' </summary>
    Private Sub btnAmend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAmend.Click
        Try
            If c1fgMain.RowSel < c1fgMain.Rows.Fixed OrElse c1fgMain.RowSel >= c1fgMain.Rows.Count Then
                Return
            End If
            Dim key As Integer = c1fgMain(c1fgMain.RowSel, ORD_COL_KEY)
            fSOrdAmend.init(key, Me)
            fSOrdAmend.Show()
            fSOrdAmend.BringToFront()
        Catch ex As Exception
            writeError("btnAmend_Click - " & ex.ToString, False)
        End Try

    End Sub

    ''' <summary>
    ''' Applies a change reported by the amend form. FindRow looks up the key in the key column and
    ''' returns -1 when no row holds it, and in that case nothing is changed. Amended rewrites every
    ''' data cell from the order object, and Removed deletes the row only. This method does not
    ''' raise StoredOrderChanged.
    ''' </summary>
    Public Sub StoredOrderChangedCallback(ByVal changed As StoredOrderChangedEnum, ByVal key As Integer) Implements iStoredOrderInputer.StoredOrderChangedCallback
        Try
            Dim ord As clsAStoredOrder = cSOrd(key)
            Dim i As Integer = c1fgMain.FindRow(key, 0, ORD_COL_KEY, True)
            If i = -1 Then Return
            If changed = StoredOrderChangedEnum.Amended Then
                Dim rowSO As C1.Win.C1FlexGrid.Row = c1fgMain.Rows(i)
                rowSO(ORD_COL_KEY) = ord.key
                rowSO(ORD_COL_ACCODE) = ord.accode
                rowSO(ORD_COL_KEY) = ord.key
                rowSO(ORD_COL_PRICE) = ord.price
                rowSO(ORD_COL_SIDE) = ord.side
                If ord.side = "B" Then
                    rowSO(ORD_COL_BID_QTY) = Format(ord.quantity, "#,##0")
                    rowSO(ORD_COL_ASK_QTY) = "0"
                ElseIf ord.side = "A" Then
                    rowSO(ORD_COL_BID_QTY) = "0"
                    rowSO(ORD_COL_ASK_QTY) = Format(ord.quantity, "#,##0")
                End If
                rowSO(ORD_COL_STOCK) = ord.stock
                rowSO(ORD_COL_TYPE) = ord.type
                rowSO(ORD_COL_DSI) = ord.DSI
                Dim sa As clsAliasEntry = cAlias.GetByACCode(ord.accode)
                If Not IsNothing(sa) Then
                    rowSO(ORD_COL_NAME) = sa.DisplayName
                End If
            ElseIf changed = StoredOrderChangedEnum.Removed Then
                c1fgMain.Rows.Remove(i)
            End If
        Catch ex As Exception
            writeError("StoredOrderChangedCallback - " & ex.ToString, False)
        End Try
    End Sub

    ''' <summary>
    ''' Checks each finished cell edit by column. A rejected value is replaced by c1fgMainBak. An
    ''' accepted value is written into the row's order object and usually redisplayed in its normal
    ''' format. Afterwards the name column is refreshed from the alias of the order's account code.
    ''' </summary>
    Private Sub c1fgMain_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles c1fgMain.AfterEdit
        Try
            If e.Row < c1fgMain.Rows.Fixed Then Return
            Dim ord As clsAStoredOrder = cSOrd(c1fgMain(e.Row, ORD_COL_KEY))
            Dim rowSO As C1.Win.C1FlexGrid.Row
            If e.Col = ORD_COL_ACCODE Then
                Dim tmp As String
                Try
                    tmp = CType(c1fgMain(e.Row, e.Col), String).ToUpper()
                    ' A leading digit in the account code is swapped for a letter: 1→A, 2→C, 4→M,
                    ' 7→P. For example, "1234" becomes "A234". An empty entry fails at Substring
                    ' and is restored.
                    Dim fst As String = tmp.Substring(0, 1)
                    If fst = "1" Then
                        tmp = "A" & tmp.Substring(1)
                    ElseIf fst = "2" Then
                        tmp = "C" & tmp.Substring(1)
                    ElseIf fst = "4" Then
                        tmp = "M" & tmp.Substring(1)
                    ElseIf fst = "7" Then
                        tmp = "P" & tmp.Substring(1)
                    End If

                    ' The mapped code must pass the same userType-based account lookup as
                    ' isValidInput before it is stored.
                    If (userType = 3 OrElse userType = 0) AndAlso SATSws.GetAcctDetails2(tmp) = "" Then
                        c1fgMain(e.Row, e.Col) = c1fgMainBak
                    ElseIf (userType = 2 OrElse userType = 1) AndAlso IsNothing(cAct.getAccount(tmp)) Then
                        c1fgMain(e.Row, e.Col) = c1fgMainBak
                    Else
                        ord.accode = tmp
                        c1fgMain(e.Row, e.Col) = tmp
                    End If
                Catch ex As Exception
                    c1fgMain(e.Row, e.Col) = c1fgMainBak
                End Try
            ElseIf e.Col = ORD_COL_DSI Then
                Dim flagDSI As String = CType(c1fgMain(e.Row, e.Col), String).ToUpper()
                ' DSI accepts only T or F, in either case. The stored value keeps the case as
                ' typed.
                If Not (flagDSI = "T" OrElse flagDSI = "F") Then
                    c1fgMain(e.Row, e.Col) = c1fgMainBak
                Else
                    ord.DSI = CType(c1fgMain(e.Row, e.Col), String)
                End If
            ElseIf e.Col = ORD_COL_PRICE Then
                ' A price must be numeric and not negative, so 0 is allowed here. It is then
                ' redisplayed with "#,##0.00#": 1234.5 shows as "1,234.50" and 1.125 as "1.125".
                If Not IsNumeric(c1fgMain(e.Row, e.Col)) OrElse _
                    CType(c1fgMain(e.Row, e.Col), Double) < 0 Then
                    c1fgMain(e.Row, e.Col) = c1fgMainBak
                Else
                    ord.price = CType(c1fgMain(e.Row, e.Col), Double)
                    c1fgMain(e.Row, e.Col) = Format(ord.price, "#,##0.00#")
                End If
            ElseIf e.Col = ORD_COL_BID_QTY Then
                Dim tmp As String
                Try
                    tmp = CType(c1fgMain(e.Row, e.Col), String).ToUpper()
                    ' A K or M suffix multiplies the number: "1.5K" gives 1500 and "2M" gives
                    ' 2000000. The text then goes through CLng. A result of 0 or less, or
                    ' unparsable text, restores the old cell.
                    If tmp.IndexOf("K") <> -1 Then
                        tmp = tmp.Replace("K", "")
                        tmp = CDbl(tmp) * 1000
                    ElseIf tmp.IndexOf("M") <> -1 Then
                        tmp = tmp.Replace("M", "")
                        tmp = CDbl(tmp) * 1000000
                    End If
                    Dim qty As Long = CLng(tmp)
                    If qty <= 0 Then
                        c1fgMain(e.Row, e.Col) = c1fgMainBak
                    Else
                        ' Entering a bid quantity also makes the order a bid. The ask column is
                        ' zeroed and the side cell is updated so the row recolours.
                        ord.quantity = qty
                        ord.side = "B"
                        c1fgMain(e.Row, e.Col) = Format(ord.quantity, "#,##0")
                        c1fgMain(e.Row, ORD_COL_ASK_QTY) = "0"
                        c1fgMain(e.Row, ORD_COL_SIDE) = ord.side
                    End If
                Catch ex As Exception
                    c1fgMain(e.Row, e.Col) = c1fgMainBak
                End Try
            ElseIf e.Col = ORD_COL_ASK_QTY Then
                Dim tmp As String
                Try
                    tmp = CType(c1fgMain(e.Row, e.Col), String).ToUpper()
                    If tmp.IndexOf("K") <> -1 Then
                        tmp = tmp.Replace("K", "")
                        tmp = CDbl(tmp) * 1000
                    ElseIf tmp.IndexOf("M") <> -1 Then
                        tmp = tmp.Replace("M", "")
                        tmp = CDbl(tmp) * 1000000
                    End If
                    Dim qty As Long = CLng(tmp)
                    If qty <= 0 Then
                        c1fgMain(e.Row, e.Col) = c1fgMainBak
                    Else
                        ' Mirror of the bid branch. The order becomes an ask and the bid column is
                        ' zeroed.
                        ord.quantity = qty
                        ord.side = "A"
                        c1fgMain(e.Row, e.Col) = Format(ord.quantity, "#,##0")
                        c1fgMain(e.Row, ORD_COL_BID_QTY) = "0"
                        c1fgMain(e.Row, ORD_COL_SIDE) = ord.side
                    End If
                Catch ex As Exception
                    c1fgMain(e.Row, e.Col) = c1fgMainBak
                End Try
            ElseIf e.Col = ORD_COL_STOCK Then
                ' The stock code must pass isValidCode, the same check that isValidInput starts
                ' with.
                If Not isValidCode(CType(c1fgMain(e.Row, e.Col), String)) Then
                    c1fgMain(e.Row, e.Col) = c1fgMainBak
                Else
                    ord.stock = CType(c1fgMain(e.Row, e.Col), String)
                End If
            ElseIf e.Col = ORD_COL_TYPE Then
                ' The new type is looked up in "ESIA" with IndexOf. For example, "A" is found at 3
                ' and accepted, while "X" gives -1 and is restored.
                Dim typeEnum As String = "ESIA"
                Dim ichk = typeEnum.IndexOf(c1fgMain(e.Row, e.Col))
                If ichk = -1 Then
                    c1fgMain(e.Row, e.Col) = c1fgMainBak
                Else
                    ord.type = CType(c1fgMain(e.Row, e.Col), String)
                End If
            End If
            Dim sa As clsAliasEntry = cAlias.GetByACCode(ord.accode)
            rowSO = c1fgMain.Rows(e.Row)
            If Not IsNothing(sa) Then
                rowSO(ORD_COL_NAME) = sa.DisplayName
            End If
        Catch ex As Exception
            writeError(ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the cell's text before editing so AfterEdit can restore it. A cell that cannot be read
    ''' as a string leaves the previous saved value in place.
    ''' </summary>
    Private Sub c1fgMain_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles c1fgMain.BeforeEdit
        Try
            c1fgMainBak = CType(c1fgMain(e.Row, e.Col), String)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter ends editing and commits the value instead of being handled by the editor. The same
    ''' check is repeated on key down, key press and key up, so the Enter key is consumed in every
    ''' phase.
    ''' </summary>
    Private Sub c1fgMain_KeyDownEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles c1fgMain.KeyDownEdit
        If e.KeyCode.Equals(Keys.Enter) Then
            Me.c1fgMain.FinishEditing(False)
            e.Handled = True
        End If
    End Sub

    Private Sub c1fgMain_KeyPressEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles c1fgMain.KeyPressEdit
        If e.KeyChar.Equals(Chr(Keys.Enter)) Then
            Me.c1fgMain.FinishEditing(False)
            e.Handled = True
        End If
    End Sub

    Private Sub c1fgMain_KeyUpEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles c1fgMain.KeyUpEdit
        If e.KeyCode.Equals(Keys.Enter) Then
            Me.c1fgMain.FinishEditing(False)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Called by the confirmation forms after a submit attempt. On failure the stored order and its
    ''' row are kept. On success the row for SubmitedOrderKey is removed, if it is still in the
    ''' grid, and the key is cleared.
    ''' </summary>
    Public Sub OrderSubmitCallback(ByVal success As Boolean, Optional ByVal StoredOrderKey As Object = Nothing) Implements iOrderInputer.OrderSubmitCallback
        If Not success Then Return
        Try
            Dim i As Integer = c1fgMain.FindRow(SubmitedOrderKey, 0, ORD_COL_KEY, True)
            If i <> -1 Then
                cSOrd.Remove(SubmitedOrderKey)
                c1fgMain.Rows.Remove(i)
                RaiseEvent StoredOrderChanged()
            End If

            SubmitedOrderKey = 0
        Catch ex As Exception
            writeError("ctlStoredOrder:OrderSubmitCallback - " & ex.ToString, False)
        End Try
    End Sub

    ''' <summary>
    ''' Styles the shared editor for the quantity, price, name, stock and account columns (1 to 6)
    ''' with the colours and font of the row's Bid or Ask style. Other columns keep their editor as
    ''' it is.
    ''' </summary>
    Private Sub c1fgMain_SetupEditor(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles c1fgMain.SetupEditor
        Try
            ' Columns outside ORD_COL_ACCODE to ORD_COL_ASK_QTY return here before the cast below,
            ' which expects the highlight text box assigned in Load.
            If e.Col < ORD_COL_ACCODE OrElse e.Col > ORD_COL_ASK_QTY Then Return
            Dim ctl As ctlHighLightTextBox = CType(c1fgMain.Cols(e.Col).Editor, ctlHighLightTextBox)
            Dim st As C1.Win.C1FlexGrid.CellStyle
            If c1fgMain(e.Row, ORD_COL_SIDE) = "B" Then
                st = c1fgMain.Styles("Bid")
            ElseIf c1fgMain(e.Row, ORD_COL_SIDE) = "A" Then
                st = c1fgMain.Styles("Ask")
            End If
            ctl.Font = st.Font
            ctl.ForeColor = st.ForeColor
            ctl.BackColor = st.BackColor
            ctl.TextAlign = HorizontalAlignment.Left
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' After a Yes answer, empties cSOrd and cuts the grid back to its fixed header rows, which
    ''' removes all data rows at once.
    ''' </summary>
    Private Sub btnRemoveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAll.Click
        Try
            If Msgbox(Nothing, lclearStore(langCode), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                cSOrd.Clear()
                c1fgMain.Rows.Count = c1fgMain.Rows.Fixed
                RaiseEvent StoredOrderChanged()
            End If
        Catch ex As Exception
            writeError("ctlStoredOrder:btnRemoveAll_Click - " & ex.Message, False)
        End Try
    End Sub

End Class
