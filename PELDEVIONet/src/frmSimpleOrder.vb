''' <summary>
''' Runs a keyboard-driven entry form for single orders. The operator fills account, stock, side,
''' price, quantity and type, mostly through shortcut keys, and each edit is copied onto the
''' companion order slip form. Enter on the type box or the store checkbox calls processOrder. That
''' either files the order as a stored order, or validates it with isValidOrder and then submits it
''' directly or hands it to the slip for confirmation. Two saved field sets, switched by the F8 and
''' F9 radio buttons, hold two orders in progress. Lock checkboxes decide which fields ResetMe keeps
''' and which field FocusNextField selects, while actionLock and a one-shot timer govern when the
''' operating account is changed in the background.
''' </summary>
Public Class frmSimpleOrder
    Implements iSetText, iOrderInputer

    ''' <summary>
    ''' Single-shot (AutoReset False) 200 ms timer, restarted on every F8/F9 switch; when it elapses
    ''' the operating account is changed to the account then in the combo, so several quick switches
    ''' give one change.
    ''' </summary>
    Private WithEvents tmrChangeAccount As New Timers.Timer
    ''' <summary>
    ''' Lot size of the stock last left in the stock box, set on its LostFocus and used by the
    ''' quantity up/down keys; isValidOrder works from its own local lot size instead.
    ''' </summary>
    Private lotSize As Integer = 0 ' lot size of stock
    ''' <summary>
    ''' F8Data and F9Data hold the fields of whichever slot is not on screen; the radio handler
    ''' saves the live controls into one and loads the other.
    ''' </summary>
    Private F8Data As New FormData
    Private F9Data As New FormData

    ''' <summary>
    ''' Snapshot of one order's fields as typed, kept as text except the type (a combo index) and
    ''' the store flag.
    ''' </summary>
    Public Class FormData
        Public account As String = ""
        Public stock As String = ""
        Public price As String = ""
        Public side As String = ""
        Public quantity As String = ""
        Public type As OrderType = OrderType.E
        Public store As Boolean = False
    End Class


    ''' <summary>
    ''' Setting SynchronizingObject makes the System.Timers timer raise Elapsed on this form's UI
    ''' thread, so its handler can read cbbO1Account directly.
    ''' </summary>
    Public Sub New()

        ' This call is required by Me.Designer.vb.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        tmrChangeAccount.SynchronizingObject = Me
        tmrChangeAccount.AutoReset = False
        tmrChangeAccount.Interval = 200

    End Sub
    ''' <summary>
    ''' Relabels the form for a language by indexing each label table with langcode; the search
    ''' button takes the short-position text, matching the positions view it opens.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText

        Me.labO1Account.Text = laccount(langcode)
        Me.labO1Price.Text = lprice(langcode)
        Me.labO1Quantity.Text = lquantity(langcode)
        Me.labO1Side.Text = lside(langcode)
        Me.labO1Stock.Text = lstock(langcode)
        Me.labO1Type.Text = ltype(langcode)
        Me.cbO1Store.Text = lstore(langcode)

        Me.btnO1OrderBook.Text = lorderBook(langcode)
        Me.btnO1OrderSlip.Text = lorderSlip(langcode)

        Me.btnO1Search.Text = lshortPosition(langcode)

    End Sub


    ''' <summary>
    ''' Starts on type index 0, a blank account and the F8 slot with no timer tick pending; the
    ''' account lock mirrors the global keepAccount setting.
    ''' </summary>
    Private Sub frmSimpleOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbbO1Type.SelectedIndex = 0
        cbbO1Account.Text = ""
        rbtnF8.Checked = True

        tmrChangeAccount.AutoReset = False
        tmrChangeAccount.Interval = 200
        tmrChangeAccount.Stop()

        cbLockAccount.Checked = keepAccount

        ' Shows the single trade limit under its caption, for example 500000 as "$500,000.00"; the
        ' #,##0.00# pattern always keeps two decimals and shows a third only when present.
        labSingleTradeLimit.Text = lsingleTradeLimit(langCode) & vbCrLf & "$" & Format(CDbl(singleTradeLimit), "#,##0.00#")

    End Sub


    Private Sub btnO1Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnO1Search.Click
        ' Opens the positions view with False; the '*' key in the account box opens it with True.
        fSimple.ShowPositions(False)
    End Sub


    Private Sub cbbO1Account_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbbO1Account.KeyPress
        ' Chr(42) is '*': in the account box it opens the positions view and jumps to the stock
        ' box, and the key is swallowed so it never enters the account text.
        If e.KeyChar = Chr(42) Then 'open position
            fSimple.ShowPositions(True)
            txtO1Stock.Focus()
            e.Handled = True

        End If
    End Sub


    Private Sub cbbO1Account_TextChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbO1Account.TextChanged
        ' Any typing restores the caption colour that validation turns red on a rejected account;
        ' the other fields' TextChanged handlers do the same for their captions.
        labO1Account.ForeColor = Color.Black
    End Sub


    Private Sub btnO1OrderSlip_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnO1OrderSlip.Click
        ' A minimized slip is restored and repositioned; otherwise the button toggles its
        ' visibility. The order book button below works the same way.
        If ((fSimpleOrderSlip.WindowState = FormWindowState.Minimized)) Then
            fSimpleOrderSlip.WindowState = FormWindowState.Normal
            fSimpleOrderSlip.SetMyLocation()
        Else
            fSimpleOrderSlip.Visible = Not fSimpleOrderSlip.Visible
        End If

    End Sub


    Private Sub btnO1OrderBook_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnO1OrderBook.Click
        If (fSimpleOrderBook.WindowState = FormWindowState.Minimized) Then
            fSimpleOrderBook.WindowState = FormWindowState.Normal
            fSimpleOrderBook.SetMyLocation()
        Else
            fSimpleOrderBook.Visible = Not fSimpleOrderBook.Visible
        End If

    End Sub


    ''' <summary>
    ''' Resolves the account as focus leaves: the typed text when no list item is selected,
    ''' otherwise the selected item. GetAcct does nothing while actionLock is set or the box is
    ''' empty.
    ''' </summary>
    Private Sub cbbO1Account_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbO1Account.LostFocus
        If IsNothing(cbbO1Account.SelectedItem) Then
            GetAcct(cbbO1Account.Text)
        ElseIf Not IsNothing(cbbO1Account.SelectedText) Then
            GetAcct(cbbO1Account.SelectedItem)
        End If

    End Sub


    ''' <summary>
    ''' Keeps the slip and order book shown or hidden together with this form, and on each change
    ''' puts focus on the first unlocked field.
    ''' </summary>
    Private Sub frmSimpleOrder_VisibleChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        fSimpleOrderSlip.Visible = Me.Visible
        fSimpleOrderBook.Visible = Me.Visible
        Me.Focus()
        Me.BringToFront()
        FocusNextField()
    End Sub

    ''' <summary>
    ''' Entering the type box with a numeric price of zero and a non-zero quantity preselects index
    ''' 3, the same entry the '7' or 'A' key picks; non-numeric text leaves the type unchanged.
    ''' </summary>
    Private Sub cbbO1Type_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbO1Type.GotFocus
        Try
            If IsNumeric(Me.txtO1Price.Text) AndAlso IsNumeric(Me.txtO1Quantity.Text) AndAlso CDbl(txtO1Price.Text) = 0 AndAlso CDbl(txtO1Quantity.Text) <> 0 Then
                cbbO1Type.SelectedIndex = 3
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbbO1Type_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbbO1Type.KeyPress
        If e.KeyChar = Chr(42) Then
            txtO1Quantity.Focus()

        ElseIf e.KeyChar = Chr(48) Or Char.ToUpper(e.KeyChar) = "E"c Then
            cbbO1Type.SelectedIndex = 0
        ElseIf e.KeyChar = Chr(49) Then
            cbO1Store.Checked = Not cbO1Store.Checked
        ElseIf e.KeyChar = Chr(51) Or Char.ToUpper(e.KeyChar) = "S"c Then
            cbbO1Type.SelectedIndex = 1
        ElseIf e.KeyChar = Chr(55) Or Char.ToUpper(e.KeyChar) = "A"c Then
            cbbO1Type.SelectedIndex = 3
        ElseIf e.KeyChar = Chr(57) Or Char.ToUpper(e.KeyChar) = "I"c Then
            cbbO1Type.SelectedIndex = 2
        End If

        e.Handled = True
    End Sub

    Private Sub cbbO1Type_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbO1Type.KeyDown

        ' Copies the shown type onto the slip before processOrder, as the slip displays it whether
        ' the order is sent directly or confirmed there.
        If e.KeyCode = Keys.Enter Then
            fSimpleOrderSlip.labTypeD.Text = cbbO1Type.Text
            processOrder()
        End If

    End Sub

    ' ------------------ 8018(start) unupdated slip ----------------
    Private Sub rbtnF8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnF8.CheckedChanged
        ' Raised both when F8 is checked and when it is unchecked because F9 was chosen, so this
        ' one handler swaps the two slots in either direction, then refreshes focus, the account
        ' timer and the whole slip.
        Try
            ' actionLock makes GetAcct ignore the account box's LostFocus as focus leaves it here,
            ' so no account is resolved mid-swap; the timer below changes the account once the
            ' swap is done.
            If Me.ActiveControl Is cbbO1Account Then
                actionLock = True
                txtO1Stock.Focus()
                actionLock = False
            End If

            Try
                ' F8 is now selected: the live fields still belong to F9, so they are saved into
                ' F9Data before F8Data is loaded. The active slot's button turns green and each
                ' button shows its account.
                If rbtnF8.Checked Then
                    F9Data.account = cbbO1Account.Text
                    F9Data.stock = txtO1Stock.Text
                    F9Data.side = txtO1Side.Text
                    F9Data.price = txtO1Price.Text
                    F9Data.quantity = txtO1Quantity.Text
                    ' Math.Max stores index 0 when nothing is selected (-1); Math.Min on loading
                    ' keeps a saved index inside the combo's item range.
                    F9Data.type = Math.Max(cbbO1Type.SelectedIndex, 0)
                    F9Data.store = cbO1Store.Checked

                    rbtnF9.BackColor = DefaultBackColor
                    rbtnF9.Text = "[F9] " & F9Data.account

                    cbbO1Account.Text = F8Data.account
                    ' Stock is loaded before side, price and quantity because changing the stock
                    ' text clears those three; loading it later would wipe the restored values.
                    txtO1Stock.Text = F8Data.stock
                    txtO1Side.Text = F8Data.side
                    txtO1Price.Text = F8Data.price
                    txtO1Quantity.Text = F8Data.quantity
                    cbbO1Type.SelectedIndex = Math.Min(cbbO1Type.Items.Count - 1, F8Data.type)
                    cbO1Store.Checked = F8Data.store

                    rbtnF8.BackColor = COLOR_SAFETY_GREEN
                    rbtnF8.Text = "[F8] " & F8Data.account

                Else
                    ' F9 is now selected: the mirror image, saving the live fields into F8Data and
                    ' loading F9Data.
                    F8Data.account = cbbO1Account.Text
                    F8Data.stock = txtO1Stock.Text
                    F8Data.side = txtO1Side.Text
                    F8Data.price = txtO1Price.Text
                    F8Data.quantity = txtO1Quantity.Text
                    F8Data.type = Math.Max(cbbO1Type.SelectedIndex, 0)
                    F8Data.store = cbO1Store.Checked

                    rbtnF8.BackColor = DefaultBackColor
                    rbtnF8.Text = "[F8] " & F8Data.account

                    cbbO1Account.Text = F9Data.account
                    txtO1Stock.Text = F9Data.stock
                    txtO1Side.Text = F9Data.side
                    txtO1Price.Text = F9Data.price
                    txtO1Quantity.Text = F9Data.quantity
                    cbbO1Type.SelectedIndex = Math.Min(cbbO1Type.Items.Count - 1, F9Data.type)
                    cbO1Store.Checked = F9Data.store

                    rbtnF9.BackColor = COLOR_SAFETY_GREEN
                    rbtnF9.Text = "[F9] " & F9Data.account
                End If
            Catch ex As Exception
                writeError("rbtnF8.Checked " & ex.ToString, False)
            End Try

            ' An empty account sends the operator to the account box, otherwise straight to the
            ' stock.
            If cbbO1Account.Text = "" Then
                cbbO1Account.Focus()
            Else
                txtO1Stock.Focus()
            End If


            Try
                ' Stop then Start restarts the 200 ms countdown, so toggling F8/F9 quickly changes
                ' the account once, after the last switch.
                tmrChangeAccount.AutoReset = False
                tmrChangeAccount.Interval = 200
                tmrChangeAccount.Stop()
                tmrChangeAccount.Start()

            Catch ex As Exception
                writeError("timer " & ex.ToString, False)
            End Try

            Try
                fSimpleOrderSlip.labAccountD.Text = cbbO1Account.Text
                fSimpleOrderSlip.labStockD.Text = txtO1Stock.Text
                Dim stockName As String = ""
                ' The stock name is cDCr's record under field 320 for the typed code; with no cDCr
                ' or no record the name is blank.
                If IsNothing(cDCr) Then
                    fSimpleOrderSlip.labStockNameD.Text = ""
                Else
                    stockName = cDCr.getRecord(Nothing, SEHKFeed, txtO1Stock.Text, "320")
                    If IsNothing(stockName) Then
                        fSimpleOrderSlip.labStockNameD.Text = ""
                    Else
                        fSimpleOrderSlip.labStockNameD.Text = stockName
                    End If
                End If

                fSimpleOrderSlip.SetBackColor(txtO1Side.Text)
                Dim price As Double = 0
                Dim quantity As Long = 0
                ' Non-numeric price or quantity shows as zero; for example price 2.5 and quantity
                ' 4000 show as 2.50, 4,000 and $10,000.00.
                If IsNumeric(txtO1Price.Text) Then
                    price = txtO1Price.Text
                End If
                If IsNumeric(txtO1Quantity.Text) Then
                    quantity = txtO1Quantity.Text
                End If
                fSimpleOrderSlip.labPriceD.Text = Format(price, "#,##0.00#")
                fSimpleOrderSlip.labQuantityD.Text = Format(quantity, "#,##0")
                fSimpleOrderSlip.labAmountD.Text = "$" & Format(price * quantity, "#,##0.00#")
                fSimpleOrderSlip.labTypeD.Text = cbbO1Type.Text

                Dim tradeLimitCheck As Boolean = False
                Dim isLastPrice As Boolean = False
                Try
                    ' A zero price is valued at the last price, the first "~:~" separated part of
                    ' GetLastPrice, only for the limit test, and is set back to zero afterwards.
                    ' Example: last price 2.5 and quantity 4000 give 10000, flagged when
                    ' checkTradeLimit is on and TradeLimit is below it.
                    If price = 0 Then
                        Dim lastPrice As Double = 0
                        lastPrice = CDbl(Split(SATSws.GetLastPrice(CInt(txtO1Stock.Text)), "~:~")(0))
                        price = lastPrice
                        isLastPrice = True
                    End If

                    tradeLimitCheck = (checkTradeLimit AndAlso TradeLimit < (price * quantity))
                    If isLastPrice Then price = 0
                    ' Over the limit, the slip shows an empty confirmation quantity box and paints
                    ' the quantity red; otherwise both are hidden and the quantity is black.
                    With fSimpleOrderSlip
                        .txtConfirmQty.Text = ""
                        .txtConfirmQty.Visible = tradeLimitCheck
                        .labConfirmQty.Visible = tradeLimitCheck
                        If .txtConfirmQty.Visible Then
                            .labQuantityD.ForeColor = Color.Red
                        Else
                            .labQuantityD.ForeColor = Color.Black
                        End If
                    End With
                Catch
                End Try


            Catch ex As Exception
                writeError("others " & ex.ToString, False)
            End Try

        Catch ex As Exception
            writeError("rbtnF8_CheckedChanged - " & ex.ToString, False)
        End Try
    End Sub

    '------------------ slip 8018 (end)-------------------------

    Private Sub txtO1Side_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtO1Side.TextChanged
        ' The slip's background follows the side text on every change.
        labO1Side.ForeColor = Color.Black
        fSimpleOrderSlip.SetBackColor(txtO1Side.Text)
    End Sub

    Private Sub txtO1Side_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtO1Side.KeyPress
        Try
            ' B or '+' sets buy "B", A or '-' sets "A", and '.' sets "A" and fills the quantity
            ' with the account's net holding of the stock from SATSws (0 for a non-numeric code);
            ' these move on to price and '*' moves back to stock. Every key is handled, so nothing
            ' else can be typed here.
            If Char.ToUpper(e.KeyChar) = "B"c Or e.KeyChar = Chr(43) Then
                txtO1Side.Text = "B"
                txtO1Price.Focus()
            ElseIf Char.ToUpper(e.KeyChar) = "A"c Or e.KeyChar = Chr(45) Then
                txtO1Side.Text = "A"
                txtO1Price.Focus()
            ElseIf e.KeyChar = Chr(46) Then
                txtO1Side.Text = "A"
                If IsNumeric(txtO1Stock.Text) Then
                    txtO1Quantity.Text = SATSws.GetNetQuantity(cbbO1Account.Text, CInt(txtO1Stock.Text))
                Else
                    txtO1Quantity.Text = CInt(0)
                End If
                txtO1Price.Focus()
            ElseIf e.KeyChar = Chr(42) Then
                txtO1Stock.Focus()
            End If
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtO1Side_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtO1Side.KeyDown
        ' Enter moves on to price without touching the side.
        If e.KeyCode = Keys.Enter Then
            txtO1Price.Focus()
        End If
    End Sub

    Private Sub txtO1Price_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtO1Price.TextChanged
        labO1Price.ForeColor = Color.Black
    End Sub

    Private Sub txtO1Price_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtO1Price.GotFocus
    End Sub
    Private Sub txtO1Price_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtO1Price.KeyPress
        ' '*' steps back to side; otherwise only digits, backspace (Chr(8)) and '.' reach the box.
        If e.KeyChar = Chr(42) Then
            txtO1Side.Focus()
            e.Handled = True
            Exit Sub
        End If
        If Not IsNumeric(e.KeyChar) AndAlso e.KeyChar <> Chr(8) AndAlso e.KeyChar <> "." Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Refreshes the slip's quantity and amount from the text boxes: both labels are blanked first,
    ''' then filled by whatever parses. If the quantity fails it stays 0, so a valid price gives
    ''' $0.00; if the price fails the amount stays "$".
    ''' </summary>
    Private Sub SetSlipQuantity()
        Try
            Dim quantity As Long = 0
            Dim price As Double = 0
            fSimpleOrderSlip.labQuantityD.Text = ""
            fSimpleOrderSlip.labAmountD.Text = "$"
            Try
                quantity = CLng(txtO1Quantity.Text)
                fSimpleOrderSlip.labQuantityD.Text = Format(quantity, "#,##0")
            Catch ex As Exception
            End Try
            Try
                price = CDbl(txtO1Price.Text)
                fSimpleOrderSlip.labAmountD.Text = "$" & Format(price * quantity, "#,##0.00#")
            Catch ex As Exception
            End Try
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Every quantity change, including the '.' shortcut and the up/down keys, re-totals the slip.
    ''' </summary>
    Private Sub txtO1Quantity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtO1Quantity.TextChanged
        labO1Quantity.ForeColor = Color.Black
        Call SetSlipQuantity()
    End Sub

    Private Sub txtO1Quantity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtO1Quantity.GotFocus
        txtO1Quantity.Focus()

    End Sub

    Private Sub txtO1Quantity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtO1Quantity.LostFocus
        Call SetSlipQuantity()
    End Sub

    ''' <summary>
    ''' A new stock code voids the rest of the order: side, price and quantity are cleared, the type
    ''' goes back to index 0 unless its lock is on, and store is unchecked. This runs on any text
    ''' change, including ones made by code.
    ''' </summary>
    Private Sub txtO1Stock_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtO1Stock.TextChanged
        Try
            txtO1Side.Text = ""
            txtO1Price.Text = ""
            txtO1Quantity.Text = ""
            If Not cbLockType.Checked Then cbbO1Type.SelectedIndex = 0
            cbO1Store.Checked = False
            labO1Stock.ForeColor = Color.Black
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txtO1Stock_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtO1Stock.GotFocus
    End Sub

    ''' <summary>
    ''' '+' and '-' set the side to B or A, and '.' sets A with the net holding as quantity; focus
    ''' then passes through side to price. '*' steps back to account, and otherwise only digits and
    ''' backspace are let through. Setting the side here leaves the stock text unchanged, so the
    ''' clearing handler above does not run.
    ''' </summary>
    Private Sub txtO1Stock_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtO1Stock.KeyPress
        If e.KeyChar = Chr(43) Then
            txtO1Side.Text = "B"
            txtO1Side.Focus()
            txtO1Price.Focus()
            e.Handled = True
        ElseIf e.KeyChar = Chr(45) Then
            txtO1Side.Text = "A"
            txtO1Side.Focus()
            txtO1Price.Focus()
            e.Handled = True
        ElseIf e.KeyChar = Chr(46) Then
            txtO1Side.Text = "A"
            If IsNumeric(txtO1Stock.Text) Then
                txtO1Quantity.Text = SATSws.GetNetQuantity(cbbO1Account.Text, CInt(txtO1Stock.Text))
            Else
                txtO1Quantity.Text = CInt(0)
            End If
            txtO1Side.Focus()
            txtO1Price.Focus()
            e.Handled = True
        ElseIf e.KeyChar = Chr(42) Then
            cbbO1Account.Focus()
            e.Handled = True
        ElseIf Not IsNumeric(e.KeyChar) AndAlso e.KeyChar <> Chr(8) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Leaving the stock box fills the slip's stock, name and on-hand quantity (net holding from
    ''' SATSws, 0 for a non-numeric code) and caches the lot size from field 15. A lot size that
    ''' cannot be read becomes 0, the Integer value of Nothing.
    ''' </summary>
    Private Sub txtO1Stock_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtO1Stock.LostFocus
        Try
            fSimpleOrderSlip.labStockD.Text = txtO1Stock.Text
            fSimpleOrderSlip.labStockNameD.Text = cDCr.getRecord(Nothing, SEHKFeed, txtO1Stock.Text, "320")

            Dim OnHand As Long = 0
            If IsNumeric(txtO1Stock.Text) Then OnHand = SATSws.GetNetQuantity(cbbO1Account.Text, CInt(txtO1Stock.Text))


            fSimpleOrderSlip.labOnHandD.Text = Format(OnHand, "#,##0")

            Try
                lotSize = cDCr.getRecord(Nothing, SEHKFeed, txtO1Stock.Text, "15")

            Catch ex As Exception
                lotSize = Nothing

            End Try

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Clears every field whose lock is off; the account also survives when the global keepAccount
    ''' setting is on.
    ''' </summary>
    Public Sub ResetMe()
        If (Not cbLockAccount.Checked AndAlso Not keepAccount) Then
            cbbO1Account.Text = ""
        End If

        If Not cbLockStock.Checked Then
            ' When the stock text changes here, its TextChanged handler also blanks side, price
            ' and quantity, whatever their locks.
            txtO1Stock.Text = ""
        End If
        If Not cbLockSide.Checked Then txtO1Side.Text = ""
        If Not cbLockPrice.Checked Then txtO1Price.Text = ""
        If Not cbLockQuantity.Checked Then txtO1Quantity.Text = ""
        If Not cbLockType.Checked Then cbbO1Type.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Selects the first unlocked field in entry order (account, stock, side, price, quantity,
    ''' type), skipping exceptionalControl; if none qualifies, exceptionalControl itself is
    ''' selected. Example: account locked and stock passed in selects side.
    ''' </summary>
    Public Sub FocusNextField(Optional ByVal exceptionalControl As Control = Nothing)
        Try
            If Not cbLockAccount.Checked AndAlso Not exceptionalControl Is cbbO1Account Then
                cbbO1Account.Select()
            ElseIf Not cbLockStock.Checked AndAlso Not exceptionalControl Is txtO1Stock Then
                txtO1Stock.Select()
            ElseIf Not cbLockSide.Checked AndAlso Not exceptionalControl Is txtO1Side Then
                txtO1Side.Select()
            ElseIf Not cbLockPrice.Checked AndAlso Not exceptionalControl Is txtO1Price Then
                txtO1Price.Select()
            ElseIf Not cbLockQuantity.Checked AndAlso Not exceptionalControl Is txtO1Quantity Then
                txtO1Quantity.Select()
            ElseIf Not cbLockType.Checked AndAlso Not exceptionalControl Is cbbO1Type Then
                cbbO1Type.Select()
            Else
                exceptionalControl.Select()
            End If
        Catch ex As Exception
            writeError("FocusNextField - " & ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' Stored orders skip validation entirely; live orders are validated, checked for selling more
    ''' than is held, then sent straight through submitOrder or shown on the slip for confirmation.
    ''' </summary>
    Private Sub processOrder()
        Try
            If cbO1Store.Checked Then
                ' A stored order keeps the raw texts plus the "F" flag; cSOrd.Add returns an entry
                ' whose key is listed in the stored-orders control, and the form then resets as
                ' after a successful submit.
                Dim attr() As String = {cbbO1Account.Text, txtO1Stock.Text, txtO1Price.Text, txtO1Quantity.Text, txtO1Side.Text, cbbO1Type.Text, "F"}
                fSimpleStore.CtlStoredOrder1.AddOrder(cSOrd.Add(attr).key)
                Call ResetMe()
                FocusNextField()
                Exit Sub
            End If

            ' isValidOrder shows its own message and focuses the bad field, so False here just
            ' stops.
            If Not isValidOrder(txtO1Side.Text) Then
                Exit Sub
            End If

            Dim lastPrice As Double

            Dim price As Double = CDbl(txtO1Price.Text)
            Dim qty As Double = CDbl(txtO1Quantity.Text)
            Dim side As String = txtO1Side.Text
            Dim stock As String = txtO1Stock.Text

            Dim stickToAO As Boolean = False ' sticky ao on
            Dim dsicountDSI As Boolean = False ' discount dsi
            Dim tradeLimitCheck As Boolean = False

            Dim netQty As Long = 0 ' total qty in position
            Dim isLastPrice As Boolean = False

            ' Same last-price substitution as the slip refresh; price is restored to 0 afterwards
            ' so a zero-price order still reaches the slip and submitOrder as zero.
            If price = 0 Then
                lastPrice = CDbl(Split(SATSws.GetLastPrice(CInt(txtO1Stock.Text)), "~:~")(0))
                price = lastPrice
                isLastPrice = True
            End If
            Try
                tradeLimitCheck = (checkTradeLimit AndAlso TradeLimit < (price * qty))
            Catch ex As Exception


            End Try

            If isLastPrice Then price = 0

            Try
                If IsNumeric(txtO1Stock.Text) Then netQty = SATSws.GetNetQuantity(cbbO1Account.Text, CInt(txtO1Stock.Text))
                ' A sell ("A") of more than the net holding needs a permission letter: "D" sets
                ' stickToAO and "N" sets dsicountDSI. Example: holding 2000 and selling 4000 with
                ' "D" present flags stickToAO; with neither letter the order is refused with a
                ' warning.
                stickToAO = ((side = "A") AndAlso ((permission.IndexOf("D") <> -1) AndAlso netQty < qty))
                dsicountDSI = ((side = "A") AndAlso ((permission.IndexOf("N") <> -1) AndAlso netQty < qty))

                If side = "A" And permission.IndexOf("D") = -1 And permission.IndexOf("N") = -1 AndAlso netQty < qty Then
                    Msgbox(Me, lDSINotChecked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
            Catch ex As Exception
                ' Without the holding, a sell cannot be checked against it and is not sent.
                If side = "A" Then
                    writeError("ProcessOrder net quantity - " & ex.Message, False)
                    Msgbox(Me, lmiscError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
            End Try

            ' Any flag, or the global orderReconfirm setting, routes the order to the slip with
            ' the computed values; otherwise submitOrder is called with the text values and fixed
            ' option letters.
            If orderReconfirm OrElse tradeLimitCheck OrElse stickToAO OrElse dsicountDSI Then
                Call fSimpleOrderSlip.Show(cbbO1Account.Text, CInt(txtO1Stock.Text), price, qty, side, cbbO1Type.Text, netQty, stickToAO, tradeLimitCheck, False, Me)
            Else
                If submitOrder(cbbO1Account.Text, txtO1Stock.Text, CDbl(txtO1Price.Text), CLng(txtO1Quantity.Text), txtO1Side.Text, cbbO1Type.Text, "", userID, "F", "N", "N", "N", "B", "N") Then
                    ' On success the unlocked fields clear and focus moves on; on failure focus
                    ' returns to the type box so Enter can resend.
                    ResetMe()
                    FocusNextField()
                Else
                    Me.Focus() ' On Top
                    cbbO1Type.Select()
                End If
            End If
        Catch ex As Exception
            Dim aeCode As String = ""
            ' The log line packs every field text, the operating account's AE code when one
            ' exists, and userID in brackets.
            If Not IsNothing(operatingAcct) Then aeCode = operatingAcct.AECode
            writeError("ProcessOrder" & ex.Message & "[" & cbbO1Account.Text & txtO1Stock.Text & txtO1Price.Text & txtO1Quantity.Text & txtO1Side.Text & cbbO1Type.Text & aeCode & userID & "]", False)
        End Try


    End Sub

    ''' <summary>
    ''' Checks code, price, quantity, account and spread in that order, stopping at the first
    ''' failure after a warning that reddens the caption, clears the field and focuses it. Returns
    ''' True when all pass or when the operator confirms a spread warning.
    ''' </summary>
    Private Function isValidOrder(ByVal side As String) As Boolean

        Dim code As String = txtO1Stock.Text
        Dim priceLimitHigh As Double = 0
        Dim priceLimitLow As Double = 0
        ' This local lot size and the limit price are read from cDCr for this code (fields 15 and
        ' 5), separately from the form's lotSize field.
        Dim lotSize As Integer = 0
        Dim qty As Integer = 0
        Dim type As String = cbbO1Type.Text
        If Not isValidCode(code) Then
            Msgbox(Me, lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            labO1Stock.ForeColor = Color.Red
            txtO1Stock.Clear()
            txtO1Stock.Focus()
            Return False
        End If

        If CStr(cDCr.getRecord(Nothing, SEHKFeed, code, "15")) = "" Then
            lotSize = 0
        Else
            lotSize = cDCr.getRecord(Nothing, SEHKFeed, code, "15")
        End If
        If CStr(cDCr.getRecord(Nothing, SEHKFeed, code, "5")) = "" Then
            priceLimitHigh = 0
        Else
            priceLimitHigh = CDbl(cDCr.getRecord(Nothing, SEHKFeed, code, "5"))
        End If

        ' If either is zero or blank, both come from GetLastPrice: part 0 becomes priceLimitHigh
        ' and part 1 the lot size, which is written back to cDCr under field 15 for later lookups.
        If IsNothing(priceLimitHigh) OrElse priceLimitHigh = 0 OrElse IsNothing(lotSize) OrElse lotSize = 0 Then
            Dim lastPrice As String = SATSws.GetLastPrice(CInt(code))
            Dim array() As String = Split(lastPrice, "~:~")
            priceLimitHigh = CDbl(array(0))
            lotSize = CInt(array(1))
            Call cDCr.putRecord(0, SEHKFeed, code, "15", lotSize)
        End If

        Try
            If Not IsNumeric(txtO1Price.Text) Then
                Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                labO1Price.ForeColor = Color.Red
                txtO1Price.Clear()
                txtO1Price.Focus()
                Return False
            Else
                priceLimitLow = CDbl(txtO1Price.Text)
            End If
            ' Stored orders skip the price rules; otherwise a type text of "A" needs a price of
            ' exactly 0 and any other type a price above 0.
            If Not cbO1Store.Checked Then
                If type <> "A" AndAlso priceLimitLow <= 0 Then
                    Msgbox(Me, lpriceTooSmall(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    labO1Price.ForeColor = Color.Red
                    txtO1Price.Clear()
                    txtO1Price.Focus()
                    Return False
                ElseIf type = "A" AndAlso priceLimitLow <> 0 Then
                    Msgbox(Me, lpriceMustZeroAO(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    labO1Price.ForeColor = Color.Red
                    txtO1Price.Clear()
                    txtO1Price.Focus()
                    Return False
                End If
            End If

        Catch ex As Exception

            Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            labO1Price.ForeColor = Color.Red
            txtO1Price.Clear()
            txtO1Price.Focus()
            Return False

        End Try

        ' check qty
        Try
            ' CInt rounds, so comparing with CDbl rejects fractions: "1000.5" gives 1000 against
            ' 1000.5 and is reported as not an integer, like non-numeric text.
            qty = CInt(txtO1Quantity.Text)
            If CDbl(txtO1Quantity.Text) <> qty Then Throw New InvalidCastException()

            ' Quantity must be at least one lot and a whole number of lots: with a lot of 1000,
            ' 500 is too small and 1500 is an odd lot (remainder 500).
            If qty < lotSize Then
                Msgbox(Me, lquantityTooSmall(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                labO1Quantity.ForeColor = Color.Red
                txtO1Quantity.Clear()
                txtO1Quantity.Focus()
                Return False
            ElseIf (qty Mod lotSize) <> 0 Then
                Msgbox(Me, loddLot(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                labO1Quantity.ForeColor = Color.Red
                txtO1Quantity.Clear()
                txtO1Quantity.Focus()
                Return False
            End If

        Catch ex As Exception
            Msgbox(Me, lquantityMustBeInteger(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            labO1Quantity.ForeColor = Color.Red
            txtO1Quantity.Clear()
            txtO1Quantity.Focus()
            Return False
        End Try

        Try
            ' AndAlso binds tighter than OrElse. So the account fails when there is no operating
            ' account and, for user types 3 or 0, GetAcctDetails2 returns empty; it also fails
            ' when, for user types 2 or 1, cAct has no such account. A lookup error rejects the
            ' account too, with no message.
            If IsNothing(operatingAcct) AndAlso ((userType = 3 OrElse userType = 0) AndAlso SATSws.GetAcctDetails2(cbbO1Account.Text) = "") OrElse (userType = 2 OrElse userType = 1) AndAlso IsNothing(cAct.getAccount(cbbO1Account.Text)) Then
                Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                labO1Account.ForeColor = Color.Red
                cbbO1Account.Text = ""
                cbbO1Account.Focus()
                Return False
            End If
        Catch ex As Exception
            labO1Account.ForeColor = Color.Red
            cbbO1Account.Text = ""
            cbbO1Account.Focus()
            Return False
        End Try

        Try
            Dim content As String = ""

            ' Only non-"A" types are tested against the spread limit, using the limit price found
            ' above and the typed price; each failure adds a line for the confirmation dialog.
            If type <> "A" Then

                ' Spread Limit
                If checkSpreadLimit Then
                    If Not inSpreadLimit(priceLimitHigh, CDbl(txtO1Price.Text), side) Then
                        content &= loverSpreadLimit(langCode) & vbCrLf
                    End If
                End If
            End If

            ' With messages collected, the result is the operator's answer in fOrderPriceConfirm;
            ' with none, validation passes. An error in this step is logged and also lets the
            ' order pass.
            If content <> "" Then
                Call fOrderPriceConfirm.setContent(content, code, CStr(priceLimitLow), CStr(qty), side)
                Call fOrderPriceConfirm.ShowDialog(Me)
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

    ''' <summary>
    ''' Up or keypad '+' adds one lot and Down or keypad '-' removes one, using the form's lotSize.
    ''' Example: "3,000" with a lot of 1000 is 3 lots; Up gives "4,000" while 3 is below
    ''' maxOrderLot, and Down gives "2,000". Down never goes below one lot, and Enter moves to the
    ''' type box.
    ''' </summary>
    Private Sub txtO1Quantity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtO1Quantity.KeyDown
        Try
            Dim qtyInLot As Integer = 0
            Try
                If Not txtO1Quantity.Text = "" Then
                    qtyInLot = CLng(txtO1Quantity.Text.Replace(",", "")) \ lotSize
                End If
            Catch ex As Exception

            End Try
            If e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Add Then  'Up Arrow Key pressed...
                If qtyInLot < maxOrderLot Then
                    txtO1Quantity.Text = Format((qtyInLot + 1) * lotSize, "#,##0")
                End If
                txtO1Quantity.Select(txtO1Quantity.Text.Length - 1, 1)
            ElseIf e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Subtract Then  'Down Arrow Key pressed...
                If qtyInLot > 1 Then
                    txtO1Quantity.Text = Format((qtyInLot - 1) * lotSize, "#,##0")
                End If
                txtO1Quantity.Select(txtO1Quantity.Text.Length - 1, 1)
            ElseIf e.KeyCode = Keys.Enter Then
                cbbO1Type.Focus()
            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Up/'+' and Down/'-' move the price by one spread step from cSpd for the current price;
    ''' non-numeric text raises an error that is ignored, leaving the price as it was. Enter moves
    ''' to quantity.
    ''' </summary>
    Private Sub txtO1Price_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtO1Price.KeyDown
        Try
            If e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Add Then  'Up Arrow Key pressed...
                txtO1Price.Text = CDbl(txtO1Price.Text) + cSpd.getUpSpread(CDbl(txtO1Price.Text))
                txtO1Price.Select(txtO1Price.Text.Length - 1, 1)
            ElseIf e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Subtract Then  'Down Arrow Key pressed...
                txtO1Price.Text = CDbl(txtO1Price.Text) - cSpd.getDownSpread(CDbl(txtO1Price.Text))
                txtO1Price.Select(txtO1Price.Text.Length - 1, 1)
            ElseIf e.KeyCode = Keys.Enter Then
                txtO1Quantity.Focus()
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub txtO1Stock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtO1Stock.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtO1Side.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next field, skipping the account box, and then resolves the typed
    ''' account.
    ''' </summary>
    Private Sub cbbO1Account_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbO1Account.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.FocusNextField(cbbO1Account)
            GetAcct(cbbO1Account.Text)
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Counterpart of SetSlipQuantity for the price: blanks price and amount, fills the price if it
    ''' parses and the amount if the quantity also parses; a bad price leaves 0, so a valid quantity
    ''' shows $0.00.
    ''' </summary>
    Private Sub SetSlipPrice()
        Try
            Dim price As Double = 0
            Dim quantity As Long = 0
            fSimpleOrderSlip.labPriceD.Text = ""
            fSimpleOrderSlip.labAmountD.Text = "$"
            Try
                price = CDbl(txtO1Price.Text)
                fSimpleOrderSlip.labPriceD.Text = Format(price, "#,##0.00#")
            Catch ex As Exception
            End Try
            Try
                quantity = CLng(txtO1Quantity.Text)
                fSimpleOrderSlip.labAmountD.Text = "$" & Format(price * quantity, "#,##0.00#")
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtO1Price_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtO1Price.LostFocus
        Call SetSlipPrice()


    End Sub

    Private Sub txtO1Side_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtO1Side.LostFocus
        fSimpleOrderSlip.SetBackColor(txtO1Side.Text)


    End Sub

    Private Sub cbbO1Type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbO1Type.SelectedIndexChanged
        labO1Type.ForeColor = Color.Black

    End Sub

    Private Sub cbbO1Type_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbO1Type.LostFocus
    End Sub

    ''' <summary>
    ''' Escape anywhere on the form clears unlocked fields, refocuses and is consumed; other dialog
    ''' keys get the default handling.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            ResetMe()
            FocusNextField()
            Return True
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Image 1 shows a closed lock and image 0 an open one; a sender that is not a CheckBox is
    ''' ignored.
    ''' </summary>
    Private Sub ChangeLockImage(ByVal sender As Object)
        Try
            Dim cb As CheckBox = CType(sender, CheckBox)
            If cb.Checked = True Then
                cb.ImageIndex = 1
            Else
                cb.ImageIndex = 0
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' True only when the account, price, quantity, side and stock locks are all on; the type lock
    ''' is not counted.
    ''' </summary>
    Private Function isAllLockLocked() As Boolean
        If cbLockAccount.Checked AndAlso cbLockPrice.Checked AndAlso cbLockQuantity.Checked AndAlso cbLockSide.Checked AndAlso cbLockStock.Checked Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Turning on the fifth of these locks is undone with a message. Setting Checked to False
    ''' re-enters this handler, which then takes the else branch and updates the image. The account
    ''' lock also writes keepAccount and the settings checkbox, with actionLock set so GetAcct
    ''' ignores account events meanwhile.
    ''' </summary>
    Private Sub cbLockAccount_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLockAccount.CheckedChanged
        If isAllLockLocked() Then
            cbLockAccount.Checked = False
            Msgbox(Me, lallLockLocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Else
            keepAccount = cbLockAccount.Checked
            actionLock = True
            fSimpleSetting.CtlSetting1.cbKeepAccount.Checked = keepAccount
            actionLock = False
            ChangeLockImage(sender)

        End If

    End Sub

    ''' <summary>
    ''' Same guard as the account lock, without the keepAccount update; the side, price and quantity
    ''' locks follow the same pattern.
    ''' </summary>
    Private Sub cbLockStock_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLockStock.CheckedChanged
        If isAllLockLocked() Then
            cbLockStock.Checked = False
            Msgbox(Me, lallLockLocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Else
            ChangeLockImage(sender)
        End If

    End Sub

    Private Sub cbLockSide_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLockSide.CheckedChanged
        If isAllLockLocked() Then
            cbLockSide.Checked = False
            Msgbox(Me, lallLockLocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Else
            ChangeLockImage(sender)
        End If
    End Sub

    Private Sub cbLockPrice_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLockPrice.CheckedChanged
        If isAllLockLocked() Then
            cbLockPrice.Checked = False
            Msgbox(Me, lallLockLocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Else
            ChangeLockImage(sender)
        End If

    End Sub

    Private Sub cbLockQuantity_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLockQuantity.CheckedChanged
        If isAllLockLocked() Then
            cbLockQuantity.Checked = False
            Msgbox(Me, lallLockLocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Else
            ChangeLockImage(sender)
        End If
    End Sub

    ''' <summary>
    ''' The type lock is never refused, as isAllLockLocked ignores it.
    ''' </summary>
    Private Sub cbLockType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLockType.CheckedChanged
        ChangeLockImage(sender)
    End Sub

    ''' <summary>
    ''' An orange-red checkbox marks the order as one to be stored rather than sent.
    ''' </summary>
    Private Sub cbO1Store_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbO1Store.CheckedChanged
        Try
            Dim chb As CheckBox = CType(sender, CheckBox)
            Dim c As Color
            If chb.Checked Then
                c = Color.OrangeRed
            Else
                c = DefaultBackColor
            End If
            chb.BackColor = c
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Outside the maximized state, the order book and slip copy this form's window state, so they
    ''' minimize and restore along with it.
    ''' </summary>
    Protected Overrides Sub OnLayout(ByVal levent As System.Windows.Forms.LayoutEventArgs)
        MyBase.OnLayout(levent)
        Try
            If Me.WindowState <> FormWindowState.Maximized Then


                If Not IsNothing(fSimpleOrderBook) Then
                    fSimpleOrderBook.WindowState = Me.WindowState
                End If
                If Not IsNothing(fSimpleOrderSlip) Then
                    fSimpleOrderSlip.WindowState = Me.WindowState
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' '*' steps back to price.
    ''' </summary>
    Private Sub txtO1Quantity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtO1Quantity.KeyPress
        If e.KeyChar = Chr(42) Then
            txtO1Price.Focus()
            e.Handled = True

        End If
    End Sub


    Private Sub cbbO1Account_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbO1Account.GotFocus

    End Sub

    Private Sub txtO1Side_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtO1Side.GotFocus

    End Sub

    ''' <summary>
    ''' Clicking the account caption opens the accounts list, owned by this form.
    ''' </summary>
    Private Sub labO1Account_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labO1Account.Click
        fAccounts.Show(Me)
        fAccounts.BringToFront()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread through SynchronizingObject and starts setOperatingAccount
    ''' asynchronously with the current account text, without GetAcct's empty or actionLock checks.
    ''' </summary>
    Private Sub tmrChangeAccount_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmrChangeAccount.Elapsed
        Try
            Dim changeAccount As _setOperatingAccount = AddressOf setOperatingAccount
            changeAccount.BeginInvoke(cbbO1Account.Text, OperatingAccountType.OrderAccount, Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Starts setOperatingAccount for accode through BeginInvoke so the form is not blocked, and
    ''' puts the code on the active slot's button. Skipped while actionLock is set or the account
    ''' box is empty; errors are ignored.
    ''' </summary>
    Public Sub GetAcct(ByVal accode As String)
        If cbbO1Account.Text <> "" AndAlso Not actionLock Then

            Try
                Dim changeAccount As _setOperatingAccount = AddressOf setOperatingAccount
                changeAccount.BeginInvoke(accode, OperatingAccountType.OrderAccount, Nothing, Nothing)

                If Me.rbtnF8.Checked Then
                    rbtnF8.Text = "[F8] " & accode
                Else
                    rbtnF9.Text = "[F9] " & accode
                End If


            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Enter on the store checkbox processes the order just as Enter on the type box does.
    ''' </summary>
    Private Sub cbO1Store_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbO1Store.KeyDown
        If e.KeyCode = Keys.Enter Then
            processOrder()
        End If
    End Sub

    ''' <summary>
    ''' Result handler for orders confirmed on the slip, matching the direct path: on success the
    ''' unlocked fields clear and focus moves on; on failure focus returns to the type box.
    ''' </summary>
    Public Sub OrderSubmitCallback(ByVal success As Boolean, Optional ByVal StoredOrderKey As Object = Nothing) Implements iOrderInputer.OrderSubmitCallback
        If success Then
            ResetMe()
            FocusNextField()
            Me.Focus() ' On Top
        Else
            Me.Focus()
            cbbO1Type.Select()
        End If
    End Sub

    ''' <summary>
    ''' Picking a list item resolves that account and moves focus past the account box.
    ''' </summary>
    Private Sub cbbO1Account_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbO1Account.SelectionChangeCommitted
        GetAcct(cbbO1Account.SelectedItem)
        FocusNextField(cbbO1Account)
    End Sub

End Class
