''' <summary>
''' Displays an order's stock, done price, done quantity, account, name, telephone and inputer in a
''' window coloured by side. init fills the labels and keeps the order fields in private variables,
''' and Show calls init and then places the window. Shared position fields let each new window open
''' 20 pixels right of and below the previous one. When the permission string contains "S", an SMS
''' panel is shown, and either the button or Enter in its text box sends the stored fields and the
''' typed text through SATSws.SMSNotify, then hides the window.
''' </summary>
Public Class frmOrderNotification
    Implements iSetText

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Resolved only on the first Show of an instance, and reused by later calls.
    ''' </summary>
    Private scr As System.Windows.Forms.Screen

    ''' <summary>
    ''' These fields are kept so the SMS handlers can send the order after init has returned.
    ''' </summary>
    Private OrderRef As String

    Private OrderSide As String
    Private SCTYCode As String
    Private donePrice As Double
    Private doneQty As Long
    Private ACCode As String
    Private Inputer As String
    Public Sub init(ByVal inOrd As clsCompoundOrder)
        setText(langCode)

        labSMS.Visible = False
        labSMS.Enabled = False
        btnSendSMS.Visible = False
        btnSendSMS.Enabled = False
        txtSMSD.Visible = False
        txtSMSD.Enabled = False
        labStockD.Text = CStr(inOrd.stkCode)
        labPriceD.Text = Format(inOrd.dnPrc, "#,##0.00#")

        labQuantityD.Text = Format(inOrd.dnQty, "#,##0")

        labAccountD.Text = inOrd.acCode
        OrderRef = inOrd.ordRef

        OrderSide = inOrd.Side
        SCTYCode = CStr(inOrd.stkCode)
        ' Formatting and then parsing keeps at most three decimals, so 12.3456 becomes "12.346"
        ' and then 12.346.
        donePrice = CDbl(Format(inOrd.dnPrc, "#,##0.00#"))
        ' The quantity is capped at the ordered amount: with qty 1000 and dnQty 1200, both the
        ' label and doneQty show 1,000.
        If inOrd.dnQty >= inOrd.qty Then
            doneQty = CLng(Format(inOrd.qty, "#,##0"))
            labQuantityD.Text = Format(inOrd.qty, "#,##0")
        Else
            doneQty = CLng(Format(inOrd.dnQty, "#,##0"))
            labQuantityD.Text = Format(inOrd.dnQty, "#,##0")
        End If

        ACCode = inOrd.acCode
        ' Without "S" the SMS controls stay hidden and disabled from the lines above. With it,
        ' they are shown and the form grows to 216 pixels high to fit them.
        If permission.IndexOf("S") <> -1 Then
            labSMS.Visible = True
            labSMS.Enabled = True
            btnSendSMS.Visible = True
            btnSendSMS.Enabled = True

            txtSMSD.Visible = True
            txtSMSD.Enabled = True
            Me.Height = 216
        End If
        ' The alias entry is used first. The account display name is a fallback for the name only,
        ' and the telephone label is left as it was.
        Dim cAl As clsAliasEntry = cAlias.GetByACCode(inOrd.acCode)
        If Not IsNothing(cAl) Then
            labTelephoneD.Text = cAl.Telephone
            labNameD.Text = cAl.DisplayName
        Else
            If Not IsNothing(cAct.getAccount(inOrd.acCode)) Then
                labNameD.Text = cAct.getAccount(inOrd.acCode).DisplayName
            End If

        End If
        labInputerD.Text = inOrd.inputer
        Inputer = inOrd.inputer

        ' Any side other than "B" gets the ask colour and label.
        If inOrd.Side = "B" Then
            Me.BackColor = COLOR_BID
            labSide.Text = lbid(langCode)
        Else
            Me.BackColor = COLOR_ASK
            labSide.Text = lask(langCode)
        End If
    End Sub

    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        labStock.Text = lstock(langcode)
        labPrice.Text = lprice(langcode)
        labQuantity.Text = lquantity(langcode)
        labAccount.Text = laccount(langcode)
        labName.Text = lname1(langcode)
        labTelephone.Text = lsetTelephone(langcode)
        labInputer.Text = linputer(langcode)
        labSMS.Text = lSMS(langcode)
        btnSendSMS.Text = lSendSMS(langcode)
    End Sub

    ' layout to avoid new message box overlap old msg box
    Public Const LayoutX As Integer = 20
    Public Const LayoutY As Integer = 20
    ''' <summary>
    ''' layX and layY hold the next position, Start holds where the current cascade began and is the
    ''' wrap target, and Last holds the position before the latest step.
    ''' </summary>
    Public Shared layX As Integer = 0
    Public Shared layY As Integer = 0
    Public Shared StartlayX As Integer = 0
    Public Shared StartlayY As Integer = 0
    Public Shared LastlayX As Integer = 0
    Public Shared LastlayY As Integer = 0

    Public Overloads Sub Show(ByVal inOrd As clsCompoundOrder)
        init(inOrd)

        If IsNothing(scr) Then
            If fFull.Created Then
                scr = System.Windows.Forms.Screen.FromControl(fFull)
            ElseIf fSimple.Created Then
                scr = System.Windows.Forms.Screen.FromControl(fSimple)
            Else
                scr = useScreen
            End If
        End If
        ' A value of zero means unset, so the first window is centred. For example, a 1920-wide
        ' area and a 400-wide form give x = 760.
        If layX = 0 Then
            layX = CInt(scr.WorkingArea.Left + (scr.WorkingArea.Width - Me.Width) / 2)
            StartlayX = CInt(scr.WorkingArea.Left + (scr.WorkingArea.Width - Me.Width) / 2)
        End If
        If layY = 0 Then
            layY = CInt(scr.WorkingArea.Top + (scr.WorkingArea.Height - Me.Height) / 2)
            StartlayY = CInt(scr.WorkingArea.Top + (scr.WorkingArea.Height - Me.Height) / 2)
        End If
        ' A jump of more than one step from the last position, such as after a drag, starts a new
        ' cascade from the new spot.
        If Math.Abs(LastlayX - layX) > LayoutX Then
            StartlayX = layX
        End If
        If Math.Abs(LastlayY - layY) > LayoutY Then
            StartlayY = layY
        End If
        LastlayX = layX
        LastlayY = layY

        layX += LayoutX
        layY += LayoutY

        ' When the next window would pass the right or bottom edge, it goes back to the start of
        ' the cascade.
        If (layX + Me.Width) > scr.WorkingArea.Right OrElse _
           (layY + Me.Height) > scr.WorkingArea.Bottom Then
            layX = StartlayX
            layY = StartlayY
        End If
        Me.SetBounds(layX, layY, Me.Width, Me.Height)
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Both dragging and SetBounds update the shared position, so the next window cascades from
    ''' where this one sits.
    ''' </summary>
    Protected Overrides Sub OnLocationChanged(ByVal e As System.EventArgs)
        MyBase.OnLocationChanged(e)
        layX = Me.Left
        layY = Me.Top

    End Sub

    ''' <summary>
    ''' The form is hidden, not closed, so the instance and its scr stay in place.
    ''' </summary>
    Private Sub btnSendSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendSMS.Click
        SATSws.SMSNotify(OrderRef, OrderSide, SCTYCode, donePrice, doneQty, ACCode, Inputer, txtSMSD.Text)
        Hide()
    End Sub

    Private Sub txtSMSD_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSMSD.KeyUp
        If e.KeyCode = Keys.Enter Then
            SATSws.SMSNotify(OrderRef, OrderSide, SCTYCode, donePrice, doneQty, ACCode, Inputer, txtSMSD.Text)
            Hide()
        End If
    End Sub
End Class
