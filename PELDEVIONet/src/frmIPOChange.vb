' A dialog for amending or withdrawing an existing IPO application. init fills the read-only
' labels from a clsSimpleOrder and a clsIPOEntry, enables the allocation radio buttons allowed by
' the IPO status, preselects the one that matches the order's Side, and shows either a typed
' quantity box or a dropdown of allowed quantities. The radio handlers keep OrderType in step with
' the checked button. Modify and Withdraw send the displayed account and stock codes to SATSws and
' then hide the form. Closing is cancelled, so one instance is hidden and reused, and init must
' run again before each use.
Imports System.ComponentModel

Public Class frmIPOChange
    Inherits PELDEVIO.Net.frmTransparentMoveResize
    Implements PELDEVIO.Net.iSetText

    ''' <summary>
    ''' Holds the order-type code sent by ModifyIPO. Only the CheckedChanged handlers change it.
    ''' Because the form is reused, an order whose Side matches no button keeps the code left from
    ''' the previous use.
    ''' </summary>
    Private OrderType As String = "F"


    ''' <summary>
    ''' The whole body sits in a Try with an empty Catch. If a step fails, for example a Nothing
    ''' ipo, the later controls silently keep the values from the previous use.
    ''' </summary>
    Sub init(ByVal ord As clsSimpleOrder, ByVal ipo As clsIPOEntry)
        Try
            labACCodeD.Text = ord.acCode
            labStockD.Text = ord.stkCode
            labAmountD.Text = Format$(ipo.GetAmount(ord.qty), "#,##0.00#")
            labPriceD.Text = Format$(ipo.price, "#,##0.00#")
            labStockChiNameD.Text = ipo.sctychiname
            labStockNameD.Text = ipo.sctyname

            ' Status decides which allocation types can be picked. X allows only Full. Z adds 50,
            ' 70 and 90. A adds 95 as well. U allows 50, 70 and 95 but not 90. G allows 50 and 70.
            ' Any other status disables every button. rbtn100 is disabled in every branch.
            If ipo.status = "X" Then
                rbtn70.Enabled = False
                rbtn50.Enabled = False
                rbtn90.Enabled = False
                rbtn95.Enabled = False
                rbtn100.Enabled = False
                rbtnFull.Enabled = True
            ElseIf ipo.status = "Z" Then
                rbtn70.Enabled = True
                rbtn50.Enabled = True
                rbtn90.Enabled = True
                rbtn95.Enabled = False
                rbtn100.Enabled = False
                rbtnFull.Enabled = True
            ElseIf ipo.status = "A" Then
                rbtn70.Enabled = True
                rbtn50.Enabled = True
                rbtn90.Enabled = True
                rbtn95.Enabled = True
                rbtn100.Enabled = False
                rbtnFull.Enabled = True
            ElseIf ipo.status = "U" Then
                rbtn70.Enabled = True
                rbtn50.Enabled = True
                rbtn90.Enabled = False
                rbtn95.Enabled = True
                rbtn100.Enabled = False
                rbtnFull.Enabled = True
            ElseIf ipo.status = "G" Then
                rbtn70.Enabled = True
                rbtn50.Enabled = True
                rbtn90.Enabled = False
                rbtn95.Enabled = False
                rbtn100.Enabled = False
                rbtnFull.Enabled = True
            Else
                rbtn70.Enabled = False
                rbtn50.Enabled = False
                rbtn90.Enabled = False
                rbtn95.Enabled = False
                rbtn100.Enabled = False
                rbtnFull.Enabled = False
            End If

            ' Checking a button raises its CheckedChanged handler, which sets OrderType. This
            ' works even on a disabled button, so Side "U" preselects rbtn100, which the user
            ' cannot pick again once another button is chosen.
            If ord.Side = "F" Then
                rbtnFull.Checked = True
            ElseIf ord.Side = "M" Then
                rbtn90.Checked = True
            ElseIf ord.Side = "N" Then
                rbtn95.Checked = True
            ElseIf ord.Side = "U" Then
                rbtn100.Checked = True
            ElseIf ord.Side = "7" Then
                rbtn70.Checked = True
            ElseIf ord.Side = "5" Then
                rbtn50.Checked = True
            End If

            ' Status U takes a free-typed quantity. Every other status uses the dropdown.
            ' btnModify_Click checks cbbQuantity.Visible to know which of the two was used.
            If ipo.status = "U" Then
                txtQuantity.Visible = True
                txtQuantity.Enabled = True
                cbbQuantity.Visible = False
                txtQuantity.Text = Format$(ord.qty, "#,##0")
            Else
                cbbQuantity.Visible = True
                txtQuantity.Visible = False
                txtQuantity.Enabled = False
                Dim i As Integer
                Dim telix As clsIPOQty
                cbbQuantity.Items.Clear()
                ' The collection is read from 1 through Count. Each entry's qty becomes a
                ' formatted item, for example 12000 shown as "12,000".
                For i = 1 To ipo.availableQtyInterest.Count
                    telix = ipo.availableQtyInterest.Item(i)
                    cbbQuantity.Items.Add(Format$(telix.qty, "#,##0"))
                Next
                ' Setting Text shows the order's current quantity even when that value is not one
                ' of the listed items.
                cbbQuantity.Text = Format$(ord.qty, "#,##0")
            End If
            ' Load fires only on the first Show, so init repositions the form on every reuse.
            Me.setMyLocation()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Every caption comes from a language table indexed by langcode.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        labACCode.Text = laccount(langcode)
        labAmount.Text = lamount(langcode)
        labPrice.Text = lprice(langcode)
        labQuantity.Text = lquantity(langcode)
        labStock.Text = lstock(langcode)
        labStockChiName.Text = lchiName(langcode)
        labStockName.Text = lname(langcode)
        labType.Text = ltype(langcode)
        btnWithdraw.Text = lwithdraw(langcode)
        btnModify.Text = lamend(langcode)
        btnClose.Text = lclose(langcode)
    End Sub

    ''' <summary>
    ''' Lines the dialog up with the trading control on fFull. marg is half the horizontal frame
    ''' width. For example, Width 400 with ClientSize.Width 392 gives 4. tbeffect2 is the main
    ''' form's title-bar height: outer height minus client height minus the two bottom and top
    ''' borders.
    ''' </summary>
    Sub setMyLocation()
        Dim marg, margx As Integer
        Dim tbeffect As Integer
        Dim tbeffect2 As Integer
        marg = CInt((Me.Width - Me.ClientSize.Width) / 2)
        tbeffect = Me.Height - Me.ClientSize.Height - (2 * marg)
        margx = CInt((fFull.Width - fFull.ClientSize.Width) / 2)
        tbeffect2 = fFull.Height - fFull.ClientSize.Height - (2 * margx)
        ' Adds the control's offset inside fFull, fFull's screen position, fFull's border, and
        ' this form's own border.
        Me.Left = fFull.CtlTrading1.Left + fFull.Left + margx + marg
        ' Stacks these values so the dialog's top sits just below the tab headers, at the top of
        ' tabLStkComplete: control top, tab header height, the list's top, fFull's top, and
        ' fFull's title bar.
        Me.Top = fFull.CtlTrading1.Top + fFull.CtlTrading1.tabMain.ItemSize.Height + _
                    fFull.CtlTrading1.tabLStkComplete.Top + fFull.Top + _
                    tbeffect2 + marg

    End Sub

    Private Sub frmIPOChange_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.setMyLocation()
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        Dim theQty As Int64
        Dim validly As Boolean
        Try
            ' When actions are blocked, the message is shown and the form hides without sending
            ' anything.
            If shouldActionBlock() Then
                Msgbox(Nothing, lactionBlocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Me.Hide()
            Else
                If Not cbbQuantity.Visible Then
                    validly = True
                    Try
                        ' Both checks always run, and each failure shows its own message. "1.5"
                        ' gets one message. "a.b" gets two.
                        If Not IsNumeric(txtQuantity.Text) Then
                            Msgbox(Me, linvalidIpoQUantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            validly = False
                        End If
                    Catch ex As Exception
                        Msgbox(Me, linvalidIpoQUantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                        validly = False
                    End Try
                    Try
                        If txtQuantity.Text.IndexOf(".") >= 0 Then
                            Msgbox(Me, linvalidIpoQUantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            validly = False
                        End If
                    Catch ex As Exception
                        Msgbox(Me, linvalidIpoQUantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                        validly = False
                    End Try
                    ' This runs before validly is tested. Text that is not a number therefore
                    ' throws here and is logged by the outer Catch, after the message was already
                    ' shown. Commas are stripped first, so "12,000" becomes 12000.
                    theQty = CLng(txtQuantity.Text.Replace(",", ""))
                    If validly Then
                        ' On this path the stock code is passed as a Long. The dropdown path
                        ' passes it as text.
                        SATSws.ModifyIPO(labACCodeD.Text, CLng(labStockD.Text), OrderType, theQty, userID)
                        Me.Hide()
                    End If
                Else
                    ' The dropdown's text is used as is, so a typed value that is not a listed
                    ' item is still sent.
                    theQty = CLng(cbbQuantity.Text.Replace(",", ""))
                    SATSws.ModifyIPO(labACCodeD.Text, labStockD.Text, OrderType, theQty, userID)
                    Me.Hide()
                End If
            End If
        Catch ex As Exception
            ' The context values are joined with "~:~". theQty stays 0 if the failure came before
            ' it was assigned.
            writeError("btnModify_Click - " & ex.Message & vbNewLine & _
                        labACCodeD.Text & "~:~" & _
                        labStockD.Text & "~:~" & _
                        OrderType & "~:~" & _
                        theQty & "~:~" & _
                        userID, True)
        End Try
    End Sub

    Private Sub btnWithdraw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWithdraw.Click
        Try
            If shouldActionBlock() Then
                Msgbox(Nothing, lactionBlocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Me.Hide()
            Else
                ' The form hides only after DeleteIPO returns. On an exception it stays open and
                ' the error is logged.
                SATSws.DeleteIPO(labACCodeD.Text, labStockD.Text, userID)
                Me.Hide()
            End If
        Catch ex As Exception
            writeError("btnWithdraw_Click - " & ex.Message & vbNewLine & _
                        labACCodeD.Text & "~:~" & _
                        labStockD.Text & "~:~" & _
                        userID, True)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Cancelling the close keeps this instance alive for the next init. The owner is shown again
    ''' and brought to the front so focus returns to it.
    ''' </summary>
    Private Sub frmIPOChange_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            Me.Hide()
            If Not IsNothing(Me.Owner) Then
                Me.Owner.Show()
                Me.Owner.BringToFront()
            End If
            e.Cancel = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each handler fires on both check and uncheck, and only the newly checked button writes. Full
    ''' maps to F, 90 to M, 95 to N, 100 to U, 70 to 7 and 50 to 5. This mirrors init's Side
    ''' mapping, so an unchanged selection sends back the code that was read.
    ''' </summary>
    Private Sub rbtnFull_CheckedChanged( _
                ByVal sender As Object, ByVal e As System.EventArgs _
                ) Handles rbtnFull.CheckedChanged

        If rbtnFull.Checked Then OrderType = "F"

    End Sub

    Private Sub rbtn90_CheckedChanged( _
                ByVal sender As Object, ByVal e As System.EventArgs _
                ) Handles rbtn90.CheckedChanged

        If rbtn90.Checked Then OrderType = "M"
    End Sub

    Private Sub rbtn95_CheckedChanged( _
                ByVal sender As Object, ByVal e As System.EventArgs _
                ) Handles rbtn95.CheckedChanged

        If rbtn95.Checked Then OrderType = "N"
    End Sub

    Private Sub rbtn70_CheckedChanged( _
                ByVal sender As Object, ByVal e As System.EventArgs _
                ) Handles rbtn70.CheckedChanged

        If rbtn70.Checked Then OrderType = "7"
    End Sub

    Private Sub rbtn50_CheckedChanged( _
                ByVal sender As Object, ByVal e As System.EventArgs _
                ) Handles rbtn50.CheckedChanged

        If rbtn50.Checked Then OrderType = "5"
    End Sub

    ''' <summary>
    ''' This "U" is the order-type code matching Side "U", not the IPO status letter U tested in
    ''' init.
    ''' </summary>
    Private Sub rbtn100_CheckedChanged( _
                ByVal sender As Object, ByVal e As System.EventArgs _
                ) Handles rbtn100.CheckedChanged

        If rbtn100.Checked Then OrderType = "U"
    End Sub
End Class
