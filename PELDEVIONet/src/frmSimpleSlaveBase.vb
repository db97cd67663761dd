Imports System.Windows.Forms
Imports System.Drawing

''' <summary>
''' Base of the simple-mode windows. Each keeps its place in posX, posY, posW and posH: SetLayout
''' gives it, showing the window puts it back there (kept on the working area) and hiding the
''' window reads it again. GetLayoutString gives "x~:~y~:~w~:~h~:~visible", the five fields that
''' frmSimple writes after the window's name in the layout file.
''' </summary>
Public Class frmSimpleSlaveBase
    Inherits frmTransparentMoveResize

    Public posX As Integer = 0
    Public posY As Integer = 0
    Public posW As Integer = 0
    Public posH As Integer = 0

    Public Sub SetLayout(ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, ByVal visible As Boolean)
        posX = x
        posY = y
        posW = w
        posH = h
        ' Manual, so that a place given before the first show is not replaced by the default one.
        Me.StartPosition = FormStartPosition.Manual
        SetMyLocation()
        If visible Then Me.Show()
    End Sub

    Public Function GetLayoutString() As String
        If Me.Visible Then StoreMyLocation()
        Return posX & "~:~" & posY & "~:~" & posW & "~:~" & posH & "~:~" & Me.Visible
    End Function

    ''' <summary>
    ''' A window with no place yet (posW and posH 0) stays where it is.
    ''' </summary>
    Public Overridable Sub SetMyLocation()
        Dim useScreen As System.Windows.Forms.Screen

        If posW <= 0 AndAlso posH <= 0 Then Exit Sub
        Try
            useScreen = System.Windows.Forms.Screen.FromPoint(New Point(posX, posY))

            If posX < useScreen.WorkingArea.Left Then
                posX = useScreen.WorkingArea.Left
            ElseIf posX > useScreen.WorkingArea.Left + useScreen.WorkingArea.Width - (posW * 0.5) Then
                posX = useScreen.WorkingArea.Left + useScreen.WorkingArea.Width - posW
            End If
            If posY < useScreen.WorkingArea.Top Then
                posY = useScreen.WorkingArea.Top
            ElseIf posY > useScreen.WorkingArea.Top + useScreen.WorkingArea.Height - (posH * 0.5) Then
                posY = useScreen.WorkingArea.Top + useScreen.WorkingArea.Height - posH
            End If
            Me.SetBounds(posX, posY, posW, posH)
        Catch ex As Exception
            writeError("frmSimpleSlaveBase:SetMyLocation - " & ex.Message, False)
        End Try
    End Sub

    Private Sub StoreMyLocation()
        Dim useScreen As System.Windows.Forms.Screen

        Try
            useScreen = System.Windows.Forms.Screen.FromPoint(New Point(Me.Left, Me.Top))
            If Me.Left >= useScreen.WorkingArea.Left AndAlso Me.Left + (Me.Width * 0.5) <= useScreen.WorkingArea.Left + useScreen.WorkingArea.Width Then
                posX = Me.Left
            End If
            If Me.Top >= useScreen.WorkingArea.Top AndAlso Me.Top + (Me.Height * 0.5) <= useScreen.WorkingArea.Top + useScreen.WorkingArea.Height Then
                posY = Me.Top
            End If
            If Me.WindowState = FormWindowState.Normal Then
                posW = Me.Width
                posH = Me.Height
            End If
        Catch ex As Exception
            writeError("frmSimpleSlaveBase:StoreMyLocation - " & ex.Message, False)
        End Try
    End Sub

    Private Sub frmSimpleSlaveBase_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then
            SetMyLocation()
        Else
            StoreMyLocation()
        End If
    End Sub
End Class
