' Shows a confirmation window for a stop-limit order that has triggered, then checks and submits
' the order it carries. Show calls init to fill the labels from the order and its base price, then
' places the window using a shared position. When Confirm is pressed, the order's side and type
' become one-letter codes, isValidOrder checks them against market data and the account, and
' submitOrder runs only if every check passes. The window closes after Confirm whether or not the
' order was sent.
Option Strict Off
Option Explicit On
Imports PELDEVIO.Net.clsAStopLimit
Public Class frmStopLimit
#Region "Implementation"
    ''' <summary>
    ''' Screen used to centre the window. It is chosen once per instance, on the first Show call.
    ''' </summary>
    Private scr As Windows.Forms.Screen
    ''' <summary>
    ''' The order shown by init and later read by btnConfirm_Click.
    ''' </summary>
    Private sOrd As clsAStopLimit

    ''' <summary>
    ''' Shared by all instances, so a window opens where the last one was left. A value of 0 means
    ''' no position has been stored yet.
    ''' </summary>
    Public Shared layX As Integer = 0
    Public Shared layY As Integer = 0

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns False after showing a message at the first failed check. Returns True when all
    ''' checks pass, or when the user accepts the spread-limit warning.
    ''' </summary>
    Private Function isValidOrder(ByVal accode As String, _
                                ByVal stock As String, _
                                ByVal price As String, _
                                ByVal quantity As String, _
                                ByVal side As String, _
                                ByVal type As String) As Boolean

        Dim i As Integer = 0
        Dim p As Double = 0.0
        Dim sErrMsg As String

        If Not isValidCode(stock) Then
            Msgbox(Me, lstoplimit(langCode) & " " & lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End If

        Dim lotSize As Integer, lastPrice As Double, temp As String, tempArr() As String
        ' Lot size is field 15 of the stock's feed record, and last price is field 5. An empty lot
        ' size is treated as 0.
        If CStr(cDCr.getRecord(Nothing, SEHKFeed, stock, 15)) = "" Then
            lotSize = 0
        Else
            lotSize = cDCr.getRecord(Nothing, SEHKFeed, stock, 15)
        End If
        lastPrice = cDCr.getRecord(Nothing, SEHKFeed, stock, 5)
        ' If either value is missing or zero, both come from the web service as "price~:~lotsize".
        ' Only the lot size is written back to the feed record.
        If IsNothing(lastPrice) OrElse lastPrice = 0.0 OrElse IsNothing(lotSize) OrElse lotSize = 0 Then
            'get the last buy/sell/trade quoatation
            temp = SATSws.GetLastPrice(stock)
            tempArr = Split(temp, "~:~")
            lastPrice = CType(tempArr(0), Double)
            lotSize = CType(tempArr(1), Integer)
            'put back to datacore for future use
            cDCr.putRecord(0, SEHKFeed, stock, 15, lotSize)
        End If

        Try
            If Not IsNumeric(price) Then
                Msgbox(Me, lstoplimit(langCode) & " " & lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            Else
                p = CType(price, Double)
                ' Type "A" orders must carry price 0. Every other type needs a positive price.
                If type <> "A" AndAlso p <= 0 Then
                    Msgbox(Me, lstoplimit(langCode) & " " & lpriceTooSmall(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return False
                ElseIf type = "A" AndAlso p <> 0 Then
                    Msgbox(Me, lstoplimit(langCode) & " " & lpriceMustZeroAO(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return False
                End If
            End If
        Catch ex As Exception
            Msgbox(Me, lstoplimit(langCode) & " " & lpriceMustBeNumber(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End Try

        Try
            i = CType(quantity, Integer)
            ' The quantity must be a whole number of lots. For example, with a lot size of 500,
            ' 1500 passes, 1200 is rejected as an odd lot, and 400 is rejected as too small. If
            ' the lot size is 0, the Mod raises an exception, and the catch shows the
            ' must-be-integer message.
            If i < lotSize Then
                Msgbox(Me, lstoplimit(langCode) & " " & lquantityTooSmall(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            Else
                If i Mod lotSize <> 0 Then
                    Msgbox(Me, lstoplimit(langCode) & " " & loddLot(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return False
                End If
            End If
        Catch ex As Exception
            Msgbox(Me, lstoplimit(langCode) & " " & lquantityMustBeInteger(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End Try

        Try
            ' AndAlso binds tighter than OrElse. User types 3 and 0 check the account through the
            ' web service, and user types 2 and 1 check the local account cache. Any other user
            ' type skips this check.
            If (userType = 3 OrElse userType = 0) AndAlso SATSws.GetAcctDetails2(accode) = "" OrElse (userType = 2 OrElse userType = 1) AndAlso IsNothing(cAct.getAccount(accode)) Then
                Msgbox(Me, lstoplimit(langCode) & " " & laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End If
        Catch ex As Exception
            Msgbox(Me, lstoplimit(langCode) & " " & laccountNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End Try

        Try
            sErrMsg = ""

            ' The spread check skips type "A" orders and runs only when checkSpreadLimit is on. It
            ' compares the order price with the last price found above.
            If type <> "A" AndAlso checkSpreadLimit AndAlso Not inSpreadLimit(lastPrice, p, side) Then
                sErrMsg &= lstoplimit(langCode) & " " & loverSpreadLimit(langCode) & vbCrLf
            End If

            If sErrMsg <> "" Then
                ' A failed spread check is not final: the confirm dialog lets the user override
                ' it. Its answer becomes the result.
                fOrderPriceConfirm.setContent(sErrMsg, stock, CStr(p), CStr(i), side)
                fOrderPriceConfirm.ShowDialog(Me)
                If fOrderPriceConfirm.isConfirmed Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            ' An error in this block is logged, and the order is still treated as valid.
            writeError("isValidInput - " & ex.Message, False)
        End Try

        Return True
    End Function
    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        Try
            Dim side As String = "", type As String = ""
            ' Maps the order's enum values to the letter codes that isValidOrder and submitOrder
            ' expect. An unmapped value leaves the code empty.
            If sOrd.inSide = _Side.B Then
                side = "B"
            ElseIf sOrd.inSide = _Side.A Then
                side = "A"
            End If
            If sOrd.inType = _Type.A Then
                type = "A"
            ElseIf sOrd.inType = _Type.E Then
                type = "E"
            ElseIf sOrd.inType = _Type.I Then
                type = "I"
            ElseIf sOrd.inType = _Type.S Then
                type = "S"
            End If
            If side = "" Then
                Msgbox(Nothing, lstoplimit(langCode) & " " & lsideError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                ' Exit Try skips validation and submission, but the form still closes below.
                Exit Try
            End If
            If type = "" Then
                Msgbox(Nothing, lstoplimit(langCode) & " " & ltypeError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Exit Try
            End If
            If Me.isValidOrder(sOrd.accode, sOrd.inStock, CStr(sOrd.inPrice), CStr(sOrd.inQuantity), side, type) Then
                ' Every argument after type is a fixed constant, except userID, so this form
                ' always submits with the same option flags.
                submitOrder(sOrd.accode, sOrd.inStock, sOrd.inPrice, sOrd.inQuantity, side, type, "", userID, "F", "N", "N", "N", "B", "N")
            End If
        Catch ex As Exception
            writeError("btnConfirm_Click - " & ex.Message, False)
        End Try
        Me.Close()
    End Sub
    ''' <summary>
    ''' Stores the order for btnConfirm_Click and fills every label from the localised text tables.
    ''' It must run before the window is shown.
    ''' </summary>
    Private Sub init(ByVal aOrd As clsAStopLimit, ByVal basePrice As String)
        sOrd = aOrd
        labTitle.Text = lstoplimit(langCode)
        labStock.Text = aOrd.stock
        Try
            ' Stock name is field 320 of the feed record. If the lookup fails, the label keeps its
            ' previous text.
            labStkName.Text = CType(cDCr.getRecord(Nothing, SEHKFeed, aOrd.stock, 320), String)
        Catch ex As Exception
        End Try
        labType.Text = lnominal(langCode)
        labBasePrice.Text = basePrice
        If aOrd.comparator = _Comparator.larger Then
            labComparator.Text = ">="
        ElseIf aOrd.comparator = _Comparator.smaller Then
            labComparator.Text = "<="
        End If
        If aOrd.type = _CompareType.Ask Then
            labTarget.Text = lask(langCode)
        ElseIf aOrd.type = _CompareType.Bid Then
            labTarget.Text = lbid(langCode)
        ElseIf aOrd.type = _CompareType.Last Then
            labTarget.Text = lnominal(langCode)
        End If
        labTargetPrice.Text = CType(aOrd.price, String)
        labAccount.Text = laccode(langCode)
        labTelephone.Text = lsetTelephone(langCode)
        labAcctName.Text = lname(langCode)
        labAccountD.Text = aOrd.accode
        Try
            ' A missing alias leaves the telephone label unchanged. A missing account makes
            ' DisplayName throw, and the catch then blanks both labels.
            Dim acct As clsSimpleAccount = cAct.getAccount(aOrd.accode), alias_tel As clsAliasEntry
            alias_tel = cAlias.GetByACCode(aOrd.accode)
            If Not IsNothing(alias_tel) Then labTelephoneD.Text = alias_tel.Telephone
            labAcctNameD.Text = acct.DisplayName
        Catch ex As Exception
            labTelephoneD.Text = ""
            labAcctNameD.Text = ""
        End Try
        ' The window colour follows the order side. Any other side keeps the current label text
        ' and colour.
        If aOrd.inSide = _Side.B Then
            labInSide.Text = lbid(langCode)
            Me.BackColor = COLOR_BID
        ElseIf aOrd.inSide = _Side.A Then
            labInSide.Text = lask(langCode)
            Me.BackColor = COLOR_ASK
        End If
        labInStock.Text = lstock(langCode)
        labInPrice.Text = lprice(langCode)
        labInQuantity.Text = lquantity(langCode)
        labInStockD.Text = aOrd.inStock
        labInPriceD.Text = Format(aOrd.inPrice, "#,##0.00#")
        labInQuantityD.Text = Format(aOrd.inQuantity, "#,##0")
        btnConfirm.Text = lconfirm(langCode)
        btnCancel.Text = lcancel(langCode)
    End Sub
    ''' <summary>
    ''' Fills the form first, so Me.Width and Me.Height are set before the window is positioned.
    ''' </summary>
    Public Overloads Sub Show(ByVal aOrd As clsAStopLimit, ByVal basePrice As String)
        init(aOrd, basePrice)
        If IsNothing(scr) Then
            ' Prefers the screen holding the full main window, then the simple one, then the
            ' default screen.
            If fFull.Created Then
                scr = Windows.Forms.Screen.FromControl(fFull)
            ElseIf fSimple.Created Then
                scr = Windows.Forms.Screen.FromControl(fSimple)
            Else
                scr = useScreen
            End If
        End If
        ' Centres the window on first use. For example, a working area starting at X = 0, 1920 wide,
        ' and a window 392 wide gives layX = 764.
        If layX = 0 Then
            ' Dividing with / gives a Double. Because Option Strict is off, it is rounded
            ' implicitly when stored in the Integer.
            layX = scr.WorkingArea.X + (scr.WorkingArea.Width - Me.Width) / 2
        End If
        If layY = 0 Then
            layY = scr.WorkingArea.Y + (scr.WorkingArea.Height - Me.Height) / 2
        End If
        ' SetBounds also raises OnLocationChanged, which stores the same coordinates back.
        Me.SetBounds(layX, layY, Me.Width, Me.Height)
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Records each move in the shared fields, so the next Show opens at the last position.
    ''' </summary>
    Protected Overrides Sub OnLocationChanged(ByVal e As System.EventArgs)
        MyBase.OnLocationChanged(e)
        layX = Me.Left
        layY = Me.Top
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
#End Region


End Class
