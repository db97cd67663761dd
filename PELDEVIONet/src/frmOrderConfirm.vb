' Shows an order for a last look before it is stored or sent, and holds the flags the user sets on
' it. Show, Show1 and Show2 each fill the fields and labels through a matching setContent method
' (operating account, a given account code, or an SBL order) and only then make the form visible.
' The confirm handler then reads those same fields. The DSI and short-sell check boxes are kept
' apart by their CheckedChanged handlers, which also set the DSI and ShortSell strings sent with
' the order. Every close is cancelled and the form is only hidden, so one instance is reused and
' each Show call must reset what the previous order left behind.
Imports PELDEVIO.Net.WebServ

Public Class frmOrderConfirm
    Implements iSetText

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandler btnConfirm.Click, AddressOf btnConfirm_Click
    End Sub

#End Region

    ''' <summary>
    ''' Order side: "B" is a bid, and setText and the setContent methods treat any other value as an
    ''' ask.
    ''' </summary>
    Dim side As String = ""
    Dim Accode As String = ""
    Dim Stkcode As String = ""
    Dim Type As String = ""
    ''' <summary>
    ''' Qty and Price are parsed with commas removed; for a market order Price stays 0, and the last
    ''' price is fetched only for the trade-limit test.
    ''' </summary>
    Dim Qty As Long = 0
    Dim Price As Double = 0
    Dim AECode As String = ""
    Dim Inputer As String = ""
    ''' <summary>
    ''' DSI flag sent with the order: "F" by default, "T" once the DSI agreement is accepted, and
    ''' "B" for the "B" and "N" kinds in Show2.
    ''' </summary>
    Dim DSI As String = "F"
    ''' <summary>
    ''' Mirrors cbShortSell.Checked as "Y" or "N" through cbShortSell_CheckedChanged.
    ''' </summary>
    Dim ShortSell As String = "N"
    ''' <summary>
    ''' AllOrNothing, OddLot and ConfirmFlag are not changed in this class and reach submitOrder
    ''' with these values.
    ''' </summary>
    Dim AllOrNothing As String = "N"
    Dim OddLot As String = "N"
    Dim ConfirmFlag As String = "B"
    ''' <summary>
    ''' When True, the confirm button only adds the order to cSOrd and nothing is submitted.
    ''' </summary>
    Dim isStoredOrder As Boolean = False
    ''' <summary>
    ''' Receives OrderSubmitCallback when a confirm runs to its end.
    ''' </summary>
    Dim orderInputer As iOrderInputer
    ''' <summary>
    ''' The SBL order type Show2 was given ("S", "B" or "N"); "" for an order opened with Show or Show1.
    ''' </summary>
    Dim SBLOrderType As String = ""

    ''' <summary>
    ''' The side label depends on the side field, so it is right only after a setContent method has
    ''' run; before that, side is "" and the ask text shows.
    ''' </summary>
    Public Sub setText(ByVal lang As Integer) Implements iSetText.setText
        Me.labStock.Text = modLang.lstock(lang)
        Me.labPrice.Text = modLang.lprice(lang)
        Me.labQty.Text = modLang.lquantity(lang)
        Me.labQtyConfirm.Text = modLang.lqtyConfirm(lang)
        Me.labAmount.Text = modLang.lamount(lang)
        Me.labAcct.Text = modLang.laccount(lang)
        Me.labType.Text = modLang.ltype(lang)
        Me.btnConfirm.Text = modLang.lconfirm(lang)
        Me.btnCancel.Text = modLang.lcancel(lang)
        Me.gbOnHand.Text = modLang.lonHand(lang)
        If side.Equals("B") Then
            Me.labSide.Text = modLang.lbid(lang)
        Else
            Me.labSide.Text = modLang.lask(lang)
        End If
    End Sub

    ''' <summary>
    ''' Resets DSI, fills the form for the operating account, and clears SBLOrderType so
    ''' btnConfirm_Click skips the SBL check and the cancel calls.
    ''' </summary>
    Public Shadows Sub Show(ByVal stkcode As String, ByVal prc As String, ByVal qty As String, ByVal side As String, ByVal type As String, ByVal netQ As String, ByVal isstoredOrder As Boolean, ByVal orderInputer As iOrderInputer)

        DSI = "F"
        Me.cbDSI.Enabled = True
        setContent(stkcode, prc, qty, side, type, netQ, isstoredOrder, orderInputer)
        Me.SBLOrderType = ""
        MyBase.Show()
        ' Focus goes to the retype box when the trade-limit test made it visible; this runs after
        ' MyBase.Show, so it overrides the focus chosen in the VisibleChanged handler.
        If txtQtyConfirm.Visible Then
            txtQtyConfirm.Focus()
        Else
            btnConfirm.Focus()
        End If
        BringToFront()
    End Sub

    ''' <summary>
    ''' Same steps as Show, but for the account code given, whose name, AE code and equity
    ''' setContent1 looks up.
    ''' </summary>
    Public Shadows Sub Show1(ByVal accode As String, ByVal stkcode As String, ByVal prc As String, ByVal qty As String, ByVal side As String, ByVal type As String, ByVal netQ As String, ByVal isstoredOrder As Boolean, ByVal orderInputer As iOrderInputer)

        DSI = "F"
        Me.cbDSI.Enabled = True
        setContent1(accode, stkcode, prc, qty, side, type, netQ, isstoredOrder, orderInputer)
        Me.SBLOrderType = ""
        MyBase.Show()
        If txtQtyConfirm.Visible Then
            txtQtyConfirm.Focus()
        Else
            btnConfirm.Focus()
        End If
        BringToFront()
    End Sub

    ''' <summary>
    ''' Opens an SBL order of kind "S", "B" or "N"; for each kind, labAvaiQty then shows the
    ''' lshortSell, lBuyBack or lReSell text in place of a quantity.
    ''' </summary>
    Public Shadows Sub Show2(ByVal accode As String, ByVal stkcode As String, ByVal prc As String, ByVal qty As String, ByVal side As String, ByVal type As String, ByVal netQ As String, ByVal isstoredOrder As Boolean, ByVal orderInputer As iOrderInputer, ByVal SBLOrderType As String)
        DSI = "F"
        Me.cbDSI.Enabled = True
        If SBLOrderType = "S" Then
            setContent2(accode, stkcode, prc, qty, side, type, netQ, isstoredOrder, orderInputer)
            Me.labAvaiQty.Text = modLang.lshortSell(modLang.langCode)
            ' Ticking fires cbShortSell_CheckedChanged, which sets ShortSell to "Y" and hides
            ' cbDSI; Enabled and Visible are set afterwards, so the box stays ticked, locked and
            ' visible.
            cbShortSell.Checked = True
            Me.cbShortSell.Enabled = False
            Me.cbShortSell.Visible = True
        ElseIf SBLOrderType = "B" Then
            setContent2(accode, stkcode, prc, qty, side, type, netQ, isstoredOrder, orderInputer)
            Me.labAvaiQty.Text = modLang.lBuyBack(modLang.langCode)
            cbShortSell.Checked = False
            Me.cbShortSell.Enabled = False
            Me.cbShortSell.Visible = False
            ' DSI is set after setContent2, because its unticking of cbDSI can reset DSI to "F"
            ' through cbDSI_CheckedChanged.
            DSI = "B"
        ElseIf SBLOrderType = "N" Then
            setContent2(accode, stkcode, prc, qty, side, type, netQ, isstoredOrder, orderInputer)
            Me.labAvaiQty.Text = modLang.lReSell(modLang.langCode)
            cbShortSell.Checked = False
            cbDSI.Checked = False
            ' The disabling comes after the unticking above, because unticking cbDSI runs its
            ' handler, which re-enables cbShortSell.
            Me.cbShortSell.Enabled = False
            Me.cbDSI.Enabled = False
            Me.cbShortSell.Visible = False
            Me.cbDSI.Visible = False
            DSI = "B"
        End If
        ' Stored after the content is filled, so btnConfirm_Click runs the matching SBL check and,
        ' if the submit fails, the matching cancel.
        Me.SBLOrderType = SBLOrderType
        MyBase.Show()
        If txtQtyConfirm.Visible Then
            txtQtyConfirm.Focus()
        Else
            btnConfirm.Focus()
        End If
        BringToFront()
    End Sub

    ''' <summary>
    ''' The first Try fills name, AE code and equity from operatingAcct when its code matches, and
    ''' otherwise from GetAcctDetails2. A failure there only blanks the name and AE code; the order
    ''' values are still filled below.
    ''' </summary>
    Private Sub setContent1(ByVal accode As String, ByVal stkcode As String, ByVal prc As String, ByVal qty As String, ByVal side As String, ByVal type As String, ByVal onHand As String, ByVal isstoredOrder As Boolean, ByVal orderInputer As iOrderInputer)

        Try
            If IsNothing(modGlobal.operatingAcct) OrElse modGlobal.operatingAcct.ACCode <> accode Then
                Me.labAvaiAmount.Text = "$"
                Me.labAcctName.Text = ""
                AECode = ""
                ' Details are fetched only for user types 3 and 0, or when cAct holds the account;
                ' otherwise the name stays blank and equity shows "$" alone.
                If modGlobal.userType = 3 OrElse modGlobal.userType = 0 OrElse Not IsNothing(modGlobal.cAct.getAccount(accode)) Then
                    Dim tmp As String = modGlobal.SATSws.GetAcctDetails2(accode)
                    If Not tmp.Equals("") Then
                        Dim da As clsDetailedAccount
                        ' The reply is fields joined by "~:~". Turning each separator into Chr(4)
                        ' lets String.Split take a single char. At least 33 fields are needed, and
                        ' a non-numeric field under CDbl throws into the Catch.
                        tmp = tmp.Replace("~:~", Chr(4))
                        Dim vTmp() As String = tmp.Split(Chr(4))
                        da = New clsDetailedAccount(accode.ToUpper, vTmp(0), vTmp(1), CDbl(vTmp(2)), vTmp(3), CDbl(vTmp(4)), CDbl(vTmp(5)), CDbl(vTmp(6)), CDbl(vTmp(7)), CDbl(vTmp(8)), CDbl(vTmp(9)), CDbl(vTmp(10)), CDbl(vTmp(11)), CDbl(vTmp(12)), CDbl(vTmp(13)), CDbl(vTmp(14)), CDbl(vTmp(15)), CDbl(vTmp(16)), CDbl(vTmp(17)), CDbl(vTmp(18)), CDbl(vTmp(19)), vTmp(20), vTmp(21), vTmp(22), vTmp(23), CDbl(vTmp(24)), CDbl(vTmp(25)), CDbl(vTmp(26)), CDbl(vTmp(27)), CDbl(vTmp(28)), CDbl(vTmp(29)), CDbl(vTmp(30)), CDbl(vTmp(31)), CDbl(vTmp(32)))
                        AECode = da.AECode
                        Me.labAcctName.Text = da.DisplayName
                        Me.labAvaiAmount.Text = "$" & Format(da.Equity, "#,##0.00#")
                    End If
                End If
            Else
                Me.labAcctName.Text = modGlobal.operatingAcct.DisplayName
                AECode = modGlobal.operatingAcct.AECode
                Me.labAvaiAmount.Text = "$" & Format(modGlobal.operatingAcct.Equity, "#,##0.00#")
            End If
        Catch ex As Exception
            Me.labAcctName.Text = ""
            AECode = ""
        End Try

        ' Enabled again because a failed earlier fill leaves the button disabled on the reused
        ' form.
        Me.btnConfirm.Enabled = True
        Try
            Me.side = side
            Me.labDAcct.Text = accode
            Me.Accode = accode
            Inputer = userID
            Me.labDStock.Text = stkcode
            Me.Stkcode = stkcode
            ' Example: prc "12.5" and qty "2000" give Price 12.5, Qty 2000 and an amount of
            ' "$25,000.00"; the format keeps two to three decimals.
            Me.labDPrice.Text = Format(CDbl(prc), "#,##0.00#")
            Me.Price = CDbl(prc.Replace(",", ""))
            Me.labDQty.Text = Format(CLng(qty), "#,##0")
            Me.Qty = CLng(qty.Replace(",", ""))
            Me.labDType.Text = type
            Me.Type = type
            Me.labDAmount.Text = "$" & Format(Me.Price * Me.Qty, "#,##0.00#")
            Me.isStoredOrder = isstoredOrder
            Me.orderInputer = orderInputer

            Me.labAvaiQty.Text = Format(CLng(onHand), "#,##0")
            Me.labAvaiQty.ForeColor = Color.Black
            ' Both check boxes start hidden and unticked; if one was ticked, unticking fires its
            ' handler, which puts DSI back to "F" or ShortSell back to "N".
            Me.cbDSI.Hide()
            Me.cbDSI.Checked = False
            Me.cbShortSell.Hide()
            Me.cbShortSell.Checked = False

            If side.Equals("B") Then
                Me.BackColor = Color.LightPink
                Me.labSide.Text = modLang.lbid(modLang.langCode)
            Else
                Me.BackColor = Color.LightGoldenrodYellow
                Me.labSide.Text = modLang.lask(modLang.langCode)
                ' A sell larger than the holding, by a user whose permission string contains "D",
                ' reddens the holding and shows cbDSI (e.g. onHand 1000, qty 2000);
                ' btnConfirm_Click then demands the tick.
                If permission.IndexOf("D") <> -1 AndAlso CLng(onHand) < CDbl(qty) Then
                    Me.labAvaiQty.ForeColor = Color.Red
                    Me.cbDSI.Show()
                    Me.cbDSI.Checked = False
                End If
            End If

            Dim isMarketPrice As Boolean = False
            ' A zero price marks a market order. The last price, the first "~:~" field of
            ' GetLastPrice, is used only for the trade-limit test, and prc is zeroed again in both
            ' branches below.
            If CDbl(prc) = 0 Then
                prc = CStr(CDbl(Split(modGlobal.SATSws.GetLastPrice(CInt(stkcode)), "~:~")(0)))
                isMarketPrice = True
            End If

            ' An order whose value exceeds tradeLimit needs its quantity retyped. For example,
            ' limit 100000, price 50 and qty 3000 give 150000, so txtQtyConfirm is shown.
            If checkTradeLimit AndAlso tradeLimit < CDbl(prc) * CDbl(qty) Then
                If isMarketPrice Then
                    prc = 0
                End If
                Me.labQtyConfirm.ForeColor = Color.Black
                Me.labQtyConfirm.Show()
                Me.txtQtyConfirm.Clear()
                Me.txtQtyConfirm.Show()
            Else
                If isMarketPrice Then
                    prc = 0
                End If
                Me.labQtyConfirm.Hide()
                Me.txtQtyConfirm.Hide()
            End If
            setMyLocation()
        Catch ex As Exception
            ' Any parse or lookup failure, such as a non-numeric qty, disables confirmation and
            ' logs the message; fields filled before the failure keep their new values.
            Me.btnConfirm.Enabled = False
            writeError("frmOrderConfirm: setContent1 - " & ex.Message & vbNewLine, False)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the form for the operating account, taking name, codes and equity from
    ''' modGlobal.operatingAcct; the order values are filled as in setContent1.
    ''' </summary>
    Private Sub setContent(ByVal stkcode As String, ByVal prc As String, ByVal qty As String, ByVal side As String, ByVal type As String, ByVal onHand As String, ByVal isstoredOrder As Boolean, ByVal orderInputer As iOrderInputer)

        Me.btnConfirm.Enabled = True
        Try
            ' Requires modGlobal.operatingAcct. If it is Nothing this throws at once, the Catch
            ' logs it and disables confirmation, and the form keeps the previous order's values.
            Me.labAcctName.Text = modGlobal.operatingAcct.DisplayName
            Me.side = side
            Me.labDAcct.Text = modGlobal.operatingAcct.ACCode
            Me.Accode = modGlobal.operatingAcct.ACCode
            AECode = modGlobal.operatingAcct.AECode
            Inputer = userID
            Me.labDStock.Text = stkcode
            Me.Stkcode = stkcode
            Me.labDPrice.Text = Format(CDbl(prc), "#,##0.00#")
            Me.Price = CDbl(prc.Replace(",", ""))
            Me.labDQty.Text = Format(CLng(qty), "#,##0")
            Me.Qty = CLng(qty.Replace(",", ""))
            Me.labDType.Text = type
            Me.Type = type
            Me.labDAmount.Text = "$" & Format(Me.Price * Me.Qty, "#,##0.00#")
            Me.isStoredOrder = isstoredOrder
            Me.orderInputer = orderInputer

            Me.labAvaiQty.Text = Format(CLng(onHand), "#,##0")
            Me.labAvaiQty.ForeColor = Color.Black
            Me.cbDSI.Hide()
            Me.cbDSI.Checked = False
            Me.cbShortSell.Hide()
            Me.cbShortSell.Checked = False

            If side.Equals("B") Then
                Me.BackColor = Color.LightPink
                Me.labSide.Text = modLang.lbid(modLang.langCode)
            Else
                Me.BackColor = Color.LightGoldenrodYellow
                Me.labSide.Text = modLang.lask(modLang.langCode)
                If permission.IndexOf("D") <> -1 AndAlso CLng(onHand) < CDbl(qty) Then
                    Me.labAvaiQty.ForeColor = Color.Red
                    Me.cbDSI.Show()
                    Me.cbDSI.Checked = False
                End If
            End If
            With modGlobal.operatingAcct
                Me.labAvaiAmount.Text = "$" & Format(.Equity, "#,##0.00#")
            End With

            Dim isMarketPrice As Boolean = False
            If CDbl(prc) = 0 Then
                prc = CStr(CDbl(Split(modGlobal.SATSws.GetLastPrice(CInt(stkcode)), "~:~")(0)))
                isMarketPrice = True
            End If

            If modGlobal.checkTradeLimit AndAlso modGlobal.tradeLimit < CDbl(prc) * CDbl(qty) Then
                If isMarketPrice Then
                    prc = 0
                End If
                Me.labQtyConfirm.ForeColor = Color.Black
                Me.labQtyConfirm.Show()
                Me.txtQtyConfirm.Clear()
                Me.txtQtyConfirm.Show()
            Else
                If isMarketPrice Then
                    prc = 0
                End If
                Me.labQtyConfirm.Hide()
                Me.txtQtyConfirm.Hide()
            End If
            setMyLocation()
        Catch ex As Exception
            Me.btnConfirm.Enabled = False
            writeError("frmOrderConfirm: setContent - " & ex.Message & vbNewLine, False)
        End Try
    End Sub


    ''' <summary>
    ''' Fills the form for an SBL order from Show2; unlike the other two fill methods, it never
    ''' shows cbDSI, and it reddens the quantity label on both sides.
    ''' </summary>
    Private Sub setContent2(ByVal accode As String, ByVal stkcode As String, ByVal prc As String, ByVal qty As String, ByVal side As String, ByVal type As String, ByVal onHand As String, ByVal isstoredOrder As Boolean, ByVal orderInputer As iOrderInputer)

        Me.btnConfirm.Enabled = True
        Try
            Dim sa As clsSimpleAccount = modGlobal.cAct.getAccount(accode)
            ' Falls back to the operating account when cAct lacks the code. If neither matches, sa
            ' stays Nothing and the next line throws into the Catch, which disables confirmation.
            If IsNothing(sa) AndAlso operatingAcct.ACCode = accode Then
                sa = modGlobal.operatingAcct
            End If
            Me.labAcctName.Text = sa.DisplayName
            Me.side = side
            Me.labDAcct.Text = sa.ACCode
            Me.Accode = sa.ACCode
            AECode = sa.AECode
            Inputer = userID
            Me.labDStock.Text = stkcode
            Me.Stkcode = stkcode
            Me.labDPrice.Text = Format(CDbl(prc), "#,##0.00#")
            Me.Price = CDbl(prc.Replace(",", ""))
            Me.labDQty.Text = Format(CLng(qty), "#,##0")
            Me.Qty = CLng(qty.Replace(",", ""))
            Me.labDType.Text = type
            Me.Type = type
            Me.labDAmount.Text = "$" & Format(Me.Price * Me.Qty, "#,##0.00#")
            Me.isStoredOrder = isstoredOrder
            Me.orderInputer = orderInputer

            If Not IsNothing(operatingAcct) AndAlso Not IsNothing(operatingAcct.getPostion(stkcode)) Then
                Me.labAvaiQty.Text = operatingAcct.getPostion(stkcode).Quantity
            Else
                Me.labAvaiQty.Text = 0
            End If
            ' labAvaiQty ends with the formatted onHand value, and Show2 then replaces that with
            ' its order-kind text.
            Me.labAvaiQty.Text = Format(CLng(onHand), "#,##0")
            Me.labAvaiQty.ForeColor = Color.Black
            Me.cbDSI.Hide()
            Me.cbDSI.Checked = False
            Me.cbShortSell.Hide()
            Me.cbShortSell.Checked = False

            If side.Equals("B") Then
                Me.BackColor = Color.LightPink
                Me.labSide.Text = modLang.lbid(modLang.langCode)
            Else
                Me.BackColor = Color.LightGoldenrodYellow
                Me.labSide.Text = modLang.lask(modLang.langCode)
            End If
            ' Red for both sides, because Show2 puts the SBL kind text in this label.
            Me.labAvaiQty.ForeColor = Color.Red

            Dim isMarketPrice As Boolean = False
            If CDbl(prc) = 0 Then
                prc = CStr(CDbl(Split(modGlobal.SATSws.GetLastPrice(CInt(stkcode)), "~:~")(0)))
                isMarketPrice = True
            End If
            If checkTradeLimit AndAlso tradeLimit < CDbl(prc) * CDbl(qty) Then
                If isMarketPrice Then
                    prc = 0
                End If
                Me.labQtyConfirm.ForeColor = Color.Black
                Me.labQtyConfirm.Show()
                Me.txtQtyConfirm.Clear()
                Me.txtQtyConfirm.Show()
            Else
                If isMarketPrice Then
                    prc = 0
                End If
                Me.labQtyConfirm.Hide()
                Me.txtQtyConfirm.Hide()
            End If
            setMyLocation()

        Catch ex As Exception
            Me.btnConfirm.Enabled = False
            writeError("frmOrderConfirm: setContent2 - " & ex.Message & vbNewLine, False)
        End Try
    End Sub

    ''' <summary>
    ''' Close is cancelled in the Closing handler, so this only hides the form, and the inputer gets
    ''' no callback.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Wired in New. Checks the retyped quantity and the DSI tick, then stores the order (its key
    ''' goes back to the inputer) or submits it with the flags the form holds. The inputer is told
    ''' the result and the form closes either way.
    ''' </summary>
    Private Sub btnConfirm_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If txtQtyConfirm.Visible Then
                ' The retyped text must be numeric and equal Qty, e.g. 3000 for a 3000-share
                ' order; a mismatch clears the box, reddens its label and keeps the form open.
                If Not IsNumeric(txtQtyConfirm.Text) OrElse CLng(txtQtyConfirm.Text) <> Qty Then
                    Msgbox(Me, linvalidQtyConfirm(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    txtQtyConfirm.Clear()
                    txtQtyConfirm.Focus()
                    labQtyConfirm.ForeColor = Color.Red
                    Exit Sub
                End If
            End If
            labQtyConfirm.ForeColor = Color.Black
            ' cbDSI is shown only when a sell exceeds the holding; such an order needs the tick.
            If cbDSI.Visible AndAlso Not cbDSI.Checked AndAlso ShortSell = "N" Then
                Msgbox(Me, lDSINotChecked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            Dim retVal As Boolean
            Dim key As Object = Nothing
            If isStoredOrder Then
                ' The stored record keeps account, stock, price, quantity, side, type and DSI as
                ' strings; the AE code and the other flags are not kept.
                Dim order() As String = {Accode, Stkcode, CStr(Price), CStr(Qty), side, Me.Type, DSI}
                key = cSOrd.Add(order).key
                retVal = True
            Else
                'Finally Check Order: an SBL order gets the check, and a failed submit the cancel,
                'that frmSBLOrderSubmit makes when it sends without this window.
                Dim sblQty As Long = IIf(SBLOrderType = "S", Qty, 0 - Qty)
                ' Starts at "Y", so orders without an SBL kind skip the check.
                Dim check As String = "Y"
                If SBLOrderType = "S" OrElse SBLOrderType = "B" Then
                    check = SATSws.CheckSBLOrder(Accode, Stkcode, Price, sblQty, userID, "PELDEVIO.NET")
                ElseIf SBLOrderType = "N" Then
                    check = SATSws.CheckSBLReSellOrder(Accode, Stkcode, Price, sblQty, userID, "PELDEVIO.NET")
                End If
                ' A refused check exits before submitOrder and keeps the form open for another
                ' try.
                If check <> "Y" Then
                    Msgbox(Me, lBookedQtyNotEnough(langCode), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
                retVal = submitOrder(Accode, Stkcode, Price, Qty, side, Me.Type, AECode, Inputer, DSI, ShortSell, AllOrNothing, OddLot, ConfirmFlag, "N")
                ' The cancel uses the same account, stock, price and signed quantity that the
                ' check was given.
                If Not retVal AndAlso SBLOrderType = "N" Then
                    SATSws.CancelReSellOrder(0, Accode, Stkcode, Price, sblQty, userID, "PELDEVIO.NET")
                ElseIf Not retVal AndAlso SBLOrderType <> "" Then
                    SATSws.CancelSBLOrder(0, Accode, Stkcode, Price, sblQty, userID, "PELDEVIO.NET")
                End If
            End If
            ' Closing hides this form and shows its owner before the inputer reacts; key stays
            ' Nothing for submitted orders.
            Me.Close()
            If Not IsNothing(orderInputer) Then orderInputer.OrderSubmitCallback(retVal, key)
        Catch ex As Exception
            ' On an exception the form stays open, and the inputer gets no callback.
            writeError("frmOrderConfirm:btnConfirm_Click - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Cancels every close, so the form is hidden and reused, not disposed, and its owner comes
    ''' back to the front. If Hide or Show throws, e.Cancel stays unset and the close goes ahead.
    ''' </summary>
    Private Sub frmOrderConfirm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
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

    ''' <summary>
    ''' Puts the form over CtlTrading1 inside fFull, in screen coordinates.
    ''' </summary>
    Public Sub setMyLocation()
        ' Border width per side: e.g. Width 400 and ClientSize.Width 392 give 4; the result of the
        ' division is rounded into an Integer.
        Dim exWidth As Integer = (Me.Width - Me.ClientSize.Width) / 2
        Dim exHeight As Integer = Me.Height - Me.ClientSize.Height - 2 * exWidth
        Dim exWidth1 As Integer = (modGlobal.fFull.Width - modGlobal.fFull.ClientSize.Width) / 2
        Dim exHeight1 As Integer = modGlobal.fFull.Height - modGlobal.fFull.ClientSize.Height - 2 * exWidth1
        ' Example: fFull.Left 100 with a border of 8, CtlTrading1.Left 10 and this form's border
        ' of 4 give Left 122.
        Me.Left = modGlobal.fFull.CtlTrading1.Left + modGlobal.fFull.Left + exWidth1 + exWidth
        ' exHeight1 is fFull's non-client height less both side borders, so Top adds that and this
        ' form's border to fFull.Top and CtlTrading1.Top.
        Me.Top = modGlobal.fFull.CtlTrading1.Top + modGlobal.fFull.Top + exHeight1 + exWidth
    End Sub

    Private Sub frmOrderConfirm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Positions the form before its first display; each setContent method places it again for
        ' later orders.
        setMyLocation()
    End Sub

    ''' <summary>
    ''' Ticking opens the DSI agreement modally. Only Yes keeps the tick, sets DSI to "T" and locks
    ''' short sell. Cancel and any other result untick the box, and only Yes and Cancel are logged.
    ''' </summary>
    Private Sub cbDSI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDSI.CheckedChanged
        If Me.cbDSI.Checked Then
            Dim aggForm As frmAgreement = Nothing
            Try
                aggForm = New frmAgreement
                aggForm.setText(modLang.langCode)
                Dim result As DialogResult = aggForm.ShowDialog(Me)
                If result = DialogResult.Yes Then
                    SATSws.WriteErrorLog(userID, "Accepted DSI Agreement,OrderConfirm,Acct:" & labDAcct.Text & ",Stk:" & labDStock.Text & ", Price:" & labDPrice.Text & ",Qty:" & labDQty.Text & ",Type:" & labDType.Text & ",Side:" & side)
                    DSI = "T"
                    Me.cbShortSell.Checked = False
                    Me.cbShortSell.Enabled = False
                ElseIf result = DialogResult.Cancel Then
                    SATSws.WriteErrorLog(userID, "Refused DSI Agreement,OrderConfirm,Acct:" & labDAcct.Text & ",Stk:" & labDStock.Text & ", Price:" & labDPrice.Text & ",Qty:" & labDQty.Text & ",Type:" & labDType.Text & ",Side:" & side)
                    DSI = "F"
                    ' Unticking re-enters this handler through its Else branch, which sets the
                    ' same values, so the dialog does not open again.
                    Me.cbDSI.Checked = False
                    Me.cbShortSell.Checked = False
                    Me.cbShortSell.Enabled = True
                Else
                    DSI = "F"
                    Me.cbDSI.Checked = False
                    Me.cbShortSell.Checked = False
                    Me.cbShortSell.Enabled = True
                End If
            Catch ex As Exception
                DSI = "F"
                Me.cbDSI.Checked = False
                Me.cbShortSell.Checked = False
                Me.cbShortSell.Enabled = True
                writeError("frmOrderConfirm: cbDSI_CheckedChanged - " & ex.Message & vbNewLine, False)
            Finally
                ' Disposed here because a form shown with ShowDialog is not disposed when it
                ' closes.
                If aggForm IsNot Nothing Then aggForm.Dispose()
            End Try
        Else
            DSI = "F"
            Me.cbShortSell.Checked = False
            Me.cbShortSell.Enabled = True
        End If
    End Sub

    Private Sub txtQtyConfirm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQtyConfirm.KeyDown
        ' Enter only moves focus to the confirm button; the order is confirmed only when that
        ' button is pressed.
        If e.KeyCode = Keys.Enter Then
            btnConfirm.Focus()
        End If
    End Sub

    Private Sub frmOrderConfirm_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Runs on hide as well as show and uses the stored Price, which is 0 for a market order;
        ' the Show methods set focus again after MyBase.Show returns.
        If modGlobal.checkTradeLimit AndAlso modGlobal.tradeLimit < Me.Price * Me.Qty Then
            Me.txtQtyConfirm.Focus()
        Else
            Me.btnConfirm.Focus()
        End If
    End Sub

    Private Sub cbShortSell_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShortSell.CheckedChanged
        ' Keeps ShortSell in step with the box. Ticking unticks, disables and hides cbDSI;
        ' unticking re-enables cbDSI but leaves its visibility unchanged.
        If Me.cbShortSell.Checked = True Then
            ShortSell = "Y"
            Me.cbDSI.Checked = False
            Me.cbDSI.Enabled = False

            Me.cbDSI.Visible = False

        Else
            ShortSell = "N"
            Me.cbDSI.Checked = False

            Me.cbDSI.Enabled = True

        End If
    End Sub

End Class
