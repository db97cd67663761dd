' Shows a rejected order again so the user can confirm and resubmit it. init fills the labels from
' a clsCompoundOrder, colours the form by side, and for ask orders loads the account's positions
' to decide whether the DSI box is offered. Confirm checks the retyped price and quantity against
' the shown values, unless the order message starts with "9999". It then sends the stored order
' values through ResubmitOrderConfirm or submitOrder, with the dsi and ShortSell flags set by the
' two check boxes. Closing is cancelled and turned into a hide, so the same instance is reused and
' init must run before each showing.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms


Public Class frmOrderResubmit
    Inherits PELDEVIO.Net.frmTransparentMoveResize
    Implements PELDEVIO.Net.iSetText

    ''' <summary>
    ''' The order from the latest init call; both buttons and the DSI log lines read from it.
    ''' </summary>
    Private ord As PELDEVIO.Net.clsCompoundOrder
    ''' <summary>
    ''' Positions keyed by stock code, built only for ask orders when GetPositions returns data.
    ''' </summary>
    Private acctPosition As Hashtable
    ''' <summary>
    ''' Flag passed to the submit calls: "T" only after the DSI agreement is accepted, otherwise
    ''' "F".
    ''' </summary>
    Private dsi As String = "F"
    ''' <summary>
    ''' Flag passed to the submit calls: "Y" while the short sell box is checked, otherwise "N".
    ''' </summary>
    Private ShortSell As String = "N"

    Public Sub init(ByVal ord As PELDEVIO.Net.clsCompoundOrder)
        Me.labStockD.Text = CStr(ord.stkCode)
        Me.labReason.Text = ord.msg
        Me.labAccountD.Text = ord.acCode
        ' For example, a price of 1234.5 shows as "1,234.50" and a quantity of 1500 shows as
        ' "1,500".
        Me.labPriceD.Text = Format(ord.ordPrc, "#,##0.00#")
        Me.labQuantityD.Text = Format(ord.qty, "#,##0")
        Me.labRejectedTimeD.Text = ord.ordTime
        Me.ord = ord

        labPrice.ForeColor = Color.Black
        labQuantity.ForeColor = Color.Black

        ' The input boxes start empty so the user has to retype both values.
        txtPrice.Text = ""
        txtQuantity.Text = ""

        If ord.Side = "B" Then
            Me.BackColor = COLOR_BID
            Me.cbDSI.Checked = False

            cbDSI.Hide()

            cbShortSell.Checked = False
            cbShortSell.Hide()

        ElseIf ord.Side = "A" Then
            Me.BackColor = COLOR_ASK
            Me.cbDSI.Checked = False
            cbShortSell.Checked = False

            Try
                ' Positions are fetched only when the account is found by the service call that
                ' matches the current userType.
                If (userType = 3 OrElse userType = 0) AndAlso SATSws.GetAcctDetails2(ord.acCode) <> "" _
                  OrElse (userType = 2 OrElse userType = 1) AndAlso Not IsNothing(cAct.getAccount(ord.acCode)) Then

                    Dim strPosition As String = SATSws.GetPositions(ord.acCode)

                    If Not strPosition.Equals("") Then
                        ' The position string holds values joined by "~:~". They are split into
                        ' triples, one clsSimplePosition per triple, keyed by the first value; for
                        ' example, 9 pieces give 3 entries.
                        strPosition = strPosition.Replace("~:~", Chr(4))
                        Dim allParam As String() = strPosition.Split(Chr(4))

                        acctPosition = New Hashtable(allParam.Length \ 3)

                        For i As Integer = 0 To allParam.Length - 1 Step 3
                            acctPosition.Add(allParam(i), New clsSimplePosition(allParam(i), allParam(i + 1), allParam(i + 2)))
                        Next

                    End If
                End If


                ' DSI is offered when no position is known for the stock or the held quantity is
                ' below the order quantity; for example, holding 1000 against an order of 1500
                ' shows the box. A failure in the service calls or in parsing goes to the Catch
                ' branch.
                If IsNothing(acctPosition) OrElse IsNothing(acctPosition(ord.stkCode)) _
                  OrElse acctPosition(ord.stkCode).Quantity < ord.qty Then

                    cbDSI.Show()
                    cbShortSell.Hide()
                    ShortSell = "N"
                Else
                    cbDSI.Hide()

                    dsi = "F"

                    cbShortSell.Hide()
                    ShortSell = "N"
                End If

            Catch ex As Exception
                If Not userType = 1 Then
                    cbDSI.Show()
                Else
                    cbDSI.Hide()
                    cbShortSell.Hide()
                End If

            End Try

        Else
            Me.BackColor = Color.FromArgb(120, 120, 120)
        End If


        ' An order message starting with "9999" hides the inputs and skips the retype check in
        ' btnConfirm_Click.
        If Me.ord.msg.Length > 4 AndAlso ord.msg.Substring(0, 4) = "9999" Then
            txtPrice.Visible = False
            txtPrice.Enabled = False
            txtQuantity.Visible = False
            txtQuantity.Enabled = False

            btnConfirm.Select()

        Else
            txtPrice.Visible = True
            txtPrice.Enabled = True
            txtQuantity.Visible = True
            txtQuantity.Enabled = True

            txtPrice.Select()

        End If

    End Sub

    Public Sub setMyLocation()
        ' For example, a Width of 300 with a ClientSize width of 290 gives a 5-pixel side border.
        ' The height difference minus both borders then leaves the title bar height, so the form
        ' lines up over fFull.CtlTrading1.
        Dim WidthDiffMain As Integer = (Me.Width - Me.ClientSize.Width) / 2
        Dim HeightDiffMain As Integer = Me.Height - Me.ClientSize.Height - (2 * WidthDiffMain)

        Dim WidthDiffTrd As Integer = (fFull.Width - fFull.ClientSize.Width) / 2
        Dim HeightDiffTrd As Integer = fFull.Height - fFull.ClientSize.Height - (2 * WidthDiffTrd)

        Me.Left = fFull.CtlTrading1.Left + fFull.Left + WidthDiffTrd + WidthDiffMain
        Me.Top = fFull.CtlTrading1.Top + fFull.Top + HeightDiffTrd + WidthDiffMain


    End Sub

    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        labAccount.Text = laccount(langcode)
        labPrice.Text = lprice(langcode)
        labQuantity.Text = lquantity(langcode)
        labRejectedTime.Text = lrejectedTime(langcode)
        labStock.Text = lstock(langcode)
        btnConfirm.Text = lconfirm(langcode)
        btnCancel.Text = lcancel(langcode)
        cbDSI.Text = ldsi(langcode)
        cbShortSell.Text = lshortSell(langcode)
    End Sub

    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click

        ' This is the opposite of the "9999" test below, so the retype check runs exactly when
        ' submitOrder will be used.
        If Not ord.msg.Length > 4 OrElse Not ord.msg.Substring(0, 4) = "9999" Then
            ' CDbl accepts the thousands separator, so typing 1234.5 matches a label of
            ' "1,234.50"; a mismatch stops the confirm with the form still open.
            If Not IsNumeric(txtPrice.Text) OrElse CDbl(txtPrice.Text) <> CDbl(labPriceD.Text) Then
                Msgbox(Me, linvalidPrcConfirm(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                txtPrice.Clear()
                txtPrice.Focus()
                labPrice.ForeColor = Color.Red
                Exit Sub
            Else
                labPrice.ForeColor = Color.Black
            End If

            ' The commas are removed before CLng so that "1,500" compares equal to a typed 1500.
            If Not IsNumeric(txtQuantity.Text) OrElse CLng(txtQuantity.Text) <> CLng(labQuantityD.Text.Replace(",", "")) Then
                Msgbox(Me, linvalidQtyConfirm(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                txtQuantity.Clear()
                txtQuantity.Focus()
                labQuantity.ForeColor = Color.Red
                Exit Sub
            Else
                labQuantity.ForeColor = Color.Black
            End If
        End If


        Dim bc As String = ""

        If ShortSell = "Y" Then
            ' A short sell goes ahead only if CheckSBLAcct returns "Y" for the account; otherwise
            ' the form stays open.
            If SATSws.CheckSBLAcct(ord.acCode) = "Y" Then
                ShortSell = "Y"
            Else
                Msgbox(Me, lShortSellNoAcct(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

        End If

        ' The stored order values are sent, not the typed ones, which serve only as confirmation;
        ' bc is always empty here.
        If ord.msg.Length > 4 AndAlso ord.msg.Substring(0, 4) = "9999" Then
            ResubmitOrderConfirm(ord.acCode, CStr(ord.stkCode), ord.ordPrc, ord.qty, ord.Side, bc, ord.aeCode, userID, dsi, ShortSell, "N", "N", "B")
        Else
            submitOrder(ord.acCode, CStr(ord.stkCode), ord.ordPrc, ord.qty, ord.Side, bc, ord.aeCode, userID, dsi, ShortSell, "N", "N", "N", "N")
        End If


        Me.Hide()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    Private Sub txtPrice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPrice.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtQuantity.Focus()
        End If
    End Sub

    Private Sub txtQuantity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQuantity.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnConfirm.Focus()
        End If
    End Sub

    ''' <summary>
    ''' This runs on both show and hide, so the form is repositioned each time.
    ''' </summary>
    Private Sub frmOrderResubmit_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        txtPrice.Focus()
        setMyLocation()
    End Sub

    Private Sub frmOrderResubmit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            Me.Hide()

            If Not IsNothing(Me.Owner) Then
                Me.Owner.Show()
                Me.Owner.BringToFront()
            End If

            ' Cancelling the close keeps the instance alive for later init calls.
            e.Cancel = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbDSI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDSI.CheckedChanged
        Dim err As String

        ' Accepting the agreement sets dsi to "T" and locks out short sell. Any other dialog
        ' result or an exception clears DSI and enables short sell again.
        If cbDSI.Checked Then
            Dim agreem As frmAgreement = Nothing
            Try
                agreem = New frmAgreement
                agreem.setText(langCode)
                Dim dlgresult As DialogResult = agreem.ShowDialog(Me)

                If dlgresult = Windows.Forms.DialogResult.Yes Then
                    SATSws.WriteErrorLog(userID, "Accepted DSI Agreement,OrderResubmit,Acct:" & labAccountD.Text & ",Stk:" & labStockD.Text & ", Price:" & labPriceD.Text & ",Qty:" & labQuantityD.Text & ",Side:" & ord.Side)
                    dsi = "T"

                    cbShortSell.Checked = False
                    cbShortSell.Enabled = False

                ElseIf dlgresult = Windows.Forms.DialogResult.Cancel Then
                    SATSws.WriteErrorLog(userID, "Refused DSI Agreement,OrderResubmit,Acct:" & labAccountD.Text & ",Stk:" & labStockD.Text & ", Price:" & labPriceD.Text & ",Qty:" & labQuantityD.Text & ",Side:" & ord.Side)
                    dsi = "F"
                    ' Setting Checked to False raises this handler again, and its Else branch
                    ' repeats the same reset.
                    cbDSI.Checked = False

                    cbShortSell.Checked = False
                    cbShortSell.Enabled = True
                Else
                    dsi = "F"
                    cbDSI.Checked = False

                    cbShortSell.Checked = False
                    cbShortSell.Enabled = True

                End If


            Catch ex As Exception
                dsi = "F"
                cbDSI.Checked = False
                cbShortSell.Checked = False
                cbShortSell.Enabled = True

                writeError("frmOrderResubmit: cbDSI_CheckedChanged - " & ex.Message & vbNewLine & err, False)

            Finally
                ' The agreement dialog is disposed whatever the outcome.
                If agreem IsNot Nothing Then agreem.Dispose()
            End Try

        Else
            dsi = "F"

            cbShortSell.Checked = False
            cbShortSell.Enabled = True
        End If

    End Sub

    Private Sub cbShortSell_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbShortSell.CheckedChanged
        ' Short sell and DSI are mutually exclusive: checking one clears and disables the other.
        If cbShortSell.Checked Then
            ShortSell = "Y"

            cbDSI.Checked = False
            cbDSI.Enabled = False

        Else
            ShortSell = "N"

            cbDSI.Checked = False
            cbDSI.Enabled = True
        End If
    End Sub
End Class
