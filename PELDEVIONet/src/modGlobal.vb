Imports System.Math
Imports System.Collections.Specialized
Imports C1.Win.C1FlexGrid
Imports System.Threading.Thread
Imports rm = PELDEVIO.Net.WebServ
Imports System.Threading
Imports System
Imports System.Windows.Forms
Imports System.Timers
Imports PELDEVIO.Net.WebServ


''' <summary>
''' Process-wide state for the trading client: login and session values, the shared web-service
''' proxy, the guidance results, every form instance and the loaded detailed accounts. Most of it is
''' read and written from the UI thread, timer pool threads and async delegate callbacks without
''' further locking, except the four account fields that have their own mutexes below.
''' </summary>
Module modGlobal
    ''' <summary>
    ''' When True, iniWebService points the proxy at testingWS and ignores both the guidance result
    ''' and the extend-period address.
    ''' </summary>
    Public isTesting As Boolean = False
    Public doDebugLogging As Boolean = False

    '=======================Account Information==============================
    Public userID As String = ""
    ''' <summary>
    ''' The account timer handlers let userType 0 and 3 load any account code; other values must
    ''' find the code in cAct first. shouldActionBlock also tests for 0 and 1.
    ''' </summary>
    Public userType As Int32 = -1 '1=user, 0=inhouse
    Public encryptPassword As String = ""
    Public password As String = ""
    Public machineName As String = ""
    ''' <summary>
    ''' submitOrder and ResubmitOrderConfirm only split large orders into chunks when this string
    ''' contains the letter "L".
    ''' </summary>
    Public permission As String = ""
    Public hasFullVersion As Boolean = False
    Public operatingAcct As clsDetailedAccount
    Public ipoAcct As clsDetailedAccount
    Public SBLAcct As clsDetailedAccount
    Public moneyAcct As clsDetailedAccount
    Public maxCancelNum As Int32 = 0
    ''' <summary>
    ''' Chunk size in lots. Order splitting compares quantities against maxOrderLot * lotSize, so
    ''' with the default 600 and a lot size of 1000 one chunk carries at most 600000 shares.
    ''' </summary>
    Public maxOrderLot As Integer = 600
    ''' <summary>
    ''' Upper bound on accepted chunks per submit call; the submit loop stops once this many replies
    ''' were numeric, even if quantity remains.
    ''' </summary>
    Public maxOrderSplit As Integer = 10
    Public singleTradeLimit As Integer = 0
    Public periodType As Int32 = 0
    Public displayType As Int32 = -1
    ''' <summary>
    ''' Main restores these same ten entries when the config file cannot be read.
    ''' </summary>
    Public quickQty() As String = {"1", "2", "3", "4", "*2K", "+1", "+10", "-1", "-10", "$40K"}
    Public checkTradeLimit As Boolean
    ''' <summary>
    ''' Main's no-config defaults differ from these initialisers: TradeLimit 500000 and SpreadLimit
    ''' 15.
    ''' </summary>
    Public TradeLimit As Double = 5000000
    Public checkSpreadLimit As Boolean
    ''' <summary>
    ''' Number of spread steps inSpreadLimit walks above and below the nominal price; 0 makes every
    ''' price fail that check.
    ''' </summary>
    Public SpreadLimit As Integer = 10
    Public orderReconfirm As Boolean
    Public keepAccount As Boolean
    Public popDone, playSound, popReject, popMessage As Boolean
    Public includeOutstanding, includeDone As Boolean
    Public enableKM As Boolean
    Public enableDefaultOrderLot As Boolean
    Public defaultOrderLot As Integer = 1
    Public orderReconfirmMaxLot As Boolean
    ''' <summary>
    ''' iniWebService swaps in a new container on every call, so cookies held by an earlier proxy do
    ''' not carry over to the new one.
    ''' </summary>
    Public aCookie As New System.Net.CookieContainer

    '=======================Web-service property=============================
    Public SATSws As rm.StockRM
    ''' <summary>
    ''' Used when isTesting is set, and stored as the broker's SOAP address whenever the guidance
    ''' page cannot be read or parsed.
    ''' </summary>
    Public Const testingWS As String = "http://192.168.18.56/PELDEVIO/stockRM.asmx"
    ''' <summary>
    ''' The fourth line of the guidance page overwrites this; iniWebService uses it only when
    ''' periodType equals WSperiod.Extend.
    ''' </summary>
    Public extendWS As String = "http://192.168.18.56/cyrirelats/ats.asmx"
    ''' <summary>
    ''' Maps broker ID to web-service URL, filled from the key/value pairs on the first line of the
    ''' guidance page; iniWebService reads the entry for brokerID.
    ''' </summary>
    Public SOAPAddress As New Hashtable
    ''' <summary>
    ''' Taken from the second line of the guidance page and tested by shouldActionBlock against "H"
    ''' and "I".
    ''' </summary>
    Public userLocation As String = ""
    ''' <summary>
    ''' Third line of the guidance page, split on "~:~".
    ''' </summary>
    Public BlockedUser() As String
    ''' <summary>
    ''' Key used to pick this client's service URL out of SOAPAddress.
    ''' </summary>
    Public brokerID As String = "6825"
    '=============download files============================
    Public filesDownloadPath() As String
    Public filesSizeFromServer() As Int64
    Public filesSize() As Int64
    Public filesName() As String
    '============web service property=======================
    Public SEHKFeedIP As String = ""
    Public HKFEFeedIP As String = ""
    Public STKADVIP As String = ""
    Public MAIADVIP As String = ""

    '============guidance===================================
    Public guidanceAddressArray() As String = {"http://guide.portal.example/ats/satsip.asp", "http://203.0.113.10/ats/satsip.asp"}
    ''' <summary>
    ''' Paired by index with guidanceAddressArray and handed to each connector as its delay, so both
    ''' arrays must keep the same length.
    ''' </summary>
    Public guidanceAddressDelayPenaltyArray() As Integer = {0, 3 * 1000}

    '=======================Form Global Collection=====================
    Public cOrd As New clsOrders
    Public cIpoOrd As New clsIPOOrders
    Public cMoneyOrd As New clsMoneyOrders
    Public cNextDayMoneyOrd As New clsMoneyOrders
    Public cSBLPosition As New clsShortSell

    '=======================Class Global Variables=====================
    Public cAct As clsAccounts
    Public cAlias As clsAlias
    Public aeList As StringCollection
    Public cPData As New Hashtable
    Public cBkr As clsBrokers
    Public cSpd As clsSpread
    Public cDCr As clsDataCenter
    Public cSOrd As New clsStoredOrders
    Public cSMoney As New clsStoredMoney
    Public cOAlert As New clsOrderAlert
    Public cSLimit As New clsStopLimit
    Public cIPO As clsIPO
    Public cSound As New clsSound

    '=======================GRID and PANEL=============================
    Public LayoutInformation As String = ""
    Public c1fgLayout As New Hashtable

    '=======================FORM Variables=============================
    Public fLogin As frmLogin
    Public fFull As frmFull
    Public fDisclaimer As frmDisclaimer
    Public fMessage As frmMessage
    Public fInitiallize As frmInitiallize
    Public fDefine As frmUserDefine
    Public fOrdCancel As frmOrderCancel
    Public fOrdConfirm As frmOrderConfirm
    Public fOrderPriceConfirm As frmOrderPriceConfrim
    Public fAccounts As frmAccounts
    Public fOrdResubmit As frmOrderResubmit
    Public fSBLOrdSubmit As frmSBLOrderSubmit
    Public fSBLBuyBack As frmSBLBuyBack
    Public fSBLReturn As frmSBLReturn
    Public fOrdDetails As frmOrderDetails
    Public fSOrdAmend As frmStoredOrderAmend
    Public fIPO As frmIPO
    Public fSBLBooking As frmSBLBooking
    Public fGreyTran As frmGreyMarketTransfer
    Public fIPOChange As frmIPOChange
    Public fIPOTerm As frmIPOTerm
    Public fIPOResubmit As frmIPOResubmit
    Public fMoney As frmMoney
    Public fMoneyCancel As frmMoneyCancel
    Public fSctySearch As frmSctySearch
    Public fSimple As frmSimple
    Public fSimpleStore As frmSimpleStore
    Public fSimplePositions As frmSimplePositions
    Public fSimpleSetting As frmSimpleSetting
    Public fSimpleNews As frmSimpleNews
    Public fSimpleMargin As frmSimpleMargin
    Public fSimpleINotes As frmSimpleINotes
    Public fSimpleShortSell As frmSimpleShortSell
    Public fSimpleGraph As frmSimpleGraph
    Public fSimpleMessage As frmSimpleMessage
    Public fSimpleOrderSlip As frmSimpleOrderSlip
    Public fSimpleOrderBook As frmSimpleOrderBook
    Public fSimpleOrder As frmSimpleOrder
    Public fSimpleFutures As frmSimpleFutures
    '=======================Private Variable============================
    Public ipoHaveShown As Boolean = False
    Public hasNewMessage As Boolean
    Public cyrirelBrokers() As String = {"6825", "6835", "", "", "", "", "", "", "", ""}
    Public actionLock As Boolean
    ''' <summary>
    ''' Set by hasAvailableScreen to the first monitor large enough for the client; CenterScreen
    ''' falls back to the origin while it is Nothing.
    ''' </summary>
    Public useScreen As Screen
    '=======================INI Collection============================
    Public defineList1 As clsUserDefine
    Public defineList2 As clsUserDefine
    Public defineList3 As clsUserDefine
    Public defineListGrey As clsUserDefine
    Public ChineseStockList As clsSctyList
    Public EnglishStockList As clsSctyList
    ''' <summary>
    ''' Ordered list of codes whose indexes addCodeHistory sends to the teletext and warrant
    ''' controls; entries are never removed here, so indexes stay stable.
    ''' </summary>
    Public codeHistory As New StringCollection
    ''' <summary>
    ''' Membership list consulted by isValidCode.
    ''' </summary>
    Public tradableStock As New StringCollection
    Public warrantIssuer As New StringCollection
    Public futuresMonth As New StringCollection
    Public FutureValue As String
    Public FutureContract As String

    '===============CONST ARROY=========================
    Public FONT_UNSEL As Font = New Font("Arial", 8.25, FontStyle.Regular, GraphicsUnit.Point, System.Byte.Parse("0"))
    Public FONT_SEL As Font = New Font("Arial", 8.25, FontStyle.Regular, GraphicsUnit.Point, System.Byte.Parse("0"))
    '============Operating Account setting=================
    Public WithEvents tmrOrderAccount As New System.Timers.Timer
    Public WithEvents tmrIPOAccount As New System.Timers.Timer
    Public WithEvents tmrMoneyAccount As New System.Timers.Timer
    Public WithEvents tmrSBLAccount As New System.Timers.Timer
    ''' <summary>
    ''' Latest account code requested per kind; written by setOperatingAccount and read by the
    ''' Elapsed handlers when their timer fires.
    ''' </summary>
    Dim OrderAcctCode As String = ""
    Dim IPOAcctCode As String = ""
    Dim SBLAcctCode As String = ""
    Dim MoneyAcctCode As String = ""
    ''' <summary>
    ''' Each Elapsed handler holds its mutex while it clears and rebuilds the matching account
    ''' field; Mutex ownership is per thread, so WaitOne and ReleaseMutex stay in the same handler
    ''' call.
    ''' </summary>
    Public muxOrder As New System.Threading.Mutex()
    Public muxIPO As New System.Threading.Mutex()
    Public muxSBL As New System.Threading.Mutex()
    Public muxMoney As New System.Threading.Mutex()
    Public Enum OperatingAccountType
        OrderAccount = 0
        IPOAccount = 1
        MoneyAccount = 2
        SBLAccount = 3
    End Enum
    ''' <summary>
    ''' Same signature as setOperatingAccount, including the ByRef account kind.
    ''' </summary>
    Public Delegate Sub _setOperatingAccount(ByVal accode As String, ByRef acctType As OperatingAccountType)


    ''' <summary>
    ''' Created once by iniWebService with a 60-second repeating interval; exitApplication stops it
    ''' before logging out.
    ''' </summary>
    Public WithEvents tmrHeartbeat As Timers.Timer       'session
    ''' <summary>
    ''' Exact, case-sensitive match against tradableStock; any exception during the lookup is
    ''' reported as an invalid code.
    ''' </summary>
    Public Function isValidCode(ByVal code As String) As Boolean
        Try
            If tradableStock.IndexOf(code) = -1 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Parses a quantity with an optional K, M or B multiplier after upper-casing it. Suffixes are
    ''' checked in that order, and the text before the first one found is the number, so "1.5m"
    ''' becomes 1.5 * 1000000 = 1500000. Plain numeric text is converted directly, and anything else
    ''' returns 0. Results are rounded into Int32, so a value past its range, such as "3B", raises
    ''' an overflow to the caller, and "abcK" fails inside CDbl.
    ''' </summary>
    Public Function KMB2Int(ByVal sNum As String) As Int32
        sNum = sNum.ToUpper
        If sNum.IndexOf("K") <> -1 Then Return CDbl(sNum.Substring(0, sNum.IndexOf("K"))) * 1000
        If sNum.IndexOf("M") <> -1 Then Return CDbl(sNum.Substring(0, sNum.IndexOf("M"))) * 1000000
        If sNum.IndexOf("B") <> -1 Then Return CDbl(sNum.Substring(0, sNum.IndexOf("B"))) * 1000000000
        If IsNumeric(sNum) Then Return CDbl(sNum)
        Return 0
    End Function

    Public Function int2KMB(ByVal iNum As String) As String
        ' Thousands separators are stripped before the numeric test, so "1,000" passes it.
        iNum = iNum.Replace(",", "")
        If Not IsNumeric(iNum) Then Return ""
    End Function
    ''' <summary>
    ''' Owner-draw painting for a TabControl: the selected tab gets the pLight brush with black
    ''' text, the others the pDark brush with light-gray text, and every tab gets a black border.
    ''' Only the three pens created here are disposed; the caller keeps ownership of pLight and
    ''' pDark.
    ''' </summary>
    Public Sub DrawTab(ByVal g As Graphics, ByVal pLight As Pen, ByVal pDark As Pen, ByVal tab As System.Windows.Forms.TabControl)
        Dim pTxtDark As New Pen(Color.Black)
        Dim pTxtLight As New Pen(Color.LightGray)
        Dim pBorder As New Pen(Color.Black)
        For i As Int32 = 0 To tab.TabCount - 1
            If i = tab.SelectedIndex Then
                g.FillRectangle(pLight.Brush, tab.GetTabRect(i))
                g.DrawString(tab.TabPages(i).Text, FONT_SEL, pTxtDark.Brush, tab.GetTabRect(i).X, tab.GetTabRect(i).Y)
            Else
                g.FillRectangle(pDark.Brush, tab.GetTabRect(i))
                g.DrawString(tab.TabPages(i).Text, FONT_UNSEL, pTxtLight.Brush, tab.GetTabRect(i).X, tab.GetTabRect(i).Y)
            End If
            g.DrawRectangle(pBorder, tab.GetTabRect(i)) 'border
        Next
        pTxtDark.Dispose() : pTxtLight.Dispose() : pBorder.Dispose()
    End Sub
    ''' <summary>
    ''' Stores the requested code and restarts a 200 ms one-shot timer, so a burst of calls triggers
    ''' one fetch for the last code. For example, calls at 0 ms and 150 ms cause a single load at
    ''' about 350 ms for the second code. Choosing the order account also reloads the IPO account
    ''' with the same code. Stop before Start is what restarts the countdown on a timer that is
    ''' already running. acctType is never changed despite being ByRef.
    ''' </summary>
    Public Sub setOperatingAccount(ByVal accode As String, ByRef acctType As OperatingAccountType)
        If acctType = OperatingAccountType.OrderAccount Then
            OrderAcctCode = accode
            tmrOrderAccount.AutoReset = False
            tmrOrderAccount.Interval = 200
            tmrOrderAccount.Stop()
            tmrOrderAccount.Start()
            IPOAcctCode = accode
            tmrIPOAccount.AutoReset = False
            tmrIPOAccount.Interval = 200
            tmrIPOAccount.Stop()
            tmrIPOAccount.Start()
        ElseIf acctType = OperatingAccountType.IPOAccount Then
            IPOAcctCode = accode
            tmrIPOAccount.AutoReset = False
            tmrIPOAccount.Interval = 200
            tmrIPOAccount.Stop()
            tmrIPOAccount.Start()
        ElseIf acctType = OperatingAccountType.SBLAccount Then
            SBLAcctCode = accode
            tmrSBLAccount.AutoReset = False
            tmrSBLAccount.Interval = 200
            tmrSBLAccount.Stop()
            tmrSBLAccount.Start()
        ElseIf acctType = OperatingAccountType.MoneyAccount Then
            MoneyAcctCode = accode
            tmrMoneyAccount.AutoReset = False
            tmrMoneyAccount.Interval = 200
            tmrMoneyAccount.Stop()
            tmrMoneyAccount.Start()
        End If
    End Sub
    ''' <summary>
    ''' Reloads ipoAcct from the service on a pool thread. The field is cleared first, so any early
    ''' exit or failure leaves it Nothing, and receivers are still notified after the mutex is
    ''' released.
    ''' </summary>
    Private Sub tmrIPOAccount_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmrIPOAccount.Elapsed
        Try
            muxIPO.WaitOne()
            ipoAcct = Nothing
            ' Users of type 0 or 3 skip this check; everyone else may only load a code that cAct
            ' knows.
            If userType <> 3 _
                AndAlso userType <> 0 _
                AndAlso IsNothing(cAct.getAccount(IPOAcctCode)) Then Exit Try
            Dim temp As String = SATSws.GetAcctDetails2(IPOAcctCode)
            If temp.Equals("") Then Exit Try
            ' Fields are delimited by "~:~"; it is swapped for Chr(4) first because Split here
            ' cuts on a single character. The constructor reads indexes 0 to 32, so a reply with
            ' fewer than 33 fields, or non-numeric text where CDbl is applied, throws and ends in
            ' the Catch below.
            temp = temp.Replace("~:~", Chr(4))
            Dim temps() As String = temp.Split(Chr(4))
            ipoAcct = New clsDetailedAccount(IPOAcctCode.ToUpper, _
                                                  temps(0), _
                                                  temps(1), _
                                                  CDbl(temps(2)), _
                                                  temps(3), _
                                                  CDbl(temps(4)), _
                                                  CDbl(temps(5)), _
                                                  CDbl(temps(6)), _
                                                  CDbl(temps(7)), _
                                                  CDbl(temps(8)), _
                                                  CDbl(temps(9)), _
                                                  CDbl(temps(10)), _
                                                  CDbl(temps(11)), _
                                                  CDbl(temps(12)), _
                                                  CDbl(temps(13)), _
                                                  CDbl(temps(14)), _
                                                  CDbl(temps(15)), _
                                                  CDbl(temps(16)), _
                                                  CDbl(temps(17)), _
                                                  CDbl(temps(18)), _
                                                  CDbl(temps(19)), _
                                                  temps(20), _
                                                  temps(21), _
                                                  temps(22), _
                                                  temps(23), _
                                                  CDbl(temps(24)), _
                                                  CDbl(temps(25)), _
                                                  CDbl(temps(26)), _
                                                  CDbl(temps(27)), _
                                                  CDbl(temps(28)), _
                                                  CDbl(temps(29)), _
                                                  CDbl(temps(30)), _
                                                  CDbl(temps(31)), _
                                                  CDbl(temps(32)))
        Catch ex As Exception
            ' A failed parse leaves no partially built account visible to other threads.
            ipoAcct = Nothing
        Finally
            muxIPO.ReleaseMutex()
        End Try

        ' Called after the mutex is released, so receivers that lock muxIPO while reading ipoAcct
        ' cannot deadlock against this handler.
        BroadcastIPOAccount()
    End Sub
    ''' <summary>
    ''' Same load-and-notify sequence as the IPO handler, applied to SBLAcct and
    ''' BroadcastSBLAccount.
    ''' </summary>
    Private Sub tmrSBLAccount_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmrSBLAccount.Elapsed
        Try
            muxSBL.WaitOne()
            SBLAcct = Nothing
            If userType <> 3 _
                AndAlso userType <> 0 _
                AndAlso IsNothing(cAct.getAccount(SBLAcctCode)) Then Exit Try
            Dim temp As String = SATSws.GetAcctDetails2(SBLAcctCode)
            If temp.Equals("") Then Exit Try
            temp = temp.Replace("~:~", Chr(4))
            Dim temps() As String = temp.Split(Chr(4))
            SBLAcct = New clsDetailedAccount(SBLAcctCode.ToUpper, _
                                                  temps(0), _
                                                  temps(1), _
                                                  CDbl(temps(2)), _
                                                  temps(3), _
                                                  CDbl(temps(4)), _
                                                  CDbl(temps(5)), _
                                                  CDbl(temps(6)), _
                                                  CDbl(temps(7)), _
                                                  CDbl(temps(8)), _
                                                  CDbl(temps(9)), _
                                                  CDbl(temps(10)), _
                                                  CDbl(temps(11)), _
                                                  CDbl(temps(12)), _
                                                  CDbl(temps(13)), _
                                                  CDbl(temps(14)), _
                                                  CDbl(temps(15)), _
                                                  CDbl(temps(16)), _
                                                  CDbl(temps(17)), _
                                                  CDbl(temps(18)), _
                                                  CDbl(temps(19)), _
                                                  temps(20), _
                                                  temps(21), _
                                                  temps(22), _
                                                  temps(23), _
                                                  CDbl(temps(24)), _
                                                  CDbl(temps(25)), _
                                                  CDbl(temps(26)), _
                                                  CDbl(temps(27)), _
                                                  CDbl(temps(28)), _
                                                  CDbl(temps(29)), _
                                                  CDbl(temps(30)), _
                                                  CDbl(temps(31)), _
                                                  CDbl(temps(32)))
        Catch ex As Exception
            SBLAcct = Nothing
        Finally
            muxSBL.ReleaseMutex()
        End Try
        BroadcastSBLAccount()
    End Sub
    ''' <summary>
    ''' Same account load as the other handlers, then a second service call adds settlement cash
    ''' details to moneyAcct before receivers are notified.
    ''' </summary>
    Private Sub tmrMoneyAccount_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmrMoneyAccount.Elapsed
        Try
            muxMoney.WaitOne()
            moneyAcct = Nothing
            If userType <> 3 _
                AndAlso userType <> 0 _
                AndAlso IsNothing(cAct.getAccount(MoneyAcctCode)) Then Exit Try
            Dim temp As String = SATSws.GetAcctDetails2(MoneyAcctCode)
            If temp.Equals("") Then Exit Try

            temp = temp.Replace("~:~", Chr(4))
            Dim temps() As String = temp.Split(Chr(4))
            moneyAcct = New clsDetailedAccount(MoneyAcctCode.ToUpper, _
                                                  temps(0), _
                                                  temps(1), _
                                                  CDbl(temps(2)), _
                                                  temps(3), _
                                                  CDbl(temps(4)), _
                                                  CDbl(temps(5)), _
                                                  CDbl(temps(6)), _
                                                  CDbl(temps(7)), _
                                                  CDbl(temps(8)), _
                                                  CDbl(temps(9)), _
                                                  CDbl(temps(10)), _
                                                  CDbl(temps(11)), _
                                                  CDbl(temps(12)), _
                                                  CDbl(temps(13)), _
                                                  CDbl(temps(14)), _
                                                  CDbl(temps(15)), _
                                                  CDbl(temps(16)), _
                                                  CDbl(temps(17)), _
                                                  CDbl(temps(18)), _
                                                  CDbl(temps(19)), _
                                                  temps(20), _
                                                  temps(21), _
                                                  temps(22), _
                                                  temps(23), _
                                                  CDbl(temps(24)), _
                                                  CDbl(temps(25)), _
                                                  CDbl(temps(26)), _
                                                  CDbl(temps(27)), _
                                                  CDbl(temps(28)), _
                                                  CDbl(temps(29)), _
                                                  CDbl(temps(30)), _
                                                  CDbl(temps(31)), _
                                                  CDbl(temps(32)))
            ' An empty or missing cash reply exits without clearing moneyAcct, so receivers get
            ' the account details without cash figures; only an exception clears it.
            temp = SATSws.GetSettleCashDetails(MoneyAcctCode)
            If IsNothing(temp) OrElse temp = "" Then Exit Try
            temp = temp.Replace("~:~", Chr(4))
            temps = temp.Split(Chr(4))
            ' Field 0 of the cash reply is not used; fields 1 to 3 are parsed as numbers and 4 and
            ' 5 are passed as text.
            moneyAcct.SetCashDetails(CDbl(temps(1)), CDbl(temps(2)), CDbl(temps(3)), temps(4), temps(5), True)

        Catch ex As Exception
            moneyAcct = Nothing
        Finally
            muxMoney.ReleaseMutex()
        End Try
        BroadcastMoneyAcct()
    End Sub
    ''' <summary>
    ''' Loads the order account and then its positions. An empty positions reply keeps the account
    ''' without positions, but any parse error discards the whole account.
    ''' </summary>
    Private Sub tmrOrderAccount_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmrOrderAccount.Elapsed
        Try
            muxOrder.WaitOne()
            operatingAcct = Nothing
            If userType <> 3 _
                AndAlso userType <> 0 _
                AndAlso IsNothing(cAct.getAccount(OrderAcctCode)) Then Exit Try
            Dim temp As String = SATSws.GetAcctDetails2(OrderAcctCode)
            If temp.Equals("") Then Exit Try

            temp = temp.Replace("~:~", Chr(4))
            Dim temps() As String = temp.Split(Chr(4))
            operatingAcct = New clsDetailedAccount(OrderAcctCode.ToUpper, _
                                                  temps(0), _
                                                  temps(1), _
                                                  CDbl(temps(2)), _
                                                  temps(3), _
                                                  CDbl(temps(4)), _
                                                  CDbl(temps(5)), _
                                                  CDbl(temps(6)), _
                                                  CDbl(temps(7)), _
                                                  CDbl(temps(8)), _
                                                  CDbl(temps(9)), _
                                                  CDbl(temps(10)), _
                                                  CDbl(temps(11)), _
                                                  CDbl(temps(12)), _
                                                  CDbl(temps(13)), _
                                                  CDbl(temps(14)), _
                                                  CDbl(temps(15)), _
                                                  CDbl(temps(16)), _
                                                  CDbl(temps(17)), _
                                                  CDbl(temps(18)), _
                                                  CDbl(temps(19)), _
                                                  temps(20), _
                                                  temps(21), _
                                                  temps(22), _
                                                  temps(23), _
                                                  CDbl(temps(24)), _
                                                  CDbl(temps(25)), _
                                                  CDbl(temps(26)), _
                                                  CDbl(temps(27)), _
                                                  CDbl(temps(28)), _
                                                  CDbl(temps(29)), _
                                                  CDbl(temps(30)), _
                                                  CDbl(temps(31)), _
                                                  CDbl(temps(32)))

            ' The positions reply is a flat list of code, quantity and price triples;
            ' "A~:~400~:~72.5" yields one position. A field count that is not a multiple of three
            ' indexes past the end, throws, and leaves operatingAcct Nothing.
            temp = SATSws.GetPositions(OrderAcctCode)
            If temp.Equals("") Then Exit Try
            temp = temp.Replace("~:~", Chr(4))
            temps = temp.Split(Chr(4))
            Dim ixP As Int32
            For ixP = 0 To temps.Length - 1 Step 3
                'Code, Qty, Price
                operatingAcct.setPosition(New clsSimplePosition(temps(ixP), CLng(temps(ixP + 1)), CDbl(temps(ixP + 2))))
            Next
        Catch ex As Exception
            operatingAcct = Nothing
        Finally
            muxOrder.ReleaseMutex()
        End Try
        ' Receivers are notified whether or not the load succeeded, so they must cope with
        ' operatingAcct being Nothing.
        BroadcastOperatingAcct()

    End Sub
    ''' <summary>
    ''' Hands the order account just loaded to every panel and window that shows it. Each receiver
    ''' runs on a pool thread and marshals its own UI work; its End method closes the call, so the
    ''' delegate goes along as AsyncState.
    ''' </summary>
    Public Sub BroadcastOperatingAcct()
        ' All nine dispatches share one Try, so an exception, for example from a receiver form
        ' that is still Nothing, skips the receivers after it while the ones already started keep
        ' running.
        Try
            Dim d1 As New ctlOrder._setOperatingAccountCallback(AddressOf fFull.CtlOrder1.setOperatingAccountCallback)
            d1.BeginInvoke(AddressOf fFull.CtlOrder1.setOperatingAccountCallbackEnd, d1)
            Dim d2 As New ctlOrderAlert._setOperatingAccountCallback(AddressOf fFull.CtlOrderAlert1.setOperatingAccountCallback)
            d2.BeginInvoke(AddressOf fFull.CtlOrderAlert1.setOperatingAccountCallbackEnd, d2)
            Dim d3 As New ctlPositions._setOperatingAccountCallback(AddressOf fFull.CtlPositions1.setOperatingAccountCallback)
            d3.BeginInvoke(AddressOf fFull.CtlPositions1.setOperatingAccountCallbackEnd, d3)
            Dim d4 As New ctlStopLimit._setOperatingAccountCallback(AddressOf fFull.CtlStopLimit1.setOperatingAccountCallback)
            d4.BeginInvoke(AddressOf fFull.CtlStopLimit1.setOperatingAccountCallbackEnd, d4)
            Dim d5 As New ctlTrading._setOperatingAccountCallback(AddressOf fFull.CtlTrading1.setOperatingAccountCallback)
            d5.BeginInvoke(AddressOf fFull.CtlTrading1.setOperatingAccountCallbackEnd, d5)
            ' The simple-mode order book receives the same ctlTrading callback as the full view,
            ' so both display modes update from one load.
            Dim d6 As New ctlTrading._setOperatingAccountCallback(AddressOf fSimpleOrderBook.CtlTrading1.setOperatingAccountCallback)
            d6.BeginInvoke(AddressOf fSimpleOrderBook.CtlTrading1.setOperatingAccountCallbackEnd, d6)
            Dim d7 As New ctlPositionsS._setOperatingAccountCallback(AddressOf fSimplePositions.CtlPositionsS1.setOperatingAccountCallback)
            d7.BeginInvoke(AddressOf fSimplePositions.CtlPositionsS1.setOperatingAccountCallbackEnd, d7)
            Dim d8 As New frmSimpleOrderSlip._setOperatingAccountCallback(AddressOf fSimpleOrderSlip.setOperatingAccountCallback)
            d8.BeginInvoke(AddressOf fSimpleOrderSlip.setOperatingAccountCallbackEnd, d8)
            Dim d9 As New frmGreyMarketTransfer._setOperatingAccountCallback(AddressOf fGreyTran.setOperatingAccountCallback)
            d9.BeginInvoke(AddressOf fGreyTran.setOperatingAccountCallbackEnd, d9)
        Catch ex As Exception
            writeError("BroadcastOperatingAcct - " & ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' The IPO account has a single receiver, the IPO form, dispatched asynchronously like the
    ''' order account.
    ''' </summary>
    Public Sub BroadcastIPOAccount()
        Try
            Dim d As New frmIPO._setOperatingAccountCallback(AddressOf fIPO.setOperatingAccountCallback)
            d.BeginInvoke(AddressOf fIPO.setOperatingAccountCallbackEnd, d)
        Catch ex As Exception
            writeError("BroadcastIPOAccount - " & ex.Message, False)
        End Try
    End Sub
    Public Sub BroadcastSBLAccount()
        Try
            Dim d As New frmSBLBooking._setSBLAccountCallback(AddressOf fSBLBooking.setSBLAccountCallback)
            d.BeginInvoke(AddressOf fSBLBooking.setSBLAccountCallbackEnd, d)
        Catch ex As Exception
            writeError("BroadcastSBLAccount - " & ex.Message, False)
        End Try
    End Sub
    Public Sub BroadcastMoneyAcct()
        Try
            Dim d As New frmMoney._setOperatingAccountCallback(AddressOf fMoney.setOperatingAccountCallback)
            d.BeginInvoke(AddressOf fMoney.setOperatingAccountCallbackEnd, d)
        Catch ex As Exception
            writeError("BroadcastMoneyAcct - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' AsyncState carries the proxy passed to BeginLogOut, so the proxy is disposed only after the
    ''' logout call completes.
    ''' </summary>
    Private Sub LogoutCallback(ByVal ar As IAsyncResult)
        CType(ar.AsyncState, WebServ.StockRM).Dispose()
    End Sub
    ''' <summary>
    ''' Order matters here: the config is saved first, then the heartbeat is stopped so a later tick
    ''' cannot run its re-login path once the logout is sent. The logout is asynchronous, and the
    ''' data center is released without waiting for it.
    ''' </summary>
    Public Sub exitApplication()
        '=================set config======================
        modFiles.setConfig()
        tmrHeartbeat.Stop()
        '=================logout============================
        SATSws.BeginLogOut(userID, New System.AsyncCallback(AddressOf LogoutCallback), SATSws)

        '=================disposable================
        cDCr.ReleaseAllAndStop()
    End Sub
    ''' <summary>
    ''' Depth-first walk over every nested control of container. Matches are found by full type-name
    ''' text, and insertCode is queued on each match's own UI thread with (index, code). The walk
    ''' also descends into matched controls.
    ''' </summary>
    Private Sub setAllTeletextHistory(ByVal container As Control, ByVal index As Int32, ByVal code As String)
        For Each c As Control In container.Controls
            If c.GetType.ToString.Equals("PELDEVIO.Net.ctlTeletext") Then
                Dim params(1) As Object
                params(0) = index
                params(1) = code
                c.BeginInvoke(New ctlTeletext._insertCode(AddressOf CType(c, ctlTeletext).insertCode), params)
            End If
            setAllTeletextHistory(c, index, code)
        Next
    End Sub
    ''' <summary>
    ''' Same recursive walk as setAllTeletextHistory, applied to warrant controls.
    ''' </summary>
    Private Sub setWarrantHistory(ByVal container As Control, ByVal index As Int32, ByVal code As String)
        For Each c As Control In container.Controls
            If c.GetType.ToString.Equals("PELDEVIO.Net.ctlWarrant") Then
                Dim params(1) As Object
                params(0) = index
                params(1) = code
                c.BeginInvoke(New ctlTeletext._insertCode(AddressOf CType(c, ctlWarrant).insertCode), params)
            End If
            setWarrantHistory(c, index, code)
        Next

    End Sub
    ''' <summary>
    ''' Returns -1 for a code already present (case-sensitive); otherwise it appends the code and
    ''' returns its index. Starting from an empty history, "700" gets index 0, which is also what
    ''' the controls receive. Only controls under fFull are walked.
    ''' </summary>
    Public Function addCodeHistory(ByVal code As String) As Int32
        If codeHistory.Contains(code) Then Return -1
        codeHistory.Add(code)
        setAllTeletextHistory(fFull, CInt(codeHistory.Count - 1), code)
        setWarrantHistory(fFull, CInt(codeHistory.Count - 1), code)
        Return codeHistory.Count - 1
    End Function
    ''' <summary>
    ''' Pushes the current langCode into each listed form. Every one of them must already exist, as
    ''' Main creates them all before anything else runs.
    ''' </summary>
    Public Sub setAllText()
        fLogin.setText(langCode)
        fFull.setText(langCode)
        fDisclaimer.setText(langCode)
        fMessage.setText(langCode)
        fDefine.setText(langCode)
        fOrdCancel.setText(langCode)
        fOrdConfirm.setText(langCode)
        fOrderPriceConfirm.setText(langCode)
        fOrdDetails.setText(langCode)
        fAccounts.setText(langCode)
        fOrdResubmit.setText(langCode)
        fSBLReturn.setText(langCode)
        fSOrdAmend.setText(langCode)
        fIPO.setText(langCode)
        fIPOTerm.setText(langCode)
        fSBLBooking.setText(langCode)
        fGreyTran.setText(langCode)
        fIPOTerm.setText(langCode)
        fIPOChange.setText(langCode)
        fIPOResubmit.setText(langCode)
        fMoney.setText(langCode)
        fMoneyCancel.setText(langCode)
        fSctySearch.setText(langCode)
        fSimple.setText(langCode)
    End Sub
    ''' <summary>
    ''' Picks the first monitor, in Screen.AllScreens order, that is at least 1024 wide and 752
    ''' high. When none qualifies, useScreen keeps its earlier value.
    ''' </summary>
    Public Function hasAvailableScreen() As Boolean
        For Each sc As Screen In Screen.AllScreens
            If sc.Bounds.Height >= 752 Then
                If sc.Bounds.Width >= 1024 Then
                    useScreen = sc
                    Return True
                End If
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Centres a window of the given size inside useScreen's working area, offset by that area's
    ''' origin so secondary monitors work. With a 1280-wide area at left 1280 and width 800, left =
    ''' (480 / 2) + 1280 = 1520. The division yields a Double, and assigning it to Int32 rounds half
    ''' to even, so 239.5 becomes 240.
    ''' </summary>
    Public Sub CenterScreen(ByRef left As Int32, ByRef top As Int32, ByVal width As Int32, ByVal height As Int32)
        If IsNothing(useScreen) Then
            left = 0
            top = 0
            Exit Sub
        End If
        left = ((useScreen.WorkingArea.Width - width) / 2) + useScreen.WorkingArea.Left
        top = ((useScreen.WorkingArea.Height - height) / 2) + useScreen.WorkingArea.Top
    End Sub
    ''' <summary>
    ''' Walks SpreadLimit ticks away from nominal in each direction, asking cSpd for the tick size
    ''' at the bound reached so far, so band changes are followed step by step. The order price must
    ''' lie strictly between the two bounds. With nominal 10.00, a constant 0.02 tick and
    ''' SpreadLimit 10, the bounds are 9.80 and 10.20: 10.18 passes and 10.20 fails.
    ''' </summary>
    Public Function inSpreadLimit(ByVal nominal As Double, ByVal ordPrc As Double, ByVal side As String) As Boolean
        Dim upBound As Double = nominal
        Dim downBound As Double = nominal

        For i As Int32 = 0 To SpreadLimit - 1
            downBound -= cSpd.getDownSpread(downBound)
            upBound += cSpd.getUpSpread(upBound)
        Next

        If upBound <= ordPrc Then Return False
        If downBound >= ordPrc Then Return False

        Return True
    End Function
    ''' <summary>
    ''' Re-submits a confirmed order through the ReInputOrderConfirm service calls, using the same
    ''' chunking, error messages and split cap as submitOrder. It has no max-lot prompt and no
    ''' credit-control bypass. A True result means no chunk was rejected.
    ''' </summary>
    Public Function ResubmitOrderConfirm(ByVal inACCode As String, _
                                ByVal inStkcode As String, _
                                ByVal inPrice As Double, _
                                ByVal inQty As Int64, _
                                ByVal inSide As String, _
                                ByVal inType As String, _
                                ByVal inAEcode As String, _
                                ByVal inInputer As String, _
                                Optional ByVal inDSI As String = "F", _
                                Optional ByVal inShortSell As String = "N", _
                                Optional ByVal inAllOrNothing As String = "N", _
                                Optional ByVal inOddLot As String = "N", _
                                Optional ByVal inConfirmFlag As String = "B") As Boolean

        ' Location and user-type rules from shouldActionBlock are enforced before any service
        ' call.
        If shouldActionBlock() Then
            Msgbox(Nothing, lactionBlocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Dim fdLot As Integer = 0
        Dim trdLot As Integer = 0
        ' Lot size comes from field 15 of the instrument's SEHKFeed record in the data center; a
        ' value of 0 makes every quantity exceed the chunk limit test.
        Dim lotSize As Int32 = cDCr.getRecord(Nothing, SEHKFeed, inStkcode, 15)
        ' A requested quantity outside Int32 range throws here, before any order is sent.
        Dim remainQty As Int32 = CInt(inQty)
        inACCode = inACCode.ToUpper
        Do
            ' With "L" permission, maxOrderLot 600 and lot size 1000, a 1,500,000 order goes out
            ' as 600000, 600000 and 300000. Without the permission it goes out whole in one call.
            If permission.IndexOf("L") <> -1 AndAlso remainQty > maxOrderLot * lotSize Then
                trdLot = maxOrderLot * lotSize
            Else
                trdLot = remainQty
            End If
            remainQty = remainQty - trdLot
            Dim ret, cur As String
            ret = ""
            ' Field 325 of the same record selects the CNY variant of the service call when it
            ' reads "CNY".
            cur = CStr(cDCr.getRecord(Nothing, SEHKFeed, inStkcode, 325))
            If cur = "CNY" Then
                ret = SATSws.ReInputOrderConfirmCNY(inACCode, inStkcode, inSide, inType, trdLot, inPrice, inAEcode, inInputer, inDSI, inShortSell, inAllOrNothing, inOddLot, inConfirmFlag, 0, 0, "PELDEVIO.NET")
            Else
                ret = SATSws.ReInputOrderConfirm(inACCode, inStkcode, inSide, inType, trdLot, inPrice, inAEcode, inInputer, inDSI, inShortSell, inAllOrNothing, inOddLot, inConfirmFlag, 0, 0, "PELDEVIO.NET")
            End If
            ' Any numeric reply counts as an accepted chunk; any other reply stops the loop.
            If IsNumeric(ret) Then
                fdLot += 1
            Else
                ' An empty reply is shown as an expired session; the known error tokens map to
                ' their own messages and anything else to a generic error.
                If ret.Equals("") Then
                    Msgbox(Nothing, lsessionExpired(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf ret.Equals("accode_err") Then
                    Msgbox(Nothing, lacctNotFind(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf ret.Equals("inputer_err") Then
                    Msgbox(Nothing, linputerNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf ret.Equals("sctycode_err") Then
                    Msgbox(Nothing, lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf ret.Equals("market_err") Then
                    Msgbox(Nothing, lmarketNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf ret.Equals("status_err") Then
                    Msgbox(Nothing, lmarketNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf ret.Equals("side_err") Then
                    Msgbox(Nothing, lsideError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    Msgbox(Nothing, lmiscError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

                ' The log records the full requested quantity rather than the failing chunk.
                ' Chunks already accepted stay submitted; returning False does not withdraw them.
                modFiles.writeError("Error on placing order - " & ret & "~:~" & inACCode & "~:~" & inStkcode & "~:~" & inSide & "~:~" & inType & "~:~" & CStr(inQty) & "~:~" & CStr(inPrice) & "~:~" & inAEcode & "~:~" & inInputer & "~:~" & inDSI & "~:~" & inShortSell & "~:~" & inAllOrNothing & "~:~" & inOddLot & "~:~" & inConfirmFlag, True)
                Return False
            End If

            ' The cap can end the loop with quantity unsent: with chunks of 600000 and
            ' maxOrderSplit 10, a 7,000,000 order sends 6,000,000 and still returns True.
            If fdLot >= maxOrderSplit Then Exit Do
        Loop While remainQty > 0
        ' Quantities above one chunk are logged as large orders after the loop, whether or not
        ' they were split.
        If inQty > maxOrderLot * lotSize Then
            modFiles.writeError("submitOrder:Large order", False)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Places a new order, split into chunks of at most maxOrderLot lots when the user has "L"
    ''' permission. It stops at the first rejected chunk or after maxOrderSplit accepted chunks,
    ''' reporting rejections through localised message boxes and the error log.
    ''' </summary>
    Public Function submitOrder(ByVal inACCode As String, _
                                ByVal inStkcode As String, _
                                ByVal inPrice As Double, _
                                ByVal inQty As Int64, _
                                ByVal inSide As String, _
                                ByVal inType As String, _
                                ByVal inAEcode As String, _
                                ByVal inInputer As String, _
                                Optional ByVal inDSI As String = "F", _
                                Optional ByVal inShortSell As String = "N", _
                                Optional ByVal inAllOrNothing As String = "N", _
                                Optional ByVal inOddLot As String = "N", _
                                Optional ByVal inConfirmFlag As String = "B", _
                                Optional ByVal inSkipCredit As String = "N") As Boolean

        If shouldActionBlock() Then
            Msgbox(Nothing, lactionBlocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Dim fdLot As Integer = 0
        Dim trdLot As Integer = 0
        Dim lotSize As Int32 = cDCr.getRecord(Nothing, SEHKFeed, inStkcode, 15)
        Dim remainQty As Int32 = CInt(inQty)
        inACCode = inACCode.ToUpper
        ' The oversize prompt is owned by the full or simple main form according to displayType.
        ' For any other displayType no prompt appears, the result stays at its default value
        ' rather than No, and submission proceeds.
        If orderReconfirmMaxLot AndAlso (inQty > maxOrderLot * lotSize) Then
            Dim result As System.Windows.Forms.DialogResult
            If displayType = 0 Then
                result = Msgbox(fFull, loverMaxLotSizeA(langCode) & CStr(maxOrderLot) & loverMaxLotSizeB(langCode), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            ElseIf displayType = 1 Then
                result = Msgbox(fSimple, loverMaxLotSizeA(langCode) & CStr(maxOrderLot) & loverMaxLotSizeB(langCode), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            End If
            If result = Windows.Forms.DialogResult.No Then Return False
        End If
        Dim ret As String
        Do
            If permission.IndexOf("L") <> -1 AndAlso remainQty > maxOrderLot * lotSize Then
                trdLot = maxOrderLot * lotSize
            Else
                trdLot = remainQty
            End If
            remainQty = remainQty - trdLot
            ' "Y" routes every chunk through the no-credit-control call, whatever the instrument's
            ' currency.
            If inSkipCredit = "Y" Then
                ret = SATSws.InputOrderNoCreditControl(inACCode, inStkcode, inSide, inType, trdLot, inPrice, inAEcode, inInputer, inDSI, inShortSell, inAllOrNothing, inOddLot, inConfirmFlag, 0, 0, "PELDEVIO.NET")
            Else
                Dim cur As String = CStr(cDCr.getRecord(Nothing, SEHKFeed, inStkcode, 325))
                If cur = "CNY" Then
                    ret = SATSws.InputOrderCNY(inACCode, inStkcode, inSide, inType, trdLot, inPrice, inAEcode, inInputer, inDSI, inShortSell, inAllOrNothing, inOddLot, inConfirmFlag, 0, 0, "PELDEVIO.NET")
                Else
                    ret = SATSws.InputOrder(inACCode, inStkcode, inSide, inType, trdLot, inPrice, inAEcode, inInputer, inDSI, inShortSell, inAllOrNothing, inOddLot, inConfirmFlag, 0, 0, "PELDEVIO.NET")
                End If
            End If
            If IsNumeric(ret) Then
                fdLot += 1
            Else
                If ret.Equals("") Then
                    Msgbox(Nothing, lsessionExpired(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf ret.Equals("accode_err") Then
                    Msgbox(Nothing, lacctNotFind(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf ret.Equals("inputer_err") Then
                    Msgbox(Nothing, linputerNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf ret.Equals("sctycode_err") Then
                    Msgbox(Nothing, lsctyNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf ret.Equals("market_err") Then
                    Msgbox(Nothing, lmarketNotFound(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf ret.Equals("status_err") Then
                    Msgbox(Nothing, lmarketNotAvailable(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf ret.Equals("side_err") Then
                    Msgbox(Nothing, lsideError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    Msgbox(Nothing, lmiscError(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

                modFiles.writeError("Error on placing order - " & ret & "~:~" & inACCode & "~:~" & inStkcode & "~:~" & inSide & "~:~" & inType & "~:~" & CStr(inQty) & "~:~" & CStr(inPrice) & "~:~" & inAEcode & "~:~" & inInputer & "~:~" & inDSI & "~:~" & inShortSell & "~:~" & inAllOrNothing & "~:~" & inOddLot & "~:~" & inConfirmFlag, True)
                Return False
            End If

            ' As in ResubmitOrderConfirm, reaching maxOrderSplit accepted chunks ends submission
            ' even when quantity remains.
            If fdLot >= maxOrderSplit Then Exit Do
        Loop While remainQty > 0
        If inQty > maxOrderLot * lotSize Then
            modFiles.writeError("submitOrder:Large order", False)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Location "H" is never blocked. At "I", only userType 1 may act. At any other location,
    ''' including an empty one when the guidance page was not read, only userType 0 is blocked.
    ''' </summary>
    Public Function shouldActionBlock() As Boolean
        If (userLocation = "I" AndAlso userType <> 1) OrElse (userLocation <> "H" AndAlso userLocation <> "I" AndAlso userType = 0) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Cancels or reduces an order in one service call. An empty reply or one that CBool reads as
    ''' False shows the not-found message; a reply CBool cannot read throws to the caller, as this
    ''' method has no Try.
    ''' </summary>
    Public Sub CancelOrder(ByVal order_no As Int64, ByVal reduceQty As Int64)
        If shouldActionBlock() Then
            Msgbox(Nothing, lactionBlocked(langCode), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Dim ret As String = SATSws.CancelOrder(order_no, reduceQty, userID, 0, 0, "PELDEVIO.NET")
        If ret = "" OrElse CBool(ret) = False Then
            Msgbox(Nothing, lmodifyOrderNotFound(langCode) & order_no, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
    End Sub
    ''' <summary>
    ''' Polls the session up to three times while the reply is "E". Replies E, E, T count as alive;
    ''' E, E, E or any reply other than "T" rebuilds the proxy and logs the stored user out and back
    ''' in. iniWebService replaces SATSws and the cookie container first, so both calls go through
    ''' the new proxy.
    ''' </summary>
    Private Sub tmrHeartbeat_Elapsed(ByVal source As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmrHeartbeat.Elapsed
        Try
            Dim ret As String = ""
            Dim try_times As Int32 = 3
            Do
                ret = SATSws.GetHeartBeat()
                try_times -= 1
            Loop While try_times > 0 AndAlso ret = "E"
            If ret <> "T" Then
                modFiles.writeError(Now.ToLongTimeString & " - Session expired.", False)
                If iniWebService() Then
                    SATSws.LogOut(userID)
                    SATSws.CheckLogin(userID, password, machineName)
                Else
                    modFiles.writeError("Session expired and fail to re-new web service.", False)
                End If
            End If
        Catch ex As Exception
            modFiles.writeError("tmrHeartbeat_Tick - " & ex.Message, False)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a fresh proxy and publishes it in SATSws. The URL comes from testingWS in test mode,
    ''' from extendWS in the extend period, and otherwise from SOAPAddress for brokerID. The console
    ''' LoadConIme registry value is set to 0 while the proxy is created and restored in Finally to
    ''' its earlier value, with 1 used when it was absent.
    ''' </summary>
    Public Function iniWebService() As Boolean
        Dim oldLoadConIme As Object = 1
        Try
            Using consoleKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Console", True)
                oldLoadConIme = consoleKey.GetValue("LoadConIme", 1)
                consoleKey.SetValue("LoadConIme", 0)
            End Using

            Dim ws As New rm.StockRM
            ' Without "Expect: 100-continue": Mono's request can miss the answer that follows the
            ' 100 Continue and wait for ever.
            System.Net.ServicePointManager.Expect100Continue = False
            ' The heartbeat timer is created only on the first call, so re-initialising from the
            ' heartbeat handler reuses the running timer instead of adding a second one; it is not
            ' started here.
            If IsNothing(tmrHeartbeat) Then
                tmrHeartbeat = New Timers.Timer(60000)
                tmrHeartbeat.AutoReset = True
            End If
            ' The module-level container is replaced, so any other code holding aCookie also moves
            ' to the new, empty session.
            aCookie = New System.Net.CookieContainer

            ws.CookieContainer = aCookie
            If isTesting Then
                ws.Url = testingWS
            Else
                If periodType = WSperiod.Extend Then
                    ws.Url = extendWS
                Else
                    ' A brokerID missing from SOAPAddress yields Nothing from the Hashtable rather
                    ' than an exception.
                    ws.Url = SOAPAddress(brokerID)
                End If
            End If
            ' SATSws changes only after the URL is set, so an exception earlier leaves the
            ' previous proxy in place.
            SATSws = ws
            iniWebService = True
        Catch ex As Exception
            iniWebService = False
            ' The logged text starts with "False", the function's result at this point.
            modFiles.writeError(CStr(iniWebService) & ex.ToString, False)
        Finally
            Using consoleKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Console", True)
                consoleKey.SetValue("LoadConIme", oldLoadConIme)
            End Using
        End Try
    End Function
    ''' <summary>
    ''' Races one connector thread per guidance address, waiting at most 20 seconds in total for one
    ''' to set clsGuidanceConnector.addressIsSet; on timeout, failure or exception the first address
    ''' is used. It then reads the chosen page: broker/URL pairs, the user location, the blocked
    ''' users and the extend-period address. Any read or parse failure stores testingWS as this
    ''' broker's address.
    ''' </summary>
    Public Sub initGuidanceParameter()
        Dim wh(guidanceAddressArray.Length - 1) As Threading.AutoResetEvent
        Dim th(guidanceAddressArray.Length - 1) As Threading.Thread

        ' The shared static result is reset before any thread starts, so a value from an earlier
        ' run cannot be taken as this run's winner.
        clsGuidanceConnector.addressIsSet = False
        clsGuidanceConnector.successGuidanceAddress = ""


        Dim idx As Int32
        Try
            For idx = 0 To guidanceAddressArray.Length - 1
                wh(idx) = New Threading.AutoResetEvent(False)
                Dim gc As New clsGuidanceConnector
                gc.wh = wh(idx)
                gc.address = guidanceAddressArray(idx)
                gc.delay = guidanceAddressDelayPenaltyArray(idx)

                ' Threads are only created in this loop and started in the next, so every
                ' connector is set up before any of them runs.
                th(idx) = New Threading.Thread(AddressOf gc.connect)
            Next
            For idx = 0 To guidanceAddressArray.Length - 1
                th(idx).Start()
            Next
            ' &H102 is 258, the value WaitHandle.WaitAny returns on timeout; starting with it
            ' makes an empty wait loop count as a timeout.
            Dim waitfirst As Int32 = &H102
            Dim waitStart As DateTime = DateTime.Now
            For n As Integer = 0 To wh.Length - 1
                ' Each wait gets whatever remains of the 20-second budget: if the first handle
                ' fires after 4 s without setting an address, the next wait is at most 16 s. An
                ' AutoResetEvent resets when WaitAny returns it, so the same connector is not
                ' counted twice.
                waitfirst = Threading.WaitHandle.WaitAny(wh, Math.Max(0, 20000 - CInt((DateTime.Now - waitStart).TotalMilliseconds)), True)
                If waitfirst = &H102 OrElse clsGuidanceConnector.addressIsSet Then Exit For
            Next
            System.Threading.Thread.Sleep(500)
            ' Both a timeout and an end of the race without a winner fall back to entry 0 and log
            ' which case happened.
            If waitfirst = &H102 Then 'WAIT_TIMEOUT = 258
                clsGuidanceConnector.addressIsSet = True
                clsGuidanceConnector.successGuidanceAddress = guidanceAddressArray(0)
                modFiles.writeError("initGuidanceParameter() - Timeout in getting better guidance route", False)
            ElseIf Not clsGuidanceConnector.addressIsSet Then
                clsGuidanceConnector.addressIsSet = True
                clsGuidanceConnector.successGuidanceAddress = guidanceAddressArray(0)
                modFiles.writeError("initGuidanceParameter() - Fail in getting better guidance route", False)
            End If

        Catch ex As Exception
            ' Any exception during the race also settles on entry 0, so the page read below always
            ' has an address.
            clsGuidanceConnector.addressIsSet = True
            clsGuidanceConnector.successGuidanceAddress = guidanceAddressArray(0)
        End Try

        Dim fail_address_first As Boolean = False
        ' A single pass; the loop form lets the Finally close the reader and client on every exit
        ' path.
        For count As Int32 = 0 To 0
            Dim wc As System.Net.WebClient = Nothing
            Dim rdr As System.IO.StreamReader = Nothing
            Try
                wc = New System.Net.WebClient
                ' First line example: "6825~:~u1~:~6835~:~u2" stores u1 under "6825" and u2 under
                ' "6835". An odd field count indexes past the end on the last pair; the general
                ' Catch then stores testingWS for brokerID, while the pairs already read stay in
                ' SOAPAddress.
                Dim buff As System.IO.Stream = wc.OpenRead(clsGuidanceConnector.successGuidanceAddress)
                rdr = New System.IO.StreamReader(buff)
                Dim sread As String = rdr.ReadLine
                sread = sread.Replace("~:~", Chr(4))
                Dim ssplit() As String = sread.Split(Chr(4))
                ' A first line without at least one key/value pair leaves this broker on the
                ' testing address but still reads the remaining lines.
                If ssplit.Length < 2 Then
                    SOAPAddress(brokerID) = testingWS
                    modFiles.writeError("initGuidanceParameter() cannot split line" & vbCrLf & sread & vbCrLf & String.Join(vbCrLf, ssplit), False)
                Else
                    Dim ix As Int32
                    For ix = 0 To ssplit.Length - 1 Step 2
                        SOAPAddress(ssplit(ix)) = ssplit(ix + 1)
                    Next
                End If
                ' Past the end of the page, ReadLine returns Nothing, which then becomes the value
                ' of userLocation, BlockedUser's source or extendWS.
                userLocation = rdr.ReadLine
                sread = rdr.ReadLine
                BlockedUser = Split(sread, "~:~")
                extendWS = rdr.ReadLine
                ' rdr is set to Nothing after closing so the Finally does not close it a second
                ' time.
                rdr.Close()
                rdr = Nothing
                wc.Dispose()
            Catch ex As System.Net.WebException
                SOAPAddress(brokerID) = testingWS
                modFiles.writeError("initGuidanceParameter() Guidance address page is not ready " & vbCrLf & ex.ToString, False)
            Catch ex As Exception
                SOAPAddress(brokerID) = testingWS
                modFiles.writeError("initGuidanceParameter() " & ex.ToString, False)
            Finally
                If Not IsNothing(rdr) Then rdr.Close()
                If Not IsNothing(wc) Then wc.Dispose()
            End Try
        Next
    End Sub
    ''' <summary>
    ''' "HKFEFeed" is compared as a literal, and the other names against the module's feeder
    ''' constants. An unknown name returns an empty string, and the result is typed Object.
    ''' </summary>
    Public Function GetWDSipByFeederName(ByVal feeder As String)
        If feeder = "HKFEFeed" Then Return HKFEFeedIP
        If feeder = SEHKFeed Then Return SEHKFeedIP
        If feeder = STKADV Then Return STKADVIP
        If feeder = MAIADV Then Return MAIADVIP

        Return ""
    End Function
    ''' <summary>
    ''' The owner argument is replaced by fFull or fSimple when displayType matches either mode.
    ''' fFull is forced top-most while the box is shown and then restored. If showing fails, the
    ''' error is logged and the result is DialogResult.None, which callers testing for No treat as
    ''' consent.
    ''' </summary>
    Public Function Msgbox(ByVal owner As IWin32Window, ByVal Message As String, ByVal buttons As System.Windows.Forms.MessageBoxButtons, ByVal icon As System.Windows.Forms.MessageBoxIcon, Optional ByVal deButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As System.Windows.Forms.DialogResult
        Try
            If displayType = WSsuffix.Full Then
                owner = fFull
            ElseIf displayType = WSsuffix.Simple Then
                owner = fSimple
            End If
            Dim bTopMost As Boolean = fFull.TopMost
            fFull.TopMost = True
            Msgbox = MessageBox.Show(owner, Message, "PELDEVIO.NET", buttons, icon, deButton)
            fFull.TopMost = bTopMost
        Catch ex As Exception
            modFiles.writeError("Msgbox - " & ex.Message, False)
        End Try
    End Function
    ''' <summary>
    ''' Startup order matters: every form is created before anything else, because broadcasts and
    ''' setAllText dereference these globals. Then the config is loaded or defaulted, duplicate
    ''' instances are refused, the guidance page is read, the proxy is built, any launcher is waited
    ''' for, and either an update runs or the login form starts the session.
    ''' </summary>
    <STAThread()> _
    Public Sub Main()
        Dim pLauncher() As Process
        Dim pCurrent As Process
        Try
            fFull = New frmFull

            fSimple = New frmSimple
            fLogin = New frmLogin

            fDisclaimer = New frmDisclaimer

            fMessage = New frmMessage
            fInitiallize = New frmInitiallize

            fDefine = New frmUserDefine
            fOrdCancel = New frmOrderCancel
            fOrdConfirm = New frmOrderConfirm
            fOrderPriceConfirm = New frmOrderPriceConfrim

            fAccounts = New frmAccounts
            fOrdResubmit = New frmOrderResubmit
            fSBLOrdSubmit = New frmSBLOrderSubmit
            fSBLBuyBack = New frmSBLBuyBack
            fSBLReturn = New frmSBLReturn
            fOrdDetails = New frmOrderDetails
            fSOrdAmend = New frmStoredOrderAmend
            fIPO = New frmIPO
            fSBLBooking = New frmSBLBooking
            fGreyTran = New frmGreyMarketTransfer
            fIPOChange = New frmIPOChange
            fIPOTerm = New frmIPOTerm
            fIPOResubmit = New frmIPOResubmit
            fMoney = New frmMoney
            fMoneyCancel = New frmMoneyCancel
            fSctySearch = New frmSctySearch
            fSimpleStore = New frmSimpleStore
            fSimplePositions = New frmSimplePositions
            fSimpleSetting = New frmSimpleSetting
            fSimpleNews = New frmSimpleNews
            fSimpleMargin = New frmSimpleMargin
            fSimpleINotes = New frmSimpleINotes
            fSimpleShortSell = New frmSimpleShortSell
            fSimpleGraph = New frmSimpleGraph
            fSimpleMessage = New frmSimpleMessage
            fSimpleOrderSlip = New frmSimpleOrderSlip
            fSimpleOrderBook = New frmSimpleOrderBook
            fSimpleOrder = New frmSimpleOrder
            fSimpleFutures = New frmSimpleFutures

            ' Simple-mode child windows are owned by fSimple, so Windows Forms minimises and
            ' closes them together with it.
            fSimpleStore.Owner = fSimple
            fSimplePositions.Owner = fSimple
            fSimpleSetting.Owner = fSimple
            fSimpleNews.Owner = fSimple
            fSimpleMargin.Owner = fSimple
            fSimpleINotes.Owner = fSimple
            fSimpleShortSell.Owner = fSimple
            fSimpleGraph.Owner = fSimple
            fSimpleMessage.Owner = fSimple
            fSimpleOrderSlip.Owner = fSimple
            fSimpleOrderBook.Owner = fSimple
            fSimpleOrder.Owner = fSimple
            fSimpleFutures.Owner = fSimple

            '============debug log and error log===========================================
            modFiles.ResetDebugLog()
            modFiles.ResetErrorLog()
            ' Without a config file these defaults are applied, and the stored-order, alert, alias
            ' and define lists start empty.
            If Not modFiles.getConfig() Then
                Msgbox(Nothing, "cannot get config file. Default setting will be used.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                quickQty = Split("1,2,3,4,*2K,+1,+10,-1,-10,$40K", ",")
                checkTradeLimit = True
                TradeLimit = 500000
                checkSpreadLimit = True
                SpreadLimit = 15
                orderReconfirm = True
                keepAccount = True
                popDone = True
                playSound = True
                popMessage = False
                popReject = True
                includeDone = False
                includeOutstanding = True
                enableKM = True
                enableDefaultOrderLot = False
                defaultOrderLot = 1
                langCode = LanguageCode.TradChn
                orderReconfirmMaxLot = True
                defineList1 = New clsUserDefine
                defineList2 = New clsUserDefine
                defineList3 = New clsUserDefine
                cSOrd = New clsStoredOrders
                cSMoney = New clsStoredMoney
                cOAlert = New clsOrderAlert
                cAlias = New clsAlias
                defineListGrey = New clsUserDefine
            End If
            '============command line paras=================================================
            Dim commands As String = Command()
            '===============================================================================
            pLauncher = System.Diagnostics.Process.GetProcessesByName("PELDEVIO.NET")

            ' Started without command-line text, one other running copy is refused; with
            ' command-line text, one other copy is tolerated and a third is refused.
            If pLauncher.Length > 1 And commands = "" Then
                Msgbox(Nothing, lrunningWarn(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf pLauncher.Length > 2 And commands <> "" Then
                Msgbox(Nothing, lrunningWarn(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' A missing large-enough screen only warns; startup continues and CenterScreen then
            ' places windows at the origin.
            If Not hasAvailableScreen Then
                Msgbox(Nothing, lscreenWarn(langCode), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            '==============Getting Guidance Address=================
            initGuidanceParameter()
            '==============iniWebservice=========================================================
            If Not iniWebService() Then
                Windows.Forms.MessageBox.Show("Error in loading webservice!")
                Exit Try
            End If

            ' Blocks until the first process whose main module is LAUNCHER.EXE exits. Processes
            ' whose module cannot be read are skipped silently, and a short pause follows either
            ' way.
            Try
                pLauncher = System.Diagnostics.Process.GetProcesses()
                For Each pCurrent In pLauncher
                    Try
                        If pCurrent.MainModule.ModuleName.ToUpper = "LAUNCHER.EXE" Then
                            pCurrent.WaitForExit()
                            Exit For
                        End If
                    Catch ex As Exception
                    End Try
                Next
            Catch ex As Exception
            Finally
                System.Threading.Thread.Sleep(500)
            End Try
            '=============Handle Sat.net update=================
            If isUpdateRequired AndAlso downloadFiles() Then
                runFiles()
                Msgbox(Nothing, lcriticalUpdate(langCode), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else

                If Not IsNothing(fFull) Then fFull.CtlOrder1.labW.BackColor = COLOR_SAFETY_GREEN
                ' The data center is created only now, so nothing before this point may use cDCr.
                ' Application.Run returns when the login form closes, and exitApplication then
                ' tears down the session.
                cDCr = New clsDataCenter()

                Application.Run(fLogin)
                exitApplication()
            End If

        Catch ex As Exception
            modFiles.writeError("Main" & ex.ToString, False)
        End Try
    End Sub
End Module
