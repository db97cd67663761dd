' Plain data holders for price candles, client accounts, positions, aliases and brokers, most
' filled by constructors that read flat string arrays. clsAccounts reads records of seven strings
' and builds a clsSimpleAccount from each, and clsBrokers reads records of three strings.
' clsDetailedAccount extends the simple account: its constructor stores both sets of cash-flow,
' margin and market figures, then calls ChangeToIncludeOutstanding to pick one set and derive
' Equity. That method can be called again later to switch sets. clsAlias is a SortedList of
' clsAliasEntry that can also be searched by account code.
Imports System.Data.OleDb
Imports System.Text
Imports System.Collections

Public Class Candle

    Public contract As String
    Public open As Double
    Public high As Double
    Public low As Double
    Public close As Double
    Public totalVolume As Long
    Public timeDate As DateTime
    Public lastFlushedTimeDate As DateTime = DateTime.MinValue
    Public volume As Long = -1
    Public currentClose As Double
    Public previousTurnover As Long = -1
    Public addNewTick As Boolean

    Public Sub New(ByVal n As String)
        contract = n
    End Sub

    ''' <summary>
    ''' Open is the same field as open, because names are case-insensitive. close, timeDate and the
    ''' volume fields keep their values.
    ''' </summary>
    Public Sub resetCandle()
        Open = -1
        High = 0
        Low = 0
        totalVolume = 0
    End Sub

    ''' <summary>
    ''' Gives text like " O: 10 C: 11 H: 12 L: 9 T: " followed by the date, and leaves out volume
    ''' and contract.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim t As New StringBuilder
        t.Append(" O: ")
        t.Append(open)
        t.Append(" C: ")
        t.Append(close)
        t.Append(" H: ")
        t.Append(high)
        t.Append(" L: ")
        t.Append(low)
        t.Append(" T: ")
        t.Append(timeDate.ToString)
        Return t.ToString
    End Function

End Class

Public Class clsSimpleAccount
    Public ACCode As String
    Public Status As String
    Public DisplayName As String
    Public AECode As String
    Public Balance As Double
    Public Allowance As Double
    Public Telephone As String

    ''' <summary>
    ''' Balance and allowance arrive as text and are parsed with CDbl. If either parse fails, the
    ''' error is logged and the constructor returns normally. A failure on bb also skips the
    ''' Allowance line, so both stay 0. Telephone is never set here.
    ''' </summary>
    Sub New(ByVal ac As String, ByVal ss As String, ByVal dname As String, ByVal ae As String, ByVal bb As String, ByVal allow As String)
        Try
            ACCode = ac
            Status = ss
            DisplayName = dname
            AECode = ae
            Balance = CDbl(bb)
            Allowance = CDbl(allow)
        Catch ex As Exception
            writeError("clsSimpleAccount - " + ex.Message, False)
        End Try
    End Sub
End Class

Public Class clsSimplePosition
    Public Code As String
    Public Quantity As Long
    Public Margin As Double

    Sub New(ByVal cc As String, ByVal qq As Long, ByVal mm As Double)
        Code = cc
        Quantity = qq
        Margin = mm
    End Sub
End Class

Public Class clsDetailedAccount
    Inherits clsSimpleAccount
    Public LoanLimit As Double
    Public UnClearedCheque As Double
    Public ChequeDW As Double
    Public FundTransfer As Double
    Public CashFlow As Double
    Public MarginValue As Double
    Public MarketValue As Double
    Public Equity As Double
    Public oCashFlow As Double
    Public oMarketValue As Double

    Public iCashFlow As Double
    Public iMarginValue As Double
    Public iMarketValue As Double
    Public eCashFlow As Double
    Public eMarginValue As Double
    Public eMarketValue As Double

    Public settleCash As Double
    Public T1Unsettle As Double
    Public settleMargin As Double
    Public bankName As String
    Public bankAccount As String
    Public hasSettleDetails As Boolean
    Public optionsMV As Double
    Public bondsMV As Double

    Public HKDBal As Double
    Public CNYBal As Double
    Public USDBal As Double

    Public hkid As String
    Public mobile As String
    Public email As String
    Public sex As String

    Public HKDUnClearedCheque As Double
    Public CNYUnClearedCheque As Double
    Public USSDUnClearedCheque As Double
    Public HKDFundTrf As Double
    Public CNYFundTrf As Double
    Public USDFundTrf As Double
    Public HKDChequeDW As Double
    Public CNYChequeDW As Double
    Public USDChequeDW As Double

    Public Positions As Hashtable
    Sub New(ByVal ac As String, ByVal name As String, ByVal ae As String, ByVal bal As Double, ByVal stat As String, ByVal allow As Double, ByVal loan As Double, ByVal cheque As Double, ByVal cheDraw As Double, ByVal fundTfr As Double, ByVal ecFlow As Double, ByVal emargin As Double, ByVal emarket As Double, ByVal icFlow As Double, ByVal imargin As Double, ByVal imarket As Double, ByVal optionsMV As Double, ByVal bondsMV As Double, ByVal hkdBal As Double, ByVal cnyBal As Double, ByVal usdBal As Double, ByVal hkid As String, ByVal mobile As String, ByVal email As String, ByVal sex As String, ByVal hkdUnclear As Double, ByVal cnyUnclear As Double, ByVal usdUnclear As Double, ByVal hkdTrf As Double, ByVal cnyTrf As Double, ByVal usdTrf As Double, ByVal hkdChequeDW As Double, ByVal cnyChequeDW As Double, ByVal usdChequeDW As Double)
        ' The base constructor turns the strings back into Balance and Allowance, and it runs
        ' before any field below is set.
        MyBase.new(ac, stat, name, ae, CStr(bal), CStr(allow))
        LoanLimit = loan
        UnClearedCheque = cheque
        ChequeDW = cheDraw
        FundTransfer = fundTfr

        eCashFlow = ecFlow
        eMarginValue = emargin
        eMarketValue = emarket

        iCashFlow = icFlow
        iMarginValue = imargin
        iMarketValue = imarket

        Me.optionsMV = optionsMV
        Me.bondsMV = bondsMV

        Me.HKDBal = hkdBal
        Me.CNYBal = cnyBal
        Me.USDBal = usdBal

        Me.hkid = hkid
        Me.mobile = mobile
        Me.email = email
        Me.sex = sex

        HKDUnClearedCheque = hkdUnclear
        CNYUnClearedCheque = cnyUnclear
        USSDUnClearedCheque = usdUnclear

        HKDFundTrf = hkdTrf
        CNYFundTrf = cnyTrf
        USDFundTrf = usdTrf

        Me.HKDChequeDW = hkdChequeDW
        Me.CNYChequeDW = cnyChequeDW
        Me.USDChequeDW = usdChequeDW

        ' Called last because it reads every amount assigned above. includeOutstanding is read at
        ' construction time, and the method can be called again later to switch sets.
        ChangeToIncludeOutstanding(includeOutstanding)
        Positions = New Hashtable()
    End Sub

    ''' <summary>
    ''' Picks the i* figures when outstanding amounts are included and the e* figures otherwise.
    ''' oCashFlow and oMarketValue always take the e* values, whatever the flag.
    ''' </summary>
    Public Sub ChangeToIncludeOutstanding(ByVal isOutstandingIncluded As Boolean)
        If isOutstandingIncluded Then
            CashFlow = iCashFlow
            MarginValue = iMarginValue
            MarketValue = iMarketValue
        Else
            CashFlow = eCashFlow
            MarginValue = eMarginValue
            MarketValue = eMarketValue
        End If
        oCashFlow = eCashFlow
        oMarketValue = eMarketValue
        ' The loan limit caps the combined margin, options and bond values. Example: Balance 1000,
        ' Allowance 0, CashFlow -200, ChequeDW 0, FundTransfer 50, LoanLimit 500, MarginValue 300,
        ' optionsMV 100, bondsMV 200 gives min(500, 600) = 500, so Equity = 1000 - 200 + 0 + 50 +
        ' 500 = 1350.
        Equity = Balance + Allowance + CashFlow + ChequeDW + FundTransfer + Math.Min(LoanLimit, MarginValue + optionsMV + bondsMV)
    End Sub

    ''' <summary>
    ''' Keyed by Code, so a second position with the same code replaces the first.
    ''' </summary>
    Public Sub setPosition(ByVal aPos As clsSimplePosition)
        Positions(aPos.Code) = aPos
    End Sub

    ''' <summary>
    ''' Returns Nothing when no position has that code.
    ''' </summary>
    Public Function getPostion(ByVal code As String) As clsSimplePosition
        Return CType(Positions(code), clsSimplePosition)
    End Function

    Public Sub ClearPosition()
        Positions.Clear()
    End Sub

    Public Sub SetCashDetails(ByVal settleCash As Double, ByVal T1Unsettle As Double, ByVal settleMargin As Double, ByVal bankName As String, ByVal bankAccount As String, ByVal hasSettleDetails As Boolean)
        Me.settleCash = settleCash
        Me.T1Unsettle = T1Unsettle
        Me.settleMargin = settleMargin
        Me.bankName = bankName
        Me.bankAccount = bankAccount
        Me.hasSettleDetails = hasSettleDetails
    End Sub

End Class

Public Class clsAccounts
    Private accounts As Hashtable
    Private acctKeys As ArrayList
    Public aeList As ArrayList

    Sub New()
        accounts = New Hashtable(10)
        acctKeys = New ArrayList(10)
        aeList = New ArrayList(10)
    End Sub
    ''' <summary>
    ''' Each record is seven strings wide, and the first six go to clsSimpleAccount. With 14
    ''' strings, accounts are built from data(0..5) and data(7..12), keyed by data(0) and data(7).
    ''' Fewer than seven strings gives empty collections.
    ''' </summary>
    Sub New(ByVal data() As String)
        If data.Length >= 7 Then
            ' Only the starting capacity; CInt rounds the quotient.
            accounts = New Hashtable(CInt(data.Length / 7))
            acctKeys = New ArrayList(CInt(data.Length / 7))
            aeList = New ArrayList(10)
            For i As Integer = 0 To data.Length - 1 Step 7
                Dim spa As New clsSimpleAccount(data(i), data(i + 1), data(i + 2), data(i + 3), data(i + 4), data(i + 5))
                ' A duplicate account code makes Hashtable.Add throw, and the exception leaves the
                ' constructor.
                accounts.Add(data(i), spa)
                acctKeys.Add(data(i))
                ' aeList holds each AE code once, in the order first seen.
                If Not aeList.Contains(spa.AECode) Then
                    aeList.Add(spa.AECode)
                End If
            Next
        Else
            accounts = New Hashtable(10)
            acctKeys = New ArrayList(10)
            aeList = New ArrayList(10)
        End If
    End Sub
    Public Overloads Function getAccount(ByVal accode As String) As clsSimpleAccount
        Return CType(accounts(accode), clsSimpleAccount)
    End Function
    Public Function setAccount(ByVal account As clsSimpleAccount) As Boolean
        accounts(account.ACCode) = account
    End Function
    ''' <summary>
    ''' Lists account codes in the order the constructor read them.
    ''' </summary>
    Public ReadOnly Property keys() As ICollection
        Get
            Return acctKeys
        End Get
    End Property
    Public ReadOnly Property count() As Integer
        Get
            Return accounts.Count
        End Get
    End Property
End Class

Public Class clsAliasEntry
    Public _Alias As String
    Public ACCode As String
    Public Telephone As String
    Public DisplayName As String

    ''' <summary>
    ''' Expects at least four strings. Alias and account code are upper-cased and stripped of
    ''' spaces; telephone and name are kept as given.
    ''' </summary>
    Public Sub New(ByVal data() As String)
        _Alias = data(0).ToUpper.Trim(" "c)
        ACCode = data(1).ToUpper.Trim(" "c)
        Telephone = data(2)
        DisplayName = data(3)
    End Sub

    ''' <summary>
    ''' Upper-cases but does not trim, unlike the array constructor.
    ''' </summary>
    Public Sub New(ByVal al As String, ByVal ac As String, ByVal te As String, ByVal na As String)
        _Alias = al.ToUpper
        ACCode = ac.ToUpper
        Telephone = te
        DisplayName = na
    End Sub

    ''' <summary>
    ''' Declared Overloads rather than Overrides, so this runs only through a clsAliasEntry
    ''' reference; through an Object reference the base ToString runs.
    ''' </summary>
    Public Overloads Function ToString() As String
        Return _Alias & "~:~" & _
            ACCode & "~:~" & _
            Telephone & "~:~" & _
            DisplayName
    End Function
End Class

Public Class clsAlias
    Inherits SortedList

    Public Sub New()
        MyBase.new()
    End Sub

    ''' <summary>
    ''' Scans values in key order and returns the first match, or Nothing when none matches. The
    ''' comparison is case-sensitive, and stored codes are upper-case, so callers must pass
    ''' upper-case codes.
    ''' </summary>
    Public Function GetByACCode(ByVal accode As String) As clsAliasEntry
        For Each item As clsAliasEntry In Values
            If item.ACCode.Equals(accode) Then
                Return item
            End If
        Next
        Return Nothing
    End Function
End Class

Public Class clsBrokers
    Private brokers As Hashtable

    Public Class aBroker
        Public ID As String
        Public ChiName As String
        Public EngName As String

        Public Sub New(ByVal bID As String, ByVal ename As String, ByVal cname As String)
            ID = bID
            ChiName = cname
            EngName = ename
        End Sub

    End Class

    ''' <summary>
    ''' Each record is ID, English name, Chinese name. Any exception for a record is swallowed and
    ''' that broker is skipped. This covers a duplicate ID, which makes Add throw, or a short final
    ''' record, which indexes past the array.
    ''' </summary>
    Public Sub New(ByVal data() As String)
        brokers = New Hashtable(CInt(data.Length / 3))
        For i As Integer = 0 To data.Length - 1 Step 3
            Try
                Dim bb As New aBroker(data(i), data(i + 1), data(i + 2))
                brokers.Add(data(i), bb)

            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Returns Nothing for an unknown ID.
    ''' </summary>
    Public Function getBroker(ByVal bID As String) As aBroker
        Return CType(brokers.Item(bID), aBroker)
    End Function
    Public ReadOnly Property keys() As ICollection
        Get
            Return brokers.Keys
        End Get
    End Property
    
    Public ReadOnly Property count() As Integer
        Get
            Return brokers.Count
        End Get
    End Property
End Class
