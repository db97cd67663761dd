' Shows a search window that lists stock codes and names from two stock lists in a grid, jumps to
' the first name starting with the typed text, and passes the chosen code to
' fFull.CtlTeletext1.setCode before hiding. Closing only hides the form, so one instance and its
' loaded grid are reused. Each Show clears the search box, and each visibility change sorts the
' grid by name.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Partial Public Class frmSctySearch
    Implements iSetText

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Grid column indexes: the code is in column 0 and the name in column 1. Row 0 is the header
    ''' row.
    ''' </summary>
    Const SCTY_CODE As Integer = 0
    Const SCTY_NAME As Integer = 1

    Private Sub frmSctySearch_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim border As Integer
        Dim border1 As Integer
        Dim heightOfBorder1 As Integer
        Dim widthOfBorder1 As Integer
        Dim heightOfBorder As Integer
        Dim widthOfBorder As Integer
        ' size form appropriately
        border = (Me.Width - Me.ClientSize.Width) / 2
        heightOfBorder = Me.Height - Me.ClientSize.Height - 2 * border
        border1 = (fFull.Width - fFull.ClientSize.Width) / 2
        heightOfBorder1 = fFull.Height - fFull.ClientSize.Height - 2 * border1
        Me.Left = fFull.tabMain.Left + fFull.Left + border1 + border
        Me.Top = fFull.tabMain.Top + fFull.Top + heightOfBorder1 + border

        ' LOAD STOCK LIST
        Dim iStart As Integer
        Dim i As Integer
        c1fgSctyList.Rows.Count = 1
        iStart = EnglishStockList.Count
        ' There is one header row plus one row per entry in both lists. Chinese entries go after
        ' the English ones, shifted by iStart. Both lists are read from index 1.
        c1fgSctyList.Rows.Count = EnglishStockList.Count + ChineseStockList.Count + 1
        For i = 1 To EnglishStockList.Count
            c1fgSctyList.Item(i, SCTY_CODE) = EnglishStockList.Item(i).sctyCode
            c1fgSctyList.Item(i, SCTY_NAME) = EnglishStockList.Item(i).sctyN
        Next i
        For i = 1 To ChineseStockList.Count
            c1fgSctyList.Item(i + iStart, SCTY_CODE) = ChineseStockList.Item(i).sctyCode
            c1fgSctyList.Item(i + iStart, SCTY_NAME) = ChineseStockList.Item(i).sctyN
        Next i

    End Sub

    ''' <summary>
    ''' Fills the button captions and the two header cells from tables indexed by langCode.
    ''' </summary>
    Public Sub setText(ByVal langCode As Integer) Implements iSetText.setText
        ' set text
        btnClose.Text = lclose(langCode)
        btnSelect.Text = lselect(langCode)
        c1fgSctyList.Item(0, SCTY_CODE) = lstockCode(langCode)
        c1fgSctyList.Item(0, SCTY_NAME) = lstockName(langCode)
    End Sub

    ''' <summary>
    ''' Cancelling the close and hiding keeps the form and its grid for the next Show. The owner, if
    ''' any, is brought back to the front.
    ''' </summary>
    Private Sub frmSctySearch_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            Me.Hide()
            If Not IsNothing(Me.Owner) Then
                Me.Owner.Show()
                Me.Owner.BringToFront()
            End If
            e.Cancel = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtSctySearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSctySearch.TextChanged
        Dim iRow As Integer
        Dim i As Integer
        Dim vtText As String
        Dim vtEdit As String
        Try
            ' Starts at the first data row, so with no match the grid goes back to the top.
            iRow = c1fgSctyList.Rows.Fixed
            For i = c1fgSctyList.Rows.Fixed To c1fgSctyList.Rows.Count - 1
                vtText = CStr(c1fgSctyList.Item(i, SCTY_NAME)).ToUpper ' sctyName
                vtEdit = Me.txtSctySearch.Text.ToUpper
                ' Compares the upper-cased search text with the same-length prefix of each name.
                ' Typing "hs" matches "HSBC ..." because Left("HSBC ...", 2) is "HS". Empty text
                ' matches the first row.
                If StrComp(vtEdit, Strings.Left(vtText, vtEdit.Length)) = 0 Then
                    iRow = i
                    Exit For
                End If
            Next
            c1fgSctyList.TopRow = iRow
            c1fgSctyList.Select(iRow, SCTY_NAME, True)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub frmSctySearch_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Keeps rows in name order, so the prefix search finds the first match in alphabetical
        ' order.
        c1fgSctyList.Sort(SortFlags.Ascending, SCTY_NAME)
    End Sub


    Private Sub c1fgSctyList_DoubleClick(sender As Object, e As System.EventArgs) Handles c1fgSctyList.DoubleClick
        Dim ex As Exception
        ' MouseRow is 0 on the header and -1 outside the rows, so both cases are ignored.
        If c1fgSctyList.MouseRow <= 0 Then Exit Sub
        Try
            ' The code comes from the top row of the selection, not from the clicked row itself.
            fFull.CtlTeletext1.setCode(c1fgSctyList.Item(c1fgSctyList.Selection.TopRow, SCTY_CODE))
            Me.Hide()
        Catch ex
            writeError("c1fgSctyList_DoubleClick - " & ex.Message, False)
        End Try
    End Sub

    Private Sub txtSctySearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSctySearch.KeyPress
        Dim ex As Exception
        ' Acts only on Enter, and only when a data row is current.
        If c1fgSctyList.Row <= 0 Or Not e.KeyChar = Chr(Keys.Enter) Then Exit Sub
        Try
            fFull.CtlTeletext1.setCode(c1fgSctyList.Item(c1fgSctyList.Selection.TopRow, SCTY_CODE))
            Me.Hide()
        Catch ex
            writeError("txtSctySearch_KeyPress - " & ex.Message, False)
        End Try
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Dim ex As Exception
        Try
            fFull.CtlTeletext1.setCode(c1fgSctyList.Item(c1fgSctyList.Selection.TopRow, SCTY_CODE))
            Me.Hide()
        Catch ex
            writeError("btnSelect_Click - " & ex.Message, False)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Hide()
    End Sub

    Public Overloads Sub Show()
        ' Clearing the text raises TextChanged, which scrolls back to the first row before the
        ' form is shown. Focus is set only after the form is shown.
        Me.txtSctySearch.Clear()
        MyBase.Show()
        txtSctySearch.Focus()
    End Sub

End Class
