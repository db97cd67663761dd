''' <summary>
''' Fetches a message from SATSws when the form loads, picks the entry for the current langCode, and
''' shows it. Confirming hides the form and shows fInitiallize, and disposing the form ends the
''' whole application.
''' </summary>
Public Class frmMessage
    Inherits frmTransparentMoveResize
    Implements iSetText
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


    Overloads Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        btnConfirm.Text = lconfirm(langcode)
    End Sub

    Private Sub frmMessage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tempstr As String
        CenterScreen(Me.Left, Me.Top, Width, Height)
        Try
            tempstr = SATSws.GetMessage
            ' The reply holds one text per language, separated by "~:~", and langCode indexes that
            ' array. A missing entry throws, and the raw reply is logged with the error.
            lmessage = Split(tempstr, "~:~")
            labMessage.Text = lmessage(langCode).Replace(Chr(10), vbCrLf)
        Catch ex As Exception
            writeError("frmMessage_Load - " & ex.Message & vbCrLf & tempstr, False)
        End Try
    End Sub

    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        Me.Hide()
        fInitiallize.Show()
    End Sub

    Private Sub frmMessage_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Application.Exit()
    End Sub
End Class
