''' <summary>
''' Defines price alerts. clsAnOrderAlert holds an account, stock, threshold price, direction and
''' price type parsed from five fields, and clsOrderAlert stores alerts in a Hashtable. Each alert's
''' key comes from a shared counter that rises by one per alert created. isInTheMoney tells whether
''' a quote of a given type crosses the threshold.
''' </summary>
Public Class clsAnOrderAlert
    Public key As Integer
    Public accode As String
    Public stock As String
    Public price As Double
    Public comparator As _Comparator
    Public type As _CompareType
    Public active As Boolean

    Private Shared keyBase As Integer = 0

    Public Const LARGER As String = ">="
    Public Const SMALLER As String = "<="

    Public Enum _Comparator
        larger
        smaller
    End Enum

    Public Enum _CompareType
        Bid
        Ask
        Last
    End Enum

    Public Function isInTheMoney(ByVal inType As _CompareType, ByVal inPrice As Double) As Boolean
        If (Not active) Then Return False
        If (inType <> type) Then Return False
        ' Bounds are inclusive, so a smaller alert at 10.0 with type Bid fires for a Bid of 9.8 or
        ' 10.0.
        If (comparator = _Comparator.smaller AndAlso inPrice <= price) Then Return True
        If (comparator = _Comparator.larger AndAlso inPrice >= price) Then Return True
        Return False
    End Function

    Public Sub New(ByVal data() As String)
        key = keyBase
        keyBase += 1
        accode = data(0)
        stock = data(1)
        price = data(2)
        comparator = CInt(data(3))
        type = CInt(data(4))
        active = True
    End Sub

    Public Overloads Function ToString() As String
        ' The enums concatenate as their numbers, matching the CInt parse in New.
        Return accode & "~:~" & stock & "~:~" & price & "~:~" & comparator & "~:~" & type
    End Function

End Class


Public Class clsOrderAlert
    Inherits Hashtable

    Public Sub New()
        MyBase.New()
    End Sub

    Private Function Add(ByVal value As clsAnOrderAlert) As clsAnOrderAlert
        MyBase.Add(value.key, value)
        Return value
    End Function

    Public Function Add(ByVal data As String()) As clsAnOrderAlert
        Return Add(New clsAnOrderAlert(data))
    End Function

    Public Function Add(ByVal data As String) As clsAnOrderAlert
        Return Add(Split(data, "~:~"))
    End Function

End Class

    
