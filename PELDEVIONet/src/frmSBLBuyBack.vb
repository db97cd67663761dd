' A dialog for entering a buy order against a booked stock position. init stores the account,
' stock, booked price and quantity and shows them; the user types a new price and quantity;
' btnConfirm_Click checks both and passes them to submitOrder. The fields dsi and ShortSell hold
' flag values sent with the order, and they are changed by the two checkbox handlers and the
' confirm handler. init has to run before the form is shown, because the codes and side that are
' submitted come only from it. Closing is cancelled, so the same instance is hidden and reused.
Option Explicit On 

Imports AxSHDocVw
Imports System.Data.SqlClient
Imports System.data
Imports System.ComponentModel

Public Class frmSBLBuyBack
    Inherits frmTransparentMoveResize
    Implements iSetText

    ''' <summary>
    ''' dsi becomes "T" only when the agreement dialog returns Yes. ShortSell becomes "Y" only in
    ''' btnConfirm_Click after the account check, and any change of cbShortSell sets it back to "N".
    ''' </summary>
    Dim dsi As String = "F"
    Dim ShortSell As String = "N"
    Dim acCode As String = ""
    Dim aeCode As String = ""
    Dim stkCode As Integer = 0
    Dim price As Double = 0.0#
    Dim qty As Integer = 0
    Dim side As String = ""

#Region "Initialization"
    ''' <summary>
    ''' Copies the booked values into fields, shows them formatted and clears the inputs. A price of
    ''' 12.5 shows as "12.50" and 12.345 as "12.345". A quantity of 12000 shows as "12,000".
    ''' </summary>
    Public Sub init(ByVal stkCode As Integer, ByVal acCode As String, ByVal aeCode As String, ByVal price As Double, ByVal qty As Integer)
        Try
            Me.acCode = acCode
            Me.aeCode = aeCode
            Me.stkCode = stkCode
            Me.price = price
            Me.qty = qty
            side = "B"

            labAccountD.Text = Me.acCode
            labStockD.Text = Me.stkCode
            labPriceD.Text = Format(Me.price, "#,##0.00#")
            labQuantityD.Text = Format(Me.qty, "#,##0")

            labPrice.ForeColor = Color.Black
            labQuantity.ForeColor = Color.Black

            txtPrice.Text = ""
            txtQuantity.Text = ""

            ' A buy uses the bid colour and clears and hides both option checkboxes. If either box
            ' was checked, clearing it also runs its CheckedChanged handler.
            If side = "B" Then
                Me.BackColor = COLOR_BID
                cbDSI.Checked = False
                cbDSI.Hide()
                cbShortSell.Checked = False
                cbShortSell.Hide()
            Else
                Me.BackColor = Color.FromArgb(120, 120, 120)
            End If

        Catch exp As Exception
            writeError("frmSBL:postSetOperatingAccountCallback - " & exp.Message, False)
        End Try

    End Sub

    Public Sub setMyLocation()
        ' Border and title-bar sizes come from outer minus client size. For example, a Width of
        ' 316 with a client width of 300 gives a border of 8, and a Height of 439 with a client
        ' height of 400 gives a title bar of 439-400-16=23. The form is then placed over
        ' fFull.CtlTrading1 inside fFull's client area.
        Dim borderWidth As Integer = (Me.Width - Me.ClientSize.Width) / 2
        Dim titleBarHeight As Integer = Me.Height - Me.ClientSize.Height - 2 * borderWidth

        Dim bdWidth As Integer = (fFull.Width - fFull.ClientSize.Width) / 2
        Dim tlBarHeight As Integer = fFull.Height - fFull.ClientSize.Height - 2 * bdWidth

        Me.Left = fFull.CtlTrading1.Left + fFull.Left + bdWidth + borderWidth
        Me.Top = fFull.CtlTrading1.Top + fFull.Top + tlBarHeight + borderWidth
    End Sub

    ''' <summary>
    ''' Fills every caption from the language tables indexed by langcode. labReason and cbShortSell
    ''' both use the short-sell text.
    ''' </summary>
    Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        labReason.Text = lshortSell(langcode)
        labAccount.Text = laccount(langcode)
        labPrice.Text = lBookedPrice(langcode)
        labQuantity.Text = lBookedQty(langcode)
        labSellPrice.Text = lShortSellPrice(langcode)
        labSellQuantity.Text = lShortSellQty(langcode)
        labStock.Text = lstock(langcode)
        btnConfirm.Text = lconfirm(langcode)
        btnCancel.Text = lcancel(langcode)
        cbDSI.Text = ldsi(langcode)
        cbShortSell.Text = lshortSell(langcode)
    End Sub
#End Region

#Region "Event Handler"

    ' Button Events
    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        ' The price must be numeric and positive. "abc", "0" and "-1" are all rejected, and the
        ' field is cleared and marked red.
        If Not IsNumeric(txtPrice.Text) OrElse CDbl(txtPrice.Text) <= 0 Then
            Msgbox(Me, lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            txtPrice.Clear()
            txtPrice.Focus()
            labPrice.ForeColor = Color.Red
            Exit Sub
        Else
            labPrice.ForeColor = Color.Black
        End If
        ' OrElse stops at the first failing test, so CLng only runs on numeric text. The quantity
        ' must be a multiple of the value cDCr.getRecord returns for this stock and field "15". If
        ' that value is 500, then 1500 passes and 1250 fails, since 1250 Mod 500 = 250.
        If Not IsNumeric(txtQuantity.Text) OrElse CLng(txtQuantity.Text) <= 0 OrElse (CLng(txtQuantity.Text) Mod CLng(cDCr.getRecord(Nothing, SEHKFeed, labStockD.Text, "15"))) <> 0 Then
            Msgbox(Me, linvalidQuantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            txtQuantity.Clear()
            txtQuantity.Focus()
            labQuantity.ForeColor = Color.Red
            Exit Sub
        Else
            labQuantity.ForeColor = Color.Black
        End If

        Dim remark As String = ""

        ' Short selling is only allowed when SATSws reports "Y" for the account. Otherwise nothing
        ' is submitted and the dialog stays open.
        If cbShortSell.Checked Then
            If SATSws.CheckSBLAcctNew(acCode) = "Y" Then
                ShortSell = "Y"
            Else
                Msgbox(Me, lShortSellNoAcct(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

        End If

        ' The success message appears only when submitOrder returns True. The form hides either
        ' way.
        If submitOrder(acCode, stkCode, CDbl(txtPrice.Text), CLng(txtQuantity.Text), side, remark, aeCode, userID, dsi, ShortSell, "N", "N", "N", "Y") Then Msgbox(Nothing, "Order Submitted.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Me.Hide()
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    ' Textbox Events
    ' Enter Focus Control
    Private Sub txtPrice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPrice.KeyDown
        ' Pressing Enter moves focus from price to quantity, and from there to the confirm button.
        If e.KeyCode = Keys.Enter Then txtQuantity.Focus()
    End Sub

    Private Sub txtQuantity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQuantity.KeyDown
        If e.KeyCode = Keys.Enter Then btnConfirm.Focus()
    End Sub

    'Form Events
    Private Sub frmSBLBuyBack_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' VisibleChanged fires on both show and hide, so focus and position are reset each time.
        txtPrice.Focus()
        setMyLocation()
    End Sub

    ' Form Closing
    ' Show owner form
    Private Sub frmSBLBuyBack_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Cancelling the close keeps the instance alive for reuse. FileSystem.Reset closes any
        ' files opened through the VB file functions, and the owner form is brought back.
        ' Exceptions are ignored.
        Try
            Me.Hide()
            FileSystem.Reset()
            If Not IsNothing(Me.Owner) Then
                Me.Owner.Show()
                Me.Owner.BringToFront()
            End If
            e.Cancel = True
        Catch exp As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Checking the box opens the agreement dialog. Only a Yes result keeps the box checked and
    ''' sets dsi to "T". Cancel, any other result, or an exception unchecks it and re-enables short
    ''' sell. Cancel and Yes are both logged with the order details.
    ''' </summary>
    Private Sub cbDSI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDSI.CheckedChanged
        Dim stMsg As String
        If cbDSI.Checked Then
            Dim fAgreement As frmAgreement = Nothing
            Try
                Dim Result As DialogResult
                fAgreement = New frmAgreement
                fAgreement.setText(langCode)
                Result = fAgreement.ShowDialog(Me)
                If Result = DialogResult.Yes Then
                    SATSws.WriteErrorLog(userID, "Accepted DSI Agreement,SBLOrderSubmit,Acct:" & labAccountD.Text & ",Stk:" & labStockD.Text & ", Price:" & labPriceD.Text & ",Qty:" & labQuantityD.Text & ",Side:" & side)
                    dsi = "T"
                    ' An accepted agreement excludes short selling, so that box is cleared and
                    ' disabled.
                    cbShortSell.Checked = False
                    cbShortSell.Enabled = False
                ElseIf Result = DialogResult.Cancel Then
                    SATSws.WriteErrorLog(userID, "Refused DSI Agreement,SBLOrderSubmit,Acct:" & labAccountD.Text & ",Stk:" & labStockD.Text & ", Price:" & labPriceD.Text & ",Qty:" & labQuantityD.Text & ",Side:" & side)
                    dsi = "F"
                    cbDSI.Checked = False
                    cbShortSell.Checked = False
                    cbShortSell.Enabled = True
                Else
                    dsi = "F"
                    cbDSI.Checked = False
                    cbShortSell.Checked = False
                    cbShortSell.Enabled = True
                End If
            Catch exp As Exception
                dsi = "F"
                cbDSI.Checked = False
                cbShortSell.Checked = False
                cbShortSell.Enabled = True
                writeError("frmSBLOrderSubmit: cbDSI_CheckedChanged - " & exp.Message & vbCrLf & stMsg, False)
            Finally
                ' The dialog is disposed whatever the result was, including after an exception.
                If fAgreement IsNot Nothing Then fAgreement.Dispose()
            End Try
        Else
            dsi = "F"
            cbShortSell.Checked = False
            cbShortSell.Enabled = True
        End If
    End Sub

    Private Sub cbShortSell_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbShortSell.CheckedChanged
        ' Any change to the short-sell box, checked or unchecked, resets the flag and clears the
        ' DSI choice. Re-confirming the account happens only in btnConfirm_Click.
        ShortSell = "N"
        cbDSI.Checked = False
        cbDSI.Enabled = True
    End Sub

#End Region

End Class
