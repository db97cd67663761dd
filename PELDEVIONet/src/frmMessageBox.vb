''' <summary>
''' Acts as a sized-to-fit replacement for a message box. init picks the screen, sizes the form from
''' the message lines and lays out one or two buttons, and then ShowDialog displays the form.
''' Confirm closes with Yes and Cancel closes with Cancel, and ShowDialog returns that result to the
''' caller.
''' </summary>
Public Class frmMessageBox
    Inherits frmTransparentMoveResize


    Private Sub init(ByVal Message As String, ByVal style As MsgBoxStyle)
        Dim useScreen As System.Windows.Forms.Screen
        ' A displayType of 0 centres the box on fFull's screen, 1 on fSimple's screen, and any
        ' other value on modGlobal.useScreen.
        If displayType = 0 Then
            useScreen = System.Windows.Forms.Screen.FromControl(fFull)
        ElseIf displayType = 1 Then
            useScreen = System.Windows.Forms.Screen.FromControl(fSimple)
        Else
            useScreen = modGlobal.useScreen
        End If
        Me.Left = useScreen.WorkingArea.Left + (useScreen.WorkingArea.Width - Me.Width) / 2
        Me.Top = useScreen.WorkingArea.Top + (useScreen.WorkingArea.Height - Me.Height) / 2
        Dim msgLines() As String
        Me.Width = 0
        msgLines = Split(Message, vbCrLf)
        Dim i As Integer
        For i = 0 To msgLines.Length - 1
            ' The width is 18 pixels per character of the longest line, so a 10-character line
            ' gives 180.
            If Me.Width < msgLines(i).Length * 18 Then
                Me.Width = msgLines(i).Length * 18
            End If
        Next
        ' Each line adds 11 pixels to a 96-pixel base, with 112 as the minimum, so 3 lines give
        ' 129.
        Me.Height = Math.Max(112, msgLines.Length * 11 + 96)
        labMsg.Text = Message
        If style = MsgBoxStyle.YesNo Then
            Me.Width = Math.Max(200, Me.Width)
            btnCancel.Visible = True
            btnConfirm.Visible = True
            ' Each button is centred within its own half of the form. At width 200 with 60-pixel
            ' buttons, confirm sits at 20 and cancel at 100 + 20 = 120.
            btnConfirm.Left = ((Me.Width / 2) - btnConfirm.Width) / 2
            btnCancel.Left = Width / 2 + ((Me.Width / 2) - btnCancel.Width) / 2
        Else
            Me.Width = Math.Max(144, Me.Width)
            btnCancel.Visible = False
            btnConfirm.Visible = True
            btnConfirm.Left = (Me.Width - btnConfirm.Width) / 2
        End If
        btnConfirm.Text = lconfirm(langCode)
        btnCancel.Text = lcancel(langCode)
    End Sub


    Private Overloads Sub Show(ByVal Message As String, ByVal style As MsgBoxStyle)
        init(Message, style)
        MyBase.Show()
    End Sub

    Overloads Function ShowDialog(ByVal Message As String, ByVal style As MsgBoxStyle) As DialogResult
        init(Message, style)
        Return MyBase.ShowDialog()
    End Function

    Private Sub frmMessageBox_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then Me.BringToFront()
    End Sub

    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        Me.DialogResult = DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
