''' <summary>
''' Stands in front of the main message window. On load it centres itself, fetches the disclaimer
''' text from SATSws.GetAgreement, splits it on the ~:~ marker into ldisclaimer and shows the entry
''' for langCode. Accepting hides this form and shows fMessage, while rejecting ends the
''' application.
''' </summary>
Public Class frmDisclaimer
    Inherits PELDEVIO.Net.frmTransparentMoveResize
    Implements iSetText
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        btnAccept.Text = laccept(langcode)
        btnCancel.Text = lreject(langcode)
    End Sub

    Private Sub frmDisclaimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim x As Integer = Me.Left
        Dim y As Integer = Me.Top

        CenterScreen(x, y, Me.Width, Me.Height)

        Me.Top = y
        Me.Left = x

        Dim s As String
        Try
            s = SATSws.GetAgreement

            ldisclaimer = Split(s, "~:~")

            labDisclaimer.Text = ldisclaimer(langCode).Replace(vbLf, vbNewLine)

        Catch ex As Exception
            writeError("frmDisclaimer_Load - " & ex.Message & vbNewLine & s, False)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        System.Windows.Forms.Application.Exit()
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        MyBase.Hide()

        fMessage.Show()
    End Sub

    ''' <summary>
    ''' Runs whenever the form is disposed, so closing it instead of pressing Accept ends the
    ''' application just as Cancel does.
    ''' </summary>
    Private Sub frmDisclaimer_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        System.Windows.Forms.Application.Exit()
    End Sub
End Class
