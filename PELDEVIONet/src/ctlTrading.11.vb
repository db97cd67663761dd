' Handles the trading control's printing, file export, order cancellation and grid display.
' Printing and saving read the grids directly: the money-withdraw print saves each column width,
' auto-sizes the columns for paper and restores the widths afterwards. The asynchronous callbacks
' end their worker delegates through EndInvoke and discard any exception. The cancel flow is split
' across two handlers that share the ordCancel field: a right-click on the outstanding grid fills
' it and labels MenuItem1, and MenuItem1_Click consumes it and then clears it. The OwnerDrawCell
' handlers choose each row's style from the selection, focus and order status columns.
Partial Public Class ctlTrading
    Inherits System.Windows.Forms.UserControl
    Implements iSetText, iRequester

    ''' <summary>
    ''' Prints the completed cash grid with a page setup dialog. Column widths are saved first
    ''' because AutoSizeCols changes them, and the Finally block puts them back whether or not
    ''' printing succeeds.
    ''' </summary>
    Private Sub PrintWorkerMoneyWithdraw()
        Dim sT As String
        Dim eT As String
        Dim cW(), i, j As Integer

        Try
            ' eT is used as both the print document name and the page header: the user id followed
            ' by the current long date and time.
            eT = "PELDEVIO.NET - " & modGlobal.userID & " : " & Now.ToLongDateString & " " & Now.ToLongTimeString
            sT = "[MoneyWithdraw-" + modLang.lcomplete(modLang.langCode) + "]"
            ' Redraw stays off while columns are resized for printing and restored, so the
            ' on-screen grid never shows the temporary widths.
            c1fgCashComplete.Redraw = False
            ' One slot per column, so cW(i) keeps the width of column i for the restore loop in
            ' Finally.
            ReDim cW(c1fgCashComplete.Cols.Count - 1)
            For i = 0 To c1fgCashComplete.Cols.Count - 1
                ' Each column is read in its own Try, so a failure on one column does not stop the
                ' widths of the others from being saved.
                Try
                    cW(i) = c1fgCashComplete.Cols(i).Width
                Catch ex As Exception
                End Try
            Next
            c1fgCashComplete.AutoSizeCols()
            ' These are only the default settings; ShowPageSetupDialog lets the user change the
            ' margins and orientation before printing.
            c1fgCashComplete.PrintParameters.PrintDocument.DefaultPageSettings.Margins.Left = 0
            c1fgCashComplete.PrintParameters.PrintDocument.DefaultPageSettings.Margins.Right = 50
            c1fgCashComplete.PrintParameters.PrintDocument.DefaultPageSettings.Landscape = True
            ' FitToPageWidth scales the auto-sized grid to the width of a landscape page; the last
            ' two arguments are the page header and footer.
            c1fgCashComplete.PrintGrid(eT, C1.Win.C1FlexGrid.PrintGridFlags.FitToPageWidth Or C1.Win.C1FlexGrid.PrintGridFlags.ShowPageSetupDialog, eT, sT)
        Catch ex As Exception
        Finally
            ' If an exception came before the ReDim, cW is Nothing and every restore throws inside
            ' the inner Try, so the columns simply keep their current widths.
            For j = 0 To c1fgCashComplete.Cols.Count - 1
                Try
                    c1fgCashComplete.Cols(j).Width = cW(j)
                Catch ex As Exception
                End Try
            Next
            c1fgCashComplete.Redraw = True
        End Try
    End Sub
    ''' <summary>
    ''' Ends the asynchronous _PrintWorker call through EndInvoke; any exception, including one
    ''' raised by the worker, is discarded here.
    ''' </summary>
    Private Sub PrintWorkerCallback(ByVal result As IAsyncResult)
        Try
            CType(result, _PrintWorker).EndInvoke(result)
        Catch ex As Exception
        End Try
    End Sub


#Region " PrintWorkerOutstandCallback "
    ''' <summary>
    ''' Same completion pattern as PrintWorkerCallback, for the _PrintWorkerOutstand delegate.
    ''' </summary>
    Private Sub PrintWorkerOutstandCallback(ByVal result As IAsyncResult)
        Try
            CType(result, _PrintWorkerOutstand).EndInvoke(result)
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " PrintWorkerIPOOutstandCallback "
    ''' <summary>
    ''' Completes the _PrintWorkerIPOOutstand call; failures are swallowed so nothing is thrown on
    ''' the callback thread.
    ''' </summary>
    Private Sub PrintWorkerIPOOutstandCallback(ByVal result As IAsyncResult)
        Try
            CType(result, _PrintWorkerIPOOutstand).EndInvoke(result)
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " PrintWorkerIPOCallback "
    ''' <summary>
    ''' Completes the _PrintWorkerIPO call and ignores any exception.
    ''' </summary>
    Private Sub PrintWorkerIPOCallback(ByVal result As IAsyncResult)
        Try
            CType(result, _PrintWorkerIPO).EndInvoke(result)
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " PrintWorkerMoneyWithdrawOutstandCallback "
    ''' <summary>
    ''' Completes the _PrintWorkerMoneyWithdrawOutstand call and ignores any exception.
    ''' </summary>
    Private Sub PrintWorkerMoneyWithdrawOutstandCallback(ByVal result As IAsyncResult)
        Try
            CType(result, _PrintWorkerMoneyWithdrawOutstand).EndInvoke(result)
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " PrintWorkerMoneyWithdrawCallback "
    ''' <summary>
    ''' Completes the _PrintWorkerMoneyWithdraw call and ignores any exception.
    ''' </summary>
    Private Sub PrintWorkerMoneyWithdrawCallback(ByVal result As IAsyncResult)
        Try
            CType(result, _PrintWorkerMoneyWithdraw).EndInvoke(result)
        Catch ex As Exception
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Exports the completed stock order grid to a comma-separated text file chosen in a save
    ''' dialog.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Dim fileName As String
            ' The REPORT folder is created first so that the default path offered in the dialog
            ' exists.
            If Not System.IO.Directory.Exists(Application.StartupPath & "\REPORT") Then
                System.IO.Directory.CreateDirectory(Application.StartupPath & "\REPORT")
            End If

            SaveFileDialog1.Filter = "Text files (*.txt)|*.txt"
            ' The default name joins the user id, the language entry and the long date, then the
            ' .CSV extension.
            SaveFileDialog1.FileName = Application.StartupPath & "\REPORT\" & modGlobal.userID & "_" & modLang.lcomplete(modLang.langCode) & "_" & Now.ToLongDateString & ".CSV"
            SaveFileDialog1.AddExtension = True
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                If SaveFileDialog1.FileName <> "" Then
                    fileName = SaveFileDialog1.FileName
                    ' UnicodeEncoding writes the file as UTF-16.
                    Dim utf As New System.Text.UnicodeEncoding
                    ' IncludeFixedCells keeps the header rows, and VisibleOnly leaves out hidden
                    ' rows and columns.
                    c1fgLStkComplete.SaveGrid(fileName, C1.Win.C1FlexGrid.FileFormatEnum.TextComma, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or C1.Win.C1FlexGrid.FileFlags.VisibleOnly, utf)

                    Msgbox(Me, lsaveComplete(modLang.langCode) & vbCrLf & fileName, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                End If
            End If
        Catch ex As Exception
            ' Errors are written to the log instead of being shown to the user.
            writeError("SaveWorker - " & ex.ToString, False)
        End Try

    End Sub
    ''' <summary>
    ''' Saves the outstanding and completed stock grids to two files from one dialog. The second
    ''' name is the first with "1" appended, for example "orders.txt" becomes "orders.txt1".
    ''' </summary>
    Private Sub SaveWorker()
        Try
            Dim fileName As String
            Dim fileName2 As String
            If Not System.IO.Directory.Exists(Application.StartupPath & "\REPORT") Then
                System.IO.Directory.CreateDirectory(Application.StartupPath & "\REPORT")
            End If

            SaveFileDialog1.Filter = "Text files (*.txt)|*.txt"
            SaveFileDialog1.AddExtension = True
            ' Cancelling the dialog returns before any file is written.
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            If SaveFileDialog1.FileName <> "" Then
                fileName = SaveFileDialog1.FileName
                fileName2 = SaveFileDialog1.FileName & "1"
                Dim utf As New System.Text.UnicodeEncoding
                c1fgLStkOutstanding.SaveGrid(fileName, C1.Win.C1FlexGrid.FileFormatEnum.TextComma, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or C1.Win.C1FlexGrid.FileFlags.VisibleOnly, utf)
                c1fgLStkComplete.SaveGrid(fileName2, C1.Win.C1FlexGrid.FileFormatEnum.TextComma, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or C1.Win.C1FlexGrid.FileFlags.VisibleOnly, utf)
                Msgbox(Me, lsaveComplete(modLang.langCode) & vbCrLf & fileName & vbCrLf & fileName2, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End If
        Catch ex As Exception
            writeError("SaveWorker - " & ex.ToString, False)
        End Try

    End Sub
    ''' <summary>
    ''' Completes the _SaveWorker call and discards any exception.
    ''' </summary>
    Private Sub SaveWorkerCallback(ByVal result As IAsyncResult)
        Try
            CType(result, _SaveWorker).EndInvoke(result)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' On a right-click while displayType is 1, this selects the row under the mouse and loads its
    ''' compound order into ordCancel, keyed by column 16. MenuItem1 is then labelled with that
    ''' order's stock, side, price, outstanding quantity and account.
    ''' </summary>
    Private Sub c1fgLStkOutstanding_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c1fgLStkOutstanding.MouseDown
        Try
            Dim gr As C1.Win.C1FlexGrid.C1FlexGrid
            Dim rw As C1.Win.C1FlexGrid.Row

            gr = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            If e.Button = MouseButtons.Right AndAlso displayType = 1 Then
                gr.Focus()
                ' The row is selected so that the user sees which order the cancel menu refers to.
                gr.RowSel = gr.MouseRow
                gr.Select(gr.MouseRow, 0)

                rw = gr.Rows(gr.MouseRow)

                ordCancel = CType(cOrd.Item(rw(16)), clsCompoundOrder)
                MenuItem1.Text = "Cancel -- " & ordCancel.stkCode & " -- " & ordCancel.Side & " -- " & ordCancel.ordPrc & " -- " & ordCancel.outQty & " -- " & ordCancel.acCode
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Cancels the order chosen by the last right-click. Finally clears ordCancel, so a later click
    ''' without a new right-click leaves at the Nothing check.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Try
            If IsNothing(ordCancel) Then Exit Sub
            ' An order that has already completed cannot be cancelled, so the user is only warned.
            If cOrd.isCompleteOrder(ordCancel) Then
                Msgbox(Me, lorderWasCompleted(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Sub
            ElseIf ordCancel.inputer = userID OrElse Msgbox(Me, lotherInputer(modLang.langCode) & ordCancel.inputer, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                ' The remaining quantity is qty minus redQty minus rejQty; for example 1000
                ' ordered, 200 reduced and 100 rejected gives 700.
                CancelOrder(CLng(ordCancel.ordNum), ordCancel.qty - ordCancel.redQty - ordCancel.rejQty)
            End If
        Catch ex As Exception
            writeError("MenuItem1_Click - " & ex.Message, False)
        Finally
            ordCancel = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Styles the completed cash grid. A selected row is highlighted only while this grid has focus
    ''' and its parent form is the active form; other rows are styled by the status of the money
    ''' order keyed by column 14.
    ''' </summary>
    Private Sub c1fgCashComplete_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgCashComplete.OwnerDrawCell
        Try
            Dim grd As C1.Win.C1FlexGrid.C1FlexGrid
            Dim ordOrd As clsSimpleOrder

            grd = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            ' Fixed header rows keep their default styling.
            If e.Row < grd.Rows.Fixed Then Exit Sub
            If grd.RowSel = e.Row AndAlso ActiveControl Is grd AndAlso Form.ActiveForm Is ParentForm Then
                e.Style = grd.Styles.Highlight
            Else
                ordOrd = CType(cMoneyOrd(grd.Item(e.Row, 14)), clsSimpleOrder)
                ' Cancellation is tested before rejection, so an order that matches both is drawn
                ' with the Reduced style.
                If cMoneyOrd.isCancelOrder(ordOrd) Then
                    e.Style = grd.Styles.Item("Reduced")
                ElseIf cMoneyOrd.isRejectOrder(ordOrd) Then
                    e.Style = grd.Styles.Item("Rejected")
                Else
                    e.Style = grd.Styles.Normal
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the money cancel form for the order number in column 14 of the selected row.
    ''' </summary>
    Private Sub c1fgCashTrading_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgCashTrading.DoubleClick
        Try
            Dim c1fg As C1.Win.C1FlexGrid.C1FlexGrid
            c1fg = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)

            ' Skips header rows and out-of-range selections such as -1 when no row is selected.
            If c1fg.RowSel < c1fg.Rows.Fixed OrElse c1fg.RowSel >= c1fg.Rows.Count Then Exit Sub
            Dim mnOrdNum As String
            mnOrdNum = CStr(c1fg.Rows(c1fg.RowSel).Item(14))
            fMoneyCancel.Show(mnOrdNum)
            fMoneyCancel.BringToFront()

        Catch ex As Exception
            writeError("c1fgCashTrading_DoubleClick - " & ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' Only the highlight rule applies here; every other data row uses the Normal style.
    ''' </summary>
    Private Sub c1fgCashTrading_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgCashTrading.OwnerDrawCell
        Try
            Dim grd As C1.Win.C1FlexGrid.C1FlexGrid
            grd = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            If e.Row < grd.Rows.Fixed Then Exit Sub

            If grd.RowSel = e.Row AndAlso ActiveControl Is grd AndAlso Form.ActiveForm Is ParentForm Then
                e.Style = grd.Styles.Highlight
            Else
                e.Style = grd.Styles.Normal
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Copies every outstanding row into cSOrd as a stored order and raises OrderStored with each
    ''' new key. The array carries account, stock, price, outstanding quantity and side, followed by
    ''' the literals "I" and "F".
    ''' </summary>
    Private Sub btnStore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStore.Click
        Try
            Dim grd As C1.Win.C1FlexGrid.C1FlexGrid
            Dim sNewAd() As String
            Dim i As Integer
            Dim co As clsCompoundOrder
            grd = c1fgLStkOutstanding
            For i = grd.Rows.Fixed To grd.Rows.Count - 1
                ' Column 16 holds the cOrd key, the same key the right-click handler uses.
                co = CType(cOrd.Item(grd(i, 16)), clsCompoundOrder)
                sNewAd = New String() {co.acCode, co.stkCode, co.ordPrc, co.outQty, co.Side, "I", "F"}
                RaiseEvent OrderStored(cSOrd.Add(sNewAd).key)
            Next
        Catch ex As Exception
            writeError("ctlTrading:btnStore_Click - " & ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' When cbAcct is checked, the committed selection is copied into the text and
    ''' cbAcct_CheckedChanged runs again so that its logic uses the new account.
    ''' </summary>
    Private Sub txtAccount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccount.SelectionChangeCommitted
        Try
            If cbAcct.Checked = True Then
                txtAccount.Text = CStr(txtAccount.SelectedItem)
                cbAcct_CheckedChanged(cbAcct, New System.EventArgs)
            End If
        Catch ex As Exception
            writeError("txtAccount_SelectedIndexChanged - " & ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' The print buttons call their print routines directly on the UI thread.
    ''' </summary>
    Private Sub btnIPOPrintO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIPOPrintO.Click
        PrintWorkerIPOOutstand()
    End Sub
    Private Sub btnMoneyWithdrawPrintO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoneyWithdrawPrintO.Click
        PrintWorkerMoneyWithdrawOutstand()
    End Sub
    Private Sub btnIPOPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIPOPrint.Click
        PrintWorkerIPO()

    End Sub
    Private Sub btnMoneyWithdrawPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoneyWithdrawPrint.Click
        PrintWorkerMoneyWithdraw()

    End Sub
    ''' <summary>
    ''' Shows column 15 as a tooltip only when column 18 of the hovered row reads "Rejected";
    ''' otherwise the tooltip is switched off. A MouseRow outside the grid throws and is ignored.
    ''' </summary>
    Private Sub c1fgLStkComplete_MouseHoverCell(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgLStkComplete.MouseHoverCell
        Try
            If CStr(c1fgLStkComplete.Item(c1fgLStkComplete.MouseRow, 18)) = "Rejected" Then
                ToolTip1.Active = True
                ToolTip1.SetToolTip(c1fgLStkComplete, CStr(c1fgLStkComplete.Item(c1fgLStkComplete.MouseRow, 15)))
            Else
                ToolTip1.Active = False
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Every unselected data row in the SBL position grid gets the AskShortSell style.
    ''' </summary>
    Private Sub c1fgSBLPosition_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgSBLPosition.OwnerDrawCell
        Try
            Dim grd As C1.Win.C1FlexGrid.C1FlexGrid
            grd = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            If e.Row < grd.Rows.Fixed Then Exit Sub

            If grd.RowSel = e.Row AndAlso ActiveControl Is grd AndAlso Form.ActiveForm Is ParentForm Then
                e.Style = grd.Styles.Highlight
            Else
                e.Style = grd.Styles.Item("AskShortSell")
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The pens are created in a Using block so they are disposed once DrawTab returns.
    ''' </summary>
    Private Sub tabSBLComplete_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabSBLComplete.DrawItem
        Try
            Using pLight As New Pen(Color.DarkSeaGreen), pDark As New Pen(Color.SeaGreen)
                DrawTab(e.Graphics, pLight, pDark, CType(sender, TabControl))
            End Using
        Catch ex As Exception

        End Try
    End Sub
    Private Sub tabSBLPosition_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabSBLPosition.DrawItem
        Try
            Using pLight As New Pen(Color.DarkSeaGreen), pDark As New Pen(Color.SeaGreen)
                DrawTab(e.Graphics, pLight, pDark, CType(sender, TabControl))
            End Using
            ' DrawImage runs after the pens are disposed because it does not take them.
            DrawImage(e.Graphics, CType(sender, TabControl))

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows the account and filter controls whenever a tab is selected; the Nothing checks cover
    ''' tabMain, its selected tab and txtAccount.
    ''' </summary>
    Private Sub tabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabMain.SelectedIndexChanged
        If Not tabMain Is Nothing AndAlso Not (tabMain.SelectedTab Is Nothing) AndAlso Not (txtAccount Is Nothing) Then
            txtAccount.Visible = True
            cbAcct.Visible = True
            cbMyOrder.Visible = True
            cbDone.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Styles SBL return rows by the status letter in column 7. The highlight check exits first,
    ''' and a letter outside O, C, D, A and R leaves e.Style unchanged.
    ''' </summary>
    Private Sub c1fgSBLReturn_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgSBLReturn.OwnerDrawCell
        Try
            Dim c1fg As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            If c1fg.Rows.Fixed > e.Row Then Exit Sub
            Dim rw As C1.Win.C1FlexGrid.Row = c1fg.Rows(e.Row)
            If c1fg.RowSel = e.Row AndAlso ActiveControl Is c1fg AndAlso Form.ActiveForm Is ParentForm Then
                e.Style = c1fg.Styles.Highlight
                Exit Sub
            End If

            If c1fg.Item(e.Row, 7) = "O" Then
                e.Style = c1fg.Styles.Item("Bid")

            ElseIf c1fg.Item(e.Row, 7) = "C" Then
                e.Style = c1fg.Styles.Item("Reduced")

            ElseIf c1fg.Item(e.Row, 7) = "D" Then
                e.Style = c1fg.Styles.Item("Processed")

            ElseIf c1fg.Item(e.Row, 7) = "A" Then
                e.Style = c1fg.Styles.Item("Accepted")

            ElseIf c1fg.Item(e.Row, 7) = "R" Then
                e.Style = c1fg.Styles.Item("Rejected")

            End If

        Catch ex As Exception
            writeError("c1fgSBLReturn_OwnerDrawCell - " & ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the account code, type, quantity and price from columns 0 to 3 of the selected SBL
    ''' position row and looks up the account in cAct. A non-numeric quantity or price makes CLng or
    ''' CDbl throw, and the error is logged.
    ''' </summary>
    Private Sub c1fgSBLPosition_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgSBLPosition.DoubleClick
        Try
            Dim c1fg As C1.Win.C1FlexGrid.C1FlexGrid
            c1fg = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            If c1fg.RowSel < c1fg.Rows.Fixed OrElse c1fg.RowSel >= c1fg.Rows.Count Then Exit Sub
            'check if cash A/C
            Dim lAccCode As String = c1fg.Item(c1fg.RowSel, 0)


            Dim lAccType As String
            Dim lQty As Long
            Dim lPrice As Double
            lAccType = CStr(c1fg.Item(c1fg.RowSel, 1))
            lQty = CLng(c1fg.Item(c1fg.RowSel, 2))
            lPrice = CDbl(c1fg.Item(c1fg.RowSel, 3))
            Dim clsCash As clsSimpleAccount = cAct.getAccount(lAccCode)

        Catch ex As Exception
            writeError("c1fgSBLPosition_DoubleClick - " & ex.Message, False)

        End Try
    End Sub
End Class
