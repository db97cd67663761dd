''' <summary>
''' An order-confirmation dialog that makes the user retype the price. setContent fills the
''' read-only stock, price and quantity fields, colours the form by side, clears the entry boxes and
''' places the form over fFull's CtlTrading1. When the form closes with OK, the Closing handler
''' compares the typed price with the shown one and keeps the dialog open until they match. Closing
''' only hides the form, so callers read isConfirmed afterwards and call setContent again before
''' each new showing.
''' </summary>
Public Class frmOrderPriceConfrim
    Inherits frmTransparentMoveResize
    Implements iSetText

    ''' <summary>
    ''' True only after OK with a matching price; setContent and any other non-None result reset it
    ''' to False.
    ''' </summary>
    Public isConfirmed As Boolean

    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        Me.labPrice.Text = lprice(langcode)
        Me.labQuantity.Text = lquantity(langcode)
        Me.labStkCode.Text = lstock(langcode)
        Me.btnCancel.Text = lcancel(langcode)
        Me.btnConfirm.Text = lconfirm(langcode)
    End Sub

    Public Sub setContent(ByVal reason As String, ByVal inStock As String, ByVal inPrice As String, ByVal inQuantity As String, ByVal inSide As String)
        If inSide = "B" Then
            Me.BackColor = COLOR_BID
        ElseIf inSide = "A" Then
            Me.BackColor = COLOR_ASK
        End If

        Me.txtStkCode.Text = inStock
        Dim TmpPrice As Double
        ' If inPrice fails to parse, TmpPrice stays 0 and "$0.00" is shown. "1234.5678" shows
        ' "$1,234.568", because the format allows one optional third decimal.
        Try
            TmpPrice = CDbl(inPrice)
        Catch ex As Exception
        End Try
        Me.txtPrice.Text = "$" & Format(TmpPrice, "#,##0.00#")

        Dim TmpQty As Long
        Try
            ' CLng rounds, so "1500.6" shows "1,501". Unparseable input leaves 0.
            TmpQty = CLng(inQuantity)
        Catch ex As Exception
        End Try
        Me.txtQuantity.Text = Format(TmpQty, "#,##0")

        Me.txtInPrice.Text = ""
        Me.txtPrice.ForeColor = Color.Black
        Me.txtInQuantity.Text = ""
        Me.txtQuantity.ForeColor = Color.Black
        Me.labReason.Text = reason
        isConfirmed = False

        'set Location for me
        setMyLocation()

    End Sub

    Public Sub setMyLocation()
        Dim mbW, mbH As Integer
        Dim mbpx As Integer
        Dim fbW, fbH As Integer
        Dim fbpxpy As Integer

        ' Half the width difference is one side border. mbH is the remaining caption height.
        mbW = (Me.Width - Me.ClientSize.Width) / 2
        mbH = Me.Height - Me.ClientSize.Height - 2 * mbW

        'Full border thickness
        fbW = (fFull.Width - fFull.ClientSize.Width) / 2
        fbH = fFull.Height - fFull.ClientSize.Height - 2 * fbW

        ' The screen x is fFull's left edge plus its side border and this form's border, offset by
        ' CtlTrading1's position.
        mbpx = fFull.CtlTrading1.Left + fFull.Left + fbW + mbW
        fbpxpy = fFull.CtlTrading1.Top + fFull.Top + fbH + mbW

        Me.Left = mbpx
        Me.Top = fbpxpy

    End Sub

    Private Sub frmOrderReconfirm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If DialogResult = Windows.Forms.DialogResult.OK Then
            'you click Ok button
            Dim TmpStr As String = Me.txtPrice.Text.Replace("$", "")
            Dim InputPrice As String = Me.txtInPrice.Text.Replace("$", "")

            ' OrElse matters here, because CDbl would throw on non-numeric input. Comparing as
            ' numbers lets "12.5" match "$12.50".
            If Not IsNumeric(InputPrice) OrElse CDbl(TmpStr) <> CDbl(InputPrice) Then
                Me.txtPrice.ForeColor = Color.Red
                Me.txtInPrice.Focus()
                Me.txtInPrice.SelectAll()
                e.Cancel = True
                Exit Sub
            End If
            Me.txtPrice.ForeColor = Color.Black
            isConfirmed = True

        ElseIf DialogResult <> Windows.Forms.DialogResult.None Then
            ' Mono raises Closing once more, with no result, when the hidden dialog's loop ends;
            ' that keeps the answer given.
            isConfirmed = False
        End If
        Try
            Me.Hide()

            If Not IsNothing(Owner) Then
                Me.Owner.Show()
                Me.Owner.BringToFront()
            End If
            ' The close is cancelled after hiding, so the instance survives and the owner is shown
            ' again.
            e.Cancel = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtInPrice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInPrice.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the price box presses Confirm, while Enter in the quantity box only moves
            ' focus to it.
            Me.btnConfirm.PerformClick()
        End If
    End Sub

    Private Sub txtInQuantity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInQuantity.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.btnConfirm.Focus()
        End If
    End Sub

    Private Sub txtInPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInPrice.KeyPress
        ' The filter only admits digits, backspace and '.', but pasted text bypasses KeyPress, so
        ' Closing still checks IsNumeric.
        If Not IsNumeric(e.KeyChar) AndAlso e.KeyChar <> vbBack AndAlso e.KeyChar <> "."c Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmOrderPriceConfrim_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        Me.txtInPrice.Focus()
    End Sub
End Class
