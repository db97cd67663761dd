Public Class frmSimpleMessage
    Inherits PELDEVIO.Net.frmSimpleSlaveBase
    Implements iSetText

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shows the message of the day (lmessage, read by frmMessage at login) in the given language,
    ''' and below it the system messages of the full window's Message tab; the multiline box breaks
    ''' lines only on CR LF.
    ''' </summary>
    Public Overloads Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        Try
            txtAlertMsg.Text = lmessage(langcode).Replace(Chr(10), vbCrLf) & vbCrLf & fFull.txtAlertMsg.Text
        Catch ex As Exception
            writeError("frmSimpleMessage:setText - " & ex.Message, False)
        End Try
    End Sub

    Private Sub frmSimpleMessage_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then setText(langCode)
    End Sub
End Class
