' Handles user actions on the trading control's grids and buttons by opening the matching detail
' forms. Double-clicking a row in an SBL grid reads its account, stock and quantity cells and
' passes them to fSBLReturn.init before showing that form. Rows in the next-day cash grid are
' looked up in cNextDayMoneyOrd by the reference in column 15. That lookup decides whether a
' double-click opens fMoneyCancel and which colour style each row is drawn with.
Imports C1.Win.C1FlexGrid
Partial Public Class ctlTrading
    Inherits UserControl
    Implements iSetText
    Implements iRequester

    Public Delegate Sub AccountSelectedEventHandler(ByVal accode As String)
    Public Delegate Sub HaveNewMessageEventHandler()
    Public Delegate Sub OrderStoredEventHandler(ByVal key As Integer)
    Public Delegate Sub StockChangedEventHandler(ByVal code As String)

    Private Delegate Sub _LStkFilterRows(ByVal ac As Boolean, ByVal my As Boolean, ByVal dn As Boolean)
    Private Delegate Sub _PrintWorker()
    Private Delegate Sub _PrintWorkerIPO()
    Private Delegate Sub _PrintWorkerIPOOutstand()
    Private Delegate Sub _PrintWorkerMoneyWithdraw()
    Private Delegate Sub _PrintWorkerMoneyWithdrawOutstand()
    Private Delegate Sub _PrintWorkerOutstand()
    Private Delegate Sub _SaveWorker()
    Private Delegate Sub _postFilterRowsCallback()
    Private Delegate Sub _postRecoverCash()
    Private Delegate Sub _postRecoverIPO()
    Private Delegate Sub _postRecoverSBL()
    Private Delegate Sub _recoverCash()
    Private Delegate Sub _recoverIPO()
    Private Delegate Sub _recoverOrders()
    Private Delegate Function _recoverPage(ByVal userid As String, ByVal usertype As Integer, ByVal inputNo As Long) As String
    Private Delegate Sub _recoverSBL()
    Public Delegate Sub _setOperatingAccountCallback()
    Public Delegate Sub _updateCash(ByVal ord As clsSimpleOrder)
    Public Delegate Sub _updateIPO(ByVal ord As clsSimpleOrder)
    Public Delegate Sub _updateOrder(ByVal ord As clsCompoundOrder)
    Public Delegate Sub _updatePopMessage(ByVal sysMsg As String)
    Public Delegate Sub _updateSBLPositionCallback()

#Region " Events "
#Region " Property Changed "

    Private Delegate Sub _setC1fgData(ByVal ord As clsSimpleOrder, ByVal row As Row, ByVal level As Integer)


    Private Sub c1fgSBLReturn_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles c1fgSBLReturn.DoubleClick
        Try
            'validate current row
            Dim _grd As C1.Win.C1FlexGrid.C1FlexGrid = DirectCast(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            ' RowSel below the fixed rows means no data row is selected (for example -1, or 0 when
            ' row 0 is the header), so the handler returns without reading any cells.
            If _grd.RowSel < _grd.Rows.Fixed OrElse _
                _grd.RowSel >= _grd.Rows.Count Then Return

            Dim _accode As String = CStr(_grd.Item(_grd.RowSel, 0))
            Dim _stkcode As String = CStr(_grd.Item(_grd.RowSel, 1))
            ' CLng throws on a blank or non-numeric cell; the Catch below then logs the error and
            ' no form opens.
            Dim _quantity As Long = CLng(_grd.Item(_grd.RowSel, 2))
            Dim _bpmove As Long = CLng(_grd.Item(_grd.RowSel, 4))
            ' Only rows whose column 7 holds "O" open the return form; double-clicking any other
            ' row does nothing.
            If _grd.Item(_grd.RowSel, 7) = "O" Then
                ' init is called before Show so the form opens already filled with this row's
                ' values.
                fSBLReturn.init(_accode, _stkcode, _quantity, _bpmove)
                fSBLReturn.Show()
                fSBLReturn.BringToFront()
            End If

        Catch ex As Exception
            writeError("c1fgSBLReturn_DoubleClick - " & ex.Message, False)
        End Try
    End Sub

    Private Sub c1fgSBLTrading_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles c1fgSBLComplete.DoubleClick
        Try
            'validate current row
            Dim _grd As C1.Win.C1FlexGrid.C1FlexGrid = DirectCast(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            If _grd.RowSel < _grd.Rows.Fixed OrElse _
                _grd.RowSel >= _grd.Rows.Count Then Return

            Dim _accode As String = CStr(_grd.Item(_grd.RowSel, SBL_DON_COL_ACCODE))
            Dim _stkcode As String = CStr(_grd.Item(_grd.RowSel, SBL_DON_COL_STOCK))
            Dim _quantity As Long = CLng(_grd.Item(_grd.RowSel, SBL_DON_COL_FQTY))


            ' This grid supplies no column 4 value, so 0L is passed as the fourth argument where
            ' the return grid passes its column 4 value.
            fSBLReturn.init(_accode, _stkcode, _quantity, 0L)
            fSBLReturn.Show()
            fSBLReturn.BringToFront()

        Catch ex As Exception
            writeError("c1fgSBLPosition_DoubleClick - " & ex.Message, False)
        End Try
    End Sub

    Private Sub c1fgCashNextDayTrading_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles c1fgCashNextDayTrading.DoubleClick
        Try
            Dim _grd As C1.Win.C1FlexGrid.C1FlexGrid = DirectCast(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            If _grd.RowSel < _grd.Rows.Fixed OrElse _
                _grd.RowSel >= _grd.Rows.Count Then Return

            ' Column 15 holds the order reference; it is both the key into cNextDayMoneyOrd and,
            ' prefixed with "N", the argument to the cancel form (reference 123 becomes "N123").
            Dim reforder As String = CStr(_grd.Rows(_grd.RowSel)(15))
            Dim ord As clsSimpleOrder = cNextDayMoneyOrd(_grd.Rows(_grd.RowSel)(15))

            ' The cancel-order test comes first, so a row that is itself a cancellation never
            ' opens another cancel form.
            If cNextDayMoneyOrd.isNextDayCancelOrder(ord) Then Return


            If cNextDayMoneyOrd.isNextDayOrder(ord) Then
                fMoneyCancel.Show("N" & reforder)
                fMoneyCancel.BringToFront()
            End If

        Catch ex As Exception
            writeError("c1fgCashTrading_DoubleClick - " & ex.Message, False)
        End Try

    End Sub

    Private Sub c1fgCashNextDayTrading_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) _
        Handles c1fgCashNextDayTrading.OwnerDrawCell
        Try
            Dim _grd As C1.Win.C1FlexGrid.C1FlexGrid = DirectCast(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            ' Fixed header rows keep the grid's default drawing.
            If e.Row < _grd.Rows.Fixed Then Exit Sub

            ' The selected row is highlighted only while this grid has focus and its form is
            ' active; otherwise the row falls through to its status colour.
            If _grd.RowSel = e.Row AndAlso Me.ActiveControl Is _grd _
                AndAlso Form.ActiveForm Is Me.ParentForm Then
                e.Style = _grd.Styles.Highlight
                Exit Sub
            End If

            ' The cancel test comes first, so a row matching both tests is drawn with the
            ' NextDayCancel style. Both style names must exist in the grid's Styles collection.
            Dim ord As clsSimpleOrder = cNextDayMoneyOrd(_grd.Item(e.Row, 15))
            If cNextDayMoneyOrd.isNextDayCancelOrder(ord) Then
                e.Style = _grd.Styles("NextDayCancel")
            ElseIf cNextDayMoneyOrd.isNextDayOrder(ord) Then
                e.Style = _grd.Styles("NextDay")
            Else
                e.Style = _grd.Styles.Normal
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSBLBooking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnSBLBooking.Click

        ' BringToFront raises the booking form even when it was already open behind other windows.
        fSBLBooking.Show()
        fSBLBooking.BringToFront()
    End Sub


#End Region


#End Region

End Class
