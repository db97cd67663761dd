' Shows one trading account's summary and its stock positions in C1FlexGrid grids, and keeps the
' position rows current from live feed values. GetAcct starts loading an account on a background
' delegate. setOperatingAccountCallback then runs postSetOperatingAccountCallback on the UI
' thread. That method fills the account grids, adds or removes position rows, requests or releases
' feed fields per stock, and restores the user's saved price, highlight and remark from cPData.
' Feed values arrive through updateCallback, which queues updatePositions on the UI thread to
' route each field id to a column and recompute values. ViewingPositions is the set of stock codes
' shown and subscribed, and must stay in step with the grid rows.
Option Explicit On 

Imports C1.Win.C1FlexGrid

''' <summary>
''' Implements iSetText so the control can be relabelled for a language code, and iRequester so the
''' feed can push field values back through updateCallback.
''' </summary>
Public Class ctlPositions
    Inherits System.Windows.Forms.UserControl
	Implements iSetText, iRequester

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

    ''' <summary>
    ''' Column indexes of c1fgPositions. Row 0 is the header row that setText labels, and data rows
    ''' start at Rows.Fixed. Column 8 is the currency and column 16 the currency rate, so the
    ''' indexes do not follow declaration order. Column 1 shows the stock name, taken from whichever
    ''' name field matches the current language.
    ''' </summary>
    Const POS_COL_STOCK As Integer = 0
    Const POS_COL_NAME As Integer = 1
    Const POS_COL_QTY As Integer = 2
    Const POS_COL_MARGIN_V As Integer = 3
    Const POS_COL_NOMINAL As Integer = 4
    Const POS_COL_CHANGE As Integer = 5
    Const POS_COL_BID As Integer = 6
    Const POS_COL_ASK As Integer = 7
    Const POS_COL_TOVER As Integer = 9
    Const POS_COL_MARGIN_R As Integer = 10
    Const POS_COL_PRICE As Integer = 11
    Const POS_COL_PROFIT As Integer = 12
    Const POS_COL_MARKET_V As Integer = 13
    Const POS_COL_HIGHLIGHT As Integer = 14
    Const POS_COL_REMARK As Integer = 15
    Const POS_COL_CURRENCY As Integer = 8
    Const POS_COL_CURRENCY_RATE As Integer = 16

    ''' <summary>
    ''' Row indexes of c1fgACInfo, whose column 0 holds labels and column 1 holds values.
    ''' c1fgACInfo_DoubleClick uses the plain numbers 4, 7 and 8, which match the balance, cheque
    ''' and fund transfer rows here.
    ''' </summary>
    Const AC_ROW_CODE As Integer = 0
    Const AC_ROW_NAME As Integer = 1
    Const AC_ROW_STATUS As Integer = 2
    Const AC_ROW_AECODE As Integer = 3
    Const AC_ROW_BALANCE As Integer = 4
    Const AC_ROW_ALLOWANCE As Integer = 5
    Const AC_ROW_CASH_FLOW As Integer = 6
    Const AC_ROW_CHEQUE As Integer = 7
    Const AC_ROW_FUND_TRANSFER As Integer = 8
    Const AC_ROW_MARKET_VALUE As Integer = 9
    Const AC_ROW_MARGIN_VALUE As Integer = 10
    Const AC_ROW_OPTIONS_MV As Integer = 11
    Const AC_ROW_BONDS_MV As Integer = 12
    Const AC_ROW_MARGIN_CAPACITY As Integer = 13
    Const AC_ROW_EQUITY_AVAILABLE As Integer = 14
    Const AC_ROW_CAPITAL As Integer = 15

    ''' <summary>
    ''' Row indexes shared by c1fgACBal, c1fgACCheque and c1fgACFundTrf. Each of these grids has the
    ''' label in column 0 and the amount in column 1.
    ''' </summary>
    Const CUR_ROW_HKD As Integer = 0
    Const CUR_ROW_CNY As Integer = 1
    Const CUR_ROW_USD As Integer = 2

    ''' <summary>
    ''' Width of c1fgPositions when the account panel is shown beside it. setText and btnShow_Click
    ''' compare the current width with this value to tell which mode is active, so any other width
    ''' counts as full width.
    ''' </summary>
    Const POSITIONS_HALF_WIDTH As Integer = 424

    '////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private SEHKFeed_Positions_Fids(14) As Integer
    '////////////////////////////////////////////////////////////////////////////////////////////////////////

    Public Event PositionClicked(ByVal code As String, ByVal price As Double, ByVal quantity As Integer)

    ''' <summary>
    ''' Stock codes that currently have a row and a feed request. updatePositions drops any key not
    ''' in this list, and postSetOperatingAccountCallback keeps it matched to the account's
    ''' positions.
    ''' </summary>
    Private ViewingPositions As New Collections.Specialized.StringCollection
    ''' <summary>
    ''' Shared by every instance of the control, so feed updates for all instances are serialized
    ''' against one another. updatePositions holds it while it writes one value.
    ''' </summary>
    Private Shared muxUpdate As New System.Threading.Mutex

    ''' <summary>
    ''' Relabels every header, label and button for langcode, then switches which name field fills
    ''' column 1. Field "2" is used for langcode 0, "4" for 2 and "3" for 1. For each row, the
    ''' matching field is read with cDCr.getRecord and the other two fields are released. For
    ''' example, with langcode 1 each row is filled from field "3", and fields "2" and "4" are
    ''' released for each stock.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText

        c1fgACInfo.SetData(AC_ROW_CODE, 0, laccount(langcode))
        c1fgACInfo.SetData(AC_ROW_NAME, 0, lname(langcode))
        c1fgACInfo.SetData(AC_ROW_STATUS, 0, lstatus(langcode))
        c1fgACInfo.SetData(AC_ROW_AECODE, 0, laecode(langcode))
        c1fgACInfo.SetData(AC_ROW_BALANCE, 0, lbalance(langcode))
        c1fgACInfo.SetData(AC_ROW_ALLOWANCE, 0, lallowance(langcode))
        c1fgACInfo.SetData(AC_ROW_CASH_FLOW, 0, lcashFlow(langcode))
        c1fgACInfo.SetData(AC_ROW_CHEQUE, 0, lcheque(langcode))
        c1fgACInfo.SetData(AC_ROW_FUND_TRANSFER, 0, lfundTransfer(langcode))
        c1fgACInfo.SetData(AC_ROW_MARKET_VALUE, 0, lmarketValue(langcode))
        c1fgACInfo.SetData(AC_ROW_MARGIN_VALUE, 0, lmarginValue(langcode))
        c1fgACInfo.SetData(AC_ROW_MARGIN_CAPACITY, 0, lmarginCapacity(langcode))
        c1fgACInfo.SetData(AC_ROW_EQUITY_AVAILABLE, 0, lequityAvailable(langcode))
        c1fgACInfo.SetData(AC_ROW_CAPITAL, 0, lcapital(langcode))
        c1fgACInfo.SetData(AC_ROW_OPTIONS_MV, 0, loptionsMV(langcode))
        c1fgACInfo.SetData(AC_ROW_BONDS_MV, 0, lbondsMV(langcode))

        c1fgPositions.SetData(0, POS_COL_STOCK, lstock(langcode))
        c1fgPositions.SetData(0, POS_COL_NAME, lname(langcode))
        c1fgPositions.SetData(0, POS_COL_QTY, lquantity(langcode))
        c1fgPositions.SetData(0, POS_COL_MARGIN_V, lmarginValue(langcode))
        c1fgPositions.SetData(0, POS_COL_NOMINAL, lnominal(langcode))
        c1fgPositions.SetData(0, POS_COL_CHANGE, lchange(langcode))
        c1fgPositions.SetData(0, POS_COL_BID, lbid(langcode))
        c1fgPositions.SetData(0, POS_COL_ASK, lask(langcode))
        c1fgPositions.SetData(0, POS_COL_TOVER, lTOMoney(langcode))
        c1fgPositions.SetData(0, POS_COL_MARGIN_R, lmarginRate(langcode))
        c1fgPositions.SetData(0, POS_COL_PRICE, lprice(langcode))
        c1fgPositions.SetData(0, POS_COL_PROFIT, lprofitLoss(langcode))
        c1fgPositions.SetData(0, POS_COL_MARKET_V, lmarketValue(langcode))
        c1fgPositions.SetData(0, POS_COL_REMARK, lremark(langcode))
        c1fgPositions.SetData(0, POS_COL_CURRENCY, lcurrency(langcode))
        c1fgPositions.SetData(0, POS_COL_CURRENCY_RATE, lcurrency(langcode))

        c1fgACBal.SetData(CUR_ROW_HKD, 0, lHKDBallance(langcode))
        c1fgACBal.SetData(CUR_ROW_CNY, 0, lCNYBallance(langcode))
        c1fgACBal.SetData(CUR_ROW_USD, 0, lUSDBallance(langcode))
        btnCurrencyConfirm.Text = lconfirm(langcode)

        c1fgACCheque.SetData(CUR_ROW_HKD, 0, lHKDCheque(langcode))
        c1fgACCheque.SetData(CUR_ROW_CNY, 0, lCNYCheque(langcode))
        c1fgACCheque.SetData(CUR_ROW_USD, 0, lUSDCheque(langcode))
        btnChequeConfirm.Text = lconfirm(langcode)

        c1fgACFundTrf.SetData(CUR_ROW_HKD, 0, lHKDFundTrf(langcode))
        c1fgACFundTrf.SetData(CUR_ROW_CNY, 0, lCNYFundTrf(langcode))
        c1fgACFundTrf.SetData(CUR_ROW_USD, 0, lUSDFundTrf(langcode))
        btnFundTrfConfirm.Text = lconfirm(langcode)


        btnSearch.Text = lsearch(langcode)
        btnRefresh.Text = lrefresh(langcode)
        cbIncludeOutstanding.Text = lincludeOutstanding(langcode)

        ' A width equal to POSITIONS_HALF_WIDTH means the account panel is visible, so the button
        ' offers to hide it.
        If c1fgPositions.Width = POSITIONS_HALF_WIDTH Then btnShow.Text = lhide(langcode) Else btnShow.Text = lshow(langcode)

        '/////////////////////////////////////////////////////////////////////////////////////////////
        If langcode = 0 Then
            ' The loop starts at 1, which treats row 0 as the only header row. Each row's name
            ' cell is refilled with the current value of field "2" for the code in column 0.
            For i As Integer = 1 To c1fgPositions.Rows.Count - 1
                c1fgPositions.SetData(i, 1, cDCr.getRecord(Nothing, SEHKFeed, c1fgPositions.GetData(i, POS_COL_STOCK), "2"))
            Next
        Else
            ' The string literal converts to the Integer 2 because the field lists are Integer
            ' arrays. The field is released for every shown stock while another language is
            ' active.
            Dim fidsToRelease() As Integer = {"2"}
            For i As Integer = 1 To c1fgPositions.Rows.Count - 1
                cDCr.release(Me, SEHKFeed, c1fgPositions.GetData(i, POS_COL_STOCK), fidsToRelease, True)
            Next
        End If
        '/////////////////////////////////////////////////////////////////////////////////////////////

        '/////////////////////////////////////////////////////////////////////////////////////////////
        If langcode = 2 Then
            For i As Integer = 1 To c1fgPositions.Rows.Count - 1
                c1fgPositions.SetData(i, 1, cDCr.getRecord(Nothing, SEHKFeed, c1fgPositions.GetData(i, POS_COL_STOCK), "4"))
            Next
        Else
            Dim fidsToRelease() As Integer = {"4"}
            For i As Integer = 1 To c1fgPositions.Rows.Count - 1
                cDCr.release(Me, SEHKFeed, c1fgPositions.GetData(i, POS_COL_STOCK), fidsToRelease, True)
            Next
        End If
        '/////////////////////////////////////////////////////////////////////////////////////////////


        '/////////////////////////////////////////////////////////////////////////////////////////////
        If langcode = 1 Then
            ' Same pattern for field "3", which belongs to langcode 1. In this loop the stock code
            ' is passed through CStr, while the other two loops rely on implicit conversion.
            For i As Integer = 1 To c1fgPositions.Rows.Count - 1
                c1fgPositions.SetData(i, 1, cDCr.getRecord(Nothing, SEHKFeed, c1fgPositions.GetData(i, POS_COL_STOCK), "3"))
            Next
        Else
            Dim fidsToRelease() As Integer = {"3"}
            For i As Integer = 1 To c1fgPositions.Rows.Count - 1
                cDCr.release(Me, SEHKFeed, CStr(c1fgPositions.GetData(i, POS_COL_STOCK)), fidsToRelease, True)
            Next
        End If
        '/////////////////////////////////////////////////////////////////////////////////////////////

        If (periodType = tradingPeriodType.GREY_PERIOD) Then
            ' The transfer button names the opposite market of the current trading period. During
            ' the grey period it offers transfer to main, otherwise transfer to grey.
            btnTransferStock.Text = ltranToMain(langcode)
        Else
            btnTransferStock.Text = ltranToGrey(langcode)
        End If
    End Sub
    '''<summary>
    ''' update the positions for the current showing account in the line showing code
    '''</summary>
    Public Sub updatePositions(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String)

        ' Values for stocks that are not shown are dropped, and an empty value leaves the cell
        ' unchanged. Both checks run before the mutex is taken.
        If Not ViewingPositions.Contains(key) Then Return
        If value.Equals("") Then Return

        Try

            ' Held until the Finally block releases it. This also covers the early Return when no
            ' row is found, because Return inside Try still runs Finally.
            muxUpdate.WaitOne()

            '////////////////////////////////////////////////////////////////////////////////////////////////////
            Dim row As Integer = -1
            ' Looks up the stock code in column 0 from the first data row, as a whole-cell match
            ' that ignores case and wraps. A result of -1 means no row shows this code.
            row = c1fgPositions.FindRow(key, c1fgPositions.Rows.Fixed, 0, False, True, True)


            If row = -1 Then Return

            ' fid widens to Integer, and each Case string converts to a number for the comparison,
            ' so Case "5" matches fid 5. Requested fields with no Case here, such as "300" or "1",
            ' have no effect.
            Dim requestIndex As Integer = fid
            Select Case requestIndex
                ' Fields 3, 4 and 2 all write the name column, but only the field that matches
                ' langCode is shown. A value for another language releases that field for this
                ' stock instead, in the same way setText does.
                Case "3"
                    If langCode = 1 Then
                        '//////////////////////////////////////////////////////////////////
                        c1fgPositions.SetData(row, 1, value)
                        '//////////////////////////////////////////////////////////////////
                    Else
                        Dim fidsToRelease() As Integer = {"3"}
                        cDCr.release(Me, SEHKFeed, key, fidsToRelease, True)
                    End If
                    Exit Select
                Case "4"
                    If langCode = 2 Then
                        '//////////////////////////////////////////////////////////////////
                        c1fgPositions.SetData(row, 1, value)
                        '//////////////////////////////////////////////////////////////////
                    Else
                        Dim fidsToRelease() As Integer = {"4"}
                        cDCr.release(Me, SEHKFeed, key, fidsToRelease, True)
                    End If
                    Exit Select
                Case "2"
                    If langCode = 0 Then
                        '//////////////////////////////////////////////////////////////////
                        c1fgPositions.SetData(row, 1, value)
                        '//////////////////////////////////////////////////////////////////
                    Else
                        Dim fidsToRelease() As Integer = {"2"}
                        cDCr.release(Me, SEHKFeed, key, fidsToRelease, True)
                    End If
                    Exit Select
                Case "5"
                    ' Field 5 is the nominal price. Margin value is nominal × quantity × margin
                    ' rate × currency rate, and market value is nominal × quantity × currency
                    ' rate. For example, nominal 10, quantity 2,000, margin rate 0.5 and rate 1
                    ' give "10,000.00" and "20,000.00". The pattern "#,##0.00#" keeps two or three
                    ' decimals. If any multiplication fails, the outer Catch logs it and the
                    ' profit step below is skipped.
                    c1fgPositions.SetData(row, POS_COL_NOMINAL, value)
                    c1fgPositions.SetData(row, POS_COL_MARGIN_V, Format(value * _
                        c1fgPositions.GetData(row, POS_COL_QTY) * _
                        c1fgPositions.GetData(row, POS_COL_MARGIN_R) * c1fgPositions.GetData(row, POS_COL_CURRENCY_RATE) _
                        , "#,##0.00#"))
                    c1fgPositions.SetData(row, POS_COL_MARKET_V, Format(value * _
                        c1fgPositions.GetData(row, POS_COL_QTY) * _
                        c1fgPositions.GetData(row, POS_COL_CURRENCY_RATE) _
                        , "#,##0.00#"))
                    ' Profit is (nominal − cost price) × quantity, computed only when a non-zero
                    ' cost price is set. For example, cost 8, nominal 10 and quantity 2,000 give
                    ' "4,000.00" with the Up style. A price that reads as zero or cannot be
                    ' converted leaves the profit cell as it was.
                    Try
                        Dim pl As Double = CDbl(c1fgPositions.GetData(row, POS_COL_PRICE))

                        If pl <> 0 Then
                            pl = CDbl(value) - pl
                            c1fgPositions.SetData(row, POS_COL_PROFIT, Format(pl * _
                                c1fgPositions.GetData(row, POS_COL_QTY), "#,##0.00#"))
                            If pl < 0 Then
                                c1fgPositions.SetCellStyle(row, POS_COL_PROFIT, c1fgPositions.Styles("Down"))
                            ElseIf pl > 0 Then
                                c1fgPositions.SetCellStyle(row, POS_COL_PROFIT, c1fgPositions.Styles("Up"))
                            Else
                                c1fgPositions.SetCellStyle(row, POS_COL_PROFIT, c1fgPositions.Styles("NoChange"))
                            End If
                        End If
                    Catch ex As Exception
                    End Try

                    Exit Select
                Case "7"
                    ' Keeps at most five characters of the number and then adds "%". For example,
                    ' "1.23456%" becomes "1.234%". The sign picks the style: "-0.5" gives -0.005
                    ' and the Down style. A non-numeric value fails after the text is already
                    ' written, and the outer Catch logs it.
                    c1fgPositions.SetData(row, POS_COL_CHANGE, Strings.Left(value.Replace("%", ""), 5) & "%")
                    Dim change As Double = CDbl(value.Replace("%", "")) / 100

                    If change < 0 Then
                        c1fgPositions.SetCellStyle(row, POS_COL_CHANGE, c1fgPositions.Styles("Down"))
                    ElseIf change > 0 Then
                        c1fgPositions.SetCellStyle(row, POS_COL_CHANGE, c1fgPositions.Styles("Up"))
                    Else
                        c1fgPositions.SetCellStyle(row, POS_COL_CHANGE, c1fgPositions.Styles("NoChange"))
                    End If
                    Exit Select
                ' Bid, ask, turnover and currency are copied as received.
                Case "32"
                    c1fgPositions.SetData(row, POS_COL_BID, value)
                    Exit Select
                Case "33"
                    c1fgPositions.SetData(row, POS_COL_ASK, value)
                    Exit Select
                Case "14"
                    c1fgPositions.SetData(row, POS_COL_TOVER, value)
                    Exit Select
                Case "325"
                    c1fgPositions.SetData(row, POS_COL_CURRENCY, value)
                    Exit Select
                Case "326"
                    ' Only stores the rate. Existing margin and market values pick it up at the
                    ' next field 5 value or the next account rebuild.
                    c1fgPositions.SetData(row, POS_COL_CURRENCY_RATE, value)
                    Exit Select
            End Select
            '////////////////////////////////////////////////////////////////////////////////////////////////////
        Catch ex As Exception
            ' The error is logged and not rethrown, so one bad value does not affect later queued
            ' updates.
            modFiles.writeError("ctlPositions:updatePositions - " & ex.Message, False)
        Finally
            muxUpdate.ReleaseMutex()
        End Try


    End Sub


    ''' <summary>
    ''' Signature matches updatePositions, so BeginInvoke can queue that method with the four
    ''' arguments.
    ''' </summary>
    Public Delegate Sub _updatePositions(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String)
    ''' <summary>
    ''' Called by the feed, usually off the UI thread. It queues updatePositions on the UI thread
    ''' with BeginInvoke and returns without waiting, so grid work never delays the feed caller. Any
    ''' failure to queue is swallowed.
    ''' </summary>
    Public Sub updateCallback(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String) Implements iRequester.updateCallback
        Try
            ' Checked first because using Handle on a disposed control throws.
            If Me.IsDisposed Then Exit Sub
            If IsNothing(Me.Handle) Then Exit Sub

            ' The element order must match the _updatePositions parameters. fid stays boxed as a
            ' Short.
            Dim args() As Object = {feeder, key, fid, value}
            Me.BeginInvoke(New _updatePositions(AddressOf updatePositions), args)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills the field list that every request and release for a stock uses; the index order is the
    ''' order passed to cDCr.request. It then starts in half-width mode with the account panel
    ''' shown, hides the transfer button for dealers, labels that button for the current period, and
    ''' hides the currency panel until a balance row is double-clicked.
    ''' </summary>
    Private Sub ctlPositions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each string converts to Integer on assignment.
        SEHKFeed_Positions_Fids(0) = "300"
        SEHKFeed_Positions_Fids(1) = "138"
        SEHKFeed_Positions_Fids(2) = "200"
        SEHKFeed_Positions_Fids(3) = "201"
        SEHKFeed_Positions_Fids(4) = "1"
        SEHKFeed_Positions_Fids(5) = "2"
        SEHKFeed_Positions_Fids(6) = "3"
        SEHKFeed_Positions_Fids(7) = "4"
        SEHKFeed_Positions_Fids(8) = "326" '=currency - rate, before the nominal (5), which needs it
        SEHKFeed_Positions_Fids(9) = "7" '7     = CHANGE %
        SEHKFeed_Positions_Fids(10) = "32"
        SEHKFeed_Positions_Fids(11) = "33"
        SEHKFeed_Positions_Fids(12) = "14" '14  = TOVER 
        SEHKFeed_Positions_Fids(13) = "325" '=currency
        SEHKFeed_Positions_Fids(14) = "5"

        c1fgPositions.Width = POSITIONS_HALF_WIDTH
        c1fgACInfo.Show()
        btnShow.Text = lhide(langCode)

        ' If this changes the checkbox value, cbIncludeOutstanding_CheckedChanged runs at once. It
        ' updates includeOutstanding before it touches operatingAcct, which may not be loaded yet.
        cbIncludeOutstanding.Checked = includeOutstanding

        If (userType = operatorType.DEALER) Then
            btnTransferStock.Visible = False
            btnTransferStock.Enabled = False
        End If

        If (periodType = tradingPeriodType.GREY_PERIOD) Then
            btnTransferStock.Text = ltranToMain(langCode)
        Else
            btnTransferStock.Text = ltranToGrey(langCode)
        End If

        panCurrency.Visible = False

    End Sub

    ''' <summary>
    ''' Opens the account search form with this control as owner, and brings the form forward if it
    ''' is already open.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        fAccounts.Show(Me)
		fAccounts.BringToFront()

    End Sub

    ''' <summary>
    ''' Toggles between two layouts. In half width, the account panel and checkbox are shown beside
    ''' the positions grid. In full width, the grid spans the control and both are hidden. The
    ''' button text always names the next action.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShow.Click
		If Me.c1fgPositions.Width = POSITIONS_HALF_WIDTH Then
			Me.c1fgPositions.Width = Me.Width
			Me.c1fgACInfo.Hide()
			Me.cbIncludeOutstanding.Hide()

			btnShow.Text = lshow(langCode)
		Else
            Me.c1fgPositions.Width = POSITIONS_HALF_WIDTH
			Me.c1fgACInfo.Show()
            Me.cbIncludeOutstanding.Show()

            btnShow.Text = lhide(langCode)
		End If
	End Sub

	Private Sub cbbACcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbACcode.KeyDown
		' Enter loads the typed account code through GetAcct, then focus returns to the combo box
		' for the next entry.
		If e.KeyCode = Keys.Enter Then
			btnRefresh.Focus()
			GetAcct()
            cbbACcode.Focus()
		End If
	End Sub

    ''' <summary>
    ''' Parameterless delegate used to queue postSetOperatingAccountCallback on the UI thread.
    ''' </summary>
    Private Delegate Sub _postSetOperatingAccountCallback()
    ''' <summary>
    ''' Runs on the UI thread and rebuilds the view from the shared operatingAcct. It first clears
    ''' the account values. With no account, it releases every stock and drops all rows. Otherwise
    ''' it fills the account and currency grids and removes rows and feed requests for stocks no
    ''' longer held. It adds rows and requests for new stocks, copies quantity and margin rate,
    ''' restores the saved user data and prunes saved entries for sold stocks. Last, it sorts by
    ''' code.
    ''' </summary>
    Private Sub postSetOperatingAccountCallback()

        ' Nothing can be written before the control's window exists, so the rebuild is skipped.
        If Not Me.Created Then Exit Sub
        If IsNothing(Me.Handle) Then Exit Sub

        Try
            ' muxOrder is held for the whole rebuild. Finally releases it even after the early
            ' Exit Sub in the no-account branch.
            muxOrder.WaitOne()

            Me.labACName.Text = ""
            Me.labACName.ForeColor = Color.Black

            '///////////////////////////////////////
            '/// clear all old data for safety /////
            '///////////////////////////////////////
            Me.c1fgACInfo.Clear(ClearFlags.Content, c1fgACInfo.Rows.Fixed, c1fgACInfo.Cols.Count - 1, c1fgACInfo.Rows.Count - 1, 1)
            '///////////////////////////////////////

            If IsNothing(operatingAcct) Then
                ' With no account, every shown stock is released with the full field list, the
                ' list is emptied and the grid keeps only its header rows. After this, no later
                ' feed value can match a row.
                cbbACcode.Text = ""
                Me.labACName.Text = lacctNotFind(langCode)
                If ViewingPositions.Count > 0 Then
                    For i As Integer = 0 To ViewingPositions.Count - 1
                        cDCr.release(Me, SEHKFeed, ViewingPositions(i), SEHKFeed_Positions_Fids, True)
                    Next
                End If
                ViewingPositions.Clear()

                ' Setting Rows.Count to Rows.Fixed removes all data rows and keeps the headers.
                c1fgPositions.Rows.Count = c1fgPositions.Rows.Fixed
                Exit Sub
            End If

            cbbACcode.Text = operatingAcct.ACCode
            Me.labACName.Text = operatingAcct.DisplayName

            '/////////////////////////////////////////////////////////////////////////
            '/// all account information is updated here
            '/////////////////////////////////////////////////////////////////////////
            c1fgACInfo.Redraw = False
            c1fgACInfo.SetData(AC_ROW_CODE, 1, operatingAcct.ACCode)
            c1fgACInfo.SetData(AC_ROW_NAME, 1, operatingAcct.DisplayName)
            c1fgACInfo.SetData(AC_ROW_STATUS, 1, operatingAcct.Status)
            c1fgACInfo.SetData(AC_ROW_AECODE, 1, operatingAcct.AECode)
            c1fgACInfo.SetData(AC_ROW_BALANCE, 1, Format(operatingAcct.Balance, "#,##0.00#"))
            c1fgACInfo.SetData(AC_ROW_ALLOWANCE, 1, Format(operatingAcct.Allowance, "#,##0.00#"))
            c1fgACInfo.SetData(AC_ROW_CASH_FLOW, 1, Format(operatingAcct.CashFlow, "#,##0.00#"))
            c1fgACInfo.SetData(AC_ROW_CHEQUE, 1, Format(operatingAcct.ChequeDW, "#,##0.00#"))
            c1fgACInfo.SetData(AC_ROW_FUND_TRANSFER, 1, Format(operatingAcct.FundTransfer, "#,##0.00#"))
            c1fgACInfo.SetData(AC_ROW_MARKET_VALUE, 1, Format(operatingAcct.MarketValue, "#,##0.00#"))
            c1fgACInfo.SetData(AC_ROW_MARGIN_VALUE, 1, Format(operatingAcct.MarginValue, "#,##0.00#"))
            c1fgACInfo.SetData(AC_ROW_MARGIN_CAPACITY, 1, Format(operatingAcct.LoanLimit, "#,##0.00#")) 'margin capacity
            c1fgACInfo.SetData(AC_ROW_EQUITY_AVAILABLE, 1, Format(operatingAcct.Equity, "#,##0.00#"))
            ' Capital is Balance + oCashFlow + oMarketValue + FundTransfer + ChequeDW. It uses the
            ' o-prefixed cash flow and market value, not the ones shown in rows 6 and 9. For
            ' example, 100,000 + 5,000 + 200,000 + 0 + 0 gives "305,000.00".
            c1fgACInfo.SetData(AC_ROW_CAPITAL, 1, Format(operatingAcct.Balance + _
                operatingAcct.oCashFlow + operatingAcct.oMarketValue + operatingAcct.FundTransfer + operatingAcct.ChequeDW, "#,##0.00#"))
            c1fgACInfo.SetData(AC_ROW_OPTIONS_MV, 1, Format(operatingAcct.optionsMV, "#,##0.00#"))
            c1fgACInfo.SetData(AC_ROW_BONDS_MV, 1, Format(operatingAcct.bondsMV, "#,##0.00#"))
            c1fgACInfo.Redraw = True


            ' Per-currency figures. They become visible in their panels when the matching
            ' c1fgACInfo row is double-clicked.
            c1fgACBal.SetData(CUR_ROW_HKD, 1, Format(operatingAcct.HKDBal, "#,##0.00#"))
            c1fgACBal.SetData(CUR_ROW_CNY, 1, Format(operatingAcct.CNYBal, "#,##0.00#"))
            c1fgACBal.SetData(CUR_ROW_USD, 1, Format(operatingAcct.USDBal, "#,##0.00#"))

            c1fgACCheque.SetData(CUR_ROW_HKD, 1, Format(operatingAcct.HKDChequeDW, "#,##0.00#"))
            c1fgACCheque.SetData(CUR_ROW_CNY, 1, Format(operatingAcct.CNYChequeDW, "#,##0.00#"))
            c1fgACCheque.SetData(CUR_ROW_USD, 1, Format(operatingAcct.USDChequeDW, "#,##0.00#"))

            c1fgACFundTrf.SetData(CUR_ROW_HKD, 1, Format(operatingAcct.HKDFundTrf, "#,##0.00#"))
            c1fgACFundTrf.SetData(CUR_ROW_CNY, 1, Format(operatingAcct.CNYFundTrf, "#,##0.00#"))
            c1fgACFundTrf.SetData(CUR_ROW_USD, 1, Format(operatingAcct.USDFundTrf, "#,##0.00#"))
            '/////////////////////////////////////////////////////////////////////////


            '/////////////////////////////////////////////////////////////////////////
            '/// check position list /////////////////////////////////////////////////
            c1fgPositions.Redraw = False
            '/////////////////////////////////////////////////////////////////////////
            Dim newCodesColl As New Collections.Specialized.StringCollection
            ' Copies the account's position keys, the stock codes, into an array. With no
            ' positions the upper bound is -1, the array is empty, and every shown stock is
            ' removed in the loop below.
            Dim newCodes(operatingAcct.Positions.Keys.Count - 1) As String
            operatingAcct.Positions.Keys.CopyTo(newCodes, 0)

            newCodesColl.AddRange(newCodes)
            ' Removing from ViewingPositions while enumerating it would invalidate the enumerator,
            ' so the enumeration restarts after each removal. For example, showing {1, 5, 700}
            ' with new codes {5}: 1 is removed and the scan restarts, 5 is kept, 700 is removed
            ' and the scan restarts, 5 is kept, and the loop ends.
            Dim viewingEnum As Collections.Specialized.StringEnumerator = ViewingPositions.GetEnumerator()
            While viewingEnum.MoveNext()
                If Not newCodesColl.Contains(viewingEnum.Current) Then
                    ' Releases every field of the dropped stock, and removes its row if one is
                    ' found.
                    cDCr.release(Me, SEHKFeed, viewingEnum.Current, SEHKFeed_Positions_Fids, True)

                    Dim row As Integer = c1fgPositions.FindRow(viewingEnum.Current, c1fgPositions.Rows.Fixed, 0, False, True, True)
                    If row <> -1 Then c1fgPositions.Rows.Remove(row)
                    ViewingPositions.Remove(viewingEnum.Current)
                    viewingEnum = ViewingPositions.GetEnumerator()
                End If
            End While

            ' Each new code gets a row with the code in column 0 and a request for the full field
            ' list. The code is added to ViewingPositions before the request, so updatePositions
            ' accepts its values when they arrive. The other cells stay empty until then.
            For Each s As String In newCodesColl
                If Not ViewingPositions.Contains(s) Then
                    ViewingPositions.Add(s)
                    Dim r As C1.Win.C1FlexGrid.Row = c1fgPositions.Rows.Add()
                    Try
                        r.Item(0) = s
                    Catch ex As Exception
                        writeError("POS_COL_STOCK" & ex.Message, False)
                    End Try
                    cDCr.request(Me, SEHKFeed, s, SEHKFeed_Positions_Fids)
                End If
            Next

            '/////////////////////////////////////////////////////////////////////////////////////
            '/// update all position data after checking the position.
            '/////////////////////////////////////////////////////////////////////////////////////

            Dim accountHashtable As clsPositionData = cPData(operatingAcct.ACCode)

            For Each s As clsSimplePosition In operatingAcct.Positions.Values


                ' Quantity and margin rate come from the account. Margin and market value are
                ' recomputed only once a margin value is already present. The currency rate is
                ' applied as in the fid 5 path.
                Dim row As Integer = c1fgPositions.FindRow(s.Code, c1fgPositions.Rows.Fixed, 0, False, True, True)
                If row <> -1 Then
                    Try

                        ' Quantity is stored as text with thousands separators. For example, 2000
                        ' is shown as "2,000".
                        c1fgPositions.SetData(row, POS_COL_QTY, Format(s.Quantity, "#,##0"))
                        c1fgPositions.SetData(row, POS_COL_MARGIN_R, s.Margin)
                        If Not IsNothing(c1fgPositions.GetData(row, POS_COL_MARGIN_V)) Then
                            c1fgPositions.SetData(row, POS_COL_MARGIN_V, Format(c1fgPositions.GetData(row, POS_COL_NOMINAL) * _
                            c1fgPositions.GetData(row, POS_COL_QTY) * _
                            c1fgPositions.GetData(row, POS_COL_MARGIN_R) * c1fgPositions.GetData(row, POS_COL_CURRENCY_RATE), "#,##0.00#"))

                            c1fgPositions.SetData(row, POS_COL_MARKET_V, Format(c1fgPositions.GetData(row, POS_COL_NOMINAL) * _
                            c1fgPositions.GetData(row, POS_COL_QTY) * c1fgPositions.GetData(row, POS_COL_CURRENCY_RATE), "#,##0.00#"))
                        End If
                    Catch ex As Exception
                        writeError("POS_COL_QTY" & ex.Message, False)
                        writeError("POS_COL_MARGIN_R" & ex.Message, False)
                    End Try

                    ' cPData maps an account code to the user's saved price, highlight and remark
                    ' per stock. It returns Nothing for an account where nothing has been saved
                    ' yet, and the rows then keep their existing user columns.
                    If Not IsNothing(accountHashtable) Then

                        Dim position As clsPositionDataEntry = accountHashtable(s.Code)

                        If Not IsNothing(position) Then

                            '/////////////////////////////////////////////////////////////////////////////////////////////////////////
                            Try
                                c1fgPositions.SetData(row, POS_COL_HIGHLIGHT, position.highlight)
                                c1fgPositions.SetData(row, POS_COL_PRICE, position.price)
                                c1fgPositions.SetData(row, POS_COL_REMARK, position.remark)


                                ' Profit is (nominal − saved price) × quantity. It is computed
                                ' only when a price is set and a positive nominal has arrived;
                                ' before field 5 arrives the nominal reads as zero and profit is
                                ' left unchanged. For example, price 12, nominal 10 and quantity
                                ' 1,000 give "-2,000.00" with the Down style.
                                Dim price As Double = CDbl(c1fgPositions.GetData(row, POS_COL_PRICE))
                                Dim nominal As Double = CDbl(c1fgPositions.GetData(row, POS_COL_NOMINAL))
                                If price <> 0 AndAlso nominal > 0 Then
                                    price = nominal - price
                                    c1fgPositions.SetData(row, POS_COL_PROFIT, Format(price * _
                                        c1fgPositions.GetData(row, POS_COL_QTY), "#,##0.00#"))
                                    If price < 0 Then
                                        c1fgPositions.SetCellStyle(row, POS_COL_PROFIT, c1fgPositions.Styles("Down"))
                                    ElseIf price > 0 Then
                                        c1fgPositions.SetCellStyle(row, POS_COL_PROFIT, c1fgPositions.Styles("Up"))
                                    Else
                                        c1fgPositions.SetCellStyle(row, POS_COL_PROFIT, c1fgPositions.Styles("NoChange"))
                                    End If
                                End If
                            Catch ex As Exception
                                writeError("POS_COL_HIGHLIGHT POS_COL_PRICE POS_COL_PROFIT POS_COL_REMARK - " & ex.Message, False)
                            End Try

                            '/////////////////////////////////////////////////////////////////////////////////////////////////////////

                        Else
                            ' A row whose code stays across accounts is reused. With no saved
                            ' entry, its user columns are cleared so values from the earlier
                            ' account do not remain.
                            c1fgPositions.Clear(ClearFlags.Content, row, POS_COL_HIGHLIGHT)
                            c1fgPositions.Clear(ClearFlags.Content, row, POS_COL_PRICE)
                            c1fgPositions.Clear(ClearFlags.Content, row, POS_COL_REMARK)

                        End If
                    End If
                End If
            Next


            '/////////////////////////////////////////////////////////////////////////////////////
            '/// this block of code is to clear variables for removed positions of hashtable
            '/////////////////////////////////////////////////////////////////////////////////////
            If Not IsNothing(accountHashtable) Then
                ' Saved entries for stocks the account no longer holds are removed. The enumerator
                ' restarts after each removal for the same reason as the ViewingPositions loop
                ' above.
                Dim entryEnum As IEnumerator = accountHashtable.Values.GetEnumerator()
                While entryEnum.MoveNext()
                    Dim p As clsPositionDataEntry = CType(entryEnum.Current, clsPositionDataEntry)
                    If Not operatingAcct.Positions.Contains(p.code) Then
                        accountHashtable.Remove(p.code)
                        entryEnum = accountHashtable.Values.GetEnumerator()
                    End If
                End While
            End If

            '////////////////////////////////////////////////////////////////////////////////////

            c1fgPositions.Sort(SortFlags.Ascending, POS_COL_STOCK)
            ' Rows are sorted only after all adds and updates. Later code never reuses a row index
            ' and always finds rows through FindRow.
            c1fgPositions.Redraw = True

        Catch ex As Exception
            ' ToString logs the stack trace as well as the message.
            modFiles.writeError("ctlPositions:postSetOperatingAccountCallback - " & ex.ToString, False)
        Finally
            muxOrder.ReleaseMutex()
        End Try
    End Sub


    Public Delegate Sub _setOperatingAccountCallback()
    ''' <summary>
    ''' Called by code outside this control. BeginInvoke queues the rebuild on the UI thread, and
    ''' EndInvoke waits until it has finished, so the grids are updated when this method returns.
    ''' Errors from the wait are logged.
    ''' </summary>
    Public Sub setOperatingAccountCallback()
        Try
            If Not Me.Created Then Exit Sub
            If IsNothing(Me.Handle) Then Exit Sub

            Dim d As New _postSetOperatingAccountCallback(AddressOf postSetOperatingAccountCallback)
            Me.EndInvoke(Me.BeginInvoke(d))
        Catch ex As Exception
            modFiles.writeError("ctlPositions:setOperatingAccountCallback - " & ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' Completion callback for an asynchronous call of a _setOperatingAccountCallback delegate.
    ''' AsyncState must be that delegate so EndInvoke can finish the call. Errors are ignored.
    ''' </summary>
    Public Sub setOperatingAccountCallbackEnd(ByVal iresult As System.IAsyncResult)
        Try
            CType(iresult.AsyncState, _setOperatingAccountCallback).EndInvoke(iresult)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' After the user edits the price or remark, the row's price, highlight and remark are stored
    ''' in cPData under the account and stock code. The account table and the entry are created when
    ''' missing, so the next rebuild can restore them. A price edit also recomputes profit when a
    ''' nominal is present. For example, nominal 10, price 9.5 and quantity 4,000 give "2,000.00"
    ''' with the Up style. Errors such as no loaded account are ignored.
    ''' </summary>
    Private Sub c1fgPositions_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles c1fgPositions.AfterEdit
        Try

            If e.Col = POS_COL_PRICE Or e.Col = POS_COL_REMARK Then

                Dim acCode As String = operatingAcct.ACCode

                Dim sFid As String = c1fgPositions.GetData(e.Row, POS_COL_STOCK)

                Dim nPrice As String = c1fgPositions.GetData(e.Row, POS_COL_PRICE)
                Dim nHighlight As Boolean = c1fgPositions.GetData(e.Row, POS_COL_HIGHLIGHT)
                Dim nRemark As String = c1fgPositions.GetData(e.Row, POS_COL_REMARK)

                Dim pdata As Hashtable = cPData(acCode)
                If IsNothing(pdata) Then
                    pdata = New clsPositionData
                    cPData(acCode) = pdata
                End If

                Dim dentry As clsPositionDataEntry = pdata(sFid)
                If IsNothing(dentry) Then
                    dentry = New clsPositionDataEntry(acCode, sFid, nPrice, nHighlight, nRemark)
                    pdata.Item(sFid) = dentry
                Else
                    dentry.highlight = nHighlight
                    dentry.price = nPrice
                    dentry.remark = nRemark
                End If


                If e.Col = POS_COL_PRICE Then
                    Dim pl As Double = CDbl(c1fgPositions.GetData(e.Row, POS_COL_NOMINAL))

                    If pl > 0 Then
                        pl = CDbl(pl - c1fgPositions.GetData(e.Row, e.Col))
                        c1fgPositions.SetData(e.Row, POS_COL_PROFIT, Format( _
                        pl * c1fgPositions.GetData(e.Row, POS_COL_QTY), "#,##0.00#"))
                        If pl < 0 Then
                            c1fgPositions.SetCellStyle(e.Row, POS_COL_PROFIT, c1fgPositions.Styles("Down"))
                        ElseIf pl > 0 Then
                            c1fgPositions.SetCellStyle(e.Row, POS_COL_PROFIT, c1fgPositions.Styles("Up"))
                        Else
                            c1fgPositions.SetCellStyle(e.Row, POS_COL_PROFIT, c1fgPositions.Styles("NoChange"))
                        End If


                    End If
                End If

            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A right click toggles the row's highlight and saves it to cPData together with the current
    ''' price and remark. Any other button raises PositionClicked with the code, the nominal price
    ''' and a net quantity. The net quantity is fetched from SATSws only when the code is numeric,
    ''' and is 0 otherwise. Conversion failures, for example on a header row, are swallowed and no
    ''' event is raised.
    ''' </summary>
    Private Sub c1fgPositions_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c1fgPositions.MouseUp
        Try

            Dim row As Integer = Me.c1fgPositions.MouseRow

            Dim acCode As String = operatingAcct.ACCode

            Dim sFid As String = c1fgPositions.GetData(row, POS_COL_STOCK)

            Dim nPrice As String = c1fgPositions.GetData(row, POS_COL_PRICE)
            Dim nHighlight As Boolean = c1fgPositions.GetData(row, POS_COL_HIGHLIGHT)
            Dim nRemark As String = c1fgPositions.GetData(row, POS_COL_REMARK)

            If e.Button = Windows.Forms.MouseButtons.Right Then

                c1fgPositions.SetData(Me.c1fgPositions.MouseRow, POS_COL_HIGHLIGHT, Not nHighlight)

                Dim pdata As Hashtable = cPData(acCode)
                If IsNothing(pdata) Then
                    pdata = New clsPositionData
                    cPData(acCode) = pdata
                End If

                Dim dentry As clsPositionDataEntry = pdata(sFid)
                If IsNothing(dentry) Then
                    dentry = New clsPositionDataEntry(acCode, sFid, nPrice, Not nHighlight, nRemark)
                    pdata.Item(sFid) = dentry
                Else
                    dentry.highlight = Not nHighlight
                    dentry.price = nPrice
                    dentry.remark = nRemark
                End If

                ' Repaints so c1fgPositions_OwnerDrawCell applies the new highlight state.
                Me.Refresh()

            Else
                Dim nQuantity As Long = 0
                If IsNumeric(sFid) Then
                    ' The Long is narrowed by CInt for the event. A quantity beyond the Integer
                    ' range throws, and the event is not raised.
                    nQuantity = SATSws.GetNetQuantity(acCode, CInt(sFid))
                End If
                RaiseEvent PositionClicked(sFid, c1fgPositions.GetData(row, POS_COL_NOMINAL), CInt(nQuantity))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Draws cell (1, 1), the account name value, with the grid's "Name" style.
    ''' </summary>
    Private Sub c1fgACInfo_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgACInfo.OwnerDrawCell
        Try
            If e.Row = 1 AndAlso e.Col = 1 Then
                e.Style = Me.c1fgACInfo.Styles("Name")
            End If

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Shows the downloading message in red. It then runs modGlobal.setOperatingAccount on a
    ''' thread-pool thread with the typed code and returns at once. No completion callback is
    ''' passed. postSetOperatingAccountCallback later resets the label.
    ''' </summary>
    Private Sub GetAcct()
        Me.labACName.ForeColor = Color.Red
        Me.labACName.Text = ldownloadingAcct(langCode)
        Dim setOperatingAccount As New _setOperatingAccount(AddressOf modGlobal.setOperatingAccount)
        setOperatingAccount.BeginInvoke(Me.cbbACcode.Text, OperatingAccountType.OrderAccount, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Reloads the account whose code is in the combo box.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        GetAcct()
    End Sub

    Private Sub cbbACcode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbACcode.LostFocus

    End Sub

    ''' <summary>
    ''' Each time the control becomes visible, it takes the shared account code, if any, and reloads
    ''' that account. This refreshes positions that changed while the control was hidden. Hiding the
    ''' control does nothing.
    ''' </summary>
    Private Sub ctlPositions_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then
            If Not IsNothing(operatingAcct) Then
                Me.cbbACcode.Text = operatingAcct.ACCode
            End If
            If cbbACcode.Text <> "" Then
                GetAcct()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Data rows whose highlight cell converts to True use the grid's Highlight style. Header rows
    ''' are skipped, and a value that cannot be converted is ignored.
    ''' </summary>
    Private Sub c1fgPositions_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgPositions.OwnerDrawCell
        Try
            If e.Row >= c1fgPositions.Rows.Fixed AndAlso CType(c1fgPositions.GetData(e.Row, POS_COL_HIGHLIGHT), Boolean) Then
                e.Style = c1fgPositions.Styles.Highlight
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stores the choice in the shared includeOutstanding, applies it to the loaded account, then
    ''' broadcasts the account. With no account loaded, the account call throws and the broadcast is
    ''' skipped.
    ''' </summary>
    Private Sub cbIncludeOutstanding_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbIncludeOutstanding.CheckedChanged
        Try

            includeOutstanding = cbIncludeOutstanding.Checked
            operatingAcct.ChangeToIncludeOutstanding(includeOutstanding)
            BroadcastOperatingAcct()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnTransferStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransferStock.Click
        ' An empty status reply does nothing. A reply starting with "T" opens the transfer form.
        ' Any other reply shows the not-ready message.
        Dim result As String = SATSws.GetGreyMarketStatus()

        If result <> "" Then
            If Strings.Left(result, 1) = "T" Then
                fGreyTran.Show()
                fGreyTran.BringToFront()
            Else
                modGlobal.Msgbox(Nothing, lcyrirelMartNotReady(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End If

        End If

    End Sub

    Private Sub c1fgACInfo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgACInfo.DoubleClick
        Dim c As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)

        If c.RowSel >= c.Rows.Fixed Then
            If c.RowSel >= c.Rows.Count Then Exit Sub
            ' Row 4 (balance) opens the per-currency balance panel, row 7 (cheque) the cheque
            ' panel and row 8 (fund transfer) the fund transfer panel. Header rows and rows past
            ' the end are ignored.
            Select Case c.RowSel
                Case 4
                    Me.panCurrency.Visible = True
                Case 7
                    Me.panCheque.Visible = True
                Case 8
                    Me.panFundTrf.Visible = True
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Each confirm button only hides its panel. Nothing shown in the panels is read back.
    ''' </summary>
    Private Sub btnCurrencyConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCurrencyConfirm.Click
        Me.panCurrency.Visible = False
    End Sub

    Private Sub btnChequeConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChequeConfirm.Click
        Me.panCheque.Visible = False
    End Sub

    Private Sub btnFundTrfConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFundTrfConfirm.Click
        Me.panFundTrf.Visible = False
    End Sub
End Class
