' Part of the SBL booking form. It localizes the form's captions and grid headers, and it reacts
' to account and stock entry on the booking input, return, collateral and position tabs.
' setSBLAccountCallback starts the account-field refresh and four data refreshes asynchronously.
' postSetSBLAccountCallback then copies the shared SBLAcct object into every tab's account
' controls on the form thread. The stock selection handlers fill the name, lot and price labels
' from cDCr, with SATSws as a fallback, and then call UpdateApplyInfo. UpdateApplyInfo checks the
' selected tab to decide which amount and requirement preview to rebuild.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports C1.Win.C1FlexGrid

Partial Public Class frmSBLBooking
    Inherits frmTransparentMoveResize
    Implements iSetText

#Region "Override functions"
    ''' <summary>
    ''' Fills every caption from the language tables indexed by langcode, so the controls and the
    ''' grid header rows must already exist. Calling it again with another code relabels the form in
    ''' place and leaves entered data untouched.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        tpBookingInput.Text = lSBLBookingInput(langcode)
        tpBookingReturn.Text = lSBLBookingCancel(langcode)
        tpCollateral.Text = lCollateral(langcode)
        tpPosition.Text = ltabPositions(langcode)

        btnInACSearch.Text = lsearch(langcode)
        labInputACCode.Text = laccode(langcode)
        labInputName.Text = lname(langcode)
        labInputAECode.Text = laecode(langcode)
        labInputStock.Text = lstock(langcode)
        labInputPrice.Text = lprice(langcode)
        labInputQuantity.Text = lquantity(langcode)
        labInputAmount.Text = lamount(langcode)
        ' Only language codes 1 and 2 get a trailing "#" on the requirement caption; every other
        ' code shows the plain text.
        If langcode = 2 Or langcode = 1 Then
            labInputRequirement.Text = lrequirement(langcode) + "#"
        Else
            labInputRequirement.Text = lrequirement(langcode)
        End If

        labInputAvailable.Text = lavailable(langcode)
        ' Combo items are relabeled by position, with index 0 as normal and index 1 as large
        ' booking. This only happens when at least two items exist, so an unfilled combo is left
        ' alone instead of raising an index error.
        If cbbInType.Items.Count >= 2 Then
            cbbInType.Items(0) = lNormalBook(langcode)
            cbbInType.Items(1) = lLargeBook(langcode)
        End If

        btnCancelACSearch.Text = lsearch(langcode)
        labReturnACCode.Text = laccode(langcode)
        labReturnName.Text = lname(langcode)
        labReturnAECode.Text = laecode(langcode)
        labReturnStock.Text = lstock(langcode)
        labReturnPrice.Text = lBookedPrice(langcode)
        labReturnQuantity.Text = lquantity(langcode)
        labReturnAmount.Text = lamount(langcode)
        labReturnDrawback.Text = lDrawback(langcode)
        If cbbCancelType.Items.Count >= 2 Then
            cbbCancelType.Items(0) = lNormalBook(langcode)
            cbbCancelType.Items(1) = lLargeBook(langcode)
        End If

        btnColACSearch.Text = lsearch(langcode)
        labCollateralACCode.Text = laccode(langcode)
        labCollateralName.Text = lname(langcode)
        labCollateralAECode.Text = laecode(langcode)
        labCollateralSettled.Text = lSettledCash(langcode)
        labCollateralUnsettled.Text = lUnsettledCash(langcode)
        labCollateralToday.Text = lTodayDeduct(langcode)
        labCollateralTotal.Text = lTotalCash(langcode)

        btnPosACSearch.Text = lsearch(langcode)
        labCombinedACCode.Text = laccode(langcode)
        labCombinedName.Text = lname(langcode)
        labCombinedAECode.Text = laecode(langcode)

        gbBookingInput.Text = lSBLBookingInput(langcode)
        labInACCode.Text = laccode(langcode)
        ' The "^" suffix is added for every language code, unlike the "#" on the requirement
        ' caption.
        labInType.Text = ltype(langcode) + "^"
        labInStock.Text = lstock(langcode)
        labInQuantity.Text = lquantity(langcode)
        btnInSubmit.Text = lsubmit(langcode)

        gbBookingReturn.Text = lSBLBookingCancel(langcode)
        labCancelACCode.Text = laccode(langcode)
        labCancelType.Text = ltype(langcode) + "^"
        labCancelStock.Text = lstock(langcode)
        labCancelQuantity.Text = lquantity(langcode)
        btnCancelSubmit.Text = lsubmit(langcode)

        labColACCode.Text = laccode(langcode)
        btnColRefresh.Text = lrefresh(langcode)

        labPosACCode.Text = laccode(langcode)
        btnPosRefresh.Text = lrefresh(langcode)

        gbSBLData.Text = ldescription(langcode)
        labSBLStock.Text = lstock(langcode)
        labSBLStockName.Text = lstock(langcode) + " " + lname(langcode)
        labSBLLot.Text = llot(langcode)
        labSBLPrice.Text = lprice(langcode)

        gbSBLReturnData.Text = ldescription(langcode)
        labSBLReturnStock.Text = lstock(langcode)
        labSBLReturnStockName.Text = lstock(langcode) + " " + lname(langcode)
        labSBLReturnLot.Text = llot(langcode)
        labSBLReturnPrice.Text = lprice(langcode)

        labInterestRateNote.Text = lSBLInterestRateNote(langcode)
        labRequirementNote.Text = lSBLRequirementNote(langcode)
        labInLargeNote.Text = lLargeSizeNote(langcode)
        labDrawbackNote.Text = lSBLRequirementNote(langcode)
        labCancelLargeNote.Text = lLargeSizeNote(langcode)

        labMoreBooking.Text = lSBLMoreBooking(langcode)
        cbIncludeOutstanding.Text = lincludeOutstanding(langcode)

        btnShowConsign.Text = lLargeBook(langcode)

        ' Grid captions go into header row 0; in both availability grids column 0 holds the stock
        ' and column 1 the quantity.
        c1fgSBLAvil(0, 1) = lquantity(langcode)
        c1fgSBLAvil(0, 0) = lstock(langcode)

        c1fgPositionAvil(0, 1) = lquantity(langcode)
        c1fgPositionAvil(0, 0) = lstock(langcode)

        c1fgSBLCollateral(0, 0) = lorderNo(langcode)
        c1fgSBLCollateral(0, 1) = lstock(langcode)
        c1fgSBLCollateral(0, 2) = lquantity(langcode)
        c1fgSBLCollateral(0, 3) = lstatus(langcode)

        c1fgCombinePosition(0, 0) = lstock(langcode)
        c1fgCombinePosition(0, 1) = lBookedQty(langcode)
        c1fgCombinePosition(0, 2) = lShortSellQty(langcode)
        c1fgCombinePosition(0, 3) = lBuyBackQty(langcode)
        c1fgCombinePosition(0, 4) = lask(langcode) + " " + lOutstandingQty(langcode)
        c1fgCombinePosition(0, 5) = lask(langcode) + " " + lquantity(langcode)
        c1fgCombinePosition(0, 6) = lbid(langcode) + " " + lOutstandingQty(langcode)
        c1fgCombinePosition(0, 7) = lbid(langcode) + " " + lquantity(langcode)
        c1fgCombinePosition(0, 8) = lBookedPrice(langcode)
        c1fgCombinePosition(0, 9) = lShortSellPrice(langcode)
        ' Columns 0 to 9 are addressed by literal index and the remaining price columns through
        ' the SBL_COMBINE_COL_ constants, so a column reorder must update both.
        c1fgCombinePosition(0, SBL_COMBINE_COL_PRICE_BUYBACK) = lBuyBackPrice(langcode)
        c1fgCombinePosition(0, SBL_COMBINE_COL_PRICE_OUTSTANDING_SELL) = lask(langcode) + " " + lOutstandingPrice(langcode)
        c1fgCombinePosition(0, SBL_COMBINE_COL_PRICE_DONE_SELL) = lask(langcode) + " " + lprice(langcode)
        c1fgCombinePosition(0, SBL_COMBINE_COL_PRICE_OUTSTANDING_BUY) = lbid(langcode) + " " + lOutstandingPrice(langcode)
        c1fgCombinePosition(0, SBL_COMBINE_COL_PRICE_DONE_BUY) = lbid(langcode) + " " + lprice(langcode)
    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the preview labels for whichever tab is selected. Booking input prices the stock
    ''' from the quote sources, while return takes the price held in the position grid. Any
    ''' exception is swallowed, so the labels keep whatever they showed before.
    ''' </summary>
    Private Sub UpdateApplyInfo()
        Try
            If tabMain.SelectedTab Is tpBookingInput Then
                'refresh stock price

                If IsNumeric(txtInQuantityNum.Text) Then
                    ' A quantity containing a decimal point is skipped entirely, so the previous
                    ' preview values stay on screen; only whole numbers are priced.
                    If txtInQuantityNum.Text.IndexOf(".") < 0 Then
                        ' The cDCr record is taken as the price. When it comes back zero, the
                        ' first "~:~"-separated field of SATSws.GetLastPrice is used instead,
                        ' which converts the stock text with CInt and so needs a numeric stock
                        ' code.
                        Dim price As Double = cDCr.getRecord(Nothing, SEHKFeed, cbbInStock.Text, "5")
                        If IsNothing(price) OrElse price = 0 Then 'if fail to get from delay quote, then try to get from snapshot snap  
                            price = CDbl(Split(SATSws.GetLastPrice(CInt(cbbInStock.Text)), "~:~")(0))
                        End If
                        labSBLPriceD.Text = Format(price, "#,##0.00#")
                        ' The decimal-point check above leaves a whole number here; a quantity
                        ' beyond Integer range makes CInt throw, and the Catch leaves the labels
                        ' unchanged.
                        labInputQuantityD.Text = Format(CInt(txtInQuantityNum.Text), "#,##0")
                        'RQ = 0.25 * VOL * PRICE
                        labInputAmountD.Text = Format(CInt(txtInQuantityNum.Text) * price, "#,##0.00#")
                        labInputPriceD.Text = Format(price, "#,##0.00#")
                        ' The requirement is a quarter of the amount. For example, quantity 2000
                        ' at price 12.5 gives amount 25,000.00 and requirement 6,250.00. The
                        ' "#,##0.00#" pattern shows two or three decimals, so 12.345 stays 12.345.
                        labInputRequirementD.Text = Format(CInt(txtInQuantityNum.Text) * price * 0.25, "#,##0.00#")
                    End If
                Else
                    ' An empty or non-numeric quantity blanks these four input previews, but
                    ' labSBLPriceD keeps its last value.
                    labInputQuantityD.Text = ""
                    labInputAmountD.Text = ""
                    labInputPriceD.Text = ""
                    labInputRequirementD.Text = ""
                End If
            ElseIf tabMain.SelectedTab Is tpBookingReturn Then
                If IsNumeric(txtCancelQuantityNum.Text) Then
                    If txtCancelQuantityNum.Text.IndexOf(".") < 0 Then
                        ' The price starts at 0 and is late-bound under Option Strict Off, so when
                        ' no grid row matches, the amount and drawback preview as 0.00.
                        Dim price As Object = 0
                        ' Row 0 is the header, so the scan starts at 1. Every row is checked, and
                        ' the last row whose column 0 equals the selected stock number supplies
                        ' the price from column 2.
                        For i As Integer = 1 To c1fgPositionAvil.Rows.Count - 1
                            If CInt(c1fgPositionAvil(i, 0)) = CInt(cbbCancelStock.Text) Then
                                price = CDbl(c1fgPositionAvil(i, 2))
                            End If
                        Next

                        labReturnQuantityD.Text = Format(CInt(txtCancelQuantityNum.Text), "#,##0")
                        labReturnAmountD.Text = Format(CInt(txtCancelQuantityNum.Text) * price, "#,##0.00#")
                        labReturnPriceD.Text = Format(price, "#,##0.00#")
                        ' The drawback uses the same quarter rate as the booking requirement: 1000
                        ' at 8.40 gives amount 8,400.00 and drawback 2,100.00.
                        labReturnDrawbackD.Text = Format(CInt(txtCancelQuantityNum.Text) * price * 0.25, "#,##0.00#")
                    End If
                Else
                    labReturnQuantityD.Text = ""
                    labReturnAmountD.Text = ""
                    labReturnPriceD.Text = ""
                    labReturnDrawbackD.Text = ""
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Enter moves focus to the availability grid, which raises LostFocus on the combo and
    ''' so runs the account lookup.
    ''' </summary>
    Private Sub cbbInAccount_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cbbInAccount.KeyDown
        If eventArgs.KeyCode = Keys.Enter Then
            c1fgSBLAvil.Select()
        End If
    End Sub
    ''' <summary>
    ''' Each account combo looks its text up through GetAcct whenever it loses focus, whether by
    ''' Enter, Tab or mouse, so the same account can be looked up repeatedly.
    ''' </summary>
    Private Sub cbbInAccount_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbbInAccount.LostFocus
        GetAcct(cbbInAccount.Text)
    End Sub

    Private Sub cbbCancelAccount_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cbbCancelAccount.KeyDown
        If eventArgs.KeyCode = Keys.Enter Then
            c1fgPositionAvil.Select()
        End If
    End Sub
    Private Sub cbbCancelAccount_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbbCancelAccount.LostFocus
        GetAcct(cbbCancelAccount.Text)
    End Sub

    Private Sub cbbColAccount_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cbbColAccount.KeyDown
        If eventArgs.KeyCode = Keys.Enter Then
            c1fgSBLCollateral.Select()
        End If
    End Sub
    Private Sub cbbColAccount_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbbColAccount.LostFocus
        GetAcct(cbbColAccount.Text)
    End Sub

    Private Sub cbbpPosAccount_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cbbPosAccount.KeyDown
        If eventArgs.KeyCode = Keys.Enter Then
            c1fgCombinePosition.Select()
        End If
    End Sub
    Private Sub cbbPosAccount_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbbPosAccount.LostFocus
        GetAcct(cbbPosAccount.Text)
    End Sub

    ''' <summary>
    ''' Must run on the form thread. When called from another thread it re-enters itself through
    ''' Invoke and returns, and it does nothing while the form is not created.
    ''' </summary>
    Private Sub postSetSBLAccountCallback()
        If InvokeRequired Then Me.Invoke(New _postSetSBLAccountCallback(AddressOf postSetSBLAccountCallback)) : Exit Sub
        If Not Me.Created Then
            Exit Sub
        End If

        Try
            ' SBLAcct is shared form state. The same account is mirrored into all four tabs so
            ' each tab shows the same account, and a null account blanks all of them.
            If Not IsNothing(SBLAcct) Then
                With SBLAcct
                    cbbInAccount.Text = .ACCode
                    labInputACCodeD.Text = .ACCode
                    labInputNameD.Text = .DisplayName
                    labInputAECodeD.Text = .AECode
                    labInputAvailableD.Text = Format(.Equity, "#,##0.00#")

                    cbbCancelAccount.Text = .ACCode
                    labReturnACCodeD.Text = .ACCode
                    labReturnNameD.Text = .DisplayName
                    labReturnAECodeD.Text = .AECode

                    cbbColAccount.Text = .ACCode
                    labCollateralACCodeD.Text = .ACCode
                    labCollateralNameD.Text = .DisplayName
                    labCollateralAECodeD.Text = .AECode

                    cbbPosAccount.Text = .ACCode
                    labCombinedACCodeD.Text = .ACCode
                    labCombinedNameD.Text = .DisplayName
                    labCombinedAECodeD.Text = .AECode
                End With
            Else
                cbbInAccount.Text = ""
                labInputACCodeD.Text = ""
                labInputNameD.Text = ""
                labInputAECodeD.Text = ""
                labInputAvailableD.Text = ""

                cbbCancelAccount.Text = ""
                labReturnACCodeD.Text = ""
                labReturnNameD.Text = ""
                labReturnAECodeD.Text = ""

                cbbColAccount.Text = ""
                labCollateralACCodeD.Text = ""
                labCollateralNameD.Text = ""
                labCollateralAECodeD.Text = ""

                cbbPosAccount.Text = ""
                labCombinedACCodeD.Text = ""
                labCombinedNameD.Text = ""
                labCombinedAECodeD.Text = ""
            End If
            ' The account combos and refresh buttons are re-enabled after either branch, but only
            ' if nothing above threw. An exception is logged and leaves their enabled state as it
            ' was.
            cbbInAccount.Enabled = True
            cbbCancelAccount.Enabled = True
            cbbColAccount.Enabled = True
            cbbPosAccount.Enabled = True
            btnPosRefresh.Enabled = True
            btnColRefresh.Enabled = True
        Catch ex As Exception
            writeError("frmSBL:postSetSBLAccountCallback - " + ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' Completes the asynchronous call started in setSBLAccountCallback by casting AsyncState back
    ''' to the delegate and calling EndInvoke; anything that call raises is discarded.
    ''' </summary>
    Private Sub postSetSBLAccountCallbackEnd(ByVal iresult As IAsyncResult)
        Try
            CType(iresult.AsyncState, _postSetSBLAccountCallback).EndInvoke(iresult)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Starts the five refreshes asynchronously on thread-pool threads; each does its work on the
    ''' form's thread (under Mono controls take changes from their own thread only), in no fixed
    ''' order, so none of them may rely on another having finished. Each delegate is passed as
    ''' its own AsyncState so that its end callback can cast it back and call EndInvoke.
    ''' </summary>
    Public Sub setSBLAccountCallback()
        Try
            ' BeginInvoke returns at once, so this method finishes before any of the refreshes do,
            ' and the exception handler here only sees errors from starting them.
            Dim d As New _postSetSBLAccountCallback(AddressOf postSetSBLAccountCallback)
            d.BeginInvoke(AddressOf postSetSBLAccountCallbackEnd, d)

            Dim d1 As New _UpdateSBL(AddressOf UpdateSBL)
            d1.BeginInvoke(AddressOf UpdateSBLCallback, d1)

            Dim d2 As New _UpdateSBLPosition(AddressOf UpdateSBLPosition)
            d2.BeginInvoke(AddressOf UpdateSBLPositionCallback, d2)

            ' UpdateCombinePosition is started through the _UpdateSBLPosition delegate type, so
            ' its end callback receives that type in AsyncState.
            Dim d4 As New _UpdateSBLPosition(AddressOf UpdateCombinePosition)
            d4.BeginInvoke(AddressOf UpdateCombinePositionCallback, d4)

            Dim d3 As New _UpdateSBLCollateral(AddressOf UpdateSBLCollateral)
            d3.BeginInvoke(AddressOf UpdateSBLCollateralCallback, d3)
        Catch ex As Exception
            writeError("frmSBLBooking:setSBLAccountCallback - " + ex.Message, False)
        End Try
        Return
    End Sub
    ''' <summary>
    ''' Ends an asynchronous call whose AsyncState is a _setSBLAccountCallback delegate; a different
    ''' AsyncState type or an error from the call is swallowed.
    ''' </summary>
    Public Sub setSBLAccountCallbackEnd(ByVal iresult As IAsyncResult)
        Try
            CType(iresult.AsyncState, _setSBLAccountCallback).EndInvoke(iresult)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Blanks the entry fields and preview labels of the booking input and return tabs, and empties
    ''' all four account combos; exceptions are swallowed.
    ''' </summary>
    Private Sub ResetMe()
        Try
            cbbInAccount.Text = ""
            ' Text is cleared before SelectedIndex is reset to -1. If the reset raises
            ' SelectedIndexChanged on the stock combo, the handler sees empty text and skips its
            ' lookups.
            cbbInAccount.SelectedIndex = -1
            cbbInStock.Text = ""
            cbbInStock.SelectedIndex = -1
            txtInQuantityNum.Text = ""

            labInputACCodeD.Text = ""
            labInputNameD.Text = ""
            labInputAECodeD.Text = ""
            labInputStockD.Text = ""
            labInputPriceD.Text = ""
            labInputQuantityD.Text = ""
            labInputAmountD.Text = ""
            labInputRequirementD.Text = ""
            labInputAvailableD.Text = ""

            cbbCancelAccount.Text = ""
            cbbCancelAccount.SelectedIndex = -1
            cbbCancelStock.Text = ""
            cbbCancelStock.SelectedIndex = -1
            txtCancelQuantityNum.Text = ""

            cbbPosAccount.Text = ""
            cbbPosAccount.SelectedIndex = -1
            cbbColAccount.Text = ""
            cbbColAccount.SelectedIndex = -1

            labReturnACCodeD.Text = ""
            labReturnNameD.Text = ""
            labReturnAECodeD.Text = ""
            labReturnStockD.Text = ""
            labReturnPriceD.Text = ""
            labReturnQuantityD.Text = ""
            labReturnAmountD.Text = ""
            labReturnDrawbackD.Text = ""

            labSBLReturnStockD.Text = ""
            labSBLReturnStockNameD.Text = ""
            labSBLReturnLotD.Text = ""
            labSBLReturnPriceD.Text = ""

            labSBLStockD.Text = ""
            labSBLStockNameD.Text = ""
            labSBLLotD.Text = ""
            labSBLPriceD.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' With non-empty stock text, fills the code, name and lot labels from cDCr and the price with
    ''' the same SATSws fallback as UpdateApplyInfo. UpdateApplyInfo runs even for empty text, so
    ''' the preview tracks the selection.
    ''' </summary>
    Private Sub cbbInStock_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbbInStock.SelectedIndexChanged
        If cbbInStock.Text <> "" Then
            labSBLStockD.Text = cbbInStock.Text
            labInputStockD.Text = cbbInStock.Text
            labSBLStockNameD.Text = cDCr.getRecord(Nothing, SEHKFeed, cbbInStock.Text, "320")
            labSBLLotD.Text = cDCr.getRecord(Nothing, SEHKFeed, cbbInStock.Text, "15")
            'refresh stock price
            Dim price As Double = cDCr.getRecord(Nothing, SEHKFeed, cbbInStock.Text, "5")
            ' The fallback converts the stock text with CInt and is outside any Try, so it relies
            ' on stock codes being numeric.
            If IsNothing(price) OrElse price = 0 Then 'if fail to get from delay quote, then try to get from snapshot snap  
                price = CDbl(Split(SATSws.GetLastPrice(CInt(cbbInStock.Text)), "~:~")(0))
            End If
            labSBLPriceD.Text = Format(price, "#,##0.00#")
        End If
        UpdateApplyInfo()
    End Sub

    ''' <summary>
    ''' Return-tab counterpart of the input stock handler. The price shown here is for display only,
    ''' because UpdateApplyInfo prices a return from the position grid.
    ''' </summary>
    Private Sub cbbCancelStock_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbbCancelStock.SelectedIndexChanged
        If cbbCancelStock.Text <> "" Then
            labSBLReturnStockD.Text = cbbCancelStock.Text
            labReturnStockD.Text = cbbCancelStock.Text
            labSBLReturnStockNameD.Text = cDCr.getRecord(Nothing, SEHKFeed, cbbCancelStock.Text, "320")
            labSBLReturnLotD.Text = cDCr.getRecord(Nothing, SEHKFeed, cbbCancelStock.Text, "15")
            'refresh stock price
            Dim price As Double = cDCr.getRecord(Nothing, SEHKFeed, cbbCancelStock.Text, "5")
            If IsNothing(price) OrElse price = 0 Then 'if fail to get from delay quote, then try to get from snapshot snap  
                price = CDbl(Split(SATSws.GetLastPrice(CInt(cbbCancelStock.Text)), "~:~")(0))
            End If
            labSBLReturnPriceD.Text = Format(price, "#,##0.00#")
        End If
        UpdateApplyInfo()
    End Sub

    ''' <summary>
    ''' Shows the shared fAccounts window owned by this form, so it stays above it, and brings it to
    ''' the front if it was already open.
    ''' </summary>
    Private Sub btnInACSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnInACSearch.Click
        fAccounts.Show(Me)
        fAccounts.BringToFront()
    End Sub

End Class
