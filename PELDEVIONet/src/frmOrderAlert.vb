' A dialog that shows a triggered order alert: the Show overload fills the labels from the alert
' and a base price through init, then places and displays the window. The shared layX and layY
' fields hold the window position for every instance, with zero meaning unset. The first Show
' centres the window in the working area of the screen showing fFull or fSimple, falling back to
' useScreen. OnLocationChanged records every move, and btnConfirm closes the form.
Partial Public Class frmOrderAlert
    Private scr As Screen
    Public Shared layX As Integer = 0
    Public Shared layY As Integer = 0

#Region " Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
	End Sub

#End Region 

    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        Me.Close()
    End Sub
    Private Sub init(ByVal aOrd As clsAnOrderAlert, ByVal basePrice As String)
        'init value
        labTitle.Text = lorderAlert(modlang.langCode)
        labStock.Text = aOrd.stock
        Try
            ' If the stock name lookup throws, the name is left blank and the dialog still opens.
            labStkName.Text = cDCr.getRecord(Nothing, SEHKFeed, aOrd.stock, "320")
        Catch ex As Exception
            labStkName.Text = ""
        End Try
        labType.Text = lnominal(modlang.langCode)
        labBasePrice.Text = basePrice
        ' A comparator other than larger or smaller leaves the label text unchanged, and the type
        ' checks below behave the same way.
        If aOrd.comparator = clsAnOrderAlert._Comparator.larger Then
            labComparator.Text = ">="
        ElseIf aOrd.comparator = clsAnOrderAlert._Comparator.smaller Then
            labComparator.Text = "<="
        End If
        If aOrd.type = clsAnOrderAlert._CompareType.Ask Then
            labTarget.Text = lask(modlang.langCode)
        ElseIf aOrd.type = clsAnOrderAlert._CompareType.Bid Then
            labTarget.Text = lbid(modlang.langCode)
        ElseIf aOrd.type = clsAnOrderAlert._CompareType.Last Then
            labTarget.Text = lnominal(modlang.langCode)
        End If
        labTargetPrice.Text = aOrd.price
        labAccount.Text = laccode(modlang.langCode)
        labTelephone.Text = lsetTelephone(modlang.langCode)
        labAcctName.Text = lname(modlang.langCode)
        labAccountD.Text = aOrd.accode
        Try
            ' Any failure here, including a missing account, blanks both details. A missing alias
            ' entry on its own leaves the telephone text as it was.
            Dim tAcct As clsSimpleAccount = cAct.getAccount(aOrd.accode)
            Dim tEnt As clsAliasEntry = cAlias.GetByACCode(aOrd.accode)
            If Not IsNothing(tEnt) Then
                labTelephoneD.Text = tEnt.Telephone
            End If
            labAcctNameD.Text = tAcct.DisplayName
        Catch ex As Exception
            labTelephoneD.Text = ""
            labAcctNameD.Text = ""
        End Try
        btnConfirm.Text = lconfirm(modlang.langCode)
    End Sub
    Public Overloads Sub Show(ByVal aOrd As clsAnOrderAlert, ByVal basePrice As String)
        init(aOrd, basePrice)
        ' The screen is chosen once per form instance and reused on later Show calls.
        If IsNothing(scr) Then
            If fFull.Created Then
                scr = Screen.FromControl(fFull)
            ElseIf fSimple.Created Then
                scr = Screen.FromControl(fSimple)
            Else
                scr = useScreen
            End If
        End If
        If layX = 0 Then
            ' With working area Left 0 and Width 1920 and a form Width of 400, layX becomes 760.
            layX = scr.WorkingArea.Left + CInt((scr.WorkingArea.Width - Me.Width) / 2)
        End If
        If layY = 0 Then
            layY = scr.WorkingArea.Top + CInt((scr.WorkingArea.Height - Me.Height) / 2)
        End If
        Me.SetBounds(layX, layY, Me.Width, Me.Height)
        MyBase.Show()
    End Sub
    Protected Overrides Sub OnLocationChanged(ByVal e As EventArgs)
        MyBase.OnLocationChanged(e)
        ' Moving this window sets the shared position, so the next alert opens where this one was
        ' left.
        layX = Me.Left
        layY = Me.Top
    End Sub
End Class
