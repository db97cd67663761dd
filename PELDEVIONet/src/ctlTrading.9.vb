' Colours and handles clicks on the order grids of the trading control, and manages marking and
' cancelling orders. Each OwnerDrawCell handler finds the order through cOrd or cIpoOrd, using the
' order number held in a grid column, and picks a named grid style from that order's state. The
' selected row of the focused grid on the active form gets the highlight style instead.
' Double-click handlers read an order number from the selected row and open a cancel, details or
' resubmit window. Checking column 0 of the outstanding grid changes the shared counter cancelMark
' through UpdateCancelMark. btnCancel_Click later walks that many checked rows, so the counter has
' to match the number of checked rows.
Imports Microsoft.Win32.Registry

Partial Public Class ctlTrading
    Inherits System.Windows.Forms.UserControl
    Implements iSetText, iRequester

    ''' <summary>
    ''' Colours each data row of the SBL complete grid by comparing columns 3, 4 and 5, using the
    ''' order found from the number in column 16. Top-level tree rows (node level 0) get the plain
    ''' style and child rows get the "Sub" variant. A non-bid order whose inputMsgRef is "Y" then
    ''' has its style replaced by a short-sell style, so its child rows lose the Sub variant.
    ''' </summary>
    Private Sub c1fgSBLComplete_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgSBLComplete.OwnerDrawCell
        Try
            Dim c1fgSBLComplete As C1.Win.C1FlexGrid.C1FlexGrid
            Dim rw As C1.Win.C1FlexGrid.Row
            Dim ord As clsCompoundOrder

            c1fgSBLComplete = sender

            ' Fixed header rows are left to the grid's own styling.
            If c1fgSBLComplete.Rows.Fixed > e.Row Then Return

            rw = c1fgSBLComplete.Rows(e.Row)

            ' The highlight applies only while this grid has focus inside the control and the
            ' control's form is the active form. Otherwise the selected row keeps its order
            ' colour. The early return makes the highlight win over any order style.
            If c1fgSBLComplete.RowSel = e.Row AndAlso _
                Me.ActiveControl Is c1fgSBLComplete AndAlso _
                Form.ActiveForm Is Me.ParentForm Then
                e.Style = c1fgSBLComplete.Styles.Highlight
                Return
            End If

            ord = cOrd(rw(16))

            ' A row whose order cannot be found keeps the default style, and the failure is
            ' logged.
            If IsNothing(ord) Then
                writeError("c1fgLStkComplete_OwnerDrawCell - ord is nothing", False)
                Return
            End If

            ' The branches are tested in order and the first match wins. For example, column 3 =
            ' 1000, column 4 = 400 and column 5 = 0 fails the first two tests because column 4 is
            ' not zero, and fails the third because 400 is not 1000. It lands in the partial
            ' branch. When columns 3 and 4 are both 0 and column 5 is 0, the row is styled as
            ' rejected, never as full.
            If rw(5) = 0 AndAlso rw(4) = 0 Then
                If rw.Node.Level = 0 Then
                    e.Style = c1fgSBLComplete.Styles.Item("Rejected")
                Else
                    e.Style = c1fgSBLComplete.Styles.Item("RejectedSub")
                End If
                If ord.Side <> "B" AndAlso ord.inputMsgRef = "Y" Then
                    e.Style = c1fgSBLComplete.Styles.Item("RejectedShortSell")
                End If
            ElseIf rw(5) > 0 AndAlso rw(4) = 0 Then
                If rw.Node.Level = 0 Then
                    e.Style = c1fgSBLComplete.Styles.Item("Reduced")
                Else
                    e.Style = c1fgSBLComplete.Styles.Item("ReducedSub")
                End If
                If ord.Side <> "B" AndAlso ord.inputMsgRef = "Y" Then
                    e.Style = c1fgSBLComplete.Styles.Item("ReducedShortSell")
                End If
            ElseIf rw(4) = rw(3) Then
                If ord.Side = "B" Then
                    If rw.Node.Level = 0 Then
                        e.Style = c1fgSBLComplete.Styles.Item("Bid")
                    Else
                        e.Style = c1fgSBLComplete.Styles.Item("BidSub")
                    End If
                Else
                    If rw.Node.Level = 0 Then
                        e.Style = c1fgSBLComplete.Styles.Item("Ask")
                    Else
                        e.Style = c1fgSBLComplete.Styles.Item("AskSub")
                    End If
                    If ord.inputMsgRef = "Y" Then
                        e.Style = c1fgSBLComplete.Styles.Item("AskShortSell")
                    End If
                End If
            ElseIf rw(4) > 0 Then
                If ord.Side = "B" Then
                    If rw.Node.Level = 0 Then
                        e.Style = c1fgSBLComplete.Styles.Item("BidPartial")
                    Else
                        e.Style = c1fgSBLComplete.Styles.Item("BidPartialSub")
                    End If
                Else
                    If rw.Node.Level = 0 Then
                        e.Style = c1fgSBLComplete.Styles.Item("AskPartial")
                    Else
                        e.Style = c1fgSBLComplete.Styles.Item("AskPartialSub")
                    End If
                    If ord.inputMsgRef = "Y" Then
                        e.Style = c1fgSBLComplete.Styles.Item("AskShortSell")
                    End If
                End If
            End If

        Catch ex As Exception
            writeError("c1fgSBLComplete_OwnerDrawCell - " & ex.Message, False)
        End Try
    End Sub


    ''' <summary>
    ''' The order number column is located through GetOrderNumberCol instead of a fixed index. The
    ''' partial style is chosen from the order's dnQty rather than from grid cells, so the colour
    ''' follows the order object even before the grid values are refreshed.
    ''' </summary>
    Private Sub c1fgSBLOutstanding_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgSBLOutstanding.OwnerDrawCell
        Try
            Dim c1fgSBLOutstanding As C1.Win.C1FlexGrid.C1FlexGrid
            Dim rw As C1.Win.C1FlexGrid.Row
            Dim col As Integer
            Dim ord As clsCompoundOrder

            c1fgSBLOutstanding = sender
            If c1fgSBLOutstanding.Rows.Fixed > e.Row Then Return

            If c1fgSBLOutstanding.RowSel = e.Row AndAlso _
                Me.ActiveControl Is c1fgSBLOutstanding AndAlso _
                Form.ActiveForm Is Me.ParentForm Then
                e.Style = c1fgSBLOutstanding.Styles.Highlight
                Return
            End If

            rw = c1fgSBLOutstanding.Rows(e.Row)
            col = GetOrderNumberCol(c1fgSBLOutstanding)
            ' Rows whose order number cell is empty are drawn with the default style.
            If IsNothing(rw(col)) Then
                Return
            End If
            ord = cOrd(rw(col))

            If ord.Side = "B" Then
                ' Any dnQty above zero counts as partly done. For example, dnQty 1 on a bid gives
                ' BidPartial, and dnQty 0 gives Bid.
                If ord.dnQty > 0 Then
                    e.Style = c1fgSBLOutstanding.Styles.Item("BidPartial")
                Else
                    e.Style = c1fgSBLOutstanding.Styles.Item("Bid")
                End If
            Else
                If ord.dnQty > 0 Then
                    e.Style = c1fgSBLOutstanding.Styles.Item("AskPartial")
                Else
                    e.Style = c1fgSBLOutstanding.Styles.Item("Ask")
                End If
                ' The short-sell style overrides both the partial and the full ask style.
                If ord.inputMsgRef = "Y" Then
                    e.Style = c1fgSBLOutstanding.Styles.Item("AskShortSell")
                End If
            End If

        Catch ex As Exception
            writeError("c1fgSBLOutstanding_OwnerDrawCell - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Pending rows only distinguish bid, ask and short-sell ask; no partial or rejected states are
    ''' shown here.
    ''' </summary>
    Private Sub c1fgSBLPending_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgSBLPending.OwnerDrawCell
        Try
            Dim c1fgSBLPending As C1.Win.C1FlexGrid.C1FlexGrid
            Dim rw As C1.Win.C1FlexGrid.Row
            Dim ord As clsCompoundOrder

            c1fgSBLPending = sender
            If c1fgSBLPending.Rows.Fixed > e.Row Then Return
            rw = c1fgSBLPending.Rows(e.Row)

            If c1fgSBLPending.RowSel = e.Row AndAlso _
                Me.ActiveControl Is c1fgSBLPending AndAlso _
                Form.ActiveForm Is Me.ParentForm Then
                e.Style = c1fgSBLPending.Styles.Highlight
                Return
            End If

            ord = cOrd(rw(GetOrderNumberCol(c1fgSBLPending)))

            If ord.Side = "B" Then
                e.Style = c1fgSBLPending.Styles.Item("Bid")
            Else
                e.Style = c1fgSBLPending.Styles.Item("Ask")
                If ord.inputMsgRef = "Y" Then
                    e.Style = c1fgSBLPending.Styles.Item("AskShortSell")
                End If
            End If


        Catch ex As Exception
            writeError("c1fgSBLPending_OwnerDrawCell - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' The RowSel range test rejects header rows and a selection beyond the last row before column
    ''' 16 is read as the order number.
    ''' </summary>
    Private Sub c1fgLStkOutstanding_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgLStkOutstanding.DoubleClick
        Try
            Dim c1fgLStkOutstanding As C1.Win.C1FlexGrid.C1FlexGrid
            Dim ordNum As String
            c1fgLStkOutstanding = sender
            If c1fgLStkOutstanding.RowSel < c1fgLStkOutstanding.Rows.Fixed OrElse _
                c1fgLStkOutstanding.RowSel >= c1fgLStkOutstanding.Rows.Count Then Return

            ordNum = c1fgLStkOutstanding.Rows(c1fgLStkOutstanding.RowSel).Item(16)
            fOrdCancel.Show(ordNum)
            fOrdCancel.BringToFront()

        Catch ex As Exception
            writeError("c1fgLStkOutstanding_DoubleClick - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Pending grids keep the order number in column 14, not 16 as the outstanding and complete
    ''' grids do.
    ''' </summary>
    Private Sub c1fgLStkPending_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgLStkPending.DoubleClick
        Try
            Dim c1fgLStkPending As C1.Win.C1FlexGrid.C1FlexGrid
            Dim ordNum As String
            c1fgLStkPending = sender
            If c1fgLStkPending.RowSel < c1fgLStkPending.Rows.Fixed OrElse _
                c1fgLStkPending.RowSel >= c1fgLStkPending.Rows.Count Then Return

            ordNum = c1fgLStkPending.Rows(c1fgLStkPending.RowSel).Item(14)
            fOrdCancel.Show(ordNum)
            fOrdCancel.BringToFront()

        Catch ex As Exception
            writeError("c1fgLStkPending_DoubleClick - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Column 15 holds a processing code and column 16 the order number. Codes with the listed
    ''' prefixes open the resubmit window, initialised with the order object. Every other row opens
    ''' the read-only details window by order number.
    ''' </summary>
    Private Sub c1fgLStkComplete_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgLStkComplete.DoubleClick
        Try
            Dim c1fgLStkComplete As C1.Win.C1FlexGrid.C1FlexGrid
            Dim ordNum As String
            Dim procCode As String
            c1fgLStkComplete = sender
            If c1fgLStkComplete.RowSel < c1fgLStkComplete.Rows.Fixed OrElse _
                c1fgLStkComplete.RowSel >= c1fgLStkComplete.Rows.Count Then Return

            procCode = c1fgLStkComplete(c1fgLStkComplete.RowSel, 15)
            ordNum = c1fgLStkComplete(c1fgLStkComplete.RowSel, 16)

            ' The length test keeps Substring(0, 4) in range but also requires at least five
            ' characters. For example, "20812" matches the "208" prefix and opens resubmit, while
            ' the four-character "2065" falls through to the details window.
            If procCode.Length > 4 Then
                If procCode.Substring(0, 3) = "208" OrElse procCode.Substring(0, 4) = "2065" OrElse _
                procCode.Substring(0, 4) = "2127" OrElse procCode.Substring(0, 4) = "9999" Then

                    Dim ord As clsCompoundOrder
                    ord = cOrd(ordNum)
                    fOrdResubmit.init(ord)
                    fOrdResubmit.Show()
                    fOrdResubmit.BringToFront()
                    Return
                End If

            End If

            fOrdDetails.Show(ordNum)
            fOrdDetails.BringToFront()

        Catch ex As Exception
            writeError("c1fgLStkComplete_DoubleClick - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the cancel window for the selected outstanding SBL order, read from column 16.
    ''' </summary>
    Private Sub c1fgSBLOutstanding_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgSBLOutstanding.DoubleClick
        Try
            Dim c1fgSBLOutstanding As C1.Win.C1FlexGrid.C1FlexGrid
            Dim ordNum As String
            c1fgSBLOutstanding = sender
            If c1fgSBLOutstanding.RowSel < c1fgSBLOutstanding.Rows.Fixed OrElse _
                c1fgSBLOutstanding.RowSel >= c1fgSBLOutstanding.Rows.Count Then Return

            ordNum = c1fgSBLOutstanding.Rows(c1fgSBLOutstanding.RowSel).Item(16)
            fOrdCancel.Show(ordNum)
            fOrdCancel.BringToFront()

        Catch ex As Exception
            writeError("c1fgSBLOutstanding_DoubleClick - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the cancel window for the selected pending SBL order, read from column 14.
    ''' </summary>
    Private Sub c1fgSBLPending_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgSBLPending.DoubleClick
        Try
            Dim c1fgSBLPending As C1.Win.C1FlexGrid.C1FlexGrid
            Dim ordNum As String
            c1fgSBLPending = sender
            If c1fgSBLPending.RowSel < c1fgSBLPending.Rows.Fixed OrElse _
                c1fgSBLPending.RowSel >= c1fgSBLPending.Rows.Count Then Return

            ordNum = c1fgSBLPending.Rows(c1fgSBLPending.RowSel).Item(14)
            fOrdCancel.Show(ordNum)
            fOrdCancel.BringToFront()

        Catch ex As Exception
            writeError("c1fgSBLPending_DoubleClick - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as the LStk complete grid: a matching processing code in column 15 opens the
    ''' resubmit window, otherwise the details window opens.
    ''' </summary>
    Private Sub c1fgSBLComplete_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgSBLComplete.DoubleClick
        Try
            Dim c1fgSBLComplete As C1.Win.C1FlexGrid.C1FlexGrid
            Dim ordNum As String
            Dim procCode As String
            c1fgSBLComplete = sender
            If c1fgSBLComplete.RowSel < c1fgSBLComplete.Rows.Fixed OrElse _
                c1fgSBLComplete.RowSel >= c1fgSBLComplete.Rows.Count Then Return

            procCode = c1fgSBLComplete(c1fgSBLComplete.RowSel, 15)
            ordNum = c1fgSBLComplete(c1fgSBLComplete.RowSel, 16)

            If procCode.Length > 4 Then
                If procCode.Substring(0, 3) = "208" OrElse procCode.Substring(0, 4) = "2065" OrElse _
                procCode.Substring(0, 4) = "2127" OrElse procCode.Substring(0, 4) = "9999" Then

                    Dim ord As clsCompoundOrder
                    ord = cOrd(ordNum)
                    fOrdResubmit.init(ord)
                    fOrdResubmit.Show()
                    fOrdResubmit.BringToFront()
                    Return
                End If

            End If

            fOrdDetails.Show(ordNum)
            fOrdDetails.BringToFront()

        Catch ex As Exception
            writeError("c1fgSBLComplete_DoubleClick - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Adds delta to cancelMark and keeps it within 0 to maxCancelNum. It returns False, without
    ''' touching the button, when the limit is not positive or the sum had to be clamped. For
    ''' example, with maxCancelNum 5 and cancelMark 5, a delta of +1 gives 6, which is reset to 5
    ''' and returns False. On success the button is enabled only while at least one row is marked,
    ''' and its caption shows the count.
    ''' </summary>
    Private Function UpdateCancelMark(ByVal delta As Integer) As Boolean
        Try
            If maxCancelNum <= 0 Then Return False

            cancelMark += delta
            If cancelMark < 0 Then cancelMark = 0 : Return False
            If cancelMark > maxCancelNum Then cancelMark = maxCancelNum : Return False
            If cancelMark > 0 Then btnCancel.Enabled = True Else btnCancel.Enabled = False
            btnCancel.Text = lcancel(langCode) & "(" & cancelMark & ")"

            Return True
        Catch ex As Exception
            writeError("UpdateCancelMark - " & ex.Message, False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' StartEdit fires before the checkbox in column 0 toggles, so an unchecked cell here means the
    ''' row is about to be marked.
    ''' </summary>
    Private Sub c1fgLStkOutstanding_StartEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles c1fgLStkOutstanding.StartEdit
        Try
            Dim c1fgLStkOutstanding As C1.Win.C1FlexGrid.C1FlexGrid
            c1fgLStkOutstanding = sender
            If e.Col = 0 Then
                If Not CBool(c1fgLStkOutstanding(e.Row, e.Col)) Then  'mark the row for cancellation
                    ' When the limit is reached, the edit is cancelled so the row stays unchecked
                    ' and cancelMark still equals the number of checked rows.
                    If Not UpdateCancelMark(1) Then  'increase the cancel number
                        Msgbox(Me, lexcessCancel(langCode) & maxCancelNum, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                        e.Cancel = True
                    End If
                Else  'unmark the row for cancellation
                    ' Unmarking ignores the return value because clamping at zero needs no user
                    ' message.
                    UpdateCancelMark(-1)
                End If
            End If
        Catch ex As Exception
            writeError("c1fgLStkOutstanding_StartEdit - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Searches column 0 for True, starting after the previous hit, up to cancelMark times, and
    ''' stops early if fewer checked rows are found. Each hit is looked up by the order number in
    ''' column 16. The counter and the checkboxes are not changed here.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Dim row, i As Integer
            Dim ord As clsCompoundOrder

            ' Starting one row above the first data row makes the first search begin at the first
            ' data row.
            row = c1fgLStkOutstanding.Rows.Fixed - 1
            For i = 0 To cancelMark - 1
                row = c1fgLStkOutstanding.FindRow(True, row + 1, 0, False)
                If row = -1 Then Exit Sub
                ord = cOrd(CStr(c1fgLStkOutstanding(row, 16)))
                ' A completed order only raises a warning. An order entered by another user is
                ' cancelled only after a Yes/No prompt that defaults to No.
                If cOrd.isCompleteOrder(ord) Then
                    Msgbox(Me, lorderWasCompleted(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                ElseIf ord.inputer = userID OrElse _
                    Msgbox(Me, lotherInputer(langCode) & ord.inputer, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

                    ' The quantity sent is what is still open. For example, qty 1000 with redQty
                    ' 200 and rejQty 0 cancels 800.
                    CancelOrder(ord.ordNum, ord.qty - ord.redQty - ord.rejQty)
                End If

            Next


        Catch ex As Exception
            writeError("btnWithdraw_Click - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Until ipoHaveShown is True, the terms window opens in place of the IPO application window.
    ''' </summary>
    Private Sub btnApplyIPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyIPO.Click
        If ipoHaveShown = False Then
            fIPOTerm.Show()
            fIPOTerm.BringToFront()
        Else
            fIPO.Show()
            fIPO.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Colours IPO complete rows from the order found through cIpoOrd by the number in column 14.
    ''' The checks run in a fixed order (cancel, reject, full, margin 90, 95, 100, then margin
    ''' percentage), so an order matching several tests gets the first one's style.
    ''' </summary>
    Private Sub c1fgIPOComplete_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgIPOComplete.OwnerDrawCell
        Try
            Dim c1fgIPOComplete As C1.Win.C1FlexGrid.C1FlexGrid
            Dim rw As C1.Win.C1FlexGrid.Row
            Dim ord As clsSimpleOrder

            c1fgIPOComplete = sender

            If c1fgIPOComplete.Rows.Fixed > e.Row Then Return

            rw = c1fgIPOComplete.Rows(e.Row)

            If c1fgIPOComplete.RowSel = e.Row AndAlso _
                Me.ActiveControl Is c1fgIPOComplete AndAlso _
                Form.ActiveForm Is Me.ParentForm Then
                e.Style = c1fgIPOComplete.Styles.Highlight
                Return
            End If
            ord = cIpoOrd(c1fgIPOComplete(e.Row, 14))

            If cIpoOrd.isCancelOrder(ord) Then
                e.Style = c1fgIPOComplete.Styles.Item("Reduced")
            ElseIf cIpoOrd.isRejectOrder(ord) Then
                e.Style = c1fgIPOComplete.Styles.Item("Rejected")
            ElseIf cIpoOrd.isFullOrder(ord) Then
                e.Style = c1fgIPOComplete.Styles.Item("FULL")
            ElseIf cIpoOrd.isMargin90Order(ord) Then
                e.Style = c1fgIPOComplete.Styles.Item("Margin90")
            ElseIf cIpoOrd.isMargin95Order(ord) Then
                e.Style = c1fgIPOComplete.Styles.Item("Margin95")
            ElseIf cIpoOrd.isMargin100Order(ord) Then
                e.Style = c1fgIPOComplete.Styles.Item("Margin100")
            ElseIf cIpoOrd.isMarginPercentageOrder(ord) Then
                e.Style = c1fgIPOComplete.Styles.Item("MarginPercent")
            Else
                ' An order matching none of the tests keeps the default style, and the value in
                ' column 4 is logged to help identify it.
                writeError("c1fgIPOComplete_OwnerDrawCell:Unknown type - " & c1fgIPOComplete(e.Row, 4), False)
            End If

        Catch ex As Exception
            writeError("c1fgIPOComplete_OwnerDrawCell - " & ex.Message, False)
        End Try
    End Sub
End Class
