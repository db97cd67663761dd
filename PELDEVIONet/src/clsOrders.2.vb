''' <summary>
''' Holds three kinds of saved records (stop-limit rules, money transfers and orders). Each has a
''' Hashtable subclass that stores records under an integer key, which a per-class shared counter
''' assigns in each constructor. Records are built from string arrays whose field order matches the
''' "~:~"-joined text that their ToString writes. So a record can go out as text and come back
''' through the string Add overload, which splits it and builds a new record with a fresh key.
''' clsSubmittingOrder is a plain holder for one order's fields. clsUserDefine keeps an ordered list
''' of code, quantity and group triples, flattened into the same delimiter format.
''' </summary>
Public Class clsAStopLimit
    ''' <summary>
    ''' Taken from the shared keyBase counter at construction. It serves as the Hashtable key in
    ''' clsStopLimit and is not part of the ToString text.
    ''' </summary>
    Public key As Integer
    Public accode As String
    Public stock As String
    Public price As Double
    Public comparator As _Comparator
    Public type As _CompareType
    Public inStock As String
    Public inPrice As Double
    Public inQuantity As Long
    Public inSide As _Side
    Public inType As _Type

    Public Enum _CompareType
        Bid
        Ask
        Last
    End Enum

    Public Enum _Comparator
        larger
        smaller
    End Enum

    Public Enum _Side
        B
        A
    End Enum

    Public Enum _Type
        E
        S
        I
        A
    End Enum

    Public Const LARGER As String = ">="
    Public Const SMALLER As String = "<="

    ''' <summary>
    ''' Shared by all clsAStopLimit instances and never reset. The first record gets key 0 and the
    ''' next gets 1, so keys keep rising across every table that holds these records.
    ''' </summary>
    Private Shared keyBase As Integer = 0

    ''' <summary>
    ''' True only when the incoming quote kind equals type and the quote crosses price, with
    ''' equality counting. Example: type Bid, comparator smaller, price 10.5; Bid 10.5 gives True,
    ''' Bid 10.6 gives False, and Ask 9 gives False because the kind differs.
    ''' </summary>
    Public Function isInTheMoney(ByVal inType As _CompareType, ByVal inPrice As Double) As Boolean
        If inType = type Then
            If comparator = _Comparator.smaller Then
                Return inPrice <= price
            Else
                If comparator = _Comparator.larger Then
                    Return inPrice >= price
                Else
                    ' Reached only if comparator holds a numeric value that names neither enum
                    ' member.
                    Return False
                End If
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Expects at least ten fields in ToString order, with the enum fields as numbers. The key is
    ''' taken and the counter advanced before any parsing, so a bad field that throws still uses up
    ''' a key.
    ''' </summary>
    Public Sub New(ByVal data() As String)
        key = clsAStopLimit.keyBase
        clsAStopLimit.keyBase += 1
        accode = data(0)
        stock = data(1)
        ' CType from String to Double follows the current culture, as does the & concatenation in
        ' ToString, so round trips rely on both sides using the same culture.
        price = CType(data(2), Double)
        comparator = CType(data(3), _Comparator)
        type = CType(data(4), _CompareType)
        inStock = data(5)
        inPrice = CType(data(6), Double)
        inQuantity = CLng(data(7))
        inSide = CType(data(8), _Side)
        inType = CType(data(9), _Type)

    End Sub

    ''' <summary>
    ''' Declared without Overrides, so it hides Object.ToString. Only calls through a
    ''' clsAStopLimit-typed reference reach it. Enums are written with CInt so the constructor can
    ''' read them back.
    ''' </summary>
    Public Function ToString() As String
        Return accode & "~:~" & stock & "~:~" & price & "~:~" & CInt(comparator) & "~:~" & CInt(type) & _
        "~:~" & inStock & "~:~" & inPrice & "~:~" & inQuantity & "~:~" & CInt(inSide) & "~:~" & CInt(inType)
    End Function
End Class

Public Class clsStopLimit
    Inherits Hashtable


    ''' <summary>
    ''' Hashtable.Add throws ArgumentException on a duplicate key, so each record must carry its own
    ''' counter-assigned key.
    ''' </summary>
    Private Shadows Function Add(ByVal value As clsAStopLimit) As clsAStopLimit
        MyBase.Add(value.key, value)
        Return value
    End Function

    Public Shadows Function Add(ByVal data() As String) As clsAStopLimit
        Return Add(New clsAStopLimit(data))
    End Function

    ''' <summary>
    ''' Splits on the same "~:~" delimiter that clsAStopLimit.ToString writes, so
    ''' Add(item.ToString()) rebuilds a copy under a new key.
    ''' </summary>
    Public Shadows Function Add(ByVal data As String) As clsAStopLimit
        Return Add(New clsAStopLimit(Split(data, "~:~")))
    End Function
End Class

Public Class clsAStoredMoney
    Public key As Integer
    Public accode As String
    Public amount As Double
    Public all As Boolean
    Public fromType As String
    Public toType As String
    Public fromAccount As String
    Public toAccount As String
    Public aecode As String

    Private Shared keyBase As Integer = 0

    ''' <summary>
    ''' Needs at least eight fields. Field 2 goes through CType to Boolean, which accepts the
    ''' "True"/"False" text that ToString writes.
    ''' </summary>
    Public Sub New(ByVal data() As String)
        key = clsAStoredMoney.keyBase
        clsAStoredMoney.keyBase += 1
        accode = data(0)
        amount = CType(data(1), Double)
        all = CType(data(2), Boolean)
        fromType = data(3)
        toType = data(4)
        fromAccount = data(5)
        toAccount = data(6)
        aecode = data(7)
    End Sub


    Public Function ToString() As String
        Return accode & "~:~" & amount & "~:~" & all & "~:~" & fromType & "~:~" & toType & "~:~" & _
        fromAccount & "~:~" & toAccount & "~:~" & aecode
    End Function
End Class

Public Class clsStoredMoney
    Inherits Hashtable

    Private Shadows Function Add(ByVal value As clsAStoredMoney) As clsAStoredMoney
        MyBase.Add(value.key, value)
        Return value
    End Function

    Public Shadows Function Add(ByVal data() As String) As clsAStoredMoney
        Return Add(New clsAStoredMoney(data))
    End Function

    ''' <summary>
    ''' Same round-trip pattern as clsStopLimit: split on "~:~", construct, then store under the new
    ''' record's key.
    ''' </summary>
    Public Shadows Function Add(ByVal data As String) As clsAStoredMoney
        Return Add(New clsAStoredMoney(Split(data, "~:~")))
    End Function

End Class

Public Class clsAStoredOrder
    Public key As Integer
    Public accode As String
    Public stock As String
    Public price As Double
    Public quantity As Long
    Public side As String
    Public type As String
    Public DSI As String

    Private Shared keyBase As Integer = 0

    ''' <summary>
    ''' Needs at least seven fields. Unlike clsAStopLimit, side and type stay as raw text, so any
    ''' value passes through unchecked.
    ''' </summary>
    Public Sub New(ByVal data() As String)
        key = clsAStoredOrder.keyBase
        clsAStoredOrder.keyBase += 1
        accode = data(0)
        stock = data(1)
        price = CType(data(2), Double)
        quantity = CType(data(3), Long)
        side = data(4)
        type = data(5)
        DSI = data(6)
    End Sub

    Public Function ToString() As String
        Return accode & "~:~" & stock & "~:~" & price & "~:~" & quantity & "~:~" & side & "~:~" & type & "~:~" & DSI
    End Function
End Class

Public Class clsStoredOrders
    Inherits Hashtable

    Private Shadows Function Add(ByVal value As clsAStoredOrder) As clsAStoredOrder
        MyBase.Add(value.key, value)
        Return value
    End Function

    Public Shadows Function Add(ByVal data() As String) As clsAStoredOrder
        Return Add(New clsAStoredOrder(data))
    End Function

    Public Shadows Function Add(ByVal data As String) As clsAStoredOrder
        Return Add(New clsAStoredOrder(Split(data, "~:~")))
    End Function
End Class

''' <summary>
''' Every field is set once, in the constructor's parameter order. The flag fields are kept as
''' strings, and their allowed values are set by whatever code reads them.
''' </summary>
Public Class clsSubmittingOrder
    Public ACCode As String
    Public Stkcode As String
    Public Price As Double
    Public Qty As Long
    Public Side As String
    Public Type As String
    Public AEcode As String
    Public Inputer As String
    Public DSI As String

    Public ShortSell As String
    Public AllOrNothing As String
    Public OddLot As String

    Public BrokerID As String
    Public ConfirmFlag As String

    Public userChecked As Boolean

    Public Sub New(ByVal inACCode As String, ByVal inStkcode As String, ByVal inPrice As Double, ByVal inQty As Long, ByVal inSide As String, ByVal inType As String, ByVal inAEcode As String, ByVal inInputer As String, ByVal inDSI As String, ByVal inShortSell As String, ByVal inAllOrNothing As String, ByVal inOddLot As String, ByVal inBrokerID As String, ByVal inConfirmFlag As String, ByVal inUserChecked As Boolean)
        ACCode = inACCode
        Stkcode = inStkcode
        Price = inPrice
        Qty = inQty
        Side = inSide
        Type = inType
        AEcode = inAEcode
        Inputer = inInputer
        DSI = inDSI

        ShortSell = inShortSell
        AllOrNothing = inAllOrNothing
        OddLot = inOddLot

        BrokerID = inBrokerID
        ConfirmFlag = inConfirmFlag

        userChecked = inUserChecked
    End Sub
End Class

Public Class clsUserDefine
    ''' <summary>
    ''' VB Collection, so positions start at 1. Count, Item and the loops below all rely on that.
    ''' </summary>
    Private list As New Collection
   
    Public Class eachDefine
        Public sctyCode As String
        Public qty As Integer
        Public group As Integer
        Public Sub New(ByVal cc As String, ByVal qq As Integer, ByVal gg As Integer)
            sctyCode = cc
            qty = qq

            ' Groups above 10 become 0; for example 12 gives 0, 10 stays 10, and negative values
            ' are kept.
            If gg > 10 Then
                group = 0
            Else
                group = gg
            End If
           
        End Sub
    End Class

   
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Reads a flat array as consecutive code, quantity and group triples; for example
    ''' {"A","5","3","B","2","12"} gives two entries, the second with group 0. Nothing or a
    ''' one-element array, such as Split of an empty string, leaves the list empty. A length that is
    ''' not a multiple of three throws at data(i + 1) or data(i + 2).
    ''' </summary>
    Public Sub New(ByVal data() As String)
        If IsNothing(data) Then Exit Sub
        If UBound(data) = 0 Then Exit Sub
        Dim i As Integer
        For i = 0 To UBound(data) Step 3
            list.Add(New eachDefine(data(i), CInt(data(i + 1)), CInt(data(i + 2))))
        Next
    End Sub

    ''' <summary>
    ''' No value is assigned to the result, so it returns the Boolean default False.
    ''' </summary>
    Public Function Add(ByVal cc As String, ByVal qq As Integer, ByVal clr As Integer) As Boolean
        list.Add(New eachDefine(cc, qq, clr))

    End Function

    ''' <summary>
    ''' Each entry is added with a leading delimiter, and the first one is removed at the end.
    ''' Entries (A,5,3) and (B,2,0) give "A~:~5~:~3~:~B~:~2~:~0", which the array constructor reads
    ''' back after Split. An empty list gives "".
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim res As String = ""
        Dim i As Integer
        For i = 1 To list.Count
            res &= "~:~" & CType(list(i), eachDefine).sctyCode & "~:~" & CType(list(i), eachDefine).qty & "~:~" & CType(list(i), eachDefine).group
        Next
        If res.Length > "~:~".Length Then Return res.Substring("~:~".Length) Else Return res
    End Function

    Public Function Clear() As Boolean
        ' Swaps in a new Collection rather than emptying the old one, and returns the default
        ' False.
        list = New Collection
    End Function

    ''' <summary>
    ''' Codes come out in list order, and duplicates are kept.
    ''' </summary>
    Public Function SctyCodes() As Collections.Specialized.StringCollection
        Dim res As New Collections.Specialized.StringCollection
        Dim i As Integer
        For i = 1 To list.Count
            With CType(list(i), eachDefine)
                res.Add(.sctyCode)
            End With
        Next
        Return res
    End Function

    Public ReadOnly Property Count() As Integer
        Get
            Return list.Count
        End Get
    End Property

    ''' <summary>
    ''' i is 1-based, following the underlying Collection.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal i As Integer) As eachDefine
        Get
            Return CType(list(i), eachDefine)
        End Get
    End Property

End Class
