''' <summary>
''' Shows a live quote panel for the code typed into txtTeleCode. cDCr delivers field updates
''' through updateCallback, which posts them with BeginInvoke to updateTeletext on the UI thread.
''' Entering a code releases the previous subscriptions and requests only the essential fids. The
''' status update (fid 300) that comes back picks one of two layouts. Stock layout ("S") requests
''' the static and dynamic fids, plus the broker fids at 656 pixels width; text-page layout ("T")
''' requests the 24 page lines. Fid 138 marks calls and puts, swaps in the derivative rows and
''' subscribes the underlying so its price can feed those figures; requestedFid keeps what each
''' request returns so releaseTeleStock can hand it back.
''' </summary>
Public Class ctlTeletext
    Inherits System.Windows.Forms.UserControl
    Implements iRequester
    Implements iSetText

    ''' <summary>
    ''' Raised with TeletextCode and a price when a best-price label or a c1fgTeleBest cell is
    ''' clicked. Label clicks convert the label text to Double on the way; a non-numeric label makes
    ''' the raise fail inside a swallowed Try.
    ''' </summary>
    Public Event PriceClicked(ByVal s As String, ByVal p As Double)
    ''' <summary>
    ''' Raised when the status switches to text-page layout while the control is narrower than 656
    ''' pixels, so the host can make room.
    ''' </summary>
    Public Event NotEnoughSpace()
    ''' <summary>
    ''' Raised at the end of txtTeleCode_KeyUp once a different code has been subscribed, carrying
    ''' the new TeletextCode.
    ''' </summary>
    Public Event StockChanged(ByVal code As String)

    '*** Rows reference in the Static C1FlexGrid (c1fgTeleStatic)
    Public Const NOMINAL_ROW As Integer = 0
    Public Const PREVCLOSE_ROW As Integer = 1
    Public Const OPEN_ROW As Integer = 2
    Public Const HIGH_ROW As Integer = 3
    Public Const LOW_ROW As Integer = 4
    Public Const CHANGE_ROW As Integer = 5
    Public Const CHANGEP_ROW As Integer = 6
    Public Const TOORDER_ROW As Integer = 7
    Public Const TOSHARE_ROW As Integer = 8
    Public Const TOMONEY_ROW As Integer = 9
    Public Const SPREAD_ROW As Integer = 10
    Public Const LOT_ROW As Integer = 11
    Public Const PE_ROW As Integer = 12
    Public Const IRATE_ROW As Integer = 13
    Public Const _52HIGH_ROW As Integer = 14
    Public Const _52LOW_ROW As Integer = 15
    ''' <summary>
    ''' MATURITY_ROW to DELTA_ROW are shown only for calls and puts, in place of LOT_ROW to
    ''' _52LOW_ROW. setText hides them; fid 138, Enter on the same code and clicks in c1fgTeleStatic
    ''' swap the two groups.
    ''' </summary>
    Public Const MATURITY_ROW As Integer = 16
    Public Const STRIKE_ROW As Integer = 17
    Public Const PREMIUM_ROW As Integer = 18
    Public Const IMPLVOL_ROW As Integer = 19
    Public Const DELTA_ROW As Integer = 20
    Public Const CURRENCY As Integer = 21


    ''' <summary>
    ''' The fid lists are filled in ctlTeletext_Load; their bounds give 4, 13, 47, 80 and 24
    ''' elements. Essential fids are requested on each code change and static and dynamic ones once
    ''' the status is "S". Broker fids are requested only at width 656, and text-page fids once the
    ''' status is "T".
    ''' </summary>
    Public SEHKFeed_Essential_Fids(3) As Integer
    Public SEHKFeed_Static_Fids(12) As Integer
    Public SEHKFeed_Dynamic_Fids(46) As Integer
    Public SEHKFeed_Broker_Fids(79) As Integer
    Public SEHKFeed_TEXTPAGE_Fids(23) As Integer
    ''' <summary>
    ''' Left position of txtTeleCode in stock layout. Load replaces the 136 default with the
    ''' designer position; text-page layout moves the box to 0, and stock layout puts it back here.
    ''' </summary>
    Public ORIGINAL_CODE_LEFT As Integer = 136

    ''' <summary>
    ''' Indexes into imgLtDelta that showDelta uses for rising, flat and falling values.
    ''' </summary>
    Private Const IMG_LIST_INDEX_UP As Integer = 0
    Private Const IMG_LIST_INDEX_NO_CHANGE As Integer = 1
    Private Const IMG_LIST_INDEX_DOWN As Integer = 2

    Private Const STATIC_MAX_WIDTH As Integer = 5

    ''' <summary>
    ''' Holds the 24 text-page lines in display order. Fids 2 to 24 fill slots 0 to 22, and
    ''' labTeleText is rebuilt from the whole array after each one.
    ''' </summary>
    Dim teletextPage(23) As String
    ''' <summary>
    ''' TeletextCode is the subscribed code. It is "" between releaseTeleStock and the next Enter,
    ''' and updateTeletext drops updates for any key other than it or UnderlyingCode.
    ''' </summary>
    Dim TeletextCode As String = ""
    ''' <summary>
    ''' TeletextMode holds the last fid 300 status: "S" for stock layout, "T" for text page, "I"
    ''' which displays nothing, or "" for any other status value.
    ''' </summary>
    Dim TeletextMode As String = ""
    ''' <summary>
    ''' UnderlyingCode is set only for calls and puts, from field 330. While it is non-empty, the
    ''' warrant figures are recalculated on price updates of either code.
    ''' </summary>
    Dim UnderlyingCode As String = ""
    ''' <summary>
    ''' requestedFid is used as a set keyed by fid number, with key and value equal. A fid returned
    ''' by several requests is therefore stored and released once.
    ''' </summary>
    Dim requestedFid As Hashtable = New Hashtable
    ''' <summary>
    ''' Its Elapsed handler puts back the Normal style that each price update replaces with
    ''' Highlight on the nominal cell.
    ''' </summary>
    Public WithEvents tmrHighLight As System.Timers.Timer = New System.Timers.Timer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' _insertCode has insertCode's signature, so a caller can pass insertCode to Invoke or
    ''' BeginInvoke.
    ''' </summary>
    Delegate Sub _insertCode(ByVal index As Integer, ByVal code As String)
    ''' <summary>
    ''' Inserts code into txtTeleCode's drop-down list at index. The index must lie between 0 and
    ''' the current item count.
    ''' </summary>
    Public Sub insertCode(ByVal index As Integer, ByVal code As String)
        txtTeleCode.Items.Insert(index, code)
    End Sub

    ''' <summary>
    ''' Records each fid of newList in requestedFid. An empty array adds nothing, and Nothing would
    ''' throw on Length.
    ''' </summary>
    Private Sub addRequestedFid(ByVal newList As Integer())
        For f As Integer = 0 To newList.Length - 1
            requestedFid(newList(f)) = newList(f)
        Next
    End Sub

    ''' <summary>
    ''' Shows code in the box and loads it by simulating Enter, going through the same path as
    ''' typing it.
    ''' </summary>
    Public Sub setCode(ByVal code As String)
        txtTeleCode.Text = code
        ' When code is already the subscribed one, nothing more happens; this avoids the row swap
        ' that a real Enter on the same code performs.
        If TeletextCode = code Then Exit Sub

        txtTeleCode_KeyUp(Me, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>
    ''' Returns the box text, which can differ from TeletextCode until Enter is pressed.
    ''' </summary>
    Public Function getCode() As String
        Return txtTeleCode.Text
    End Function

    ''' <summary>
    ''' Relabels the control for langCode 0, 1 or 2, taking the name from cached field 2, 3 or 4
    ''' respectively. The five derivative rows are hidden here whatever code is shown, so after a
    ''' language change a call or put shows stock rows until the rows are swapped again.
    ''' </summary>
    Public Sub setText(ByVal langCode As Integer) Implements iSetText.setText
        If langCode = 0 Then
            labTeleName.Text = cDCr.getRecord(Nothing, SEHKFeed, TeletextCode, "2")
        ElseIf langCode = 1 Then
            labTeleName.Text = cDCr.getRecord(Nothing, SEHKFeed, TeletextCode, "3")
            ' labTeleName2 is written only when field 2 differs from the name shown above;
            ' otherwise it keeps its current text.
            If cDCr.getRecord(Nothing, SEHKFeed, TeletextCode, "3") <> cDCr.getRecord(Nothing, SEHKFeed, TeletextCode, "2") Then
                labTeleName2.Text = cDCr.getRecord(Nothing, SEHKFeed, TeletextCode, "2")
            End If
        ElseIf langCode = 2 Then
            labTeleName.Text = cDCr.getRecord(Nothing, SEHKFeed, TeletextCode, "4")
            If cDCr.getRecord(Nothing, SEHKFeed, TeletextCode, "4") <> cDCr.getRecord(Nothing, SEHKFeed, TeletextCode, "2") Then
                labTeleName2.Text = cDCr.getRecord(Nothing, SEHKFeed, TeletextCode, "2")
            End If
        End If

        labTeleAsk.Text = lask(langCode)
        labTeleBid.Text = lbid(langCode)

        'Rows text in the Static C1FlexGrid (c1fgTeleStatic)
        c1fgTeleStatic.Item(NOMINAL_ROW, 0) = lnominal(langCode)
        c1fgTeleStatic.Item(PREVCLOSE_ROW, 0) = lprevClose(langCode)
        c1fgTeleStatic.Item(OPEN_ROW, 0) = lopen(langCode)
        c1fgTeleStatic.Item(HIGH_ROW, 0) = lhigh(langCode)
        c1fgTeleStatic.Item(LOW_ROW, 0) = llow(langCode)
        c1fgTeleStatic.Item(CHANGE_ROW, 0) = lchange(langCode)
        c1fgTeleStatic.Item(CHANGEP_ROW, 0) = lchangeP(langCode)
        c1fgTeleStatic.Item(TOORDER_ROW, 0) = lTOOrder(langCode)
        c1fgTeleStatic.Item(TOSHARE_ROW, 0) = lTOShare(langCode)
        c1fgTeleStatic.Item(TOMONEY_ROW, 0) = lTOMoney(langCode)
        c1fgTeleStatic.Item(SPREAD_ROW, 0) = lspread(langCode)
        c1fgTeleStatic.Item(LOT_ROW, 0) = llot(langCode)
        c1fgTeleStatic.Item(PE_ROW, 0) = lPE(langCode)
        c1fgTeleStatic.Item(IRATE_ROW, 0) = liRate(langCode)
        c1fgTeleStatic.Item(_52HIGH_ROW, 0) = l52high(langCode)
        c1fgTeleStatic.Item(_52LOW_ROW, 0) = l52low(langCode)
        c1fgTeleStatic.Item(MATURITY_ROW, 0) = lmaturity(langCode)
        c1fgTeleStatic.Item(STRIKE_ROW, 0) = lstrike(langCode)
        c1fgTeleStatic.Item(PREMIUM_ROW, 0) = lpremium(langCode)
        c1fgTeleStatic.Item(IMPLVOL_ROW, 0) = limpliedVolatility(langCode)
        c1fgTeleStatic.Item(DELTA_ROW, 0) = lhedgeDelta(langCode)

        c1fgTeleStatic.Rows(MATURITY_ROW).Visible = False
        c1fgTeleStatic.Rows(STRIKE_ROW).Visible = False
        c1fgTeleStatic.Rows(PREMIUM_ROW).Visible = False
        c1fgTeleStatic.Rows(IMPLVOL_ROW).Visible = False
        c1fgTeleStatic.Rows(DELTA_ROW).Visible = False

        c1fgTeleStatic.Item(CURRENCY, 0) = lcurrency(langCode)

        ' FixedOnly merging plus AllowMerging on row 0 lets equal header cells merge. Writing one
        ' caption over a range therefore joins columns 0 to 3 under the bid caption and 5 to 8
        ' under the ask caption, with column 4 left between them.
        c1fgTeleBroker.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.FixedOnly
        c1fgTeleBroker.Rows(0).AllowMerging = True
        Dim rg As C1.Win.C1FlexGrid.CellRange

        rg = c1fgTeleBroker.GetCellRange(0, 0, 0, 3)
        rg.Data = lbid(langCode)

        rg = c1fgTeleBroker.GetCellRange(0, 5, 0, 8)
        rg.Data = lask(langCode)

        btnConfirm.Text = lconfirm(langCode)
        btnCancel.Text = lcancel(langCode)
        btnRemove.Text = lremove(langCode)
        btnAdd.Text = ladd(langCode)
    End Sub

    ''' <summary>
    ''' Puts an arrow image into cell (r, c): up for v &gt; 0, down for v &lt; 0, and the no-change
    ''' image for exactly 0.
    ''' </summary>
    Private Sub showDelta(ByVal c1fg As C1.Win.C1FlexGrid.C1FlexGrid, ByVal r As Integer, ByVal c As Integer, ByVal v As Double)
        If v > 0.0 Then
            c1fg.SetCellImage(r, c, Me.imgLtDelta.Images(IMG_LIST_INDEX_UP))
        ElseIf v < 0.0 Then
            c1fg.SetCellImage(r, c, Me.imgLtDelta.Images(IMG_LIST_INDEX_DOWN))
        Else
            c1fg.SetCellImage(r, c, Me.imgLtDelta.Images(IMG_LIST_INDEX_NO_CHANGE))
        End If
    End Sub

    ''' <summary>
    ''' Delegate type through which updateCallback posts updateTeletext to the UI thread.
    ''' </summary>
    Private Delegate Sub _updateTeletext(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String)
    ''' <summary>
    ''' Applies one field update on the UI thread. Fids 300 and 138 are handled in any mode and end
    ''' the call. Other fids are routed by TeletextMode: in "S" mode, updates of TeletextCode fill
    ''' labels and grids by fid range and updates of UnderlyingCode recompute the warrant figures.
    ''' In "T" mode they fill page lines, and in "I" or "" mode they are ignored. Exceptions are
    ''' logged with their inputs.
    ''' </summary>
    Private Sub updateTeletext(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String)
        Dim cRow As Integer = 0, cCol As Integer = 0
        Try
            ' Only the current code and its underlying pass. Updates still queued for a code that
            ' was just released are dropped here, because releaseTeleStock and txtTeleCode_KeyUp
            ' have already replaced both fields.
            If key <> TeletextCode AndAlso key <> UnderlyingCode Then Exit Sub

            ' Fids 300 and 138 come before the mode check because they decide the mode and the row
            ' set. For 300 the key is not compared with TeletextCode, so a status for
            ' UnderlyingCode also runs that case.
            Select Case fid
                Case "300"  'EXCHANGE_ANYSTATS_STCOK_FIELD, just to know the current page and status
                    labTeleText.Text = ""
                    ' Status "S" records the code in the history and restores stock layout: code
                    ' box at ORIGINAL_CODE_LEFT, the page label and broker-list panel hidden,
                    ' every other child shown. It then subscribes the static and dynamic fids.
                    If value.Equals("S") Then
                        TeletextMode = "S"
                        modGlobal.addCodeHistory(key)
                        For Each c As Control In Me.Controls
                            If c Is txtTeleCode Then
                                c.Left = ORIGINAL_CODE_LEFT
                            ElseIf c Is labTeleText OrElse c Is panHLBrokerList Then
                                c.Hide()
                            Else : c.Show()
                            End If
                        Next
                        addRequestedFid(cDCr.request(Me, feeder, key, SEHKFeed_Static_Fids))
                        addRequestedFid(cDCr.request(Me, feeder, key, SEHKFeed_Dynamic_Fids))
                        ' Broker queue fids are subscribed only at the full width of 656 pixels.
                        ' ctlTeletext_SizeChanged adds or releases them when the width changes
                        ' later.
                        If Me.Width = 656 Then
                            addRequestedFid(cDCr.request(Me, feeder, key, SEHKFeed_Broker_Fids))
                        End If
                    ElseIf value.Equals("I") Then
                        ' "I" only sets the mode; the empty "I" branch below then ignores the
                        ' updates that follow.
                        TeletextMode = "I"
                    ElseIf value.Equals("T") Then
                        TeletextMode = "T"
                        modGlobal.addCodeHistory(key)
                        ' Text-page layout: the code box moves to the left edge, labTeleText is
                        ' shown and every other child is hidden.
                        For Each c As Control In Me.Controls
                            If c Is txtTeleCode Then
                                c.Left = 0
                            ElseIf c Is labTeleText Then
                                c.Show()
                            Else : c.Hide()
                            End If
                        Next
                        If Me.Width < 656 Then
                            RaiseEvent NotEnoughSpace()
                        End If
                        ' The page lines arrive as fids 1 to 24 and are handled in the "T" branch
                        ' at the end of this method.
                        addRequestedFid(cDCr.request(Me, feeder, key, SEHKFeed_TEXTPAGE_Fids))
                    Else : TeletextMode = ""
                    End If
                    ' A status update carries nothing to display, so its handling ends here.
                    Exit Sub
                Case "138"   'MI_MERGE_FIELD, for the determine the stock call (call option=warrant) 
                    ' Only the current code's fid 138 changes the rows, so the same fid from the
                    ' underlying cannot flip them. For "C" or "P", the stock-only rows give way to
                    ' the five derivative rows.
                    If key = TeletextCode AndAlso (value = "C" OrElse value = "P") Then  '*** Warrant with related derivatives fields
                        c1fgTeleStatic.Rows(LOT_ROW).Visible = False
                        c1fgTeleStatic.Rows(PE_ROW).Visible = False
                        c1fgTeleStatic.Rows(IRATE_ROW).Visible = False
                        c1fgTeleStatic.Rows(_52HIGH_ROW).Visible = False
                        c1fgTeleStatic.Rows(_52LOW_ROW).Visible = False

                        c1fgTeleStatic.Rows(MATURITY_ROW).Visible = True
                        c1fgTeleStatic.Rows(STRIKE_ROW).Visible = True
                        c1fgTeleStatic.Rows(PREMIUM_ROW).Visible = True
                        c1fgTeleStatic.Rows(IMPLVOL_ROW).Visible = True
                        c1fgTeleStatic.Rows(DELTA_ROW).Visible = True

                        'Perform warrant Details calculation
                        Try
                            ' Warrant details are fetched once per cached code. If field 330 is
                            ' missing, SATSws.GetWarrantDetails is called with the code as an
                            ' Integer, and a non-numeric code throws and is logged below. Reply
                            ' elements 0, 1, 3, 4 and 5 of the "~:~" split are stored as fields 1,
                            ' 330, 331, 332 and 333; element 2 is not used, and element 1 becomes
                            ' UnderlyingCode.
                            If IsNothing(cDCr.getRecord(Nothing, SEHKFeed, key, "330")) Then
                                Dim returnStr As String = SATSws.GetWarrantDetails(CType(key, Integer))
                                ' A reply of one character or less counts as no details, so
                                ' UnderlyingCode stays "" and no derivative figures are computed.
                                If returnStr.Length > 1 Then
                                    Dim returnList As String() = Split(returnStr, "~:~")
                                    cDCr.putRecord(0, SEHKFeed, key, "1", returnList(0))
                                    cDCr.putRecord(0, SEHKFeed, key, "330", returnList(1))
                                    cDCr.putRecord(0, SEHKFeed, key, "331", returnList(3))
                                    cDCr.putRecord(0, SEHKFeed, key, "332", returnList(4))
                                    ' The maturity is parsed with the current culture and stored
                                    ' as MM/dd/yyyy. That is the month/day/year order that the
                                    ' price handlers split on "/".
                                    cDCr.putRecord(0, SEHKFeed, key, "333", Format(Convert.ToDateTime(returnList(5), System.Globalization.DateTimeFormatInfo.CurrentInfo), "MM/dd/yyyy"))
                                    UnderlyingCode = returnList(1)
                                End If
                            Else
                                UnderlyingCode = cDCr.getRecord(Nothing, SEHKFeed, key, "330")
                            End If
                            ' The underlying gets only the essential fids here. Because case 300
                            ' does not check the key, its "S" status then subscribes its static
                            ' and dynamic fids too, which brings in the fid 5 price used by the
                            ' UnderlyingCode branch.
                            addRequestedFid(cDCr.request(Me, SEHKFeed, UnderlyingCode, SEHKFeed_Essential_Fids))
                        Catch ex As Exception
                            writeError("GetWarrantDetails:Warrant - " & ex.Message)
                        End Try
                    ElseIf key = TeletextCode AndAlso value <> "C" AndAlso value <> "P" Then
                        c1fgTeleStatic.Rows(LOT_ROW).Visible = True
                        c1fgTeleStatic.Rows(PE_ROW).Visible = True
                        c1fgTeleStatic.Rows(IRATE_ROW).Visible = True
                        c1fgTeleStatic.Rows(_52HIGH_ROW).Visible = True
                        c1fgTeleStatic.Rows(_52LOW_ROW).Visible = True

                        c1fgTeleStatic.Rows(MATURITY_ROW).Visible = False
                        c1fgTeleStatic.Rows(STRIKE_ROW).Visible = False
                        c1fgTeleStatic.Rows(PREMIUM_ROW).Visible = False
                        c1fgTeleStatic.Rows(IMPLVOL_ROW).Visible = False
                        c1fgTeleStatic.Rows(DELTA_ROW).Visible = False
                    End If
                    Exit Sub
            End Select

            '*** Teletext Page
            If TeletextMode.Equals("S") Then
                ' In stock mode the current code's fields go to the grids; for the underlying,
                ' only fid 5 is used further down.
                If key = TeletextCode Then
                    Select Case fid
                        ' Fids are first split into ranges: 2 to 15 are names and price or volume
                        ' cells, and 16 and above go to the queue, best-price, broker and
                        ' extra-field cells.
                        Case 2 To 15            ', "2", DataDictionary.MKX_ASC_EQUITY_NAME_FIELD
                            Select Case fid
                                Case 2              ', "2", DataDictionary.MKX_ASC_EQUITY_NAME_FIELD
                                    ' Single ampersands are doubled because WinForms labels treat
                                    ' & as a mnemonic prefix. In langCode 0, field 2 is the main
                                    ' name; in other languages it goes to labTeleName2 only when
                                    ' it differs from the main name.
                                    If langCode = 0 Then labTeleName.Text = value.Replace("&", "&&") : Exit Sub
                                    If labTeleName.Text <> value.Replace("&", "&&") Then labTeleName2.Text = value.Replace("&", "&&")
                                Case 3              ', "3", DataDictionary.MKX_ASC_EQUITY_SNAME_TCH_FIELD
                                    ' Field 3 becomes the main name only when langCode is 1, and
                                    ' field 4 only when it is 2. Each clears labTeleName2 if that
                                    ' label held the same text, so a name is not shown twice.
                                    If langCode = 1 Then
                                        labTeleName.Text = value
                                        If labTeleName2.Text = value Then
                                            labTeleName2.Text = ""
                                        End If
                                        Exit Sub
                                    End If
                                Case 4              ', "4", DataDictionary.MKX_ASC_EQUITY_SNAME_GB_FIELD
                                    If langCode = 2 Then
                                        labTeleName.Text = value
                                        If labTeleName2.Text = value Then
                                            labTeleName2.Text = ""
                                        End If
                                        Exit Sub
                                    End If
                                Case 5 To 11        ', "5", DataDictionary.MKX_ACT_LAST_DONE_PRC_FIELD
                                    Select Case fid
                                        Case 5              ', "5", DataDictionary.MKX_ACT_LAST_DONE_PRC_FIELD
                                            ' The last price also refreshes the P/E cell as price
                                            ' divided by the cached EPS (field 323): 50 / 2.5
                                            ' shows "20.00". A zero EPS, or a failed read or
                                            ' conversion, shows "0.00".
                                            c1fgTeleStatic.Item(NOMINAL_ROW, 1) = value
                                            Try
                                                Dim eps As Double = cDCr.getRecord(Nothing, SEHKFeed, TeletextCode, "323") 'Earning Per Share
                                                If eps <> 0 Then  'Prevent the calculation error
                                                    c1fgTeleStatic.Item(PE_ROW, 1) = Format(CDbl(value) / eps, "#,##0.00#")
                                                Else
                                                    c1fgTeleStatic.Item(PE_ROW, 1) = Format(0, "#,##0.00#")
                                                End If
                                            Catch ex As Exception
                                                c1fgTeleStatic.Item(PE_ROW, 1) = Format(0, "#,##0.00#")
                                            End Try

                                            ' The rate cell is cached field 324 divided by the
                                            ' price, shown as a percentage: 1.2 / 50 gives
                                            ' "2.40%". A zero or negative price leaves the cell
                                            ' unchanged, and a conversion failure shows "0.00".
                                            Try
                                                If CDbl(value) > 0.0 Then
                                                    c1fgTeleStatic.Item(IRATE_ROW, 1) = Format(CDbl(cDCr.getRecord(Nothing, SEHKFeed, TeletextCode, "324") / value), "#,##0.00#%")
                                                End If
                                            Catch ex As Exception
                                                c1fgTeleStatic.Item(IRATE_ROW, 1) = Format(0, "#,##0.00#")
                                            End Try

                                            ' Highlights the nominal cell on each price update;
                                            ' tmrHighLight_Elapsed sets it back to Normal.
                                            c1fgTeleStatic.SetCellStyle(NOMINAL_ROW, 1, c1fgTeleStatic.Styles.Highlight)
                                            '*** Derivatives calculation with nominal price [Sort of real-time calculation]
                                            If UnderlyingCode <> "" Then
                                                ' For a call or put, the warrant figures are
                                                ' recomputed from this price and the cached
                                                ' underlying price, using fields stored from
                                                ' GetWarrantDetails or sent by the feed. Any
                                                ' failure, such as a missing field or an unreadable
                                                ' maturity, is swallowed and leaves the previous
                                                ' figures.
                                                Try
                                                    Dim U_nominal As Double = cDCr.getRecord(Nothing, SEHKFeed, UnderlyingCode, "5")
                                                    Dim Ratio As Double = cDCr.getRecord(Nothing, SEHKFeed, UnderlyingCode, "324")
                                                    Dim ExeRate As Double = cDCr.getRecord(Nothing, SEHKFeed, key, "331")
                                                    Dim Strike As Double = cDCr.getRecord(Nothing, SEHKFeed, key, "332")
                                                    Dim Maturity As String = cDCr.getRecord(Nothing, SEHKFeed, key, "333")
                                                    Dim Type As String = cDCr.getRecord(Nothing, SEHKFeed, key, "138")

                                                    ' modDerivatives.ImpVol receives the underlying
                                                    ' price, the underlying's field 324, this price, and
                                                    ' the exercise rate, strike, maturity and type
                                                    ' fields 331, 332, 333 and 138. Delta reuses the
                                                    ' implied volatility it returns.
                                                    Dim ImpVol As Double = modDerivatives.ImpVol(U_nominal, Ratio, CDbl(value), ExeRate, Strike, Maturity, Type)
                                                    Dim Delta As Double = modDerivatives.Delta(U_nominal, Strike, ImpVol, Maturity, Ratio, Type)

                                                    Dim Premium As Double = 0
                                                    ' The call premium is (strike + price × rate −
                                                    ' underlying) / underlying. With strike 100, price
                                                    ' 0.5, rate 10 and underlying 95, that is (100 + 5 −
                                                    ' 95) / 95 ≈ 0.1053, shown as "10.53%". Any type
                                                    ' other than "C" uses (underlying − strike + price ×
                                                    ' rate) / underlying, and a zero underlying price
                                                    ' leaves Premium at 0.
                                                    If U_nominal > 0 Then
                                                        If Type.Equals("C") Then
                                                            Premium = ((Strike + CDbl(value) * ExeRate) - U_nominal) / U_nominal
                                                        Else
                                                            Premium = (U_nominal - Strike + CDbl(value) * ExeRate) / U_nominal
                                                        End If
                                                    End If

                                                    ' The maturity is split on "/" as month/day/year and
                                                    ' shown as dd/MM/yyyy. Fewer than three parts
                                                    ' throws, and the Catch above swallows it.
                                                    Dim m As String() = Split(Maturity, "/")
                                                    Dim MaturityDate As DateTime = New DateTime(CType(m(2), Integer), m(0), m(1))
                                                    c1fgTeleStatic.Item(MATURITY_ROW, 1) = Format(MaturityDate, "dd/MM/yyyy")
                                                    c1fgTeleStatic.Item(STRIKE_ROW, 1) = Strike
                                                    c1fgTeleStatic.Item(PREMIUM_ROW, 1) = FormatNumber(Premium * 100, 2) & "%"
                                                    c1fgTeleStatic.Item(IMPLVOL_ROW, 1) = FormatNumber(ImpVol * 100, 2) & "%"
                                                    c1fgTeleStatic.Item(DELTA_ROW, 1) = FormatNumber(Delta * 100, 2) & "%"
                                                Catch ex As Exception
                                                End Try
                                                ' Price handling ends here whether or not there is
                                                ' an underlying, so nothing below runs for fid 5.
                                                Exit Sub
                                            End If
                                            Exit Sub
                                        Case 6              ', "6"
                                            c1fgTeleStatic.Item(PREVCLOSE_ROW, 1) = value
                                            Exit Sub
                                        Case 7              ', "7", DataDictionary.MKX_ACT_NET_CHG_PRC_FIELD
                                            ' Fid 7 fills CHANGEP_ROW. The % sign is dropped and
                                            ' the text cut to five characters, or to six when the
                                            ' first five read as zero, so tiny changes keep a
                                            ' digit: "-1.234%" becomes "-1.23" and "0.0005%"
                                            ' becomes "0.0005". Text shorter than five characters
                                            ' makes Substring throw, and the outer Catch logs it.
                                            Dim v As String = value.Replace("%", "")
                                            If CDbl(v.Substring(0, 5)) = 0 AndAlso v.Length > 5 Then
                                                v = value.Replace("%", "").Substring(0, 6)
                                            Else
                                                v = value.Replace("%", "").Substring(0, 5)
                                            End If
                                            c1fgTeleStatic.Item(CHANGEP_ROW, 1) = v
                                            ' The arrow follows the sign of the trimmed value, so
                                            ' a change cut down to "0.000" shows the no-change
                                            ' image.
                                            showDelta(c1fgTeleStatic, CHANGEP_ROW, 1, CDbl(v))
                                            Exit Sub
                                        Case 8              ', "8", DataDictionary.MKX_NET_CHG_RATE_FIELD
                                            ' Fid 8 fills CHANGE_ROW with the same cut, but also
                                            ' keeps a sixth character when it is a non-zero digit:
                                            ' "12.345" stays "12.345", while "1.2300" becomes
                                            ' "1.230". A non-numeric sixth character makes CDbl
                                            ' throw, and the outer Catch logs it.
                                            Dim v As String = value.Replace("%", "")
                                            If CDbl(v.Substring(0, 5)) = 0 AndAlso v.Length > 5 Then
                                                v = value.Replace("%", "").Substring(0, 6)
                                            ElseIf v.Length > 5 AndAlso CDbl(v.Substring(5, 1)) <> 0 Then
                                                v = value.Replace("%", "").Substring(0, 6)
                                            Else
                                                v = value.Replace("%", "").Substring(0, 5)
                                            End If
                                            c1fgTeleStatic.Item(CHANGE_ROW, 1) = v
                                            showDelta(c1fgTeleStatic, CHANGE_ROW, 1, CDbl(v))
                                            Exit Sub
                                        Case 9              ', "9", DataDictionary.MKX_OPEN_PRC_FIELD
                                            c1fgTeleStatic.Item(OPEN_ROW, 1) = value
                                            Exit Sub
                                        Case 10             ', "10", DataDictionary.MKX_HIGH_PRC_FIELD
                                            c1fgTeleStatic.Item(HIGH_ROW, 1) = value
                                            Exit Sub
                                        Case 11             ', "11", DataDictionary.MKX_LOW_PRC_FIELD
                                            c1fgTeleStatic.Item(LOW_ROW, 1) = value
                                            Exit Sub
                                    End Select
                                ' Order count, share volume, turnover and lot size are shown
                                ' exactly as sent, without formatting.
                                Case 12 To 15           ', "12", DataDictionary.MKX_TOT_ORD_VOL_FIELD
                                    Select Case fid
                                        Case 12             ', "12", DataDictionary.MKX_TOT_ORD_VOL_FIELD
                                            c1fgTeleStatic.Item(TOORDER_ROW, 1) = value
                                        Case 13             ', "13", DataDictionary.MKX_ACML_VOL_FIELD
                                            c1fgTeleStatic.Item(TOSHARE_ROW, 1) = value
                                        Case 14             ', "14", DataDictionary.MKX_ACML_TURNOVER_FIELD
                                            c1fgTeleStatic.Item(TOMONEY_ROW, 1) = value
                                        Case 15
                                            c1fgTeleStatic.Item(LOT_ROW, 1) = value
                                    End Select
                            End Select
                        ' Fids 16 to 31 fill four rows of c1fgTeleDone in blocks of four: 16-19 go
                        ' to column 0, 20-23 to column 3, 24-27 to column 2 and 28-31 to column 1.
                        ' For example, fid 22 lands in row 2, column 3.
                        Case Is >= 16           ', "16", DataDictionary.MKX_QUE1_VOL_BRK_BID_FIELD
                            If fid < 16 + 4 Then
                                c1fgTeleDone.Item(fid - 16, 0) = value
                            Else
                                If fid < 20 + 4 Then
                                    c1fgTeleDone.Item(fid - 20, 3) = value
                                Else
                                    If fid < 24 + 4 Then
                                        c1fgTeleDone.Item(fid - 24, 2) = value
                                    Else
                                        If fid < 28 + 4 Then
                                            c1fgTeleDone.Item(fid - 28, 1) = value
                                        Else
                                            Select Case fid
                                                ' Best bid (32) and best ask (33) set the clickable
                                                ' price labels. Either one recalculates SPREAD_ROW
                                                ' as cSpd.getDownSpread of the bid and
                                                ' cSpd.getUpSpread of the ask joined by "/", reading
                                                ' the other side from the cDCr cache; any failure
                                                ' leaves the cell as it was.
                                                Case 32 To 33                ', "32", DataDictionary.MKX_BEST_LPRXY_BID_FIELD
                                                    Select Case fid
                                                        Case 32              ', "32", DataDictionary.MKX_BEST_LPRXY_BID_FIELD
                                                            labTeleBestB.Text = value
                                                            Try
                                                                c1fgTeleStatic.Item(SPREAD_ROW, 1) = cSpd.getDownSpread(CType(value, Double)) & "/" & cSpd.getUpSpread(CType(cDCr.getRecord(Nothing, SEHKFeed, key, "33"), Double))
                                                            Catch ex As Exception
                                                            End Try
                                                        Case 33              ', "33", DataDictionary.MKX_BEST_LPRXY_ASK_FIELD
                                                            labTeleBestA.Text = value
                                                            Try
                                                                c1fgTeleStatic.Item(SPREAD_ROW, 1) = cSpd.getDownSpread(cDCr.getRecord(Nothing, SEHKFeed, key, "32")) & "/" & cSpd.getUpSpread(CType(value, Double))
                                                            Catch ex As Exception
                                                            End Try
                                                    End Select
                                                Case Is >= 34                ', "34", DataDictionary.MKX_BEST_LPRXY_BID_VOL_1_FIELD
                                                    ' Fids 34 to 53 fill five rows of c1fgTeleBest in
                                                    ' blocks of five. Fids 34-38 go to column 1 and
                                                    ' 39-43 to column 3 as "(value)"; 44-48 go to column
                                                    ' 0 and 49-53 to column 2 as plain text. For
                                                    ' example, fid 41 puts "(value)" in row 2, column 3.
                                                    ' Columns 0-1 are the bid side and 2-3 the ask side,
                                                    ' as c1fgTeleBest_Click assumes.
                                                    If fid < 34 + 5 Then
                                                        c1fgTeleBest.Item(fid - 34, 1) = "(" & value & ")"
                                                    Else
                                                        If fid < 39 + 5 Then
                                                            c1fgTeleBest.Item(fid - 39, 3) = "(" & value & ")"
                                                        Else
                                                            If fid < 44 + 5 Then
                                                                c1fgTeleBest.Item(fid - 44, 0) = value
                                                            Else
                                                                If fid < 49 + 5 Then
                                                                    c1fgTeleBest.Item(fid - 49, 2) = value
                                                                Else
                                                                    Select Case fid
                                                                        ' Fids 54 to 133 fill the ten rows under the broker
                                                                        ' grid's header: row = (fid − base) Mod 10 + 1 and
                                                                        ' column = Floor((fid − base) / 10). The base is 54
                                                                        ' for bid columns 0-3; for ask columns 5-8 it is 94,
                                                                        ' with 5 added to the column. For example, fid 67
                                                                        ' goes to row 4, column 1, and fid 112 to row 9,
                                                                        ' column 6.
                                                                        Case 54 To 94 + 39           ', "88", DataDictionary.MKX_BID_EXCHG_1_FIELD
                                                                            Select Case fid
                                                                                Case Is < 54 + 40            ', "88", DataDictionary.MKX_BID_EXCHG_1_FIELD
                                                                                    cRow = (fid - 54) Mod 10 + 1
                                                                                    cCol = Math.Floor((fid - 54) / 10)
                                                                                    c1fgTeleBroker.Item(cRow, cCol) = value
                                                                                Case 94 To 94 + 39   ', "128", DataDictionary.MKX_ASK_EXCHG_1_FIELD
                                                                                    cRow = (fid - 94) Mod 10 + 1
                                                                                    cCol = Math.Floor((fid - 94) / 10) + 5
                                                                                    c1fgTeleBroker.Item(cRow, cCol) = value
                                                                            End Select
                                                                        ' The two free-text fields go to their labels as
                                                                        ' sent, without doubling ampersands.
                                                                        Case 136 To 137 'DataDictionary.MKX_FREE_TXT6_CH_FIELD
                                                                            Select Case fid
                                                                                Case 136             ', "136", DataDictionary.MKX_FREE_TXT6_CH_FIELD
                                                                                    labTeleFreetext1.Text = value
                                                                                Case 137             ', "137", DataDictionary.MKX_FREE_TXT6_CH_FIELD
                                                                                    labTeleFreetext2.Text = value
                                                                            End Select
                                                                        ' The delay flag is matched here so that it changes
                                                                        ' nothing on screen.
                                                                        Case 201             ', "201", DataDictionary.IS_DELAY_IND_FLD

                                                                        Case 321             ', "321", DataDictionary.MKX_52WKS_HIGH_PRC
                                                                            c1fgTeleStatic.Item(_52HIGH_ROW, 1) = value
                                                                        Case 322             ', "322", DataDictionary.MKX_52WKS_LOW_PRC
                                                                            c1fgTeleStatic.Item(_52LOW_ROW, 1) = value
                                                                        ' EPS and rate updates recompute the same P/E and
                                                                        ' rate cells as a price update, reading the cached
                                                                        ' price (field 5). This covers the case where the
                                                                        ' price arrived before them.
                                                                        Case 323             ', "323", DataDictionary.FSX_EPS
                                                                            Try
                                                                                If CDbl(value) <> 0 Then
                                                                                    c1fgTeleStatic.Item(PE_ROW, 1) = Format(CDbl(cDCr.getRecord(Nothing, SEHKFeed, TeletextCode, "5")) / CDbl(value), "#,##0.00#")
                                                                                Else
                                                                                    c1fgTeleStatic.Item(PE_ROW, 1) = Format(0, "#,##0.00#")
                                                                                End If
                                                                            Catch ex As Exception
                                                                                c1fgTeleStatic.Item(PE_ROW, 1) = Format(0, "#,##0.00#")
                                                                            End Try
                                                                        Case 324             ', "324", DataDictionary.FSX_IRATE
                                                                            Try
                                                                                Dim nominal As Double = cDCr.getRecord(Nothing, SEHKFeed, TeletextCode, "5")
                                                                                If nominal > 0 Then
                                                                                    c1fgTeleStatic.Item(IRATE_ROW, 1) = Format(CDbl(CDbl(value) / nominal), "#,##0.00#%")
                                                                                End If
                                                                            Catch ex As Exception
                                                                                c1fgTeleStatic.Item(IRATE_ROW, 1) = Format(0, "#,##0.00#")
                                                                            End Try
                                                                        ' The currency field is shown as sent in the
                                                                        ' CURRENCY row.
                                                                        Case 325
                                                                            c1fgTeleStatic.Item(CURRENCY, 1) = value
                                                                    End Select
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                            End Select
                                        End If
                                    End If
                                End If
                            End If
                    End Select
                ElseIf key = UnderlyingCode Then
                    ' For the underlying, only its price matters, and it drives the same formulas
                    ' as above. Here U_nominal holds the warrant's own cached price and value the
                    ' underlying's price, so the arguments to ImpVol, Delta and the premium line
                    ' up with the TeletextCode branch.
                    Select Case fid
                        Case 5
                            '*** Derivatives calculation with nominal price [Sort of real-time calculation]
                            Try
                                Dim U_nominal As Double = cDCr.getRecord(Nothing, SEHKFeed, TeletextCode, "5")
                                Dim Ratio As Double = cDCr.getRecord(Nothing, SEHKFeed, key, "324")
                                Dim ExeRate As Double = cDCr.getRecord(Nothing, SEHKFeed, TeletextCode, "331")
                                Dim Strike As Double = cDCr.getRecord(Nothing, SEHKFeed, TeletextCode, "332")
                                Dim Maturity As String = cDCr.getRecord(Nothing, SEHKFeed, TeletextCode, "333")
                                Dim Type As String = cDCr.getRecord(Nothing, SEHKFeed, TeletextCode, "138")

                                Dim ImpVol As Double = modDerivatives.ImpVol(CDbl(value), Ratio, U_nominal, ExeRate, Strike, Maturity, Type)
                                Dim Delta As Double = modDerivatives.Delta(CDbl(value), Strike, ImpVol, Maturity, Ratio, Type)

                                Dim Premium As Double = 0
                                If CDbl(value) > 0 Then
                                    If Type.Equals("C") Then
                                        Premium = ((Strike + U_nominal * ExeRate) - CDbl(value)) / CDbl(value)
                                    Else
                                        Premium = (CDbl(value) - Strike + U_nominal * ExeRate) / CDbl(value)
                                    End If
                                End If

                                Dim m As String() = Split(Maturity, "/")
                                Dim MaturityDate As DateTime = New DateTime(CType(m(2), Integer), m(0), m(1))
                                c1fgTeleStatic.Item(MATURITY_ROW, 1) = Format(MaturityDate, "dd/MM/yyyy")
                                c1fgTeleStatic.Item(STRIKE_ROW, 1) = Strike
                                c1fgTeleStatic.Item(PREMIUM_ROW, 1) = FormatNumber(Premium * 100, 2) & "%"
                                c1fgTeleStatic.Item(IMPLVOL_ROW, 1) = FormatNumber(ImpVol * 100, 2) & "%"
                                c1fgTeleStatic.Item(DELTA_ROW, 1) = FormatNumber(Delta * 100, 2) & "%"
                            Catch ex As Exception
                            End Try
                            Exit Sub
                    End Select
                End If
            ElseIf TeletextMode.Equals("I") Then

            ElseIf TeletextMode.Equals("T") Then
                If fid >= 2 Then
                    If fid < 2 + 23 Then
                        teletextPage(fid - 2) = value.Replace("&", "&&")
                        labTeleText.Text = ""   'Make sure the order is correct
                        For i As Integer = 0 To teletextPage.Length - 1
                            labTeleText.Text &= teletextPage(i) & vbCrLf
                        Next
                    End If
                End If
            End If


        Catch ex As Exception
            ' The log line carries the feeder, key, fid and value, plus the last broker-grid row
            ' and column computed, which are 0 unless the failure happened in the broker branch.
            Dim s(8) As String
            s(0) = "UpdateTeletext - " & ex.Message & vbCrLf
            s(1) = feeder & " : key[" & key & "] : fid[" & fid & "] : value[" & value
            s(2) = "] : r[" & cRow & "] : c[" & cCol & "]"

            writeError(String.Join("", s))
        End Try
    End Sub

    ''' <summary>
    ''' Entry point for cDCr updates. It posts the four arguments to updateTeletext with BeginInvoke
    ''' and returns without waiting, so the grids and labels are touched only on the control's own
    ''' thread. A disposed control drops the update, and a failed post is logged.
    ''' </summary>
    Public Sub updateCallback(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String) Implements iRequester.updateCallback
        Try
            If Me.IsDisposed Then Exit Sub
            If IsNothing(Me.Handle) Then Exit Sub
            Dim objArray() As Object = {feeder, key, fid, value}
            Me.BeginInvoke(New _updateTeletext(AddressOf updateTeletext), objArray)
        Catch ex As Exception
            writeError("Teletext:UpdateCallback - " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns to stock layout, releases the current subscriptions and empties the code box, so the
    ''' next Enter loads a fresh code.
    ''' </summary>
    Public Sub clear()
        For Each c As Control In Me.Controls
            If c Is txtTeleCode Then
                c.Left = ORIGINAL_CODE_LEFT
            ElseIf c Is labTeleText OrElse c Is panHLBrokerList Then
                c.Hide()
            Else : c.Show()
            End If
        Next
        releaseTeleStock(TeletextCode)
        txtTeleCode.Text = ""
    End Sub

    ''' <summary>
    ''' Blanks the text and image of every non-fixed cell; fixed rows and columns, which hold the
    ''' captions set in setText, are left alone.
    ''' </summary>
    Private Sub resetC1fg(ByVal c1fg As C1.Win.C1FlexGrid.C1FlexGrid)
        '*** Show the teletext according to selected code
        For r As Integer = c1fg.Rows.Fixed To c1fg.Rows.Count - 1
            For c As Integer = c1fg.Cols.Fixed To c1fg.Cols.Count - 1
                c1fg.Item(r, c) = ""
                c1fg.SetCellImage(r, c, Nothing)
                ' Only the broker grid gets its per-cell style reset here; the other grids keep
                ' their cell styles.
                If c1fg Is c1fgTeleBroker AndAlso c1fg.GetCellStyle(r, c) IsNot c1fg.Styles("Normal") Then
                    'change it back to normal style
                    c1fg.SetCellStyle(r, c, c1fg.Styles("Normal"))
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Blanks the grids and labels and unsubscribes the fids kept in requestedFid for both
    ''' TeletextCode and UnderlyingCode. It then sets TeletextCode to "", so a later Enter on the
    ''' same text loads it again.
    ''' </summary>
    Private Sub releaseTeleStock(ByVal code As String)
        For Each _c As Control In Me.Controls
            Try
                ' Each child is cast to C1FlexGrid; other controls throw InvalidCastException,
                ' which is swallowed, so only the grids are reset.
                resetC1fg(CType(_c, C1.Win.C1FlexGrid.C1FlexGrid))
            Catch ex As Exception
            End Try
        Next
        '*** Release the previous code for the cDataConverter
        If code <> "" Then
            ' The keys are copied before Clear, so one list can be released for both codes and
            ' requestedFid starts empty for the next code.
            Dim releaseList(requestedFid.Keys.Count) As Integer
            requestedFid.Keys.CopyTo(releaseList, 0)
            requestedFid.Clear()
            cDCr.release(Me, SEHKFeed, TeletextCode, releaseList, True)
            If UnderlyingCode <> "" Then cDCr.release(Me, SEHKFeed, UnderlyingCode, releaseList, True)
        End If

        labTeleName.Text = ""
        labTeleName2.Text = ""
        labTeleBestA.Text = ""
        labTeleBestB.Text = ""

        labTeleFreetext1.Text = ""
        labTeleFreetext2.Text = ""
        TeletextCode = ""
    End Sub

    ''' <summary>
    ''' Picking a code from the drop-down list loads it as if Enter were pressed.
    ''' </summary>
    Private Sub txtTeleCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTeleCode.SelectedIndexChanged
        txtTeleCode_KeyUp(sender, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>
    ''' Fills the fid lists, sets the background for the period, sizes the broker grid and hides
    ''' buttons that do not apply. The request calls in txtTeleCode_KeyUp, updateTeletext and
    ''' ctlTeletext_SizeChanged use the arrays filled here.
    ''' </summary>
    Private Sub ctlTeletext_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '=========================== Initialize SEHKFeed Fids =========================================
        '*** Essential Fids
        SEHKFeed_Essential_Fids(0) = 300 'EXCHANGE_ANYSTATS_STCOK_FIELD
        SEHKFeed_Essential_Fids(1) = 138 'MI_MERGE_FIELD
        SEHKFeed_Essential_Fids(2) = 200 'SS_STATUS_CODE_IND
        SEHKFeed_Essential_Fids(3) = 201 'IS_DELAY_IND_FLD

        '*** Static Part Fids
        SEHKFeed_Static_Fids(0) = 1      'EXCHANGECODE_ANYSTATS_STCOK_FIELD
        SEHKFeed_Static_Fids(1) = 2      'MKX_ASC_EQUITY_NAME_FIELD    
        SEHKFeed_Static_Fids(2) = 3      'MKX_ASC_EQUITY_SNAME_TCH_FIELD
        SEHKFeed_Static_Fids(3) = 4      'MKX_ASC_EQUITY_SNAME_GB_FIELD
        SEHKFeed_Static_Fids(4) = 6      'Prev Close
        SEHKFeed_Static_Fids(5) = 15     'LOT SIZE
        SEHKFeed_Static_Fids(6) = 136    'Tele free text
        SEHKFeed_Static_Fids(7) = 136 + 1    'Tele free text 2
        SEHKFeed_Static_Fids(8) = 321    '52 weeks high price
        SEHKFeed_Static_Fids(9) = 322    '52 weeks low price

        SEHKFeed_Static_Fids(10) = 323 'EPS (earning per share only for equity, not for warrants), adjusted 22/02/2007
        SEHKFeed_Static_Fids(11) = 324    'Interest Rate
        SEHKFeed_Static_Fids(12) = 325     'Exchange rate denominated (related contract currency)

        '*** Dynamic Part Fids
        SEHKFeed_Dynamic_Fids(0) = 5    'Last done price
        SEHKFeed_Dynamic_Fids(1) = 7    'Net change pct
        SEHKFeed_Dynamic_Fids(2) = 8    'Net change rate
        SEHKFeed_Dynamic_Fids(3) = 9    'Open
        SEHKFeed_Dynamic_Fids(4) = 10   'High
        SEHKFeed_Dynamic_Fids(5) = 11   'Low
        SEHKFeed_Dynamic_Fids(6) = 12   '*** Total Order
        SEHKFeed_Dynamic_Fids(7) = 13   '*** Total share
        SEHKFeed_Dynamic_Fids(8) = 14   'Total money
        ' Fids 16-31 go into elements 9-24 in four blocks of four, matching the block routing to
        ' c1fgTeleDone in updateTeletext.
        For i As Integer = 0 To 3
            SEHKFeed_Dynamic_Fids(9 + i) = 16 + i  '*** Order Volume
            SEHKFeed_Dynamic_Fids(13 + i) = 20 + i '*** Order Broker
            SEHKFeed_Dynamic_Fids(17 + i) = 24 + i '*** Order Exchange
            SEHKFeed_Dynamic_Fids(21 + i) = 28 + i '*** Order Quantity
        Next
        SEHKFeed_Dynamic_Fids(25) = 32   '*** Order (Best Bid) for Broker Price
        SEHKFeed_Dynamic_Fids(26) = 33   '*** Order (Best Offer) for Broker Price
        ' Fids 34-53 go into elements 27-46 in four blocks of five, matching the routing to
        ' c1fgTeleBest.
        For i As Integer = 0 To 4
            SEHKFeed_Dynamic_Fids(27 + i) = 34 + i '*** Order bid Shares for Broker Price
            SEHKFeed_Dynamic_Fids(32 + i) = 39 + i '*** Order ask Shares for Broker Price
            SEHKFeed_Dynamic_Fids(37 + i) = 44 + i '*** Order bid Broker ID for Broker Price
            SEHKFeed_Dynamic_Fids(42 + i) = 49 + i '*** Order ask Broker ID for Broker Price
        Next

        '*** Broker Fids
        For i As Integer = 0 To 39
            ' Elements 0-39 hold bid fids 54-93 and elements 40-79 hold ask fids 94-133: the 4 ×
            ' 10 cells per side of c1fgTeleBroker.
            SEHKFeed_Broker_Fids(i) = 54 + i      '*** Broker ID
            SEHKFeed_Broker_Fids(40 + i) = 94 + i '*** Broker ID
        Next

        '*** TeletextPage
        For i As Integer = 0 To 23
            ' Page lines are fids 1 to 24, one per element.
            SEHKFeed_TEXTPAGE_Fids(i) = i + 1
        Next


        ' The background follows periodType. Right after this, ORIGINAL_CODE_LEFT is taken from
        ' txtTeleCode's designer position, so stock layout returns the box to where it was
        ' designed.
        If periodType = 1 Then Me.BackColor = COLOR_EXTEND Else Me.BackColor = COLOR_NORMAL
        '=================================================================================================
        'teletext width=656 , height=304
        'price labtel left = 218, width=82
        ORIGINAL_CODE_LEFT = txtTeleCode.Left

        ' The eight broker columns share the grid width less 10 pixels, and column 4 keeps its own
        ' width as the gap between sides. A 330-pixel grid, for example, gives (330 − 10) / 8 =
        ' 40-pixel columns.
        For c As Integer = 0 To 3
            c1fgTeleBroker.Cols(c).Width = (c1fgTeleBroker.Width - 10) / 8
            c1fgTeleBroker.Cols(c + 5).Width = (c1fgTeleBroker.Width - 10) / 8
        Next

        ' Eleven rows of equal height: the merged header plus the ten queue rows.
        For r As Integer = 0 To 10
            c1fgTeleBroker.Rows(r).Height = c1fgTeleBroker.Height / 11
        Next

        ' The grey-market button goes for periodType 1 or userType 1. periodType 1 also hides and
        ' disables the chart, news, option, unit-trust, foreign-stock and spreadsheet buttons.
        If periodType = 1 Or userType = 1 Then
            btnGreyMarket.Visible = False
            btnGreyMarket.Enabled = False
        End If

        If periodType = 1 Then
            btnChart.Visible = False
            btnChart.Enabled = False
            btnNews.Visible = False
            btnNews.Enabled = False
            btnStockOption.Visible = False
            btnStockOption.Enabled = False
            btnUnitTrust.Visible = False
            btnUnitTrust.Enabled = False
            btnForeignStock.Visible = False
            btnForeignStock.Enabled = False
            btnExcelRT.Visible = False
            btnExcelRT.Enabled = False
            btnExcelRT.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Clicking a best-price label raises PriceClicked with that price; an empty or non-numeric
    ''' label fails the conversion and nothing is raised.
    ''' </summary>
    Private Sub labTeleBestB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labTeleBestB.Click
        Try
            RaiseEvent PriceClicked(TeletextCode, labTeleBestB.Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub labTeleBestA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labTeleBestA.Click
        Try
            RaiseEvent PriceClicked(TeletextCode, labTeleBestA.Text)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A single-cell click picks a price n steps from the best price, where n is the row. Bid
    ''' columns (0-1) step down from labTeleBestB by cSpd.getDownSpread of the running price; ask
    ''' columns (2-3) step up from labTeleBestA by cSpd.getUpSpread. Row 0 gives the best price
    ''' itself, and row 2 applies two steps. Multi-cell selections and conversion failures raise
    ''' nothing.
    ''' </summary>
    Private Sub c1fgTeleBest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgTeleBest.Click
        Try
            If c1fgTeleBest.Selection.LeftCol <> c1fgTeleBest.Selection.RightCol Then Exit Sub
            If c1fgTeleBest.Selection.TopRow <> c1fgTeleBest.Selection.BottomRow Then Exit Sub
            If c1fgTeleBest.Selection.LeftCol <= 1 Then
                Dim selectedOrderPrice As Double = CType(labTeleBestB.Text, Double)
                For i As Integer = 0 To c1fgTeleBest.Selection.TopRow - 1
                    selectedOrderPrice = selectedOrderPrice - cSpd.getDownSpread(selectedOrderPrice)
                Next
                RaiseEvent PriceClicked(TeletextCode, selectedOrderPrice)
            ElseIf c1fgTeleBest.Selection.LeftCol >= 2 Then
                Dim selectedOrderPrice As Double = CType(labTeleBestA.Text, Double)
                For i As Integer = 0 To c1fgTeleBest.Selection.TopRow - 1
                    selectedOrderPrice = selectedOrderPrice + cSpd.getUpSpread(selectedOrderPrice)
                Next
                RaiseEvent PriceClicked(TeletextCode, selectedOrderPrice)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the broker subscription in step with the width: at 656 pixels the broker fids are
    ''' requested, and at any other width they are released, for the current code only.
    ''' </summary>
    Private Sub ctlTeletext_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        If TeletextCode = "" Then Exit Sub
        If Me.Width = 656 Then
            addRequestedFid(cDCr.request(Me, SEHKFeed, TeletextCode, SEHKFeed_Broker_Fids))
        Else
            cDCr.release(Me, SEHKFeed, TeletextCode, SEHKFeed_Broker_Fids, True)
        End If


    End Sub

    ''' <summary>
    ''' Shows the hovered broker cell's English name for langCode 0 and its Chinese name otherwise.
    ''' An empty cell or unknown broker fails inside the Try and leaves the tooltip as it was.
    ''' </summary>
    Private Sub c1fgTeleBroker_MouseHoverCell(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgTeleBroker.MouseHoverCell
        Try
            If langCode = 0 Then
                ToolTip1.SetToolTip(c1fgTeleBroker, cBkr.getBroker(CType(c1fgTeleBroker.Item(c1fgTeleBroker.MouseRow, c1fgTeleBroker.MouseCol), String)).EngName)
            Else
                ToolTip1.SetToolTip(c1fgTeleBroker, cBkr.getBroker(CType(c1fgTeleBroker.Item(c1fgTeleBroker.MouseRow, c1fgTeleBroker.MouseCol), String)).ChiName)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows as a tooltip the same stepped price that c1fgTeleBest_Click would send for the hovered
    ''' cell, formatted with two or three decimals.
    ''' </summary>
    Private Sub c1fgTeleBest_MouseHoverCell(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgTeleBest.MouseHoverCell
        Try
            If c1fgTeleBest.MouseCol <= 1 Then
                Dim selectedOrderPrice As Double = CType(labTeleBestB.Text, Double)
                For i As Integer = 0 To c1fgTeleBest.MouseRow - 1
                    selectedOrderPrice = selectedOrderPrice - cSpd.getDownSpread(selectedOrderPrice)
                Next
                ToolTip1.SetToolTip(sender, Format(selectedOrderPrice, "#,##0.00#"))
            ElseIf c1fgTeleBest.MouseCol >= 2 Then
                Dim selectedOrderPrice As Double = CType(labTeleBestA.Text, Double)
                For i As Integer = 0 To c1fgTeleBest.MouseRow - 1
                    selectedOrderPrice = selectedOrderPrice + cSpd.getUpSpread(selectedOrderPrice)
                Next
                ToolTip1.SetToolTip(sender, Format(selectedOrderPrice, "#,##0.00#"))
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Numeric-keypad + and − step the code by one and load it at once; "5" with + loads "6". Text
    ''' that is not an integer counts as 0, so + gives "1".
    ''' </summary>
    Private Sub txtTeleCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTeleCode.KeyDown

        Dim stockCode As Integer = 0
        Try
            stockCode = CInt(txtTeleCode.Text)
        Catch ex As Exception
        End Try

        If e.KeyCode = Keys.Add Then
            txtTeleCode.Text = CStr(stockCode + 1)
            txtTeleCode_KeyUp(sender, New System.Windows.Forms.KeyEventArgs(Keys.Enter))

        ElseIf e.KeyCode = Keys.Subtract Then
            txtTeleCode.Text = CStr(stockCode - 1)
            txtTeleCode_KeyUp(sender, New System.Windows.Forms.KeyEventArgs(Keys.Enter))

        End If
    End Sub

    ''' <summary>
    ''' Enter, + and − are marked handled so they do not end up in the box text; KeyDown and KeyUp
    ''' act on those keys.
    ''' </summary>
    Private Sub txtTeleCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTeleCode.KeyPress
        If e.KeyChar = Chr(Keys.Return) OrElse CStr(e.KeyChar) = "+" OrElse CStr(e.KeyChar) = "-" Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Enter loads the typed code. setCode, KeyDown and the drop-down selection also come through
    ''' here by passing a synthetic Enter.
    ''' </summary>
    Private Sub txtTeleCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTeleCode.KeyUp
        If e.KeyCode <> Keys.Enter Then Exit Sub

        ' Enter on the code already shown loads nothing. For a call or put it swaps between the
        ' stock rows and the derivative rows, using LOT_ROW's visibility as the current state.
        If TeletextCode.Equals(txtTeleCode.Text) Then
            txtTeleCode.SelectAll()

            If UnderlyingCode <> "" Then  '*** Films are in the New Issue or Warrant teletext, change back
                If c1fgTeleStatic.Rows(LOT_ROW).Visible = False Then
                    c1fgTeleStatic.Rows(LOT_ROW).Visible = True
                    c1fgTeleStatic.Rows(PE_ROW).Visible = True
                    c1fgTeleStatic.Rows(IRATE_ROW).Visible = True
                    c1fgTeleStatic.Rows(_52HIGH_ROW).Visible = True
                    c1fgTeleStatic.Rows(_52LOW_ROW).Visible = True
                    c1fgTeleStatic.Rows(MATURITY_ROW).Visible = False
                    c1fgTeleStatic.Rows(STRIKE_ROW).Visible = False
                    c1fgTeleStatic.Rows(PREMIUM_ROW).Visible = False
                    c1fgTeleStatic.Rows(IMPLVOL_ROW).Visible = False
                    c1fgTeleStatic.Rows(DELTA_ROW).Visible = False
                Else
                    c1fgTeleStatic.Rows(LOT_ROW).Visible = False
                    c1fgTeleStatic.Rows(PE_ROW).Visible = False
                    c1fgTeleStatic.Rows(IRATE_ROW).Visible = False
                    c1fgTeleStatic.Rows(_52HIGH_ROW).Visible = False
                    c1fgTeleStatic.Rows(_52LOW_ROW).Visible = False
                    c1fgTeleStatic.Rows(MATURITY_ROW).Visible = True
                    c1fgTeleStatic.Rows(STRIKE_ROW).Visible = True
                    c1fgTeleStatic.Rows(PREMIUM_ROW).Visible = True
                    c1fgTeleStatic.Rows(IMPLVOL_ROW).Visible = True
                    c1fgTeleStatic.Rows(DELTA_ROW).Visible = True
                End If
            End If

            Exit Sub
        End If

        ' Only a code with recorded subscriptions is released, so the first Enter after Load skips
        ' this.
        If requestedFid.Count > 0 Then releaseTeleStock(TeletextCode)

        ' UnderlyingCode is cleared before the new code is set, so the filter in updateTeletext
        ' drops further updates of the old underlying, and fid 138 of the new code decides afresh.
        UnderlyingCode = ""
        TeletextCode = txtTeleCode.Text
        ' Only the essential fids are requested here; the status (300) and type (138) updates they
        ' bring back trigger the remaining requests.
        addRequestedFid(cDCr.request(Me, SEHKFeed, TeletextCode, SEHKFeed_Essential_Fids))

        txtTeleCode.SelectAll()
        RaiseEvent StockChanged(TeletextCode)
    End Sub

    ''' <summary>
    ''' Focusing the control puts the caret in the code box, ready for a new code.
    ''' </summary>
    Public Overloads Sub Focus()
        txtTeleCode.Focus()
    End Sub

    ''' <summary>
    ''' Picks a style for each broker-grid cell as it is drawn; header rows are skipped. Codes found
    ''' in the shared highlight array get its highlight style, numeric or empty text gets Normal,
    ''' and any other text gets the "Spread" style.
    ''' </summary>
    Private Sub c1fgTeleBroker_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles c1fgTeleBroker.OwnerDrawCell
        Try
            Dim c1fg As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            If e.Row < c1fg.Rows.Fixed Then Exit Sub
            Dim str As String = c1fg.Item(e.Row, e.Col)
            If Array.IndexOf(cyrirelBrokers, str) <> -1 Then
                e.Style = c1fg.Styles("CyrirelBroker")
            Else
                If IsNumeric(str) OrElse str = "" Then
                    e.Style = c1fg.Styles.Normal
                Else
                    e.Style = c1fg.Styles("Spread")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The editor list is emptied first. A right click then refills it with the non-empty entries
    ''' of the highlight array, one per row, and toggles the editor panel.
    ''' </summary>
    Private Sub c1fgTeleBroker_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c1fgTeleBroker.MouseUp
        c1fgHLBrokerList.Rows.Count = 0

        If e.Button = Windows.Forms.MouseButtons.Right Then

            For idx As Integer = 0 To cyrirelBrokers.Length - 1
                If cyrirelBrokers(idx) <> "" Then
                    c1fgHLBrokerList.Rows.Insert(c1fgHLBrokerList.Rows.Count)
                    c1fgHLBrokerList.Clear(C1.Win.C1FlexGrid.ClearFlags.Content, c1fgHLBrokerList.Rows.Count - 1, 0)
                    c1fgHLBrokerList.Item(c1fgHLBrokerList.Rows.Count - 1, 0) = cyrirelBrokers(idx)
                End If
            Next

            panHLBrokerList.Visible = Not panHLBrokerList.Visible

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the highlight array from the editor rows. ReDim without Preserve happens only when
    ''' the row count differs, and each row is rewritten below either way. An entry is stored as its
    ''' integer text, so "0012" becomes "12", and anything unreadable becomes "".
    ''' </summary>
    Private Sub btnConfirm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        If c1fgHLBrokerList.Rows.Count <> cyrirelBrokers.Length Then
            ReDim cyrirelBrokers(c1fgHLBrokerList.Rows.Count - 1)
        End If
        For i As Integer = 0 To c1fgHLBrokerList.Rows.Count - 1
            Try
                Dim broker As Integer = CType(c1fgHLBrokerList.Item(i, 0), Integer)
                cyrirelBrokers(i) = CStr(broker)
            Catch ex As Exception
                cyrirelBrokers(i) = ""
            End Try
        Next
        panHLBrokerList.Hide()
        ' Repainting makes OwnerDrawCell apply the new highlight styles to the broker grid at
        ' once.
        Refresh()
    End Sub

    ''' <summary>
    ''' Closes the editor without touching the array; the next right click rebuilds the rows from
    ''' the array.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        panHLBrokerList.Hide()
    End Sub

    ''' <summary>
    ''' Mouse-up on the control's background, and on the free-text and page labels below, sends
    ''' focus back to the code box, so typing a new code needs no extra click.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        txtTeleCode.Focus()
    End Sub

    Private Sub labTeleFreetext1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labTeleFreetext1.MouseUp
        txtTeleCode.Focus()
    End Sub

    Private Sub labTeleFreetext2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labTeleFreetext2.MouseUp
        txtTeleCode.Focus()
    End Sub

    Private Sub labTeleText_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labTeleText.MouseUp
        txtTeleCode.Focus()
    End Sub


    ''' <summary>
    ''' Undoes the Highlight style that each fid 5 update puts on the nominal cell.
    ''' </summary>
    Private Sub tmrHighLight_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmrHighLight.Elapsed
        c1fgTeleStatic.SetCellStyle(NOMINAL_ROW, 1, c1fgTeleStatic.Styles.Normal)
    End Sub

    ''' <summary>
    ''' Clicking a row below SPREAD_ROW on a call or put swaps the two row groups, the same swap
    ''' that Enter on the same code performs.
    ''' </summary>
    Private Sub c1fgTeleStatic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1fgTeleStatic.Click
        If c1fgTeleStatic.RowSel > SPREAD_ROW AndAlso UnderlyingCode <> "" Then  '*** Films are in the New Issue or Warrant teletext, change back
            If c1fgTeleStatic.Rows(LOT_ROW).Visible = False Then
                c1fgTeleStatic.Rows(LOT_ROW).Visible = True
                c1fgTeleStatic.Rows(PE_ROW).Visible = True
                c1fgTeleStatic.Rows(IRATE_ROW).Visible = True
                c1fgTeleStatic.Rows(_52HIGH_ROW).Visible = True
                c1fgTeleStatic.Rows(_52LOW_ROW).Visible = True

                c1fgTeleStatic.Rows(MATURITY_ROW).Visible = False
                c1fgTeleStatic.Rows(STRIKE_ROW).Visible = False
                c1fgTeleStatic.Rows(PREMIUM_ROW).Visible = False
                c1fgTeleStatic.Rows(IMPLVOL_ROW).Visible = False
                c1fgTeleStatic.Rows(DELTA_ROW).Visible = False

            Else
                c1fgTeleStatic.Rows(LOT_ROW).Visible = False
                c1fgTeleStatic.Rows(PE_ROW).Visible = False
                c1fgTeleStatic.Rows(IRATE_ROW).Visible = False
                c1fgTeleStatic.Rows(_52HIGH_ROW).Visible = False
                c1fgTeleStatic.Rows(_52LOW_ROW).Visible = False

                c1fgTeleStatic.Rows(MATURITY_ROW).Visible = True
                c1fgTeleStatic.Rows(STRIKE_ROW).Visible = True
                c1fgTeleStatic.Rows(PREMIUM_ROW).Visible = True
                c1fgTeleStatic.Rows(IMPLVOL_ROW).Visible = True
                c1fgTeleStatic.Rows(DELTA_ROW).Visible = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Adds a blank editor row; btnConfirm turns rows left blank or non-numeric into "".
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim r As C1.Win.C1FlexGrid.Row = c1fgHLBrokerList.Rows.Add()
    End Sub

    ''' <summary>
    ''' Removes the selected editor row; a selection beyond the last row is ignored, and other
    ''' failures are logged.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If c1fgHLBrokerList.RowSel >= c1fgHLBrokerList.Rows.Count Then Exit Sub
        Try
            c1fgHLBrokerList.Rows.Remove(c1fgHLBrokerList.RowSel)
        Catch ex As Exception
            writeError("btnRemove_Click - " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a program from the application folder, passing userID and
    ''' SATSws.GetEncryptStr(userID) joined by "~:~".
    ''' </summary>
    Private Sub btnGreyMarket_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGreyMarket.Click
        Dim p As New Process()
        p.StartInfo.RedirectStandardOutput = False
        p.StartInfo.UseShellExecute = True
        p.Start(IO.Path.Combine(Application.StartupPath, "PELDEVIO.NET.exe"), userID & "~:~" & SATSws.GetEncryptStr(userID))
        p.Dispose()
    End Sub

    ''' <summary>
    ''' Starts another program from the application folder with userID, its encrypted form, langCode
    ''' and TeletextCode joined by "~:~".
    ''' </summary>
    Private Sub btnStockOption_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStockOption.Click
        Dim p As New Process()
        Dim tvo As String = Application.StartupPath & "\OATS.exe"
        Dim Args As String = userID & "~:~" & SATSws.GetEncryptStr(userID) & "~:~" & langCode & "~:~" & TeletextCode
        p.StartInfo.RedirectStandardOutput = False
        p.StartInfo.UseShellExecute = True
        p.Start(tvo, Args)
        p.Dispose()

    End Sub

    Private Sub btnNews_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNews.Click
        ShowNews()
    End Sub

    Private Sub btnChart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChart.Click
        ShowCharts()
    End Sub

    ''' <summary>
    ''' Opens a 700 × 600 browser window through COM automation with the news page for TeletextCode
    ''' and userID. The language tag follows langCode 0, 1, or any other value.
    ''' </summary>
    Public Sub ShowNews(Optional ByVal absolute As Boolean = False)
        Dim ie As SHDocVw.InternetExplorer = CType(CreateObject("InternetExplorer.Application"), SHDocVw.InternetExplorer)

        If langCode = 0 Then
            ie.Navigate2("http://research.quotes.example/page/htm/DJNews/AccChecking.asp?stock_code=" & TeletextCode & "&loc=HK&lang=EN&location=ATS&did=" & userID & "&method=PELDEVIO")
        ElseIf langCode = 1 Then
            ie.Navigate2("http://research.quotes.example/page/htm/DJNews/AccChecking.asp?stock_code=" & TeletextCode & "&loc=HK&lang=ZH&location=ATS&did=" & userID & "&method=PELDEVIO")
        Else
            ie.Navigate2("http://research.quotes.example/page/htm/DJNews/AccChecking.asp?stock_code=" & TeletextCode & "&loc=HK&lang=GB&location=ATS&did=" & userID & "&method=PELDEVIO")
        End If

        ie.Resizable = True
        ie.Width = 700
        ie.Height = 600
        ie.ToolBar = 0
        ie.Visible = True
    End Sub

    ''' <summary>
    ''' Opens an 800 × 600 browser window with the chart for TeletextCode, falling back to code "5"
    ''' when no code is loaded.
    ''' </summary>
    Public Sub ShowCharts(Optional ByVal absolute As Boolean = False)
        Dim chartCode As String = TeletextCode
        If chartCode = "" Then chartCode = "5"
        Dim ie As SHDocVw.InternetExplorer = CType(CreateObject("InternetExplorer.Application"), SHDocVw.InternetExplorer)
        ie.Navigate2("http://www.quotes.example/FlashChart/stock.html?code=" & chartCode & "&color=white")
        ie.Resizable = True
        ie.Width = 800
        ie.Height = 600
        ie.ToolBar = 0
        ie.Visible = True
    End Sub

    ''' <summary>
    ''' Launches a spreadsheet add-on: first from the folder in its App Paths registry entry, then
    ''' from a fixed Program Files folder, each time passing "-o", a fixed tag and userID. If both
    ''' attempts fail, an advertisement form is shown. The wait cursor set here is put back in
    ''' Finally.
    ''' </summary>
    Private Sub btnExcelRT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcelRT.Click
        Try
            Dim bLaunchCompleted As Boolean = False

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Dim InstallPath As String
            Dim Keyreg As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\Excel RealTime.exe")
            If Not IsNothing(Keyreg) Then
                InstallPath = Keyreg.GetValue("Path") & "\" & "Launcher.exe"

                Try
                    Dim tvo As New Process()
                    tvo.StartInfo.RedirectStandardOutput = False
                    tvo.StartInfo.UseShellExecute = True
                    tvo.StartInfo.WorkingDirectory = Keyreg.GetValue("Path") & "\"
                    tvo.Start(InstallPath, "-o PELDEVIO " & userID)
                    tvo.Dispose()
                    bLaunchCompleted = True
                Catch ex As Exception
                    bLaunchCompleted = False
                End Try
                Keyreg.Close()

            End If

            If bLaunchCompleted = False Then
                Try
                    InstallPath = "C:" & "\Program Files\Cyrirel Securities\Excel RealTime\" & "Launcher.exe"

                    Dim tvo As New Process()
                    tvo.StartInfo.RedirectStandardOutput = False
                    tvo.StartInfo.UseShellExecute = True
                    tvo.StartInfo.WorkingDirectory = "C:" & "\Program Files\Cyrirel Securities\Excel RealTime\"
                    tvo.Start(InstallPath, "-o PELDEVIO " & userID)
                    tvo.Dispose()

                    bLaunchCompleted = True
                Catch ex As Exception
                    bLaunchCompleted = False
                End Try
            End If

            ' Reached only when neither launch succeeded; the form's owner is fFull when
            ' displayType is 0 and fSimple otherwise.
            If bLaunchCompleted = False Then
                Dim AdForm As frmAdvertisement = New frmAdvertisement
                If displayType = 0 Then
                    AdForm.Owner = fFull
                Else
                    AdForm.Owner = fSimple
                End If

                AdForm.Show()
                AdForm.TopMost = False
            End If

        Catch ex As Exception
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens a 1150 × 800 browser window with userID and encryptPassword in the query; langCode 1
    ''' and 2 open the same page.
    ''' </summary>
    Private Sub btnForeignStock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnForeignStock.Click
        Dim ie As SHDocVw.InternetExplorer = CType(CreateObject("InternetExplorer.Application"), SHDocVw.InternetExplorer)

        If langCode = 0 Then
            ie.Navigate2("https://www.trading.example/NewPortal/Fostock/SA/fs_EN/index.asp?userid=" & userID & "&password=" & encryptPassword)
        ElseIf langCode = 1 Then
            ie.Navigate2("https://www.trading.example/NewPortal/Fostock/SA/fs_ZH/index.asp?userid=" & userID & "&password=" & encryptPassword)
        Else
            ie.Navigate2("https://www.trading.example/NewPortal/Fostock/SA/fs_ZH/index.asp?userid=" & userID & "&password=" & encryptPassword)
        End If

        ie.Resizable = True
        ie.Width = 1150
        ie.Height = 800
        ie.ToolBar = 0
        ie.Visible = True
    End Sub

    ''' <summary>
    ''' Opens a fixed-size 900 × 700 browser window without an address bar, with one page for
    ''' langCode 0, one for 1 and one for any other value.
    ''' </summary>
    Private Sub btnUnitTrust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnitTrust.Click
        Dim ie As SHDocVw.InternetExplorer = CType(CreateObject("InternetExplorer.Application"), SHDocVw.InternetExplorer)

        If langCode = 0 Then
            ie.Navigate2("https://www.trading.example/NewPortal/UnitTrust_PELDEVIO_NET/EN/index.asp?userid=" & userID & "&password=" & encryptPassword)
        ElseIf langCode = 1 Then
            ie.Navigate2("https://www.trading.example/NewPortal/UnitTrust_PELDEVIO_NET/ZH/index.asp?userid=" & userID & "&password=" & encryptPassword)
        Else
            ie.Navigate2("https://www.trading.example/NewPortal/UnitTrust_PELDEVIO_NET/GB/index.asp?userid=" & userID & "&password=" & encryptPassword)
        End If

        ie.Resizable = False
        ie.AddressBar = False
        ie.Width = 900
        ie.Height = 700
        ie.ToolBar = 0
        ie.Visible = True
    End Sub

    ''' <summary>
    ''' Each MouseMove sets the button's tooltip from the label array for the current langCode, so a
    ''' language change shows on the next hover.
    ''' </summary>
    Private Sub btnUnitTrust_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnUnitTrust.MouseMove
        ToolTip1.SetToolTip(btnUnitTrust, lUnitTrust(langCode))
    End Sub

    Private Sub btnForeignStock_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnForeignStock.MouseMove
        ToolTip1.SetToolTip(btnForeignStock, lFStock(langCode))
    End Sub

    Private Sub btnStockOption_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnStockOption.MouseMove
        ToolTip1.SetToolTip(btnStockOption, lstockOption(langCode))
    End Sub

    Private Sub btnNews_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnNews.MouseMove
        ToolTip1.SetToolTip(btnNews, ltabNews(langCode))
    End Sub

    Private Sub btnChart_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnChart.MouseMove
        ToolTip1.SetToolTip(btnChart, ltabChart(langCode))
    End Sub

    Private Sub btnExcelRT_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnExcelRT.MouseMove
        ToolTip1.SetToolTip(btnExcelRT, lExcelRT(langCode))
    End Sub

    Private Sub btnGreyMarket_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnGreyMarket.MouseMove
        ToolTip1.SetToolTip(btnGreyMarket, lcyrirelMart(langCode))
    End Sub

End Class
