' Lists IPO offerings, shows the figures for an application and sends the order. Show starts
' UpdateIPO on a pool thread, which rebuilds cIPO under clsIPO.muxUpdateIPO and then marshals
' PostUpdateIPOCallback to the UI thread to refill the stock combos. Selecting a stock runs
' UpdateIPOInfo, which fills the detail labels, enables the pay-type buttons allowed by the
' entry's status, and loads the quantity grid and combo. Changing the quantity or the pay type
' recomputes the amounts through UpdateApplyInfo, using the shared mRatio and ipo fields. Submit
' runs verifyIPO, then either sends the order or hands large amounts to fIPOResubmit.
Imports System.Threading
Imports C1.Win.C1FlexGrid
Public Class frmIPO
    Inherits frmTransparentMoveResize
    Implements iSetText
    ''' <summary>
    ''' Column indexes in c1fgIPO: quantity text is read back from column 0 on a grid click, and
    ''' UpdateIPOInfo writes the formatted amount into column 1.
    ''' </summary>
    Private Const IPO_COL_QUANTITY As Integer = 0
    Private Const IPO_COL_AMOUNT As Integer = 1
    ''' <summary>
    ''' Used by UpdateIPO to marshal PostUpdateIPOCallback onto the UI thread through BeginInvoke.
    ''' </summary>
    Public Delegate Sub _PostUpdateIPOCallback()


    ''' <summary>
    ''' Margin percentage passed to the interest and requirement calculations on the entry: 0 for
    ''' full payment, otherwise 50, 70, 90, 95 or 100. Only the radio button handlers change it, and
    ''' each sets it when its button becomes checked.
    ''' </summary>
    Private mRatio As Integer = 0

    ''' <summary>
    ''' The entry for the selected stock code, fetched again from cIPO by UpdateApplyInfo,
    ''' UpdateIPOInfo and the stock combo handler, then read by verifyIPO and btnInSubmit_Click. The
    ''' empty-quantity branch of UpdateApplyInfo uses whatever entry was stored last.
    ''' </summary>
    Private ipo As clsIpoEntry
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub
    ''' <summary>
    ''' Pulls every caption from modLang for the given language code, covering the input tab, the
    ''' description group, the details tab and the grid headers.
    ''' </summary>
    Public Sub setText(ByVal langcode As Integer) Implements iSetText.setText
        Me.tpIPOInput.Text = modLang.lipoInput(langcode)
        Me.tpIpoDetails.Text = modLang.ldescription(langcode)
        Me.labACCode.Text = modLang.laccode(langcode)
        Me.labName.Text = modLang.lname(langcode)
        Me.labAECode.Text = modLang.laecode(langcode)
        Me.labStock.Text = modLang.lstock(langcode)
        Me.labPrice.Text = modLang.lprice(langcode)
        Me.labQuantity.Text = modLang.lquantity(langcode)
        Me.labHandlingFee.Text = modLang.lhandlingFee(langcode)
        Me.labInterestRate.Text = modLang.linterestRate(langcode)
        Me.labAmount.Text = modLang.lamount(langcode)
        Me.labRequirement.Text = modLang.lrequirement(langcode)
        Me.labAvailable.Text = modLang.lavailable(langcode)

        Me.gbIpoInput.Text = modLang.lipoInput(langcode)
        Me.labInACCode.Text = modLang.laccode(langcode)
        Me.labInStock.Text = modLang.lstock(langcode)
        Me.labInPrice.Text = modLang.lprice(langcode)
        Me.labInQuantity.Text = modLang.lquantity(langcode)
        Me.labInType.Text = modLang.ltype(langcode)
        Me.rbtnInFull.Text = modLang.lfull(langcode)
        Me.rbtnIn95.Text = modLang.l95Margin(langcode)
        Me.rbtnIn90.Text = modLang.l90Margin(langcode)
        Me.rbtnIn100.Text = modLang.l100Margin(langcode)
        Me.rbtnIn70.Text = modLang.l70Margin(langcode)
        Me.rbtnIn50.Text = modLang.l50Margin(langcode)
        Me.btnInSubmit.Text = modLang.lsubmit(langcode)

        Me.gbIpoData.Text = modLang.ldescription(langcode)
        Me.labIpoStock.Text = modLang.lstock(langcode)
        ' This caption is built from two strings joined with a space rather than taken from a
        ' single entry.
        Me.labIpoStockName.Text = modLang.lstock(langcode) + " " + modLang.lname(langcode)
        Me.labIpoStockChiName.Text = modLang.lchiName(langcode)
        Me.labIpoLot.Text = modLang.llot(langcode)
        Me.labIpoPrice.Text = modLang.lprice(langcode)
        Me.labIpoDeadline.Text = modLang.ldeadline(langcode)
        Me.labIpoInterestDay.Text = modLang.linterestDay(langcode)


        Me.labDetailsStock.Text = modLang.lstock(langcode)
        Me.btnDetailsComingIPO.Text = modLang.lcomingIPO(langcode)
        Me.btnShowAgreement.Text = modLang.lipoShowAgreement(langcode)

        ' Row 0 is the grid's fixed header row, so data rows start at Rows.Fixed. Columns 0 and 1
        ' match IPO_COL_QUANTITY and IPO_COL_AMOUNT.
        Me.c1fgIPO(0, 0) = modLang.lquantity(langcode)
        Me.c1fgIPO(0, 1) = modLang.lamount(langcode)
    End Sub

#Region "IPO Input Tab"
    ''' <summary>
    ''' Saves the grid column widths under this form's layout key, hides the form and brings the
    ''' owner forward. It then cancels the close, so the same instance survives and can be shown
    ''' again through Show. If any earlier step throws, Cancel is never set and the form closes
    ''' normally.
    ''' </summary>
    Private Sub frmIPO_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            c1fgLayout.Item("fIPO~:~~:~c1fgIPO~:~") = GetColumnWidthString(c1fgIPO)
            Me.Hide()
            If Not IsNothing(Me.Owner) Then Me.Owner.Show() : Me.Owner.BringToFront()

            e.Cancel = True
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes the application figures in one of three ways. If the quantity combo text is
    ''' numeric, the fixed-list quantity is used. Otherwise, numeric free-entry text with no decimal
    ''' point is used. Otherwise, empty free-entry text is treated as zero. Text that is
    ''' non-numeric, or contains a ".", leaves every label showing its previous values.
    ''' </summary>
    Private Sub UpdateApplyInfo()
        Try
            If IsNumeric(Me.txtInQuantity.Text) Then
                ipo = CType(cIPO.Item(CType(cbbInStock.Text, Integer)), clsIpoEntry)
                ' The combo items are added formatted with group separators, for example "2,000",
                ' and are converted back to a Long here.
                Dim l As Long = CType(txtInQuantity.Text, Long)

                labQuantityD.Text = Format(l, "#,##0")
                labAmountD.Text = Format(ipo.GetAmount(l), "#,##0.00#")
                labHandlingFeeD.Text = Format(ipo.GetHandlingFee(l), "#,##0.00#")
                ' Builds the rate text from the percentage and the total interest. For example, a
                ' rate of 3.5 with a total of 1234.5 gives "3.5%  ($1,234.50)", because "0.00#"
                ' keeps at least two and at most three decimals.
                labInterestRateD.Text = ipo.GetInterestRate(l, mRatio) & "%  ($" & Format(ipo.GetTotalInterest(l, mRatio), "#,##0.00#") & ")"
                labRequirementD.Text = Format(ipo.GetRequirement(l, mRatio), "#,##0.00#")
            Else
                If IsNumeric(txtInQuantityNum.Text) Then
                    If (txtInQuantityNum.Text.IndexOf(".") < 0) Then

                        ipo = CType(cIPO.Item(CType(cbbInStock.Text, Integer)), clsIpoEntry)
                        Dim l As Long = CType(txtInQuantityNum.Text, Long)
                        ' The quantity format here keeps decimals, so 3000 shows as "3,000.00",
                        ' while the other two branches show "3,000". verifyIPO later converts this
                        ' label text back to a Long.
                        labQuantityD.Text = Format(l, "#,##0.00#")
                        labAmountD.Text = Format(ipo.GetAmount(l), "#,##0.00#")
                        labHandlingFeeD.Text = Format(ipo.GetHandlingFee(l), "#,##0.00#")
                        labInterestRateD.Text = ipo.GetInterestRate(l, mRatio) & "%  ($" & Format(ipo.GetTotalInterest(l, mRatio), "#,##0.00#") & ")"
                        labRequirementD.Text = Format(ipo.GetRequirement(l, mRatio), "#,##0.00#")
                    End If
                Else
                    ' Uses the ipo already held, without a fresh lookup. If no entry has been
                    ' loaded yet, the first call on Nothing throws, and the Catch below leaves the
                    ' labels unchanged.
                    If txtInQuantityNum.Text = "" Then
                        Dim l As Long = 0
                        labQuantityD.Text = Format(l, "#,##0")
                        labAmountD.Text = Format(ipo.GetAmount(l), "#,##0.00#")
                        labHandlingFeeD.Text = Format(ipo.GetHandlingFee(l), "#,##0.00#")
                        labInterestRateD.Text = ipo.GetInterestRate(l, mRatio) & "%  ($" & Format(ipo.GetTotalInterest(l, mRatio), "#,##0.00#") & ")"
                        labRequirementD.Text = Format(ipo.GetRequirement(l, mRatio), "#,##0.00#")
                    End If
                End If


            End If
        Catch e As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the entry whose integer key is the stock combo text. Empty or non-numeric text makes
    ''' the conversion throw, and the error is logged by the outer Catch. A missing entry clears the
    ''' whole form through ResetMe instead.
    ''' </summary>
    Public Sub UpdateIPOInfo()
        Try
            ipo = CType(cIPO.Item(CType(cbbInStock.Text, Integer)), clsIpoEntry)
            If IsNothing(ipo) Then ResetMe() : Exit Sub
            Me.labIpoStockD.Text = CStr(ipo.sctycode)
            Me.labIpoStockNameD.Text = ipo.sctyname
            Me.labIpoStockChiNameD.Text = ipo.sctychiname
            Me.labIpoPriceD.Text = Format(ipo.price, "#,##0.00#")
            Me.labIpoLotD.Text = CStr(ipo.lotsize)
            Me.labIpoDeadlineD.Text = ipo.expirydate
            Me.labIpoInterestDayD.Text = ipo.interestday
            ' The description arrives with bare line feeds, which a multiline TextBox does not
            ' break on, so they are replaced by CR LF.
            Me.txtIpoDescription.Text = ipo.description.Replace(Chr(10), vbCrLf)

            Me.txtInPrice.Text = Format(ipo.price, "#,##0.00#")

            labStockD.Text = CStr(ipo.sctycode)
            ' Receives the raw price through implicit conversion, unlike txtInPrice, which is
            ' formatted with group separators and decimals.
            labPriceD.Text = ipo.price

            ' Status decides which pay types are offered. X offers Full only, checked. Z offers
            ' 50, 70, 90 and Full, with 90 checked. A offers 50, 70, 90, 95 and Full, with 95
            ' checked. U offers 50, 70, 95 and Full, with 95 checked. G offers 50, 70 and Full,
            ' with 70 checked. Any other status, including S, disables every option and Submit.
            ' Setting Checked fires the button's handler, which updates mRatio unless actionLock
            ' is set. verifyIPO enforces the same limits again at submit time.
            If ipo.status = "X" Then
                rbtnIn50.Checked = False
                rbtnIn70.Checked = False
                rbtnIn50.Enabled = False
                rbtnIn70.Enabled = False
                rbtnIn90.Checked = False
                rbtnIn95.Checked = False
                rbtnIn100.Checked = False
                rbtnInFull.Checked = True
                rbtnIn90.Enabled = False
                rbtnIn95.Enabled = False
                rbtnIn100.Enabled = False
                rbtnInFull.Enabled = True
                btnInSubmit.Enabled = True
            ElseIf ipo.status = "Z" Then
                rbtnIn50.Checked = False
                rbtnIn70.Checked = False
                rbtnIn50.Enabled = True
                rbtnIn70.Enabled = True
                rbtnIn90.Checked = True
                rbtnIn95.Checked = False
                rbtnIn100.Checked = False
                rbtnInFull.Checked = False
                rbtnIn90.Enabled = True
                rbtnIn95.Enabled = False
                rbtnIn100.Enabled = False
                rbtnInFull.Enabled = True
                btnInSubmit.Enabled = True
            ElseIf ipo.status = "A" Then
                rbtnIn50.Checked = False
                rbtnIn70.Checked = False
                rbtnIn50.Enabled = True
                rbtnIn70.Enabled = True
                rbtnIn90.Checked = False
                rbtnIn95.Checked = True
                rbtnIn100.Checked = False
                rbtnInFull.Checked = False
                rbtnIn90.Enabled = True
                rbtnIn95.Enabled = True
                rbtnIn100.Enabled = False
                rbtnInFull.Enabled = True
                btnInSubmit.Enabled = True
            ElseIf ipo.status = "U" Then
                rbtnIn50.Checked = False
                rbtnIn70.Checked = False
                rbtnIn50.Enabled = True
                rbtnIn70.Enabled = True
                rbtnIn90.Checked = False
                rbtnIn95.Checked = True
                rbtnIn100.Checked = False
                rbtnInFull.Checked = False
                rbtnIn90.Enabled = False
                rbtnIn95.Enabled = True
                rbtnIn100.Enabled = False
                rbtnInFull.Enabled = True
                btnInSubmit.Enabled = True
            ElseIf ipo.status = "G" Then
                rbtnIn90.Checked = False
                rbtnIn95.Checked = False
                rbtnIn100.Checked = False
                rbtnInFull.Checked = False
                rbtnIn50.Checked = False
                rbtnIn70.Checked = True
                rbtnIn90.Enabled = False
                rbtnIn95.Enabled = False
                rbtnIn100.Enabled = False
                rbtnIn50.Enabled = True
                rbtnIn70.Enabled = True
                rbtnInFull.Enabled = True
                btnInSubmit.Enabled = True
            Else
                rbtnIn50.Checked = False
                rbtnIn70.Checked = False
                rbtnIn50.Enabled = False
                rbtnIn70.Enabled = False
                rbtnIn90.Checked = False
                rbtnIn95.Checked = False
                rbtnIn100.Checked = False
                rbtnInFull.Checked = False
                rbtnIn90.Enabled = False
                rbtnIn95.Enabled = False
                rbtnIn100.Enabled = False
                rbtnInFull.Enabled = False
                btnInSubmit.Enabled = False
            End If

            ' Status U takes a free-typed quantity instead of a list. The grid and the combo are
            ' emptied, and UpdateApplyInfo runs with empty text, which shows zero figures. The
            ' method returns before the quantity list is loaded.
            If ipo.status = "U" Then
                txtInQuantityNum.Visible = True
                txtInQuantityNum.Enabled = True
                txtInQuantity.Visible = False
                c1fgIPO.Rows.Count = c1fgIPO.Rows.Fixed
                txtInQuantity.Items.Clear()
                txtInQuantity.Text = ""
                txtInQuantity.SelectedIndex = -1
                txtInQuantityNum.Text = ""
                UpdateApplyInfo()
                Exit Sub
            Else
                txtInQuantityNum.Visible = False
                txtInQuantity.Visible = True
            End If

            txtInQuantity.Items.Clear()

            Dim i As clsIPOQty
            Dim r As Row
            Dim index As Integer
            ' The row count is set before the loop so that Rows(index + Fixed) exists for every
            ' entry. For example, with one fixed row and three quantities, rows 1 to 3 are filled.
            c1fgIPO.Rows.Count = ipo.availableQtyInterest.Count + c1fgIPO.Rows.Fixed
            ' availableQtyInterest is indexed from 1 here, so the grid row for i2 is i2 - 1 +
            ' Fixed.
            For i2 As Integer = 1 To ipo.availableQtyInterest.Count
                ' A failure on one entry only skips that row. The row stays blank and no combo
                ' item is added for it, so later combo items no longer line up with the grid rows.
                Try
                    i = ipo.availableQtyInterest(i2)
                    index = i2 - 1
                    r = c1fgIPO.Rows(index + c1fgIPO.Rows.Fixed)
                    r(0) = Format(i.qty, "#,##0")
                    r(1) = Format(ipo.GetAmount(i.qty), "#,##0.00#")
                    txtInQuantity.Items.Add(Format(i.qty, "#,##0"))
                Catch e As Exception
                End Try
            Next

            ' Selecting the first quantity raises txtInQuantity_SelectedIndexChanged, so the
            ' figures are shown for the smallest listed quantity at once.
            If txtInQuantity.Items.Count > 0 Then txtInQuantity.SelectedIndex = 0

        Catch e As Exception
            writeError("UpdateIPOInfo - " & e.Message, False)
        End Try

    End Sub
    ''' <summary>
    ''' Enter moves the focus on to the quantity combo. Leaving the account combo starts the account
    ''' lookup through its LostFocus handler.
    ''' </summary>
    Private Sub cbbInAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbInAccount.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtInQuantity.Focus()
        End If
    End Sub
    Private Sub cbbInAccount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbInAccount.LostFocus
        getAcct()
    End Sub

    Private Delegate Sub _postSetOperatingAccountCallback()
    ''' <summary>
    ''' Runs on the UI thread and copies the looked-up account from ipoAcct into the combo and the
    ''' account labels. It returns early if the form's handle no longer exists, since the form
    ''' cannot be updated then.
    ''' </summary>
    Private Sub postSetOperatingAccountCallback()
        If Not Me.Created Then Exit Sub
        Try
            If Not IsNothing(ipoAcct) Then
                With ipoAcct
                    cbbInAccount.Text = .ACCode

                    labACCodeD.Text = .ACCode
                    labNameD.Text = .DisplayName
                    labAECodeD.Text = .AECode
                    labAvailableD.Text = Format(.Equity, "#,##0.00#")
                    Dim classification As String = .ACCode.Substring(0, 1)

                End With
            End If
        Catch e As Exception
            writeError("frmIPO:postSetOperatingAccountCallback - " & e.Message, False)
        End Try
    End Sub
    Public Delegate Sub _setOperatingAccountCallback()
    ''' <summary>
    ''' Marshals the account display onto the UI thread and blocks the calling thread until it has
    ''' finished.
    ''' </summary>
    Public Sub setOperatingAccountCallback()
        Dim d1 As New _postSetOperatingAccountCallback(AddressOf Me.postSetOperatingAccountCallback)
        Me.EndInvoke(Me.BeginInvoke(d1))
    End Sub
    ''' <summary>
    ''' Completion callback for an asynchronous call to _setOperatingAccountCallback. The
    ''' IAsyncResult's AsyncState must be that delegate. Any error from EndInvoke is swallowed.
    ''' </summary>
    Public Sub setOperatingAccountCallbackEnd(ByVal iresult As IAsyncResult)
        Try
            Dim c As _setOperatingAccountCallback = CType(iresult.AsyncState, _setOperatingAccountCallback)
            c.EndInvoke(iresult)
        Catch e As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs the checks in order and, at the first failure, shows a message and returns False. The
    ''' function returns True only after every check passes. If the outer Catch is reached, the
    ''' error is logged with no message, and the Function returns Boolean's default value, False.
    ''' </summary>
    Private Function verifyIPO() As Boolean
        Try
            ' 1. Check Operating Account
            If (IsNothing(ipoAcct) OrElse (ipoAcct.Status <> "A" AndAlso ipoAcct.Status <> "")) AndAlso ((userType = 3 OrElse userType = 0) AndAlso SATSws.GetAcctDetails2(Me.cbbInAccount.Text) = "") OrElse ((userType = 2 OrElse userType = 1) AndAlso IsNothing(cAct.getAccount(Me.cbbInAccount.Text))) Then
                Msgbox(Me, modLang.laccountNotAvailable(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return (False)
            End If
            ' The typed account must match, ignoring case, the code last displayed by the
            ' asynchronous lookup. This rejects text edited after that lookup filled the labels.
            If String.Compare(Me.labACCodeD.Text, Me.cbbInAccount.Text, True) <> 0 Then
                Msgbox(Me, modLang.laccountNotAvailable(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return (False)
            End If
            ' 1. Check Operating Account [PD]
            If Me.cbbInAccount.Text.Substring(0, 2) = "PD" Then
                Msgbox(Me, modLang.lpdAccountIpoWarning(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return (False)
            End If
            ' 2. Check Stock Code
            If (Me.labStockD.Text = "") Then
                Msgbox(Me, modLang.lnotValidCode(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return (False)
            End If
            ' 3. Check Quantity
            Try
                ' Only status U uses the free-entry box, and its text must be numeric. And
                ' evaluates both sides, so a missing ipo throws, and the Catch reports it as an
                ' invalid quantity.
                If Not IsNumeric(Me.txtInQuantityNum.Text) And ipo.status = "U" Then
                    Msgbox(Me, modLang.linvalidIpoQUantity(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return (False)
                End If
            Catch e As Exception
                Msgbox(Me, modLang.linvalidIpoQUantity(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return (False)
            End Try

            Try
                If (Me.txtInQuantityNum.Text.IndexOf(".") >= 0) And (ipo.status = "U") Then
                    Msgbox(Me, modLang.linvalidIpoQUantity(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return (False)
                End If
            Catch e As Exception
                Msgbox(Me, modLang.linvalidIpoQUantity(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return (False)
            End Try

            Try
                ' The displayed quantity must convert to a Long, which also rejects the empty
                ' label that ResetMe leaves.
                Dim l As Long = CType(Me.labQuantityD.Text, Long)
            Catch e As Exception
                Msgbox(Me, modLang.lquantityMustBeInteger(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return (False)
            End Try

            ' 4. Check Quantity
            Try
                ' For fixed-list statuses, the quantity must be one of the entry's offered
                ' quantities. Status U accepts any whole number that passed the checks above.
                If IsNothing(ipo.GetIPOQty(Me.labQuantityD.Text)) AndAlso ipo.status <> "U" Then
                    Msgbox(Me, modLang.linvalidIpoQUantity(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return (False)
                End If
            Catch e As Exception
                Msgbox(Me, modLang.linvalidIpoQUantity(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return (False)
            End Try

            Try
                ' Pay types accepted by status: Full accepts anything but S. 90% rejects S, X, U
                ' and G. 95% rejects S, X, Z and G. 100% rejects S, X, Z, U and G. 70% and 50%
                ' reject S and X. No button checked is rejected. The 70% branch reaches Continue_
                ' by falling through rather than by GoTo.
                If Me.rbtnInFull.Checked Then
                    If (ipo.status <> "S") Then
                        GoTo Continue_
                    Else
                        Msgbox(Me, modLang.linvalidIpoPayType(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                        Return (False)
                    End If
                Else
                    If Me.rbtnIn90.Checked Then
                        If ((ipo.status = "S") OrElse (ipo.status = "X") OrElse (ipo.status = "U")) Or (ipo.status = "G") Then
                            Msgbox(Me, modLang.linvalidIpoPayType(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            Return (False)
                        Else
                            GoTo Continue_
                        End If
                    Else
                        If Me.rbtnIn95.Checked Then
                            If ((ipo.status = "S") OrElse (ipo.status = "X") OrElse (ipo.status = "Z")) Or (ipo.status = "G") Then
                                Msgbox(Me, modLang.linvalidIpoPayType(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                                Return (False)
                            Else
                                GoTo Continue_
                            End If
                        Else
                            If Me.rbtnIn100.Checked Then
                                If ((ipo.status = "S") OrElse (ipo.status = "X") OrElse (ipo.status = "Z") OrElse (ipo.status = "U")) Or (ipo.status = "G") Then
                                    Msgbox(Me, modLang.linvalidIpoPayType(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                                    Return (False)
                                Else
                                    GoTo Continue_
                                End If

                            Else
                                If Me.rbtnIn70.Checked Then
                                    If (ipo.status = "S") OrElse (ipo.status = "X") Then
                                        Msgbox(Me, modLang.linvalidIpoPayType(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                                        Return (False)
                                    End If
                                Else
                                    If Me.rbtnIn50.Checked Then
                                        If (ipo.status = "S") OrElse (ipo.status = "X") Then
                                            Msgbox(Me, modLang.linvalidIpoPayType(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                                            Return (False)
                                        Else
                                            GoTo Continue_
                                        End If
                                    Else
                                        Msgbox(Me, modLang.linvalidIpoPayType(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                                        Return (False)
                                    End If
                                End If

                            End If
                        End If
                    End If

                End If
Continue_:
                ' Any margin type is refused for account codes that start with "A". Only full
                ' payment passes this check.
                If Not Me.rbtnInFull.Checked Then
                    If Me.labACCodeD.Text.Substring(0, 1) = "A" Then
                        Msgbox(Me, modLang.lAAccountIpoWarning(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                        Return (False)
                    End If

                End If

            Catch e As Exception
                Msgbox(Me, modLang.linvalidIpoPayType(modLang.langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return (False)
            End Try

            Return (True)
        Catch e As Exception
            writeError("verifyIPO - " & e.ToString, False)
        End Try
    End Function
    ''' <summary>
    ''' Clears the inputs and every detail label. Checking Full raises its handler, which sets
    ''' mRatio back to 0 unless actionLock is set. The grid, the description and the free-entry box
    ''' are left unchanged.
    ''' </summary>
    Private Sub ResetMe()
        Try
            Me.cbbInAccount.Text = ""
            Me.cbbInAccount.SelectedIndex = -1
            Me.cbbInStock.Text = ""
            Me.cbbInStock.SelectedIndex = -1
            Me.txtInPrice.Text = ""
            Me.txtInQuantity.Text = ""
            Me.txtInQuantity.SelectedIndex = -1

            Me.labACCodeD.Text = ""
            Me.labNameD.Text = ""
            Me.labAECodeD.Text = ""
            Me.labStockD.Text = ""
            Me.labPriceD.Text = ""
            Me.labQuantityD.Text = ""
            Me.labHandlingFeeD.Text = ""
            Me.labInterestRateD.Text = ""
            Me.labAmountD.Text = ""
            Me.labRequirementD.Text = ""
            Me.labAvailableD.Text = ""

            Me.labIpoStockD.Text = ""
            Me.labIpoStockNameD.Text = ""
            Me.labIpoStockChiNameD.Text = ""
            Me.labIpoLotD.Text = ""
            Me.labIpoPriceD.Text = ""
            Me.labIpoDeadlineD.Text = ""
            Me.labIpoInterestDayD.Text = ""

            Me.rbtnInFull.Checked = True

        Catch e As Exception
        End Try
    End Sub
    Private Sub txtQty_LostFocus()
        updateApplyInfo()
    End Sub
    ''' <summary>
    ''' Both the button being unchecked and the one being checked raise this event. Only the checked
    ''' one changes mRatio, but each event triggers a recomputation. Changes made while actionLock
    ''' is set leave mRatio and the figures unchanged.
    ''' </summary>
    Private Sub rbtnIn100_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnIn100.CheckedChanged
        If actionLock Then Exit Sub
        Try
            Dim temp As RadioButton = CType(sender, RadioButton)
            If temp.Checked Then
                mRatio = 100
            End If
            updateApplyInfo()
        Catch e1 As Exception

        End Try
    End Sub

    Private Sub rbtnIn90_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnIn90.CheckedChanged
        If actionLock Then Exit Sub
        Try
            Dim temp As RadioButton = CType(sender, RadioButton)
            If temp.Checked Then
                mRatio = 90
            End If
            updateApplyInfo()
        Catch e1 As Exception

        End Try
    End Sub

    Private Sub rbtnIn95_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnIn95.CheckedChanged
        If actionLock Then Exit Sub
        Try
            Dim temp As RadioButton = CType(sender, RadioButton)
            If temp.Checked Then
                mRatio = 95
            End If
            updateApplyInfo()
        Catch e1 As Exception

        End Try
    End Sub

    Private Sub rbtnInFull_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnInFull.CheckedChanged
        If actionLock Then Exit Sub
        Try
            Dim temp As RadioButton = CType(sender, RadioButton)
            If temp.Checked Then
                ' Full payment maps to a ratio of 0, which is also mRatio's starting value.
                mRatio = 0
            End If
            updateApplyInfo()
        Catch e1 As Exception

        End Try
    End Sub
    Private Sub rbtnIn70_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnIn70.CheckedChanged
        If actionLock Then Exit Sub
        Try
            Dim temp As RadioButton = CType(sender, RadioButton)
            If temp.Checked Then
                mRatio = 70
            End If
            updateApplyInfo()
        Catch e1 As Exception

        End Try
    End Sub
    Private Sub rbtnIn50_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnIn50.CheckedChanged
        If actionLock Then Exit Sub
        Try
            Dim temp As RadioButton = CType(sender, RadioButton)
            If temp.Checked Then
                mRatio = 50
            End If
            updateApplyInfo()
        Catch e1 As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Points the browser at the entry's own page, or at the general listing page when the entry
    ''' has none, then loads the entry's details. If the lookup throws, for example on empty text,
    ''' UpdateIPOInfo is not reached.
    ''' </summary>
    Private Sub cbbStock_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbInStock.SelectedIndexChanged
        Try
            ipo = CType(cIPO.Item(CType(cbbInStock.Text, Integer)), clsIpoEntry)
            If Not IsNothing(ipo) Then
                If ipo.url Is Nothing OrElse ipo.url.Length = 0 Then
                    AxWebBrowser1.Navigate("http://research.ipo-portal.example/page/research/share_recommend/IPO.asp")
                Else
                    AxWebBrowser1.Navigate(ipo.url)
                End If
            End If
            UpdateIPOInfo()

        Catch e1 As Exception
        End Try
    End Sub
#End Region
#Region "IPO Details Tab"
    Private Sub btnDetailsComingIPO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetailsComingIPO.Click
        Try
            ' Shows the general listing page in the embedded browser.
            AxWebBrowser1.Navigate("http://research.ipo-portal.example/page/research/share_recommend/IPO.asp")
        Catch e1 As Exception
        End Try
    End Sub

#End Region

    Private Sub btnInACSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInACSearch.Click
        ' Opens the shared account search form, owned by this form, so that it stays above it.
        fAccounts.Show(Me) : fAccounts.BringToFront()
    End Sub

    Private Sub btnShowAgreement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowAgreement.Click
        fIPOTerm.Show() : fIPOTerm.BringToFront()
    End Sub

    ''' <summary>
    ''' The button is disabled while the order is checked and sent. The Finally re-enables it on
    ''' every path, including failures and early exits.
    ''' </summary>
    Private Sub btnInSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInSubmit.Click
        Dim b As Button = CType(sender, Button)
        Try
            b.Enabled = False
            If verifyIPO() Then
                Dim amount As Double = 0

                ' The amount is parsed with "$" and "," removed. A zero or unparsable amount skips
                ' sending without any message.
                Try : amount = CDbl(Me.labAmountD.Text.Replace("$", "").Replace(",", "")) : Catch ex1 As Exception : End Try
                If amount <> 0 Then
                    ' Order type codes: F for Full (the default), M for 90%, N for 95%, U for
                    ' 100%, 7 for 70% and 5 for 50%.
                    Dim type As String = "F"
                    If Me.rbtnIn90.Checked Then
                        type = "M"
                    ElseIf Me.rbtnIn95.Checked Then
                        type = "N"
                    ElseIf Me.rbtnIn100.Checked Then
                        type = "U"
                    ElseIf Me.rbtnIn70.Checked Then
                        type = "7"
                    ElseIf Me.rbtnIn50.Checked Then
                        type = "5"
                    End If

                    If shouldActionBlock() Then
                        Msgbox(Nothing, lactionBlocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Else
                        Dim orderthb As Double
                        ' This conversion uses the label text as it stands, group separators
                        ' included.
                        orderthb = CDbl(Me.labAmountD.Text)
                        ' Amounts above 5,000,000 are not sent here. For example, "6,000,000.00"
                        ' shows the reconfirm notice and passes the same order fields, with a
                        ' too-large message, to fIPOResubmit.
                        If orderthb > 5000000 Then
                            Msgbox(Me, lipoOrderReconfirm(langCode), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                            fIPOResubmit.init(Me.labACCodeD.Text, CInt(Me.labStockD.Text), type, CLng(Me.labQuantityD.Text), ipo.price, Me.labAECodeD.Text, lipoAmountTooLarge(langCode), ipo)
                            fIPOResubmit.Show() : fIPOResubmit.BringToFront()
                        Else
                            ' The service reply must be "T" for success. Any other reply logs
                            ' every order field, joined with "~:~", and shows the failure message.
                            If SATSws.InputIPO(Me.labACCodeD.Text, CInt(Me.labStockD.Text), type, CLng(Me.labQuantityD.Text), ipo.price, Me.labAECodeD.Text, userID) <> "T" Then
                                writeError("frmIPO:btnInSubmit_Click - " & Me.labACCodeD.Text & "~:~" & Me.labStockD.Text & "~:~" & type & "~:~" & Me.labQuantityD.Text & "~:~" & CStr(ipo.price) & "~:~" & Me.labAECodeD.Text & "~:~" & userID, True)
                                Msgbox(Me, lipoOrderFailed(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            Else
                                Msgbox(Me, lipoOrderSuccess(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            End If
                        End If

                    End If
                End If
            End If
        Catch ex As Exception
            writeError("btnInSubmit_Click - " & ex.Message, False)
        Finally
            b.Enabled = True
        End Try
    End Sub

    Private Sub c1fgIPO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgIPO.Click
        If actionLock Then Exit Sub

        Try
            ' A click in columns 0 or 1 takes the row's quantity, and a click past column 2 takes
            ' column 3. Column 2 only triggers a recomputation with the current text.
            If Me.c1fgIPO.ColSel < 2 Then
                Me.txtInQuantity.Text = c1fgIPO.Item(Me.c1fgIPO.RowSel, IPO_COL_QUANTITY)
            ElseIf Me.c1fgIPO.ColSel > 2 Then
                Me.txtInQuantity.Text = c1fgIPO.Item(Me.c1fgIPO.RowSel, 3)
            End If

            updateApplyInfo()
        Catch e1 As Exception

        End Try
    End Sub

    Private Sub txtInQuantity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInQuantity.SelectedIndexChanged
        updateApplyInfo()
    End Sub

    Private Sub txtInQuantityNum_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInQuantityNum.LostFocus
        updateApplyInfo()
    End Sub

    Private Sub frmIPO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Data cells in the quantity column get the grid's "Quantity" style. Header rows keep their
    ''' default style.
    ''' </summary>
    Private Sub c1fgIPO_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgIPO.OwnerDrawCell
        Try
            Dim g As C1FlexGrid = CType(sender, C1FlexGrid)
            If e.Col = 0 Then
                If e.Row >= g.Rows.Fixed Then e.Style = g.Styles("Quantity")
            End If
        Catch
        End Try
    End Sub

    Private Sub cbbDetailsStock_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbDetailsStock.SelectedIndexChanged
        Try
            ' "0" or no text shows the general listing page. Otherwise the code is padded to four
            ' digits, so "5" becomes "0005" in the page name. Non-numeric text makes CInt throw,
            ' and no navigation happens.
            If cbbDetailsStock.Text Is Nothing Or cbbDetailsStock.Text = "0" Then
                AxWebBrowser1.Navigate("http://research.ipo-portal.example/page/research/share_recommend/IPO.asp")
            Else
                AxWebBrowser1.Navigate("http://research.quote-data.example/page/htm/kc/share_recommend/pdf/" & Format(CInt(cbbDetailsStock.Text), "0000") & ".htm")
            End If

        Catch e1 As Exception

        End Try
    End Sub

    Private Delegate Sub _updateLoadingText(ByRef labI As Integer)
    ''' <summary>
    ''' Rotates through four loading captions using labI Mod 4. For example, labI = 5 shows
    ''' lloading1.
    ''' </summary>
    Private Sub updateLoadingText(ByRef labI As Integer)
        ' Off the UI thread, the call is posted with a boxed copy of labI, so the UI-side
        ' increment never reaches the caller. The caller's counter is therefore advanced here
        ' instead.
        If Me.InvokeRequired Then
            Me.BeginInvoke(New _updateLoadingText(AddressOf updateLoadingText), New Object() {labI})
            labI += 1
            Exit Sub
        End If
        Me.labLoading.ForeColor = Color.Red
        Select Case labI Mod 4
            Case 0
                Me.labLoading.Text = modLang.lloading0(modLang.langCode)
            Case 1
                Me.labLoading.Text = modLang.lloading1(modLang.langCode)
            Case 2
                Me.labLoading.Text = modLang.lloading2(modLang.langCode)
            Case 3
                Me.labLoading.Text = modLang.lloading3(modLang.langCode)
        End Select
        labI += 1
    End Sub

    ''' <summary>
    ''' Runs on a pool thread started by Show. It reads the offering list from the trading service,
    ''' rebuilds cIPO under clsIPO.muxUpdateIPO and hands the screen refresh to the UI thread. The
    ''' Finally releases the mutex when it was taken and always posts PostUpdateIPOCallback, so the
    ''' lists are rebuilt even after a failure.
    ''' </summary>
    Public Sub UpdateIPO()
        ' Declared outside the Try so that the error log can include the raw service reply.
        Dim s As String = ""
        Dim labI As Integer = 0
        ' Tracks whether WaitOne has returned, so the Finally releases the mutex only when this
        ' thread owns it. Releasing an unowned mutex throws.
        Dim locked As Boolean = False
        Try
            updateLoadingText(labI)
            s = SATSws.GetIPOInfo

            ' The mutex is taken after the first service call. It is then held across parsing and
            ' every per-entry quantity request.
            clsIPO.muxUpdateIPO.WaitOne()
            locked = True

            Dim temp As String(), i As Integer, temp2 As String()
            ' cIPO is replaced before parsing, so a reply too short for one entry leaves an empty
            ' list.
            cIPO = New clsIPO
            ' Fields are separated by "~:~" and turned into Chr(4), so that a single-character
            ' Split can be used. Each entry takes 13 fields.
            s = s.Replace("~:~", Chr(4))
            temp = s.Split(Chr(4))
            If temp.Length < 13 Then Exit Sub
            Dim ipo As clsIpoEntry
            ' With 26 fields, entries start at indexes 0 and 13. With 30 fields, the copy starting
            ' at 26 runs past the end and throws. The outer Catch logs it, and the two entries
            ' already added stay in cIPO.
            For i = 0 To temp.Length - 1 Step 13
                updateLoadingText(labI)
                temp2 = New String(12) {}
                System.Array.Copy(temp, i, temp2, 0, 13)
                ipo = New clsIpoEntry(temp2)

                ' Entries with status S are added with no quantity list.
                If ipo.status <> "S" Then
                    Dim s2 As String
                    Dim i3 As Integer, temp3 As String(), qty As clsIPOQty
                    Try
                        s2 = SATSws.GetIPOQty(ipo.sctycode)
                        s2 = s2.Replace("~:~", Chr(4))
                        temp3 = s2.Split(Chr(4))
                        ' Quantities arrive as triples: quantity, 90% interest and 95% interest. A
                        ' trailing partial triple throws at its index. The earlier triples stay,
                        ' and the entry is still added after the error is logged.
                        If temp3.Length >= 3 Then
                            For i3 = 0 To temp3.Length - 1 Step 3
                                qty = New clsIPOQty
                                qty.qty = temp3(i3)
                                qty.interest90 = temp3(i3 + 1)
                                qty.interest95 = temp3(i3 + 2)
                                ipo.availableQtyInterest.Add(qty)
                            Next
                        End If
                    Catch e As Exception
                        writeError("GetIPOQTy failed : [" & s2 & Chr(93), False)
                    End Try

                End If
                cIPO.Add(ipo)

            Next

        Catch e As Exception
            writeError("GetIPOInfo failed : [" & s & Chr(93), False)
        Finally
            If locked Then clsIPO.muxUpdateIPO.ReleaseMutex()
            ' EndInvoke blocks this pool thread until the UI refresh finishes, so
            ' UpdateIPOCallback runs only after the lists have been refilled.
            Dim d1 As New _PostUpdateIPOCallback(AddressOf Me.PostUpdateIPOCallback)
            Me.EndInvoke(Me.BeginInvoke(d1))
        End Try

    End Sub

    Public Delegate Sub _UpdateIPO()
    ''' <summary>
    ''' Completion callback for the UpdateIPO call started by Show, running on a pool thread. It
    ''' shows the loaded caption in green for one second, then clears it. The one-second Sleep
    ''' blocks only the pool thread. Show passes the delegate as AsyncState, which the Finally uses
    ''' to call EndInvoke.
    ''' </summary>
    Public Sub UpdateIPOCallback(ByVal iResult As IAsyncResult)
        Try
            Dim d As New _setLoadingLabel(AddressOf setLoadingLabel)
            Me.Invoke(d, New Object() {Color.Green, modLang.lloaded(modLang.langCode)})
            System.Threading.Thread.Sleep(1000)
            Me.Invoke(d, New Object() {Color.Green, ""})
        Catch e As Exception
        Finally
            Try
                Dim c2 As frmIPO._UpdateIPO = CType(iResult.AsyncState, frmIPO._UpdateIPO)
                c2.EndInvoke(iResult)
            Catch
            End Try
        End Try

    End Sub
    Private Delegate Sub _setLoadingLabel(ByVal c As Color, ByVal t As String)
    Private Sub setLoadingLabel(ByVal c As Color, ByVal t As String)
        Me.labLoading.ForeColor = c
        Me.labLoading.Text = t
    End Sub
    ''' <summary>
    ''' Runs on the UI thread. Inputs are disabled while the lists are refilled and enabled again at
    ''' the end; Submit keeps the state the loaded offering gives it.
    ''' </summary>
    Public Sub PostUpdateIPOCallback()
        ' Only some of the inputs are disabled here. The 50% and 70% buttons are not touched.
        cbbInAccount.Enabled = False
        cbbInStock.Enabled = False
        txtInQuantity.Enabled = False
        btnInACSearch.Enabled = False
        rbtnIn90.Enabled = False
        rbtnIn95.Enabled = False
        rbtnInFull.Enabled = False
        btnInSubmit.Enabled = False
        c1fgIPO.Enabled = False
        rbtnIn100.Enabled = False

        txtInPrice.Clear()
        c1fgIPO.Rows.Count = c1fgIPO.Rows.Fixed
        txtIpoDescription.Clear()
        cbbInStock.Items.Clear()
        txtInQuantity.Items.Clear()
        cbbDetailsStock.Items.Clear()
        rbtnInFull.Enabled = False
        rbtnIn90.Enabled = False
        rbtnIn95.Enabled = False

        ' Setting SelectedIndex to 0 changes the index only on the first pass. That change fires
        ' cbbStock_SelectedIndexChanged, so the first entry's status sets the pay-type buttons and
        ' Submit. Later passes set the same index and raise no event.
        For Each k As String In cIPO.keys
            cbbInStock.Items.Add(k)
            cbbDetailsStock.Items.Add(k)
            cbbInStock.SelectedIndex = 0
        Next

        ' The pay-type buttons are not re-enabled here. They keep the state UpdateIPOInfo set for
        ' the first entry.
        cbbInAccount.Enabled = True
        cbbInStock.Enabled = True
        txtInQuantity.Enabled = True
        btnInACSearch.Enabled = True
        ' With no entries loaded, nothing has set Submit, so it is enabled here.
        If cbbInStock.Items.Count = 0 Then btnInSubmit.Enabled = True
        c1fgIPO.Enabled = True
    End Sub
    ''' <summary>
    ''' Starts the account lookup for the typed code on a pool thread and returns at once. No
    ''' callback is passed, so the call's completion and errors are not observed here.
    ''' </summary>
    Private Sub getAcct()
        Dim a1 As modGlobal._setOperatingAccount = AddressOf modGlobal.setOperatingAccount
        a1.BeginInvoke(cbbInAccount.Text, OperatingAccountType.IPOAccount, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Overloads hides the base Show, so only calls made through a frmIPO reference reload the
    ''' list. Each such call starts a fresh UpdateIPO, passing the delegate as its state for
    ''' EndInvoke. It then pre-fills the account from the global operating account and looks it up.
    ''' </summary>
    Public Overloads Sub Show()
        Dim a1 As _UpdateIPO = AddressOf UpdateIPO
        a1.BeginInvoke(New AsyncCallback(AddressOf UpdateIPOCallback), a1)
        MyBase.Show()
        If Not IsNothing(modGlobal.operatingAcct) Then
            cbbInAccount.Text = modGlobal.operatingAcct.ACCode
        End If
        getAcct()
    End Sub

    ''' <summary>
    ''' Fires only when the user picks from the drop-down. The selected item is copied into the text
    ''' before the lookup, so the lookup uses the new value.
    ''' </summary>
    Private Sub cbbInAccount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbInAccount.SelectionChangeCommitted
        cbbInAccount.Text = CStr(cbbInAccount.SelectedItem)
        getAcct()
    End Sub
End Class
