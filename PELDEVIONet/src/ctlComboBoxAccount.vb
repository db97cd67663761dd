' Keeps an account combo box's text in upper case while typing. When the box loses focus, an alias
' typed into it is replaced with its account code, and a leading 1, 2, 4 or 7 is changed into a
' letter. When the control is created, the drop-down list is filled with the distinct account
' codes found in the alias table.
Option Strict On
Option Explicit On
Public Class ctlComboBoxAccount

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        Try
            If Text.Length > 0 Then
                Dim ae As clsAliasEntry = CType(cAlias.Item(Text.ToUpper), clsAliasEntry)
                If Not IsNothing(ae) Then Text = ae.ACCode
                ' Runs after the alias lookup, so a substituted code is mapped too; for example
                ' "1234" becomes "A234".
                Select Case Text.Substring(0, 1)
                    Case "1" : Text = "A" & Text.Substring(1)
                    Case "2" : Text = "C" & Text.Substring(1)
                    Case "4" : Text = "M" & Text.Substring(1)
                    Case "7" : Text = "P" & Text.Substring(1)
                End Select
            End If

        Catch ex As Exception
            ' Any failure is logged and swallowed, and the base handler still runs afterward.
            writeError("ctlComboBoxAccount:OnLostFocus - " & ex.Message, False)

        End Try

        MyBase.OnLostFocus(e)
    End Sub


    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        Dim p As Integer = Me.SelectionStart
        ' Setting a different Text raises TextChanged again once; on that pass the text is already
        ' upper case, so the value is the same and no further event follows. SelectionStart is
        ' restored because assigning Text moves the caret.
        Me.Text = Me.Text.ToUpper
        Me.SelectionStart = p
        MyBase.OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnCreateControl()
        Try
            actionLock = True
            Me.Items.Clear()
            Dim i As IEnumerator = cAlias.Keys.GetEnumerator
            Do While i.MoveNext
                Dim ae As clsAliasEntry = CType(cAlias(i.Current), clsAliasEntry)
                ' Several aliases can share one account code, so a code is added only once.
                If Not Items.Contains(ae.ACCode) Then Items.Add(ae.ACCode)
            Loop
            ' Selects the first code when any exist; otherwise the selection is cleared.
            If Items.Count = 0 Then Me.SelectedIndex = -1 Else Me.SelectedIndex = 0
            actionLock = False
        Catch ex As Exception
            writeError("ctlComboBoxAccount:OnCreateControl - " & ex.Message, False)
        End Try

    End Sub
End Class
