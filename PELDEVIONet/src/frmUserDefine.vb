' Dialog for editing one of three user-defined stock lists, shown as grid rows of code, quantity
' and group. initBeforeShown must run before each showing: it records which list to save to,
' reloads the grid, and mirrors the codes into a string collection that Add uses to reject
' duplicates. Confirm rebuilds the chosen defineList from every grid row. Cancel and closing only
' hide the form, so the same instance is reused next time.
Option Strict Off
Option Explicit On 
Public Class frmUserDefine
    Inherits frmTransparentMoveResize
    Implements iSetText

	''' <summary>
	''' Selects the global list that Confirm writes to. A value other than 1, 2 or 3 makes Confirm
	''' hide without saving.
	''' </summary>
	Private setNumber As Integer = 0
	''' <summary>
	''' Holds the codes currently in the grid, kept in step with its rows so duplicates are caught
	''' without scanning the grid.
	''' </summary>
	Private list As New Collections.Specialized.StringCollection

	Public Sub initBeforeShown(ByVal Num As Integer, ByVal list As clsUserDefine)
		setNumber = Num

		' Row 0 is the header, so setting Count to 1 drops the data rows left from an earlier
		' showing.
		c1fgList.Rows.Count = 1

        Me.list.Clear()

        If Not list Is Nothing Then
            ' clsUserDefine is indexed from 1 here. A Nothing argument leaves the grid empty.
            For i As Integer = 1 To list.Count
                Dim r As C1.Win.C1FlexGrid.Row = c1fgList.Rows.Add
                r(0) = list(i).sctyCode
                r(1) = list(i).qty
                r(2) = list(i).group
                Me.list.Add(list(i).sctyCode)
            Next
        End If

        labWarning.Text = ""
	End Sub
	Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
		Dim i As Integer
		Select Case setNumber
			Case 1
				' The target list is cleared and rebuilt, so rows removed in the grid vanish from
				' it. Grid columns 0, 1 and 2 supply code, quantity and group.
				defineList1.Clear()
				For i = 1 To c1fgList.Rows.Count - 1
					defineList1.Add(c1fgList(i, 0), c1fgList(i, 1), c1fgList(i, 2))
				Next i
			Case 2
				defineList2.Clear()
				For i = 1 To c1fgList.Rows.Count - 1
					defineList2.Add(c1fgList(i, 0), c1fgList(i, 1), c1fgList(i, 2))
				Next i
			Case 3
				defineList3.Clear()
                Dim k As Integer
                For k = 1 To c1fgList.Rows.Count - 1
                    defineList3.Add(c1fgList(k, 0), c1fgList(k, 1), c1fgList(k, 2))
                Next k
        End Select


        Me.Hide()
	End Sub
	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.Hide()
	End Sub
	Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
		' Eleven rows means the header plus ten entries. Because the checks run in order, a full
		' grid reports the limit even when the code is also a duplicate.
		If c1fgList.Rows.Count = 11 Then
			labWarning.Text = ltooMoreUserDefine(langCode)
        ElseIf list.Contains(txtSctycode.Text) Then
			labWarning.Text = lduplicateUserDefine(langCode)
        ElseIf Not isValidCode(txtSctycode.Text) Then
			labWarning.Text = lnotValidCode(langCode)
        Else
            Dim r As C1.Win.C1FlexGrid.Row = c1fgList.Rows.Add
            r(0) = txtSctycode.Text
            ' New entries start with quantity 0 and group 0, which can be edited in the grid
            ' later.
            r(1) = 0
            r(2) = 0
            list.Add(txtSctycode.Text)
            labWarning.Text = ""
        End If

		' The textbox is cleared on every path, including rejected codes.
		txtSctycode.Clear()
		txtSctycode.Focus()
	End Sub
	Private Sub txtSctycode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSctycode.KeyUp
		If e.KeyCode = Keys.Enter Then
			' Pressing Enter runs the same checks as the Add button.
			btnAdd.PerformClick()
		End If
	End Sub
	Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
		Try
            ' Only the top row of the selection is removed. StringCollection.Remove drops the
            ' first matching code. Errors are swallowed silently.
            list.Remove(CStr(c1fgList(c1fgList.Selection.TopRow, 0)))
            c1fgList.Rows.Remove(c1fgList.Selection.TopRow)
		Catch ex As Exception
		End Try
	End Sub
	Private Sub btnRemoveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAll.Click
		' RemoveRange starts at index 1, so the header row is kept.
		If c1fgList.Rows.Count > 1 Then c1fgList.Rows.RemoveRange(1, c1fgList.Rows.Count - 1)
		c1fgList.Rows.Count = 1
		list.Clear()
	End Sub

	Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
		labSctyCode.Text = lstock(langcode)
		btnAdd.Text = ladd(langcode)
		btnRemove.Text = lremove(langcode)
		btnRemoveAll.Text = lremoveall(langcode)
		btnConfirm.Text = lSaveAndClose(langcode)
		btnCancel.Text = lDiscardSaving(langcode)

		' Row 0 header cells receive the localized column titles.
		c1fgList.Item(0, 0) = lstock(langcode)
		c1fgList.Item(0, 1) = lquantity(langcode)
		c1fgList.Item(0, 2) = lgroup(langcode)
	End Sub

    ''' <summary>
    ''' Holds the cell's code from before the edit, so AfterEdit can restore it or remove it from
    ''' list.
    ''' </summary>
    Private stkCodeBak As String = ""
    Private Sub c1fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles c1fgList.AfterEdit
        Try
            If (e.Col = 0) Then
                ' An invalid edited code is reverted to the saved value. A valid one replaces the
                ' old code in list.
                If (Not isValidCode(c1fgList.Item(e.Row, e.Col))) Then
                    c1fgList.Item(e.Row, e.Col) = stkCodeBak
                Else
                    list.Remove(stkCodeBak)
                    list.Add(CStr(c1fgList.Item(e.Row, e.Col)))
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub c1fgList_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles c1fgList.BeforeEdit
        Try
            If (e.Col = 0) Then
                stkCodeBak = c1fgList.Item(e.Row, e.Col)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmUserDefine_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Column widths are saved under this key in c1fgLayout before the form hides.
            c1fgLayout("fDefine~:~~:~c1fgList~:~") = GetColumnWidthString(c1fgList)
            Me.Hide()
            If Not IsNothing(Owner) Then
                Owner.Show()
                Owner.BringToFront()
            End If
            ' Cancelling the close keeps the form alive: it is hidden and its owner is brought
            ' forward instead.
            e.Cancel = True
        Catch ex As Exception
        End Try

    End Sub
End Class
