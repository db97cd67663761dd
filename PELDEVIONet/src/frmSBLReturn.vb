' Lets the user enter a short-sell return for one account and security and submits it through
' SATSws.InputShortSellReturn. The action code is "O" from Confirm, "M" from Modify and "C" from
' Delete. Call init before showing the form: it stores the account, security, quantity and
' ReturnID that every button handler sends, and it chooses which buttons are enabled. Every
' submission shows a success or failure message, refreshes SBL orders only on success, and then
' hides the form. Closing is turned into a hide, so the same instance can be reused.
Option Strict Off
Option Explicit On
Imports System.ComponentModel
Public Class frmSBLReturn
    Inherits PELDEVIO.Net.frmTransparentMoveResize
#Region "Variable"
    Implements iSetText
    Private mAccode As String
    Private mSctyCode As String
    ''' <summary>
    ''' Original quantity from init; Delete falls back to it when the text box is not numeric.
    ''' </summary>
    Private mQty As Long
    ''' <summary>
    ''' Zero marks a new return; any other value identifies an existing one to modify or cancel.
    ''' </summary>
    Private ReturnID As Long
#End Region
#Region "initial"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The parameter ReturnID shadows the field, so the field has to be set through Me.
    ''' </summary>
    Public Sub init(ByVal accode As String, ByVal sctycode As String, ByVal qty As Long, ByVal ReturnID As Long)
        Me.labStockD.Text = sctycode
        Me.labAccountD.Text = accode
        ' The label holds the comma-formatted cap, for example 1500 shows as "1,500". Confirm and
        ' Modify strip the commas before comparing against it.
        Me.labQuantityD.Text = Format(qty, "#,##0")
        ' An existing return can only be modified or deleted, and a new one can only be confirmed.
        If ReturnID <> 0 Then
            Me.labReturnID.Visible = True
            Me.labReturnIDD.Visible = True
            Me.labReturnIDD.Text = ReturnID
            Me.btnModify.Enabled = True
            Me.btnDelete.Enabled = True
            Me.btnConfirm.Enabled = False
        Else
            Me.labReturnID.Visible = False
            Me.labReturnIDD.Visible = False
            Me.btnModify.Enabled = False
            Me.btnDelete.Enabled = False
            Me.btnConfirm.Enabled = True
        End If
        Me.labQuantity.ForeColor = Color.Black
        Me.txtQuantity.Text = qty
        Me.mAccode = accode
        Me.mSctyCode = sctycode
        Me.mQty = qty
        Me.ReturnID = ReturnID
        Me.BackColor = COLOR_ASK
    End Sub
    Public Sub setMyLocation()
        Dim diffx As Integer
        Dim diffy As Integer

        Dim diffxm As Integer
        Dim diffym As Integer


        ' Half the difference between outer and client width is the side border thickness, for
        ' example 300 minus 290 gives 5.
        diffx = CInt((Me.Width - Me.ClientSize.Width) / 2)
        diffy = Me.Height - Me.ClientSize.Height - 2 * diffx

        diffxm = CInt((fFull.Width - fFull.ClientSize.Width) / 2)
        diffym = fFull.Height - fFull.ClientSize.Height - 2 * diffxm


        ' Places the form over the trading control on fFull, shifted by the border and caption
        ' sizes of both forms.
        Me.Left = fFull.CtlTrading1.Left + fFull.Left + diffxm + diffx
        Me.Top = fFull.CtlTrading1.Top + fFull.Top + diffym + diffx
    End Sub

    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        labAccount.Text = laccount(langcode)
        labQuantity.Text = lquantity(langcode)
        labStock.Text = lstock(langcode)
        btnConfirm.Text = lconfirm(langcode)
        btnCancel.Text = lcancel(langcode)
        labReturnID.Text = lReturnID(langcode)
        labReason.Text = lShortSellReturn(langcode)
        btnModify.Text = lamend(langcode)
        ' The Delete caption joins the cancel word and the return word.
        btnDelete.Text = lcancel(langcode) & " " & lShortSellReturn(langcode)

    End Sub
#End Region
#Region "cacel and Confirm"
    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        ' Rejects non-numeric text and any quantity above the cap. With "1,500" on the label, 2000
        ' is refused and 1500 is accepted. A rejected entry clears the box and marks the label
        ' red.
        If Not IsNumeric(txtQuantity.Text) OrElse CLng(txtQuantity.Text) > CLng(labQuantityD.Text.Replace(",", "")) Then
            Msgbox(Me, linvalidQtyConfirm(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            txtQuantity.Clear()
            txtQuantity.Focus()
            labQuantity.ForeColor = Color.Red
            Exit Sub
        Else
            labQuantity.ForeColor = Color.Black
        End If
        Dim ErrCode As String = ""
        ' ReturnID is sent as given, so a new return goes with 0.
        If SATSws.InputShortSellReturn(mAccode, mSctyCode, CLng(txtQuantity.Text), "O", ReturnID, userID) Then
            Msgbox(Me, lShortSellReturnSuccess(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

            ' A displayType of 1 refreshes the simple order book; any other value refreshes the
            ' full one.
            If displayType = 1 Then
                fSimpleOrderBook.CtlTrading1.RefreshSBLOrder()
            Else
                fFull.CtlTrading1.RefreshSBLOrder()
            End If
        Else
            Msgbox(Me, lShortSellReturnFail(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End If
        ' The form hides on both success and failure, so the user must reopen it to retry.
        Me.Hide()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub
    Private Sub txtPrice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtQuantity.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves focus to Confirm rather than submitting, so a second key press is needed.
    ''' </summary>
    Private Sub txtQuantity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQuantity.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnConfirm.Focus()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Runs on both show and hide, so the form is placed again each time it appears.
    ''' </summary>
    Private Sub frmOrderResubmit_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        Call setMyLocation()
    End Sub

    ''' <summary>
    ''' Setting Cancel keeps the form alive, and the owner is brought back to the front in its
    ''' place.
    ''' </summary>
    Private Sub frmOrderResubmit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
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
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        If Not IsNumeric(txtQuantity.Text) OrElse CLng(txtQuantity.Text) > CLng(labQuantityD.Text.Replace(",", "")) Then
            Msgbox(Me, linvalidQtyConfirm(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            txtQuantity.Clear()
            txtQuantity.Focus()
            labQuantity.ForeColor = Color.Red
            Exit Sub
        Else
            labQuantity.ForeColor = Color.Black
        End If
        Dim ErrCode As String = ""
        ' Uses the same quantity check as Confirm but sends action "M" with the existing ReturnID.
        If SATSws.InputShortSellReturn(mAccode, mSctyCode, CLng(txtQuantity.Text), "M", ReturnID, userID) Then
            Msgbox(Me, lShortSellReturnSuccess(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

            If displayType = 1 Then
                fSimpleOrderBook.CtlTrading1.RefreshSBLOrder()
            Else
                fFull.CtlTrading1.RefreshSBLOrder()
            End If
        Else
            Msgbox(Me, lShortSellReturnFail(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End If
        Me.Hide()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim ErrCode As String = ""
        ' Delete skips the quantity cap. It sends the typed quantity when the text is numeric, and
        ' otherwise the quantity stored by init.
        If SATSws.InputShortSellReturn(mAccode, mSctyCode, If(IsNumeric(txtQuantity.Text), CLng(txtQuantity.Text), mQty), "C", ReturnID, userID) Then
            Msgbox(Me, lShortSellReturnSuccess(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            If displayType = 1 Then
                fSimpleOrderBook.CtlTrading1.RefreshSBLOrder()
            Else
                fFull.CtlTrading1.RefreshSBLOrder()
            End If
        Else
            Msgbox(Me, lShortSellReturnFail(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End If
        Me.Hide()
    End Sub
End Class
