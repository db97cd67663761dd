' Shows a confirmation dialog for resubmitting an IPO order. The user must re-enter the original
' quantity and order type before the stored order is sent again. init stores the original account,
' stock, type, quantity, AE code and IPO entry, fills the display labels, and enables order-type
' radio buttons by IPO status. The radio handlers keep SelectedOrderType in step with the checked
' button, and btnConfirm_Click compares the user's choices with the stored values before calling
' SATSws.InputIPO. Closing is cancelled and the form only hidden, so one instance is reused and
' init must run before each confirm.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid

Public Class frmIPOResubmit
	Inherits PELDEVIO.Net.frmTransparentMoveResize
    Implements iSetText

    ''' <summary>
    ''' Code of the checked order-type radio button: Full "F", 90 "M", 95 "N", 100 "U", 70 "7", 50
    ''' "5". Confirm compares it with SubmitedOrderType.
    ''' </summary>
    Private SelectedOrderType As String = "F"

    ' Submitted Resubmission
    Private SubmitedACCode As String
	''' <summary>
	''' These Submited* fields, with SubmitedIPO.price, are what InputIPO actually sends; the user's
	''' re-entered quantity and type are only checked against them.
	''' </summary>
	Private SubmitedSCTYCode As Integer
	Private SubmitedOrderType As String
	Private SubmitedOrderQty As Long
	Private SubmitedOrderPrice As Double
	Private SubmitedAECode As String
    ''' <summary>
    ''' Supplies the price sent on confirm, so confirming before init has set it throws and is only
    ''' logged by the outer Catch.
    ''' </summary>
    Private SubmitedIPO As clsIPOEntry

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

	''' <summary>
	''' The whole body sits in one Try with an empty Catch, so an exception partway through leaves
	''' later labels and controls as they were from the previous use.
	''' </summary>
	Public Sub init(ByVal accode As String, ByVal sctycode As Integer, ByVal ordertype As String, ByVal orderqty As Long, ByVal orderprice As Double, ByVal aecode As String, ByVal reason As String, ByVal ipo As clsIPOEntry)
        Try
            SubmitedACCode = accode
            SubmitedSCTYCode = sctycode
            SubmitedOrderType = ordertype
            SubmitedOrderQty = orderqty
            SubmitedOrderPrice = orderprice
            SubmitedAECode = aecode
            SubmitedIPO = ipo

            labReason.Text = reason
            labACCodeD.Text = accode
            labStockD.Text = CStr(sctycode)
            ' Amount comes from ipo.GetAmount for the original quantity. The "#,##0.00#" format
            ' shows two or three decimals, e.g. 1234.5 becomes "1,234.50".
            labAmountD.Text = Format(ipo.GetAmount(orderqty), "#,##0.00#")
            labPriceD.Text = Format(ipo.price, "#,##0.00#")
            labStockChiNameD.Text = ipo.sctychiname
            labStockNameD.Text = ipo.sctyname
            labQuantityD.Text = Format(orderqty, "#,##0")

            ' Status picks the allowed types. X allows Full only; Z adds 70, 50 and 90; A adds 70,
            ' 50, 90 and 95; U allows Full, 70, 50 and 95; G allows Full, 70 and 50; any other
            ' status disables all six. rbtn100 is disabled in every branch.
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

            ' initialise default value
            labType.Text = ltype(langCode)

            ' Checking the button for the original type fires its CheckedChanged, which sets
            ' SelectedOrderType. This happens even if that button is disabled. An unrecognised
            ' ordertype checks nothing and leaves SelectedOrderType and labTypeD from before.
            If ordertype = "F" Then
                rbtnFull.Checked = True
                labTypeD.Text = rbtnFull.Text
            ElseIf ordertype = "M" Then
                rbtn90.Checked = True
                labTypeD.Text = rbtn90.Text
            ElseIf ordertype = "N" Then
                rbtn95.Checked = True
                labTypeD.Text = rbtn95.Text
            ElseIf ordertype = "U" Then
                rbtn100.Checked = True
                labTypeD.Text = rbtn100.Text
            ElseIf ordertype = "7" Then
                rbtn70.Checked = True
                labTypeD.Text = rbtn70.Text
            ElseIf ordertype = "5" Then
                rbtn50.Checked = True
                labTypeD.Text = rbtn50.Text
            End If

            ' For status "U" the quantity is typed and prefilled with the original, e.g. 2000
            ' shows "2,000". Otherwise it must be picked from the available-quantity list.
            If ipo.status = "U" Then
                txtQuantity.Visible = True
                txtQuantity.Enabled = True
                cbbQuantity.Visible = False
                txtQuantity.Text = Format(orderqty, "#,##0")
            Else
                cbbQuantity.Visible = True
                txtQuantity.Visible = False
                txtQuantity.Enabled = False

                ' populate available quantities
                Dim I As Integer
                Dim ipoqty As clsIPOQty
                cbbQuantity.Items.Clear()

                ' availableQtyInterest is read from index 1 through Count, and each entry's qty is
                ' added with thousands separators.
                For I = 1 To ipo.availableQtyInterest.Count
                    ipoqty = ipo.availableQtyInterest.Item(I)
                    cbbQuantity.Items.Add(Format(ipoqty.qty, "#,##0"))
                Next I

                ' No item is preselected, so the user has to pick the quantity actively.
                cbbQuantity.SelectedIndex = -1
            End If
            setMyLocation()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets captions in the given language. init separately refreshes labType with the global
    ''' langCode.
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
        btnConfirm.Text = lconfirm(langcode)
        btnCancel.Text = lcancel(langcode)
    End Sub

    ''' <summary>
    ''' Places the dialog over the trading control's tab content area of fFull. gap is one border
    ''' width: outer width 416 with client width 400 gives 8. availHeight2 is fFull's title-bar
    ''' height: height 600, client height 570 and gap2 4 give 22. Top adds CtlTrading1.Top, the tab
    ''' header height, tabLStkComplete.Top, fFull.Top and that title height, then this form's own
    ''' border.
    ''' </summary>
    Public Sub setMyLocation()
        Dim gap As Integer
        Dim availHeight As Integer

        gap = (Me.Width - ClientSize.Width) / 2
        availHeight = Me.Height - ClientSize.Height - 2 * gap

        Dim gap2 As Integer
        Dim availHeight2 As Integer

        gap2 = (fFull.Width - fFull.ClientSize.Width) / 2
        availHeight2 = fFull.Height - fFull.ClientSize.Height - 2 * gap2

        Me.Left = (fFull.CtlTrading1.Left + fFull.Left + gap2) + gap
        Me.Top = (fFull.CtlTrading1.Top + fFull.CtlTrading1.tabMain.ItemSize.Height + fFull.CtlTrading1.tabLStkComplete.Top + fFull.Top + availHeight2) + gap
    End Sub

    Private Sub frmIPOChange_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        setMyLocation()
    End Sub

    Private Sub btnConfirm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnConfirm.Click
        Dim orderqty As Long

        Try
            ' When blocked, the message is shown and the dialog hidden without sending anything.
            If shouldActionBlock() Then
                Msgbox(Nothing, lactionBlocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Me.Hide()
                Exit Sub
            End If

            ' A hidden combo means the status-"U" typed-quantity path.
            If Not cbbQuantity.Visible Then
                Dim blnValid As Boolean = True
                Try
                    If Not IsNumeric(txtQuantity.Text) Then
                        Msgbox(Me, linvalidIpoQUantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                        blnValid = False
                    End If
                Catch ex As Exception
                    Msgbox(Me, linvalidIpoQUantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    blnValid = False
                End Try

                Try
                    ' A "." anywhere after the first character marks a fractional quantity as
                    ' invalid.
                    If txtQuantity.Text.IndexOf(".") > 0 Then
                        Msgbox(Me, linvalidIpoQUantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                        blnValid = False
                    End If
                Catch ex As Exception
                    Msgbox(Me, linvalidIpoQUantity(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    blnValid = False
                End Try

                ' This runs whatever blnValid is. Commas are stripped, so "2,000" becomes 2000.
                ' Non-numeric text makes CLng throw, and the outer Catch only logs it, leaving the
                ' dialog open after the message.
                orderqty = CLng(txtQuantity.Text.Replace(",", ""))

                If blnValid Then
                    ' The typed quantity must equal the original. On a mismatch the box is cleared
                    ' and the label turns red so the user retypes it.
                    If orderqty <> SubmitedOrderQty Then
                        Msgbox(Me, linvalidQtyConfirm(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                        txtQuantity.Clear()
                        txtQuantity.Focus()
                        labQuantity.ForeColor = Color.Red
                        Exit Sub
                    Else
                        labQuantity.ForeColor = Color.Black

                        ' The selected radio must match the original type. Otherwise the type
                        ' label turns red and nothing is sent.
                        If SelectedOrderType <> SubmitedOrderType Then
                            Msgbox(Me, linvalidTypeConfirm(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            labType.ForeColor = Color.Red
                            Exit Sub
                        Else
                            labType.ForeColor = Color.Black

                            ' Sends the stored original values. Only the reply "T" counts as
                            ' success; any other reply logs the parameters joined with "~:~" and
                            ' shows the failure message. The dialog hides either way.
                            If SATSws.InputIPO(SubmitedACCode, SubmitedSCTYCode, SubmitedOrderType, SubmitedOrderQty, SubmitedIPO.price, SubmitedAECode, userID) <> "T" Then
                                writeError("frmIPOResubmit:btnConfirm_Click - " & SubmitedACCode & "~:~" & SubmitedSCTYCode & "~:~" & SubmitedOrderType & "~:~" & SubmitedOrderQty & "~:~" & SubmitedIPO.price & "~:~" & SubmitedAECode & "~:~" & userID, True)
                                Msgbox(Me, lipoOrderFailed(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            Else
                                Msgbox(Me, lipoOrderSuccess(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            End If
                            Me.Hide()
                            Exit Sub
                        End If
                    End If
                End If
            Else
                ' An empty combo text makes CLng throw into the outer Catch, so nothing is sent
                ' and no message is shown.
                orderqty = CLng(cbbQuantity.Text.Replace(",", ""))

                ' Compared against the displayed original quantity, e.g. label "2,000" gives 2000.
                If orderqty <> CLng(labQuantityD.Text.Replace(",", "")) Then
                    Msgbox(Me, linvalidQtyConfirm(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    cbbQuantity.SelectedIndex = -1
                    cbbQuantity.Focus()
                    labQuantity.ForeColor = Color.Red
                    Exit Sub
                Else
                    labQuantity.ForeColor = Color.Black

                    If SelectedOrderType <> SubmitedOrderType Then
                        Msgbox(Me, linvalidTypeConfirm(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                        labType.ForeColor = Color.Red
                        Exit Sub
                    Else
                        labType.ForeColor = Color.Black

                        If SATSws.InputIPO(SubmitedACCode, SubmitedSCTYCode, SubmitedOrderType, SubmitedOrderQty, SubmitedIPO.price, SubmitedAECode, userID) <> "T" Then
                            writeError("frmIPOResubmit:btnConfirm_Click - " & SubmitedACCode & "~:~" & SubmitedSCTYCode & "~:~" & SubmitedOrderType & "~:~" & SubmitedOrderQty & "~:~" & SubmitedIPO.price & "~:~" & SubmitedAECode & "~:~" & userID, True)
                            Msgbox(Me, lipoOrderFailed(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                        Else
                            Msgbox(Me, lipoOrderSuccess(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                        End If

                        Me.Hide()
                    End If
                End If
            End If
        Catch ex As Exception
            ' Logs the exception with the displayed account and stock, the selected type and
            ' whatever quantity was parsed before the failure (0 if none).
            writeError("btnModify_Click - " & ex.Message & vbCrLf & labACCodeD.Text & "~:~" & labStockD.Text & "~:~" & SelectedOrderType & "~:~" & orderqty & "~:~" & userID, True)
        End Try
    End Sub


    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Cancelling the close keeps the instance alive for reuse. The owner form is re-shown and
    ''' raised instead.
    ''' </summary>
    Private Sub frmIPOChange_Closing(ByVal eventSender As Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            Me.Hide()
            If Not IsNothing(Me.Owner) Then
                Me.Owner.Show()
                Me.Owner.BringToFront()
            End If
            eventArgs.Cancel = True
        Catch ex As Exception

        End Try
    End Sub

	''' <summary>
	''' CheckedChanged fires both when a button is unchecked and when it is checked. Acting only on
	''' Checked lets just the newly selected button set the type.
	''' </summary>
	Private Sub rbtnFull_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbtnFull.CheckedChanged
		If rbtnFull.Checked Then SelectedOrderType = "F"
	End Sub

	Private Sub rbtn90_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbtn90.CheckedChanged
		If rbtn90.Checked Then SelectedOrderType = "M"
	End Sub

	Private Sub rbtn95_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbtn95.CheckedChanged
		If rbtn95.Checked Then SelectedOrderType = "N"
	End Sub

	Private Sub rbtn70_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbtn70.CheckedChanged
		If rbtn70.Checked Then SelectedOrderType = "7"
	End Sub

	Private Sub rbtn50_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbtn50.CheckedChanged
		If rbtn50.Checked Then SelectedOrderType = "5"
	End Sub

	Private Sub rbtn100_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbtn100.CheckedChanged
		If rbtn100.Checked Then SelectedOrderType = "U"
	End Sub
End Class
