' Shows the IPO agreement text, fetched from a web service in the current language, and controls
' entry to fIPO. Accepting sets the shared ipoHaveShown flag, hides this form and shows fIPO, and
' every later display then hides both buttons. Closing is cancelled and only hides the form,
' handing focus back to the owner.
Option Strict On
Option Explicit On 
Public Class frmIPOTerm
    Inherits PELDEVIO.Net.frmTransparentMoveResize
    Implements iSetText

    Private Sub frmIPOTerm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strIPOAggre As String = Nothing
        Dim left As Int32 = Me.Left
        Dim top As Int32 = Me.Top
        CenterScreen(left, top, Me.Width, Me.Height)
        Me.Top = top
        Me.Left = left

        Try
            strIPOAggre = SATSws.GetIPOAgreement()
            ' The service returns one string with each language's text separated by "~:~", and
            ' langCode picks the piece, so "A~:~B" with langCode 1 shows "B". A missing piece
            ' throws and is logged together with the raw string.
            lIPOdisclaimer = Split(strIPOAggre, "~:~")

            ' Bare LF becomes CRLF so the textbox breaks lines.
            txtIPODisclaimer.Text = lIPOdisclaimer(langCode).Replace(Convert.ToString(Microsoft.VisualBasic.vbLf), Microsoft.VisualBasic.vbCrLf)

        Catch ex As Exception
            writeError("frmIPOTerm_Load - " + ex.Message + Microsoft.VisualBasic.vbCrLf + strIPOAggre, False)
        End Try
    End Sub

    Private Sub btnReject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReject.Click
        Me.Hide()
    End Sub

    Private Sub frmIPOTerm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            Me.Hide()

            If Not IsNothing(Owner) Then
                Owner.Show()
                Owner.BringToFront()
            End If

            ' Cancelling keeps this instance alive for reuse.
            e.Cancel = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        ipoHaveShown = True
        Me.Hide()
        fIPO.Show()
    End Sub


    Private Sub frmIPOTerm_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then
            btnAccept.Focus()
        End If

        ' Runs on both showing and hiding.
        If ipoHaveShown Then
            btnAccept.Hide()
            btnReject.Hide()
        Else
            btnAccept.Show()
            btnReject.Show()
        End If


    End Sub

    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText

        btnAccept.Text = laccept(langcode)
        btnReject.Text = lreject(langcode)


    End Sub
End Class
