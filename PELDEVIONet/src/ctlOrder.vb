' Provides an order-entry panel for one securities order: an account, a stock code, a price, a
' quantity and an order type, with Buy, Sell and "sell net" buttons. When the stock changes,
' setStock loads the lot size from the SEHKFeed record and rebuilds the quick-quantity grid, and
' the price is filled from the feed or from the SATSws service. Grid clicks, arrow buttons and
' lost-focus handlers keep the quantity in whole lots. Buy and Sell either store the order,
' validate it and send it to a confirmation form, or submit it directly and reset the panel.
' Account lookups run asynchronously; a click made while a lookup is pending is replayed by
' setOperatingAccountCallback once the account arrives.
Imports C1.Win.C1FlexGrid

''' <summary>
''' Implements iRequester so feed status updates reach updateCallback, iSetText for language
''' switching, and iOrderInputer so a confirmation form can report the submit result back through
''' OrderSubmitCallback.
''' </summary>
Public Class ctlOrder
    Inherits System.Windows.Forms.UserControl
    Implements iRequester
    Implements iSetText
    Implements iOrderInputer

    ''' <summary>
    ''' Shares per lot for the current stock, read from field 15 of its SEHKFeed record; 0 means no
    ''' stock is loaded. Every lot rounding divides by it.
    ''' </summary>
    Private lotSize As Integer = 0

    ''' <summary>
    ''' Current quantity expressed in lots; the quantity handlers update it whenever they rewrite
    ''' txtQty.
    ''' </summary>
    Private lot As Integer = 0
    ''' <summary>
    ''' Code accepted by setStock; empty when no stock is loaded. setStock compares against it to
    ''' tell whether the stock really changed.
    ''' </summary>
    Private stkCode As String = ""

    ''' <summary>
    ''' Price to restore when the auction type is unchecked; setPrice also writes it, so a price set
    ''' while the box is disabled appears once it is enabled again.
    ''' </summary>
    Private priceBak As String = ""

    ''' <summary>
    ''' Set when a Buy or Sell click failed only because the account was still downloading, so
    ''' setOperatingAccountCallback can replay that click.
    ''' </summary>
    Private btnBuyClicked As Boolean = False
    Private btnSellClicked As Boolean = False

    ''' <summary>
    ''' True while a lookup started by GetAcct is pending; it lets setOperatingAccountCallback tell
    ''' that this panel asked for the account and should report a failed lookup.
    ''' </summary>
    Private initiateByMe As Boolean = False
    Public Event StockChanged(ByVal code As String)
    Public Event AccountLockChanged(ByVal keepAccount As Boolean)

    ''' <summary>
    ''' Carries the key returned by cSOrd.Add when an order is stored instead of submitted.
    ''' </summary>
    Public Event OrderStored(ByVal key As Integer)

    Private Sub ctlOrder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Gives the type label and the four type radio buttons one fifth of the control's width
        ' each.
        Me.labType.Width = Me.Width / 5
        Me.rbtnE.Width = Me.Width / 5
        Me.rbtnI.Width = Me.Width / 5
        Me.rbtnS.Width = Me.Width / 5
        Me.rbtnA.Width = Me.Width / 5

        Dim i As Integer
        For i = 0 To c1fgQty.Cols.Count - 1
            ' Splits 98 percent of the width evenly over the grid columns, leaving a little margin
            ' for the border.
            c1fgQty.Cols(i).Width = Me.Width * 0.98 / c1fgQty.Cols.Count
        Next
        setQtyList()

        Me.rbtnE.Checked = True
        Me.btnBuy.BackColor = COLOR_BID
        Me.btnSell.BackColor = COLOR_ASK
        Me.btnClear.BackColor = COLOR_ASK


        Me.cbStore.Checked = False
        ' Registers this control as the requester for feed field 2 on each source; the STATUS
        ' updates from these subscriptions drive the warning labels in updateCallback.
        If Not IsNothing(cDCr) Then
            Dim fids() As Integer = {2}
            cDCr.request(Me, SEHKFeed, 5, fids)
            cDCr.request(Me, STKADV, "All", fids)
            If periodType <> 1 Then
                cDCr.request(Me, MAIADV, "All", fids)
            End If
            cDCr.request(Me, "HKFEFeed", "HSI_INDEX", fids)
        End If
        Me.labO.Hide()
        Me.labS.Hide()
        Me.labF.Hide()
        Me.labW.Hide()
        Me.labWDS.Hide()

        Me.labAcct.Checked = keepAccount
        ' Calls the lost-focus handler directly so the account already in the box is downloaded
        ' when the panel loads.
        Me.cbbAccount_LostFocus(Me, New System.EventArgs)

        If periodType = 1 Then
            Me.rbtnA.Hide()
            Me.rbtnS.Hide()
            Me.rbtnI.Hide()
        End If
    End Sub
    ''' <summary>
    ''' Reloads every caption from the language tables indexed by langcode; the order type captions
    ''' are not set here.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        Me.labStk.Text = lstock(langcode)
        Me.labAcct.Text = laccount(langcode)
        Me.labAmt.Text = lamount(langcode)
        Me.labPrc.Text = lprice(langcode)
        Me.labQty.Text = lquantity(langcode)
        Me.btnBuy.Text = lbid(langcode)
        Me.btnSell.Text = lask(langcode)
        Me.btnClear.Text = lsellNet(langcode)
        Me.btnAcctS.Text = lsearch(langcode)
        Me.btnStockS.Text = lsearch(langcode)
        Me.cbStore.Text = lstore(langcode)
    End Sub

    ''' <summary>
    ''' The MouseEnter and MouseLeave pairs below highlight a type radio button in yellow while the
    ''' pointer is over it.
    ''' </summary>
    Private Sub rbtnA_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnA.MouseEnter
        rbtnA.ForeColor = Color.Yellow
    End Sub

    Private Sub rbtnA_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnA.MouseLeave
        rbtnA.ForeColor = Color.Black
    End Sub

    Private Sub rbtnE_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnE.MouseEnter
        rbtnE.ForeColor = Color.Yellow
    End Sub

    Private Sub rbtnE_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnE.MouseLeave
        rbtnE.ForeColor = Color.Black
    End Sub

    Private Sub rbtnI_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnI.MouseEnter
        rbtnI.ForeColor = Color.Yellow
    End Sub

    Private Sub rbtnI_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnI.MouseLeave
        rbtnI.ForeColor = Color.Black
    End Sub

    Private Sub rbtnS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnS.MouseEnter
        rbtnS.ForeColor = Color.Yellow
    End Sub

    Private Sub rbtnS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnS.MouseLeave
        rbtnS.ForeColor = Color.Black
    End Sub
    Private Sub rbtnE_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnE.CheckedChanged
        ' actionLock suppresses these handlers while other code changes controls programmatically.
        If actionLock Then Exit Sub
        If rbtnE.Checked Then
            labType.Text = rbtnE.Text
        End If
    End Sub

    ''' <summary>
    ''' Type A sends a price of zero, so the price box is disabled and shows "0.00". The price typed
    ''' before is kept in priceBak and restored when the user picks another type. isValidInput
    ''' enforces the same zero-price rule.
    ''' </summary>
    Private Sub rbtnA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnA.CheckedChanged
        If actionLock Then Exit Sub
        If rbtnA.Checked Then
            labType.Text = rbtnA.Text
            txtPrice.Enabled = False
            priceBak = txtPrice.Text
            txtPrice.Text = "0.00"
        Else
            txtPrice.Enabled = True
            txtPrice.Text = priceBak
        End If
    End Sub

    Private Sub rbtnI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnI.CheckedChanged
        If actionLock Then Exit Sub
        If rbtnI.Checked Then
            labType.Text = rbtnI.Text
        End If
    End Sub

    Private Sub rbtnS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnS.CheckedChanged
        If actionLock Then Exit Sub
        If rbtnS.Checked Then
            labType.Text = rbtnS.Text
        End If
    End Sub

    ''' <summary>
    ''' Fills the 2x5 quick-quantity grid from the ten quickQty entries (row*5+col). An entry is an
    ''' optional marker ("+", "-", "*" or "$"), a number, and an optional K or M multiplier. Entries
    ''' with no marker or with "+" or "-" count in lots and are multiplied by lotSize. Entries with
    ''' "*" or "$" are absolute share counts or money amounts. Example with lotSize 500: "+2" gives
    ''' 1000 and shows "+1K", "$50K" shows "$50K", and "*3K" shows "*3K".
    ''' </summary>
    Public Sub setQtyList()
        Try
            Dim row As Integer
            For row = 0 To 1
                Dim col As Integer
                For col = 0 To 4
                    Try
                        ' With no stock loaded there is no lot size to scale by, so every cell
                        ' shows 0.
                        If stkCode = "" Then
                            c1fgQty.Item(row, col) = 0
                            Continue For
                        End If

                        Dim entry As String = quickQty(row * 5 + col)

                        Dim prefix As String = entry.Substring(0, 1)
                        Dim suffix As String = entry.Substring(entry.Length - 1, 1).ToUpper()
                        Dim numText As String

                        ' Strips a leading marker and a trailing K or M to leave the number. A
                        ' leading digit means there is no marker, and a trailing digit means there
                        ' is no multiplier.
                        If Not IsNumeric(prefix) Then
                            numText = entry.Substring(1)
                        Else
                            numText = entry.Substring(0)
                        End If

                        If Not IsNumeric(suffix) Then
                            numText = numText.Substring(0, numText.Length - 1)
                        End If
                        If IsNumeric(numText) Then
                            Dim amount As Double = CDbl(numText)

                            ' Any first character outside the four markers is dropped from the
                            ' display, and the value is read as a lot count. Example: "10" with
                            ' lotSize 1000 gives 10000, shown as "10K".
                            If prefix <> "+" And prefix <> "-" And prefix <> "*" And prefix <> "$" Then
                                prefix = ""
                                amount = amount * lotSize
                            ElseIf prefix <> "$" And prefix <> "*" Then
                                If prefix = "+" Or prefix = "-" Then
                                    amount = amount * lotSize
                                End If
                            End If

                            If suffix <> "K" And suffix <> "M" Then
                                suffix = ""
                            Else
                                If suffix = "K" Then
                                    amount *= 1000
                                ElseIf suffix = "M" Then
                                    amount *= 1000000
                                End If
                            End If

                            ' Re-expresses the full amount with the largest fitting unit, keeping
                            ' up to three decimals. Example: 2500 shows "2.5K" and 1250000 shows
                            ' "1.25M".
                            If amount >= 1000000 Then
                                numText = Format(amount / 1000000, "#,##0.###")
                                suffix = "M"
                            ElseIf amount >= 1000 Then
                                numText = Format(amount / 1000, "#,##0.###")
                                suffix = "K"
                            Else
                                numText = Format(amount, "#,##0.###")
                                suffix = ""
                            End If
                            c1fgQty.Item(row, col) = prefix + numText + suffix
                        Else
                            c1fgQty.Item(row, col) = 0
                        End If
                    Catch ex As Exception
                        c1fgQty.Item(row, col) = 0
                        writeError("setQtyList:Looping - " & ex.Message, False)

                    End Try
                Next
            Next
        Catch ex As Exception
            writeError("setQtyList - " & ex.Message, False)

        End Try
    End Sub

    ''' <summary>
    ''' Only handles connection STATUS updates; other keys are ignored. fid 1 means the feed is
    ''' connected and its warning label is hidden. Any other fid shows the label in red and puts the
    ''' third dot-separated segment of the configured address into labWDS. Each feed controls its
    ''' own label, but all of them share labWDS.
    ''' </summary>
    Public Sub updateCallback(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String) Implements iRequester.updateCallback

        ' Errors are skipped so that a late callback, for example one arriving while the control
        ' is closing, cannot throw into the feeder.
        On Error Resume Next

        If IsDisposed Then Exit Sub
        If IsNothing(Handle) Then Exit Sub

        If key = "STATUS" Then
            If feeder = STKADV Then
                If fid = 1 Then
                    'Step to here means connected.
                    Me.labO.Visible = False
                    Me.labWDS.Visible = False
                Else
                    Me.labO.BackColor = COLOR_WARNING_RED
                    Me.labO.Visible = True
                    Dim s() As String = Split(STKADVIP, ".")
                    Me.labWDS.Text = s(2)
                    Me.labWDS.Visible = True
                End If
            ElseIf feeder = SEHKFeed Then
                If fid = 1 Then
                    'Step to here means connected.
                    Me.labS.Visible = False
                    Me.labWDS.Visible = False
                Else
                    Me.labS.BackColor = COLOR_WARNING_RED
                    Me.labS.Visible = True
                    Dim s() As String = Split(SEHKFeedIP, ".")
                    Me.labWDS.Text = s(2)
                    Me.labWDS.Visible = True
                End If
            ElseIf feeder = "HKFEFeed" Then
                If fid = 1 Then
                    'Step to here means connected.
                    Me.labF.Visible = False
                    Me.labWDS.Visible = False
                Else
                    Me.labF.BackColor = COLOR_WARNING_RED
                    Me.labF.Visible = True
                    Dim s() As String = Split(SEHKFeedIP, ".")
                    Me.labWDS.Text = s(2)
                    Me.labWDS.Visible = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns the clicked quick-quantity cell into a share quantity. The multiplier is expanded
    ''' first, then the cell's marker chooses the rule, and the result is written to txtQty and lot.
    ''' "$" divides the amount by the value of one lot and keeps whole lots. Example: "$50K" at
    ''' price 2.5 with lotSize 1000 gives 50000 \ 2500 = 20 lots, which is 20,000. "*" rounds down
    ''' to whole lots. "+" and "-" adjust the current quantity. A cell with no marker is used as it
    ''' stands.
    ''' </summary>
    Private Sub c1fgQty_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgQty.Click
        Try
            ' A disabled quantity box means the quantity cannot be edited, so grid clicks are
            ' ignored.
            If Not txtQty.Enabled Then Exit Sub
            Dim cellText As String = Me.c1fgQty.Selection.DataDisplay
            ' The markers are removed only to read the number; the marker is then found again in
            ' cellText.
            Dim numText As String = cellText.Replace("$", "").Replace("+", "").Replace("-", "").Replace("*", "")
            Dim qty As Double = 0

            If numText.IndexOf("K") <> -1 Then
                numText = numText.Replace("K", "")
                If IsNumeric(numText) Then
                    qty = CDbl(numText) * 1000
                End If
            ElseIf numText.IndexOf("M") <> -1 Then
                numText = numText.Replace("M", "")
                If IsNumeric(numText) Then
                    qty = CDbl(numText) * 1000000
                End If
            Else
                If IsNumeric(numText) Then
                    qty = CDbl(numText)
                End If
            End If

            If cellText.IndexOf("$") <> -1 Then
                Dim amount As Double = qty
                Dim lotValue As Double

                If IsNumeric(Me.txtPrice.Text) Then
                    If CDbl(txtPrice.Text) > 0 Then
                        If lotSize > 0 Then
                            lotValue = CDbl(Me.txtPrice.Text) * lotSize
                            ' Whole lots the amount can buy at the current price. A missing, zero
                            ' or non-numeric price, or an unknown lot size, gives 0.
                            qty = (CLng(amount) \ CLng(lotValue)) * lotSize
                        Else
                            qty = 0
                        End If
                    Else
                        qty = 0
                    End If
                Else
                    qty = 0
                End If
            ElseIf cellText.IndexOf("*") <> -1 Then
                If lotSize > 0 Then
                    ' Example: "*3K" with lotSize 500 gives 3000 \ 500 = 6 lots, which is 3,000.
                    qty = (CLng(qty) \ lotSize) * lotSize
                Else
                    qty = 0
                End If
            ElseIf cellText.IndexOf("+") <> -1 Then
                If IsNumeric(Me.txtQty.Text) Then
                    ' Adds to the quantity already typed, capped at maxOrderLot lots. Example:
                    ' "+1K" with 2,000 already typed gives 3,000 unless the cap is lower.
                    qty = Math.Min(qty + CDbl(Me.txtQty.Text), maxOrderLot * lotSize)
                Else
                    qty = 0
                End If

            ElseIf cellText.IndexOf("-") <> -1 Then
                If IsNumeric(Me.txtQty.Text) Then
                    ' Subtracts from the typed quantity but never goes below zero.
                    qty = Math.Max(CDbl(Me.txtQty.Text) - qty, 0)
                Else
                    qty = 0
                End If
            End If
            Me.txtQty.Text = Format(qty, "#,##0")
            ' Floating division assigned to an Integer rounds to the nearest lot.
            lot = qty / lotSize
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Commits a typed stock code. A new valid code raises StockChanged and loads the last price,
    ''' and the quantity is cleared. An unchanged or invalid code puts the previously accepted code
    ''' back in the box.
    ''' </summary>
    Private Sub txtStock_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStock.LostFocus
        Try
            If setStock(txtStock.Text) Then
                RaiseEvent StockChanged(stkCode)
                Dim lastPrice As Double = cDCr.getRecord(Nothing, SEHKFeed, stkCode, CShort("5"))

                ' Field 5 of the SEHKFeed record is used as the last price. When it is zero, the
                ' SATSws service is asked instead; its reply is split on "~:~" and the first part
                ' is taken as the price.
                If IsNothing(lastPrice) OrElse lastPrice = 0 Then
                    Dim priceInfo As String = SATSws.GetLastPrice(CInt(stkCode))
                    Dim parts() As String = Split(priceInfo, "~:~")
                    lastPrice = CDbl(parts(0))
                End If

                setPrice(lastPrice)
                setQuantity(0)
            Else
                Me.txtStock.Text = stkCode
            End If
        Catch ex As Exception
            writeError("txtStock_LostFocus - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Shows price times quantity as a dollar amount. If either box does not parse, the label keeps
    ''' its previous text.
    ''' </summary>
    Private Sub updateAmount()
        Try
            Dim price As Double = CDbl(txtPrice.Text)
            Dim qty As Double = CDbl(txtQty.Text.Replace(",", ""))

            Me.labAmtData.Text = "$" & Format(price * qty, "#,##0.00#")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtPrice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.TextChanged
        updateAmount()
        ' Typing clears the red error colour that isValidInput may have put on the caption.
        Me.labPrc.ForeColor = Color.Black
    End Sub
    Private Sub txtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged
        updateAmount()
        Me.labQty.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Moves the price up by one spread step for the current price, as given by cSpd. Nothing
    ''' happens when the price box is disabled (type A), locked or not numeric.
    ''' </summary>
    Private Sub btnPrcUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrcUp.Click
        Try
            If txtPrice.Enabled Then
                If actionLock Then Exit Sub
                If Not IsNumeric(txtPrice.Text) Then Exit Sub
            Else
                Exit Sub
            End If

            Dim price As Double = CDbl(txtPrice.Text)

            Me.txtPrice.Text = price + cSpd.getUpSpread(price)
        Catch ex As Exception
            writeError("btnPrcUp_Click - " & ex.Message, False)

        End Try
    End Sub


    Private Sub btnPrcDn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrcDn.Click
        Try
            If txtPrice.Enabled Then
                If actionLock Then Exit Sub
                If Not IsNumeric(txtPrice.Text) Then Exit Sub
            Else
                Exit Sub
            End If

            Dim price As Double = CDbl(txtPrice.Text)

            ' The down step is asked for separately because it can differ from the up step at the
            ' same price.
            Me.txtPrice.Text = price - cSpd.getDownSpread(price)
        Catch ex As Exception
            writeError("btnPrcDn_Click - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Rounds the quantity down to whole lots and then adds one lot, up to maxOrderLot. Example:
    ''' 2,300 with lotSize 1000 gives 2 lots, then 3, shown as "3,000". A zero lotSize throws and
    ''' the error is logged.
    ''' </summary>
    Private Sub btnQtyUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQtyUp.Click
        Try
            If actionLock Then Exit Sub

            If Not IsNumeric(txtQty.Text.Replace(",", "")) Then Exit Sub
            lot = CLng(txtQty.Text.Replace(",", "")) \ lotSize
            If lot < maxOrderLot Then
                lot += 1
            End If
            Me.txtQty.Text = Format(lot * lotSize, "#,##0")
        Catch ex As Exception
            writeError("btnQtyUp_Click - " & ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' Rounds down to whole lots and removes one lot, but not below one lot. A quantity under one
    ''' lot rounds to 0 and stays at 0.
    ''' </summary>
    Private Sub btnQtyDn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQtyDn.Click
        Try
            If actionLock Then Exit Sub

            If Not IsNumeric(txtQty.Text.Replace(",", "")) Then Exit Sub
            lot = CLng(txtQty.Text.Replace(",", "")) \ lotSize
            If lot > 1 Then
                lot -= 1
            End If
            Me.txtQty.Text = Format(lot * lotSize, "#,##0")
        Catch ex As Exception
            writeError("btnQtyDn_Click - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the radio button matching t; the CheckedChanged handlers then update labType and the
    ''' price box.
    ''' </summary>
    Public Sub setType(ByVal t As OrderType)
        If t = OrderType.A Then
            Me.rbtnA.Checked = True
        ElseIf t = OrderType.E Then
            Me.rbtnE.Checked = True
        ElseIf t = OrderType.I Then
            Me.rbtnI.Checked = True
        ElseIf t = OrderType.S Then
            Me.rbtnS.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the panel from outside, for example from another view. setStock clears txtQty when the
    ''' stock changes, so the quantity is filled in that case and whenever forceQuantity is set.
    ''' Otherwise a quantity the user already typed is kept.
    ''' </summary>
    Public Sub setContent(ByVal ss As String, ByVal pp As Double, ByVal qq As Integer, Optional ByVal forceQuantity As Boolean = False)
        setStock(ss)
        setPrice(pp)
        If Me.txtQty.Text = "" OrElse forceQuantity Then setQuantity(qq)
    End Sub

    ''' <summary>
    ''' priceBak is always updated, so a price set while type A disables the box shows up once
    ''' another type is chosen.
    ''' </summary>
    Private Sub setPrice(ByVal p As Double)
        priceBak = p
        If txtPrice.Enabled Then
            Me.txtPrice.Text = Format(p, "#,##0.00#")
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when s differs from the current code and isValidCode accepts it. In that
    ''' case it reads the new lot size, rebuilds the quick grid and clears price and quantity.
    ''' Returning False for an unchanged code keeps txtStock_LostFocus from raising StockChanged
    ''' again and wiping what the user typed.
    ''' </summary>
    Private Function setStock(ByVal s As String) As Boolean
        If s = stkCode Then
            setStock = False
            Exit Function
        End If

        If isValidCode(s) Then
            stkCode = s
            Me.txtStock.Text = s
            lotSize = cDCr.getRecord(Nothing, SEHKFeed, stkCode, CShort("15"))
            setQtyList()
            If Me.txtPrice.Enabled Then Me.txtPrice.Text = ""
            Me.txtQty.Text = ""
            setStock = True
        Else
            setStock = False
        End If
    End Function

    Private Sub setQuantity(ByVal qq As Integer)
        Try
            If qq = 0 Then
                lot = 0
                Me.txtQty.Text = ""
            Else
                If lotSize = 0 Then
                    lot = 0
                Else
                    lot = qq \ lotSize
                End If
                Me.txtQty.Text = Format(lot * lotSize, "#,##0")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Checks the form before a Buy or Sell in a fixed order: stock, then price, then quantity,
    ''' then account, then the spread limit. At the first failure it shows a message, marks the
    ''' caption red, clears and focuses the field, and returns False. A spread-limit warning is not
    ''' a hard failure: the user decides in fOrderPriceConfirm.
    ''' </summary>
    Private Function isValidInput(ByVal side As String) As Boolean
        Dim stockCode As String = txtStock.Text

        Dim stkLot As Integer
        Dim stkPrice As Double = 0
        Dim stkQty As Integer = 0
        Dim stkType As String = labType.Text

        If isValidCode(stockCode) = False Then
            Msgbox(Me, lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Me.labStk.ForeColor = Color.Red
            txtStock.Clear()
            txtStock.Focus()
            Return False
        End If

        ' The lot size is read again from the feed rather than taken from lotSize, so validation
        ' uses the record for the code currently in the box.
        If CStr(cDCr.getRecord(Nothing, SEHKFeed, stockCode, CShort("15"))) = "" Then
            stkLot = 0
        Else
            stkLot = CInt(cDCr.getRecord(Nothing, SEHKFeed, stockCode, CShort("15")))
        End If

        Dim lastPrice As Double = cDCr.getRecord(Nothing, SEHKFeed, stockCode, CShort("5"))
        ' When the feed has no price or no lot size, the SATSws reply supplies both: the first
        ' part is the price and the second the lot size. The lot size is stored back into the feed
        ' record so later reads find it.
        If IsNothing(lastPrice) OrElse lastPrice = 0 OrElse IsNothing(stkLot) OrElse stkLot = 0 Then
            Dim priceInfo As String = SATSws.GetLastPrice(CInt(stockCode))
            Dim parts() As String = Split(priceInfo, "~:~")
            lastPrice = CDbl(parts(0))
            stkLot = CInt(parts(1))
            cDCr.putRecord(0, SEHKFeed, stockCode, CShort("15"), stkLot)
        End If
        Try
            If Not IsNumeric(Me.txtPrice.Text) Then
                Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.labPrc.ForeColor = Color.Red
                txtPrice.Clear()
                txtPrice.Focus()
                Return False
            End If
            stkPrice = Me.txtPrice.Text
            ' Type A must have a price of exactly zero; every other type needs a positive price.
            If stkType <> "A" AndAlso stkPrice <= 0 Then
                Msgbox(Me, lpriceTooSmall(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.labPrc.ForeColor = Color.Red
                txtPrice.Clear()
                txtPrice.Focus()
                Return False
            ElseIf stkType = "A" AndAlso stkPrice <> 0 Then
                Msgbox(Me, lpriceMustZeroAO(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.labPrc.ForeColor = Color.Red
                txtPrice.Clear()
                txtPrice.Focus()
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Me.labPrc.ForeColor = Color.Red
            txtPrice.Clear()
            txtPrice.Focus()
            Return False
        End Try

        Try
            stkQty = Me.txtQty.Text
            ' The quantity must be at least one lot and a whole number of lots. Example: with
            ' lotSize 500, 750 fails the whole-lot check and 1000 passes.
            If stkQty < stkLot Then
                Msgbox(Me, lquantityTooSmall(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.labQty.ForeColor = Color.Red
                txtQty.Clear()
                txtQty.Focus()
                Return False
            End If

            If stkQty Mod stkLot <> 0 Then
                Msgbox(Me, loddLot(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

                Me.labQty.ForeColor = Color.Red
                txtQty.Clear()
                txtQty.Focus()
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, lquantityMustBeInteger(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Me.labQty.ForeColor = Color.Red
            txtQty.Clear()
            txtQty.Focus()
            Return False

        End Try


        Try
            ' When labMessage is not empty, an account download is still running. No message is
            ' shown then, and the Buy and Sell handlers remember the click and replay it when the
            ' account arrives.
            If IsNothing(operatingAcct) Then
                If Me.labMessage.Text = "" Then
                    Msgbox(Me, laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Me.labAcct.ForeColor = Color.Red
                    Me.cbbAccount.Text = ""
                    cbbAccount.Focus()
                End If
                Return False
            End If
        Catch ex As Exception
            Me.labAcct.ForeColor = Color.Red
            Me.cbbAccount.Text = ""
            cbbAccount.Focus()
            Return False
        End Try
        Try
            ' Market -> Spread exceed warning
            Dim warnings As String = ""

            ' Only priced types are checked against the spread limit, using the last price found
            ' above and the order side.
            If stkType <> "A" AndAlso checkSpreadLimit Then
                If Not inSpreadLimit(lastPrice, stkPrice, side) Then
                    warnings &= loverSpreadLimit(langCode) & vbNewLine
                End If
            End If

            If warnings <> "" Then
                ' The confirmation dialog decides the result, so a warned order goes ahead only if
                ' the user confirms it.
                fOrderPriceConfirm.setContent(warnings, stockCode, CStr(stkPrice), CStr(stkQty), side)
                fOrderPriceConfirm.ShowDialog(Me)
                If fOrderPriceConfirm.isConfirmed Then
                    Return True
                Else
                    Return False
                End If
            End If

        Catch ex As Exception
            writeError("isValidInput - " & ex.Message, False)
            Exit Try
        End Try


        Return True
    End Function

    ''' <summary>
    ''' Clearing the stock box drops the loaded stock, its lot size and the price and quantity, so
    ''' nothing from the old code is carried over.
    ''' </summary>
    Private Sub txtStock_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStock.TextChanged
        Me.labStk.ForeColor = Color.Black
        If txtStock.Text = "" Then
            stkCode = ""
            lot = 0
            lotSize = 0
            txtPrice.Text = ""
            txtQty.Text = ""
        End If
    End Sub

    Private Sub cbbAccount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbAccount.TextChanged
        Me.labAcct.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The KeyDown handlers move focus: Enter goes to the next field and the keypad "*" goes back
    ''' one field. The matching KeyPress handlers stop these keys from being typed into the text.
    ''' </summary>
    Private Sub txtPrice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPrice.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtQty.Focus()
        ElseIf e.KeyCode = Keys.Multiply Then
            txtStock.Focus()
        End If
    End Sub
    Private Sub cbbAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbAccount.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtStock.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Puts focus on the first field whose lock checkbox is not checked, in the order account,
    ''' stock, price, quantity, and back to the account when all are locked.
    ''' </summary>
    Private Sub FocusNextField()
        If Not labAcct.Checked Then
            cbbAccount.Focus()
        ElseIf Not labStk.Checked Then
            txtStock.Focus()
        ElseIf Not labPrc.Checked Then
            txtPrice.Focus()
        ElseIf Not labQty.Checked Then
            txtQty.Focus()
        Else
            cbbAccount.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clears the form after an order or on Escape. A field whose caption checkbox is checked keeps
    ''' its value, and the account is also kept while keepAccount is set. The order type goes back
    ''' to E and the store box is unchecked. stkCode and lotSize are always cleared, so a kept stock
    ''' code counts as a new stock the next time setStock sees it.
    ''' </summary>
    Private Sub ResetMe()
        If Not labAcct.Checked AndAlso Not keepAccount Then
            cbbAccount.Text = ""
        End If

        If Not labStk.Checked Then
            txtStock.Text = ""
        End If
        If txtPrice.Enabled AndAlso Not labPrc.Checked Then
            txtPrice.Text = ""
        End If
        If Not labQty.Checked Then
            txtQty.Text = ""
        End If
        updateAmount()

        Me.rbtnE.Checked = True
        Me.cbStore.Checked = False

        Dim row As Integer
        For row = 0 To 1
            Dim col As Integer
            For col = 0 To 4
                c1fgQty.Item(row, col) = ""
            Next
        Next

        lotSize = 0
        lot = 0
        stkCode = ""

        FocusNextField()
    End Sub

    ''' <summary>
    ''' Buy sends side "B". With the store box checked, the order is only saved through cSOrd,
    ''' without validation, and the panel is reset. Otherwise, once the input is valid, it goes to
    ''' fOrdConfirm when reconfirmation is on or the order value exceeds the trade limit. If neither
    ''' applies it is submitted at once, and the panel is reset on success. Any exception, such as a
    ''' missing account when storing, shows the generic error message.
    ''' </summary>
    Private Sub btnBuy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuy.Click
        Dim side As String = "B"
        Dim priceFromLastCost As Boolean = False
        Try
            btnBuyClicked = False

            If cbStore.Checked Then
                Dim storedOrder() As String = {operatingAcct.ACCode, txtStock.Text, txtPrice.Text, txtQty.Text, side, labType.Text, "F"}
                RaiseEvent OrderStored(cSOrd.Add(storedOrder).key)
                ResetMe()
                Exit Sub
            End If

            If isValidInput(side) Then

                Dim stockPrice As Double = CDbl(txtPrice.Text)
                Dim stockQty As Double = CDbl(txtQty.Text)
                Dim stockNetQty As Long = 0

                If IsNumeric(txtStock.Text) Then
                    ' The current net holding for this account and stock, shown on the
                    ' confirmation form.
                    stockNetQty = SATSws.GetNetQuantity(operatingAcct.ACCode, CInt(txtStock.Text))
                End If

                ' A zero price (type A) is valued at the last traded price from SATSws so the
                ' trade-limit check still works. Example: 2,000 shares with a last price of 3.5
                ' count as 7,000.
                If stockPrice = 0 Then
                    Dim priceInfo As String = SATSws.GetLastPrice(CInt(txtStock.Text))
                    Dim LastTradePrice As Double = CDbl(Split(priceInfo, "~:~")(0))
                    stockPrice = LastTradePrice
                    priceFromLastCost = True
                End If

                If orderReconfirm OrElse (checkTradeLimit AndAlso TradeLimit < stockPrice * stockQty) Then
                    If priceFromLastCost Then stockPrice = 0
                    fOrdConfirm.Show(txtStock.Text, txtPrice.Text, txtQty.Text, side, labType.Text, CStr(stockNetQty), cbStore.Checked, Me)
                    fOrdConfirm.BringToFront()
                Else
                    If priceFromLastCost Then stockPrice = 0
                    If submitOrder(operatingAcct.ACCode, txtStock.Text, CDbl(txtPrice.Text), CLng(txtQty.Text), side, labType.Text, operatingAcct.AECode, userID, "F", "N", "N", "N", "B", "N") Then
                        ResetMe()
                    End If
                End If
            Else
                ' Validation failed while an account download was running, so the click is
                ' remembered for setOperatingAccountCallback to replay.
                If IsNothing(operatingAcct) AndAlso Me.labMessage.Text <> "" Then
                    btnBuyClicked = True
                Else
                    btnBuyClicked = False
                End If
            End If

        Catch
            Msgbox(Me, lmiscError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        End Try
    End Sub

    Private Delegate Sub _btnBuy_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Ends an asynchronous invocation of the _btnBuy_Click delegate passed as AsyncState; any
    ''' exception from it is discarded.
    ''' </summary>
    Private Sub _btnBuy_ClickCallback(ByVal iresult As System.IAsyncResult)
        Try
            CType(iresult.AsyncState, _btnBuy_Click).EndInvoke(iresult)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Sell sends side "A" and follows the same path as Buy, with one extra rule. Without
    ''' permission "D" or "N", selling more than the net holding is refused. With either permission,
    ''' such a sale is sent to the confirmation form instead of being submitted directly.
    ''' </summary>
    Private Sub btnSell_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSell.Click
        Dim side As String = "A"
        Dim priceFromLastCost As Boolean = False
        Try
            btnSellClicked = False

            If cbStore.Checked Then
                Dim storedOrder() As String = {operatingAcct.ACCode, txtStock.Text, txtPrice.Text, txtQty.Text, side, labType.Text, "F"}
                RaiseEvent OrderStored(cSOrd.Add(storedOrder).key)
                ResetMe()
                Exit Sub
            End If

            If isValidInput(side) Then

                Dim stockPrice As Double = CDbl(txtPrice.Text)
                Dim stockQty As Double = CDbl(txtQty.Text)
                Dim stockNetQty As Long = 0

                If IsNumeric(txtStock.Text) Then
                    stockNetQty = SATSws.GetNetQuantity(operatingAcct.ACCode, CInt(txtStock.Text))
                End If


                If stockPrice = 0 Then
                    Dim priceInfo As String = SATSws.GetLastPrice(CInt(txtStock.Text))
                    Dim LastTradePrice As Double = CDbl(Split(priceInfo, "~:~")(0))
                    stockPrice = LastTradePrice
                    priceFromLastCost = True
                End If

                If permission.IndexOf("D") = -1 AndAlso permission.IndexOf("N") = -1 AndAlso stockNetQty < stockQty Then
                    Msgbox(Me, lDSINotChecked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If

                ' Any one of these sends the order to fOrdConfirm instead of submitting it
                ' directly: reconfirmation is on, the value is over the trade limit, or a D or N
                ' permission applies to a sale larger than the holding.
                If orderReconfirm OrElse (Not orderReconfirm AndAlso (checkTradeLimit AndAlso TradeLimit < stockPrice * stockQty) OrElse (permission.IndexOf("D") <> -1 AndAlso stockNetQty < stockQty) OrElse (permission.IndexOf("N") <> -1 AndAlso stockNetQty < stockQty)) Then
                    If priceFromLastCost Then stockPrice = 0
                    fOrdConfirm.Show(txtStock.Text, txtPrice.Text, txtQty.Text, side, labType.Text, CStr(stockNetQty), cbStore.Checked, Me)
                    fOrdConfirm.BringToFront()
                Else
                    If priceFromLastCost Then stockPrice = 0
                    If submitOrder(operatingAcct.ACCode, txtStock.Text, CDbl(txtPrice.Text), CLng(txtQty.Text), side, labType.Text, operatingAcct.AECode, userID, "F", "N", "N", "N", "B", "N") Then
                        ResetMe()
                    End If
                End If

            Else
                If IsNothing(operatingAcct) AndAlso Me.labMessage.Text <> "" Then
                    btnSellClicked = True
                Else
                    btnSellClicked = False
                End If
            End If

        Catch
            Msgbox(Me, lmiscError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        End Try
    End Sub

    Private Delegate Sub _btnSell_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    Private Sub _btnSell_ClickCallback(ByVal iresult As System.IAsyncResult)
        Try
            CType(iresult.AsyncState, _btnSell_Click).EndInvoke(iresult)
        Catch ex As Exception
        End Try
    End Sub

    Public Delegate Sub _setOperatingAccountCallback()

    ''' <summary>
    ''' Handles the end of an account download. On success it shows the account code and name;
    ''' actionLock is held while the box text is set, so handlers that test it do nothing. Then it
    ''' replays a Buy or Sell click that was waiting for the account, clearing the flag first so the
    ''' replay cannot queue itself again. On failure, and only for a lookup this panel started, it
    ''' reports the account as not tradable when one was typed, then clears the box and focuses it.
    ''' </summary>
    Public Sub setOperatingAccountCallback()
        If Not IsNothing(operatingAcct) Then
            actionLock = True
            cbbAccount.Text = operatingAcct.ACCode
            labAcctName.Text = operatingAcct.DisplayName
            actionLock = False
            initiateByMe = False
            If btnBuyClicked Then
                btnBuyClicked = False
                Dim p As New _btnBuy_Click(AddressOf btnBuy_Click)
                Dim args() As Object = {Me.btnBuy, New System.EventArgs}
                ' Queues the click handler through the control's BeginInvoke and waits for it with
                ' EndInvoke.
                Me.EndInvoke(Me.BeginInvoke(p, args))
            ElseIf btnSellClicked Then
                btnSellClicked = False
                Dim p As New _btnSell_Click(AddressOf btnSell_Click)
                Dim args() As Object = {Me.btnSell, New System.EventArgs}
                Me.EndInvoke(Me.BeginInvoke(p, args))
            End If
        Else
            If initiateByMe Then
                If cbbAccount.Text <> "" Then
                    Msgbox(Me, laccountNotTradable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                End If
                cbbAccount.Text = ""
                Me.labAcctName.Text = ""
                cbbAccount.Focus()
                initiateByMe = False
            End If
        End If

        ' Shows the "downloaded" message for one second and then clears it; labMessage being empty
        ' is what tells Buy and Sell that no download is pending.
        Me.labMessage.ForeColor = Color.PaleGreen
        Me.labMessage.Text = lacctDownloaded(langCode)
        System.Threading.Thread.Sleep(1000)
        Me.labMessage.Text = ""

    End Sub

    ''' <summary>
    ''' Ends an asynchronous invocation of _setOperatingAccountCallback; any exception from it is
    ''' discarded.
    ''' </summary>
    Public Sub setOperatingAccountCallbackEnd(ByVal iresult As System.IAsyncResult)
        Try
            CType(iresult.AsyncState, _setOperatingAccountCallback).EndInvoke(iresult)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Starts a download when no account is loaded or the typed code differs from the loaded one,
    ''' so leaving the box unchanged does not download again.
    ''' </summary>
    Private Sub cbbAccount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbAccount.LostFocus
        Try
            If operatingAcct Is Nothing Then
                GetAcct()
            Else
                If cbbAccount.Text <> operatingAcct.ACCode Then
                    GetAcct()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        If e.KeyCode = Keys.Enter Then
            rbtnE.Focus()
        ElseIf e.KeyCode = Keys.Multiply Then
            txtPrice.Focus()
        End If
    End Sub


    Private Sub btnAcctS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcctS.Click
        fAccounts.Show(Me)
        fAccounts.BringToFront()
    End Sub

    Private Sub txtStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStock.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                txtPrice.Focus()
            ElseIf e.KeyCode = Keys.Multiply Then
                cbbAccount.Focus()
                cbbAccount.SelectAll()
            End If
        Catch ex As Exception
            writeError("txtStock_KeyDown - " & ex.Message, False)
        End Try

    End Sub

    ''' <summary>
    ''' Called through iOrderInputer, for example by a confirmation form. The panel is reset only
    ''' after a successful submit, and a stored-order key, when given, is passed on through
    ''' OrderStored.
    ''' </summary>
    Public Sub OrderSubmitCallback(ByVal success As Boolean, Optional ByVal StoredOrderKey As Object = Nothing) Implements iOrderInputer.OrderSubmitCallback
        If success Then ResetMe()
        If Not IsNothing(StoredOrderKey) Then RaiseEvent OrderStored(CInt(StoredOrderKey))
    End Sub

    Private Sub cbStore_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbStore.CheckedChanged
        If cbStore.Checked Then
            cbStore.BackColor = Color.OrangeRed
        Else
            cbStore.BackColor = Me.BackColor
        End If
    End Sub

    ''' <summary>
    ''' While labW is red, clicking it checks the login again with SATSws. A numeric reply turns it
    ''' green; "X" reports a multiple login. Any other reply leaves it red.
    ''' </summary>
    Private Sub labW_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labW.Click
        If labW.BackColor.Equals(COLOR_WARNING_RED) Then
            Dim res As String = SATSws.CheckLogin(userID, password, "PELDEVIO.NET")
            If IsNumeric(res) Then
                Me.labW.BackColor = COLOR_SAFETY_GREEN
            ElseIf res.Equals("X") Then
                Msgbox(Me, lmultipleLogin(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escape resets the whole form from any child control, and the key is marked as handled.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Escape Then
            ResetMe()
            Return True
        Else
            Return MyBase.ProcessDialogKey(keyData)
        End If
    End Function

    ''' <summary>
    ''' The account lock writes the shared keepAccount setting and tells listeners, so ResetMe keeps
    ''' the account while it is set.
    ''' </summary>
    Private Sub labAcct_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labAcct.CheckedChanged
        If labAcct.Checked Then
            labAcct.BackColor = Color.Gray
        Else
            labAcct.BackColor = Control.DefaultBackColor
        End If
        keepAccount = labAcct.Checked
        RaiseEvent AccountLockChanged(keepAccount)

    End Sub

    ''' <summary>
    ''' Rounds a typed quantity down to whole lots. Example: 2,300 with lotSize 1000 becomes
    ''' "2,000".
    ''' </summary>
    Private Sub txtQty_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.LostFocus
        Try
            If actionLock Then Exit Sub

            If Not IsNumeric(txtQty.Text) Then Exit Sub
            lot = CLng(txtQty.Text) \ lotSize
            Me.txtQty.Text = Format(lot * lotSize, "#,##0")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Colours the quick-quantity cells by their marker, so money, absolute and adjustment entries
    ''' look different from plain lot entries. Fixed rows keep their default drawing.
    ''' </summary>
    Private Sub c1fgQty_OwnerDrawCell(ByVal sender As Object, ByVal e As OwnerDrawCellEventArgs) Handles c1fgQty.OwnerDrawCell
        Try
            Dim grid As C1FlexGrid = CType(sender, C1FlexGrid)
            If (e.Row < grid.Rows.Fixed) Then
                Return
            End If

            If e.Text.IndexOf("$") <> -1 Then
                e.Style = grid.Styles("Money")
            ElseIf e.Text.IndexOf("*") <> -1 Then
                e.Style = grid.Styles("Absolute")
            ElseIf e.Text.IndexOf("+") <> -1 OrElse e.Text.IndexOf("-") <> -1 Then
                e.Style = grid.Styles("Adjustment")
            Else
                e.Style = grid.Styles.Normal
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each caption checkbox locks its field against ResetMe; gray shows that it is locked.
    ''' </summary>
    Private Sub labStk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labStk.CheckedChanged
        If labStk.Checked Then
            labStk.BackColor = Color.Gray
        Else
            labStk.BackColor = Control.DefaultBackColor
        End If

    End Sub

    Private Sub labPrc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labPrc.CheckedChanged
        If labPrc.Checked Then
            labPrc.BackColor = Color.Gray
        Else
            labPrc.BackColor = Control.DefaultBackColor
        End If

    End Sub

    Private Sub labQty_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labQty.CheckedChanged
        If labQty.Checked Then
            labQty.BackColor = Color.Gray
        Else
            labQty.BackColor = Control.DefaultBackColor
        End If

    End Sub

    ''' <summary>
    ''' Sell net: loads the account's whole net holding as the quantity and then runs the normal
    ''' Sell path. setQuantity rounds down to whole lots, so an odd lot is left out. Example: 2,300
    ''' shares with lotSize 1000 sells 2,000. The typed account code is used here, not the loaded
    ''' account.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Try

            If Not isValidCode(txtStock.Text) Then
                Msgbox(Me, lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

                Exit Sub
            End If

            If IsNumeric(txtStock.Text) AndAlso cbbAccount.Text <> "" Then
                Dim netQty As Long = 0
                netQty = SATSws.GetNetQuantity(cbbAccount.Text, CInt(txtStock.Text))
                setQuantity(CInt(netQty))
            End If

            btnSell.PerformClick()

        Catch ex As Exception
            writeError("ctlOrder:btnClear_Click - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Switching the tooltip off and on again before setting the text makes it show for the button
    ''' under the pointer.
    ''' </summary>
    Private Sub btnClear_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.MouseHover
        ToolTip1.Active = False
        ToolTip1.Active = True
        ToolTip1.SetToolTip(sender, lsellNetTips(langCode))


    End Sub

    ''' <summary>
    ''' Shows the red "downloading" message, which Buy and Sell treat as a pending lookup. It marks
    ''' the lookup as started by this panel and runs setOperatingAccount on a thread-pool thread, so
    ''' the UI is not blocked while the account is fetched.
    ''' </summary>
    Private Sub GetAcct()
        Me.labMessage.ForeColor = Color.Red
        Me.labMessage.Text = ldownloadingAcct(langCode)
        initiateByMe = True
        Dim p As _setOperatingAccount = AddressOf setOperatingAccount
        p.BeginInvoke(Me.cbbAccount.Text, OperatingAccountType.OrderAccount, Nothing, Nothing)
    End Sub

    Private Sub txtStock_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStock.KeyPress
        Try
            If e.KeyChar = "*"c Then
                e.Handled = True
            ElseIf e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
                e.Handled = True

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrice.KeyPress
        Try
            If e.KeyChar = "*"c Then
                e.Handled = True
            ElseIf e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
                e.Handled = True

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        Try
            If e.KeyChar = "*"c Then
                e.Handled = True
            ElseIf e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
                e.Handled = True

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbbAccount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbbAccount.KeyPress
        Try
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
                e.Handled = True

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Picking an account from the list downloads it at once and moves on to the next unlocked
    ''' field; this is skipped while actionLock is set.
    ''' </summary>
    Private Sub cbbAccount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbAccount.SelectionChangeCommitted
        Try
            If actionLock Then Exit Sub
            cbbAccount.Text = cbbAccount.SelectedItem
            GetAcct()
            FocusNextField()

        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Opens the security search form and brings it to the front.
    ''' </summary>
    Private Sub btnStockS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStockS.Click
        fSctySearch.Show()
        fSctySearch.BringToFront()
    End Sub

End Class
