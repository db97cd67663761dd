' Handles the trading control's grid and button events. It colours rows in the IPO outstanding
' grid by order state and opens the IPO change form on a double-click. Mouse clicks on the stock
' and SBL grids become account text or StockChanged and AccountSelected events. It also prints
' grids. Column 14 of the IPO outstanding grid holds the key that links a row to its order in
' cIpoOrd, and that order's stkCode links it to cIPO. Each print routine saves column widths,
' autosizes, prints in landscape after a page-setup dialog, and restores the widths in Finally.
Imports C1.Win.C1FlexGrid

Partial Public Class ctlTrading
    Inherits System.Windows.Forms.UserControl
    Implements iSetText
    Implements iRequester


#Region " Windows Form Designer generated code "


#End Region

    ''' <summary>
    ''' Runs for every cell the grid paints and picks a style from the state of the order behind the
    ''' row, so the order lookup and tests repeat for each cell of a row.
    ''' </summary>
    Private Sub c1fgIPOOutstanding_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgIPOOutstanding.OwnerDrawCell
        Try
            Dim gridTrading As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            ' Header rows lie below Rows.Fixed and keep the grid's default drawing.
            If gridTrading.Rows.Fixed > e.Row Then Exit Sub
            Dim rGrid As Row = gridTrading.Rows.Item(e.Row)
            ' The highlight is used only when three things hold: the row is the selected row, the
            ' grid has focus inside this control, and the parent form is the active form.
            ' Otherwise the selected row is drawn in its order-state colour.
            If gridTrading.RowSel = e.Row AndAlso Me.ActiveControl Is gridTrading AndAlso System.Windows.Forms.Form.ActiveForm Is Me.ParentForm Then
                e.Style = gridTrading.Styles.Highlight
            Else
                Dim cSOrdX As clsSimpleOrder
                ' Column 14 is the order key; an unknown key leaves cSOrdX unset, and any
                ' exception from the tests below falls to the catch.
                cSOrdX = cIpoOrd.Item(gridTrading.Item(e.Row, 14))
                ' The tests run in this order and the first match wins, so an order that is both
                ' cancelled and full gets "Reduced". The styles must exist under these exact names
                ' in the grid's Styles collection.
                If cIpoOrd.isCancelOrder(cSOrdX) Then
                    e.Style = gridTrading.Styles("Reduced")
                ElseIf cIpoOrd.isRejectOrder(cSOrdX) Then
                    e.Style = gridTrading.Styles("Rejected")
                ElseIf cIpoOrd.isFullOrder(cSOrdX) Then
                    e.Style = gridTrading.Styles("FULL")
                ElseIf cIpoOrd.isMargin90Order(cSOrdX) Then
                    e.Style = gridTrading.Styles("Margin90")
                ElseIf cIpoOrd.isMargin95Order(cSOrdX) Then
                    e.Style = gridTrading.Styles("Margin95")
                ElseIf cIpoOrd.isMargin100Order(cSOrdX) Then
                    e.Style = gridTrading.Styles("Margin100")
                ElseIf cIpoOrd.isMarginPercentageOrder(cSOrdX) Then
                    e.Style = gridTrading.Styles("MarginPercent")
                Else
                    ' No matching state leaves the default style and logs column 4 of the row.
                    writeError("c1fgIPOOutstanding_OwnerDrawCell:Unknown type - " & gridTrading.Item(e.Row, 4), False)
                End If
            End If
        Catch ex As Exception
            ' Paint errors are only logged, so one bad row does not stop the rest of the grid from
            ' drawing.
            writeError("c1fgIPOOutstanding_OwnerDrawCell - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the selected row to its order and then to the IPO entry for that order's stock, and
    ''' opens the change form only when both exist.
    ''' </summary>
    Private Sub c1fgIPOOutstanding_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgIPOOutstanding.DoubleClick
        Try
            Dim oIPO As clsIPOEntry
            Dim sid As Integer
            Dim oOrd As clsSimpleOrder
            Dim temp As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            ' RowSel is used, not the clicked row; a non-numeric cell makes CType throw, and the
            ' empty catch ends the handler without a message.
            sid = CType(temp.Item(temp.RowSel, 14), Integer)
            oOrd = cIpoOrd.Item(sid)

            If IsNothing(oOrd) Then
                Msgbox(Me, lordernotfound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            ' The IPO entry is looked up by the order's stock code, so an order for a stock that
            ' is no longer in cIPO is refused here.
            oIPO = cIPO.Item(oOrd.stkCode)

            If IsNothing(oIPO) Then
                Msgbox(Me, lipoNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If


            ' init must run before Show so the form opens with this order and IPO loaded;
            ' BringToFront raises it if it is already open.
            fIPOChange.init(oOrd, oIPO)
            fIPOChange.Show()
            fIPOChange.BringToFront()
        Catch ex As Exception
        End Try
    End Sub



    ''' <summary>
    ''' Show followed by BringToFront also brings an already-open fMoney window to the front.
    ''' </summary>
    Private Sub btnMoneyWithdarw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoneyWithdarw.Click
        Try
            fMoney.Show()
            fMoney.BringToFront()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A left click does nothing on this grid; only a right click raises StockChanged, with the
    ''' stock taken from column 1.
    ''' </summary>
    Private Sub c1fgLStkOutstanding_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c1fgLStkOutstanding.MouseUp
        Try
            Dim temp As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            ' MouseRow below Rows.Fixed covers header rows and also negative values when the
            ' pointer is not over a row.
            If temp.MouseRow < temp.Rows.Fixed Then Exit Sub
            If e.Button = Windows.Forms.MouseButtons.Left Then
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                RaiseEvent StockChanged(temp.Item(temp.MouseRow, 1))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub c1fgSBLOutstanding_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c1fgSBLOutstanding.MouseUp
        Try
            Dim temp As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            If temp.MouseRow < temp.Rows.Fixed Then Exit Sub

            If e.Button = Windows.Forms.MouseButtons.Left Then
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                RaiseEvent StockChanged(temp.Item(temp.MouseRow, 1))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Column 6 holds the account and column 0 the stock. For example, with displayType 0, a right
    ''' click on row 3 puts row 3's column 6 into txtAccount and then raises StockChanged with row
    ''' 3's column 0.
    ''' </summary>
    Private Sub c1fgLStkComplete_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c1fgLStkComplete.MouseUp
        Try
            Dim temp As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            If temp.MouseRow < temp.Rows.Fixed Then Exit Sub
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' With displayType 0, a left click only fills the account box; with displayType 1,
                ' a left click does nothing.
                If displayType = 0 Then
                    txtAccount.Text = temp.Item(temp.MouseRow, 6)
                End If
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                ' With displayType 1, a right click hands the account to listeners through
                ' AccountSelected instead of filling txtAccount.
                If displayType = 1 Then
                    RaiseEvent AccountSelected(temp.Item(temp.MouseRow, 6))
                ElseIf displayType = 0 Then
                    txtAccount.Text = temp.Item(temp.MouseRow, 6)
                    RaiseEvent StockChanged(temp.Item(temp.MouseRow, 0))
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Behaves exactly like the long-stock complete grid: column 6 is the account, column 0 is the
    ''' stock, and displayType chooses the action.
    ''' </summary>
    Private Sub c1fgSBLComplete_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c1fgSBLComplete.MouseUp
        Try
            Dim temp As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            If temp.MouseRow < temp.Rows.Fixed Then Exit Sub
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If displayType = 0 Then
                    txtAccount.Text = temp.Item(temp.MouseRow, 6)
                End If
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                If displayType = 1 Then
                    RaiseEvent AccountSelected(temp.Item(temp.MouseRow, 6))
                ElseIf displayType = 0 Then
                    txtAccount.Text = temp.Item(temp.MouseRow, 6)
                    RaiseEvent StockChanged(temp.Item(temp.MouseRow, 0))
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pending grids keep the stock in column 0, unlike the outstanding grids, which use column 1.
    ''' </summary>
    Private Sub c1fgLStkPending_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c1fgLStkPending.MouseUp
        Try
            Dim temp As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            If temp.MouseRow < temp.Rows.Fixed Then Exit Sub
            If e.Button = Windows.Forms.MouseButtons.Left Then
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                RaiseEvent StockChanged(temp.Item(temp.MouseRow, 0))
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' As on the long-stock pending grid, only a right click acts, raising StockChanged from column
    ''' 0.
    ''' </summary>
    Private Sub c1fgSBLPending_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c1fgSBLPending.MouseUp
        Try
            Dim temp As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            If temp.MouseRow < temp.Rows.Fixed Then Exit Sub
            If e.Button = Windows.Forms.MouseButtons.Left Then
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                RaiseEvent StockChanged(temp.Item(temp.MouseRow, 0))
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Prints the completed long-stock grid.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintWorker()
    End Sub

    Private Sub btnPrintO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintO.Click
        PrintWorkerOutstand()
    End Sub

    ''' <summary>
    ''' Prints the completed long-stock grid. Widths are saved first so the on-screen layout
    ''' survives the print-time autosize and column hiding.
    ''' </summary>
    Private Sub PrintWorker()
        Dim sText As String
        Dim sHeader As String
        Dim aWidthH() As Integer
        Try
            ' The same text is passed to PrintGrid as the document name and the page header. The
            ' localized title in brackets, built next, becomes the footer.
            sHeader = "PELDEVIO.NET - " & userID & " : " & Now.ToLongDateString & " " & Now.ToLongTimeString
            sText = "[" & lcomplete(langCode) & "]"

            c1fgLStkComplete.Redraw = False
            ' The array has one slot per column, so the restore loop can use the same indexes.
            ReDim aWidthH(c1fgLStkComplete.Cols.Count - 1)

            For i As Integer = 0 To c1fgLStkComplete.Cols.Count - 1
                Try
                    aWidthH(i) = c1fgLStkComplete.Cols.Item(i).Width
                Catch iex As Exception
                End Try
            Next

            ' Autosizing fits the columns to their content for paper, then the fixed widths below
            ' override three of them.
            c1fgLStkComplete.AutoSizeCols()

            ' Width 0 keeps columns 13 and 14 off the printout, and column 15 is set to 140, so
            ' the grid must have at least 16 columns or the catch skips printing.
            c1fgLStkComplete.Cols.Item(13).Width = 0
            c1fgLStkComplete.Cols.Item(14).Width = 0
            c1fgLStkComplete.Cols.Item(15).Width = 140
            ' Margins are in hundredths of an inch, so this gives no left margin and half an inch
            ' on the right.
            c1fgLStkComplete.PrintParameters.PrintDocument.DefaultPageSettings.Margins.Left = 0
            c1fgLStkComplete.PrintParameters.PrintDocument.DefaultPageSettings.Margins.Right = 50
            c1fgLStkComplete.PrintParameters.PrintDocument.DefaultPageSettings.Landscape = True
            ' ActualSize prints without scaling to the page, and ShowPageSetupDialog lets the user
            ' change the settings or cancel before printing.
            c1fgLStkComplete.PrintGrid(sHeader, PrintGridFlags.ActualSize Or PrintGridFlags.ShowPageSetupDialog, sHeader, sText)

        Catch ex As Exception
        Finally
            ' Also after a failure: where there is no printer, Mono refuses the page settings.
            For i As Integer = 0 To c1fgLStkComplete.Cols.Count - 1
                Try
                    ' If an error came before ReDim, aWidthH is Nothing and each assignment throws
                    ' into this inner catch, leaving the widths as they were.
                    c1fgLStkComplete.Cols.Item(i).Width = aWidthH(i)
                Catch iex As Exception
                End Try
            Next

            ' Painting was turned off during the resize so the user never sees the autosized print
            ' layout.
            c1fgLStkComplete.Redraw = True
        End Try
    End Sub

    ''' <summary>
    ''' Same save, autosize, print and restore steps as PrintWorker, but for the outstanding grid
    ''' and with no columns hidden.
    ''' </summary>
    Private Sub PrintWorkerOutstand()
        Dim sText As String
        Dim sHeader As String
        Dim aWidthH() As Integer
        Try
            sHeader = "PELDEVIO.NET - " & userID & " : " & Now.ToLongDateString & " " & Now.ToLongTimeString
            sText = "[" & loutstanding(langCode) & "]"

            c1fgLStkOutstanding.Redraw = False
            ReDim aWidthH(c1fgLStkOutstanding.Cols.Count - 1)

            For i As Integer = 0 To c1fgLStkOutstanding.Cols.Count - 1
                Try
                    aWidthH(i) = c1fgLStkOutstanding.Cols.Item(i).Width
                Catch iex As Exception
                End Try
            Next

            c1fgLStkOutstanding.AutoSizeCols()
            c1fgLStkOutstanding.PrintParameters.PrintDocument.DefaultPageSettings.Margins.Left = 0
            c1fgLStkOutstanding.PrintParameters.PrintDocument.DefaultPageSettings.Margins.Right = 50
            c1fgLStkOutstanding.PrintParameters.PrintDocument.DefaultPageSettings.Landscape = True
            c1fgLStkOutstanding.PrintGrid(sHeader, PrintGridFlags.ActualSize Or PrintGridFlags.ShowPageSetupDialog, sHeader, sText)

        Catch ex As Exception
        Finally
            ' Restores every column even after a failed print, so the on-screen widths survive the
            ' autosize.
            For i As Integer = 0 To c1fgLStkOutstanding.Cols.Count - 1
                Try
                    c1fgLStkOutstanding.Cols.Item(i).Width = aWidthH(i)
                Catch iex As Exception
                End Try
            Next

            c1fgLStkOutstanding.Redraw = True
        End Try
    End Sub

    ''' <summary>
    ''' Prints the IPO outstanding grid with the same save, autosize, print and restore pattern.
    ''' </summary>
    Private Sub PrintWorkerIPOOutstand()
        Dim sText As String
        Dim sHeader As String
        Dim aWidthH() As Integer
        Try
            sHeader = "PELDEVIO.NET - " & userID & " : " & Now.ToLongDateString & " " & Now.ToLongTimeString
            ' The "IPO-" prefix in the footer tells this printout apart from the stock outstanding
            ' one.
            sText = "[IPO-" & loutstanding(langCode) & "]"

            c1fgIPOOutstanding.Redraw = False
            ReDim aWidthH(c1fgIPOOutstanding.Cols.Count - 1)

            For i As Integer = 0 To c1fgIPOOutstanding.Cols.Count - 1
                Try
                    aWidthH(i) = c1fgIPOOutstanding.Cols.Item(i).Width
                Catch iex As Exception
                End Try
            Next

            c1fgIPOOutstanding.AutoSizeCols()
            c1fgIPOOutstanding.PrintParameters.PrintDocument.DefaultPageSettings.Margins.Left = 0
            c1fgIPOOutstanding.PrintParameters.PrintDocument.DefaultPageSettings.Margins.Right = 50
            c1fgIPOOutstanding.PrintParameters.PrintDocument.DefaultPageSettings.Landscape = True
            c1fgIPOOutstanding.PrintGrid(sHeader, PrintGridFlags.ActualSize Or PrintGridFlags.ShowPageSetupDialog, sHeader, sText)

        Catch ex As Exception
        Finally
            For i As Integer = 0 To c1fgIPOOutstanding.Cols.Count - 1
                Try
                    c1fgIPOOutstanding.Cols.Item(i).Width = aWidthH(i)
                Catch iex As Exception
                End Try
            Next

            c1fgIPOOutstanding.Redraw = True
        End Try
    End Sub

    ''' <summary>
    ''' Prints the completed IPO grid, saving its widths first and restoring them afterwards.
    ''' </summary>
    Private Sub PrintWorkerIPO()
        Dim sText As String
        Dim sHeader As String
        Dim aWidthH() As Integer
        Try
            sHeader = "PELDEVIO.NET - " & userID & " : " & Now.ToLongDateString & " " & Now.ToLongTimeString
            sText = "[IPO-" & lcomplete(langCode) & "]"

            c1fgIPOComplete.Redraw = False
            ReDim aWidthH(c1fgIPOComplete.Cols.Count - 1)

            For i As Integer = 0 To c1fgIPOComplete.Cols.Count - 1
                Try
                    aWidthH(i) = c1fgIPOComplete.Cols.Item(i).Width
                Catch iex As Exception
                End Try
            Next

            c1fgIPOComplete.AutoSizeCols()
            c1fgIPOComplete.PrintParameters.PrintDocument.DefaultPageSettings.Margins.Left = 0
            c1fgIPOComplete.PrintParameters.PrintDocument.DefaultPageSettings.Margins.Right = 50
            c1fgIPOComplete.PrintParameters.PrintDocument.DefaultPageSettings.Landscape = True
            c1fgIPOComplete.PrintGrid(sHeader, PrintGridFlags.ActualSize Or PrintGridFlags.ShowPageSetupDialog, sHeader, sText)

        Catch ex As Exception
        Finally
            For i As Integer = 0 To c1fgIPOComplete.Cols.Count - 1
                Try
                    c1fgIPOComplete.Cols.Item(i).Width = aWidthH(i)
                Catch iex As Exception
                End Try
            Next

            c1fgIPOComplete.Redraw = True
        End Try
    End Sub

    ''' <summary>
    ''' Prints the cash trading grid under a money-withdraw outstanding title, using the same width
    ''' save and restore.
    ''' </summary>
    Private Sub PrintWorkerMoneyWithdrawOutstand()
        Dim sText As String
        Dim sHeader As String
        Dim aWidthH() As Integer
        Try
            sHeader = "PELDEVIO.NET - " & userID & " : " & Now.ToLongDateString & " " & Now.ToLongTimeString
            sText = "[MoneyWithdraw-" & loutstanding(langCode) & "]"

            c1fgCashTrading.Redraw = False
            ReDim aWidthH(c1fgCashTrading.Cols.Count - 1)

            For i As Integer = 0 To c1fgCashTrading.Cols.Count - 1
                Try
                    aWidthH(i) = c1fgCashTrading.Cols.Item(i).Width
                Catch iex As Exception
                End Try
            Next

            c1fgCashTrading.AutoSizeCols()
            c1fgCashTrading.PrintParameters.PrintDocument.DefaultPageSettings.Margins.Left = 0
            c1fgCashTrading.PrintParameters.PrintDocument.DefaultPageSettings.Margins.Right = 50
            c1fgCashTrading.PrintParameters.PrintDocument.DefaultPageSettings.Landscape = True
            c1fgCashTrading.PrintGrid(sHeader, PrintGridFlags.ActualSize Or PrintGridFlags.ShowPageSetupDialog, sHeader, sText)

        Catch ex As Exception
        Finally
            ' As in the other print routines, the widths come back from the saved array whether or
            ' not printing succeeded.
            For i As Integer = 0 To c1fgCashTrading.Cols.Count - 1
                Try
                    c1fgCashTrading.Cols.Item(i).Width = aWidthH(i)
                Catch iex As Exception
                End Try
            Next

            c1fgCashTrading.Redraw = True
        End Try
    End Sub



End Class
