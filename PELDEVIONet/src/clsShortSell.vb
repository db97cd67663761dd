''' <summary>
''' Groups order records in a Hashtable under a composite string key, so records that share fields
''' 0, 1 and 4 and the same sign pattern collapse into one clsCompoundShortSell. The first record
''' for a key becomes the compound entry, and later ones are appended to it as clsSimpleShortSell
''' suborders. The predicate methods classify an entry by its status letter, qty sign and orderNo.
''' The two counters walk all values and apply such predicates to count either entries or suborders.
''' </summary>
Public Class clsShortSell
    Inherits Hashtable

    Friend ReSellOrderNum As New Hashtable


    Public Sub New()
        MyBase.New(128)
    End Sub

    ''' <summary>
    ''' Hides Hashtable.Add from callers so that only the record overloads add entries; assigning
    ''' through the indexer replaces an existing key instead of throwing.
    ''' </summary>
    Private Shadows Sub Add(ByVal key As Object, ByVal value As Object)
        Me(key) = value
    End Sub

    Public Shadows Function Add(ByVal data As String()) As clsCompoundShortSell

        Dim key As String

        Dim orderkey As String

        ' The key is fields 0, 1 and 4, then the signs of fields 2 and 5; fields A,7,-300,t,X,25
        ' give A~:~7~:~X~:~-~:~+.
        orderkey = data(0) & "~:~" & data(1) & "~:~" & data(4)
        ' Zero and negative values in field 2 both map to "-", while field 5 keeps a separate "0"
        ' mark.
        If CInt(data(2)) > 0 Then
            orderkey = orderkey & "~:~+"
        Else
            orderkey = orderkey & "~:~-"
        End If
        If CInt(data(5)) > 0 Then
            orderkey = orderkey & "~:~+"
        ElseIf CInt(data(5)) < 0 Then
            orderkey = orderkey & "~:~-"
        Else
            orderkey = orderkey & "~:~0"
        End If

        key = orderkey
        Dim lev As clsCompoundShortSell
        Dim l As clsSimpleShortSell
        ' An existing key keeps its compound entry and takes the record as a suborder, and a new
        ' key stores the record as the entry. The caller gets the entry either way.
        If Me.ContainsKey(key) Then
            lev = CType(Me(key), clsCompoundShortSell)
            l = New clsSimpleShortSell(data)
            lev.Add(l)
        Else
            lev = New clsCompoundShortSell(data)
            Me.Add(key, lev)
        End If

        Return lev

    End Function

    Public Shadows Function Add(ByVal value As String) As clsCompoundShortSell
        ' Split on a Char needs a one-character separator, so each "~:~" first becomes Chr(4); a
        ' Chr(4) already in the text would also split there.
        value = value.Replace("~:~", Chr(4))
        Return Add(value.Split(Chr(4)))
    End Function

    Public Delegate Function _FilterCondition(ByVal ss As clsCompoundShortSell, _
            ByVal accode As String, ByVal inputer As String, ByVal done As Boolean) As Object
    Public Delegate Function _OrderCondition(ByVal ss As clsCompoundShortSell) As Boolean


    Public Function isBookingOrder(ByVal ss As clsCompoundShortSell) As Boolean
        Return isNormalBookingOrder(ss) OrElse isBookingForwardOrder(ss)
    End Function

    Public Function isNormalBookingOrder(ByVal ss As clsCompoundShortSell) As Boolean
        Return ss.status = "B"
    End Function

    Public Function isBookingForwardOrder(ByVal ss As clsCompoundShortSell) As Boolean
        Return ss.status = "H"
    End Function

    Public Function isOutstandingOrder(ByVal ss As clsCompoundShortSell) As Boolean
        Return ss.status = "U"
    End Function

    Public Function isSettledOrder(ByVal ss As clsCompoundShortSell) As Boolean
        ' Both "S" and "R" count as settled, and isUnsettledOrder also accepts "R", so an "R"
        ' entry passes both.
        Return ss.status = "S" OrElse isTodaySettledOrder(ss)
    End Function

    Public Function isTodaySettledOrder(ByVal ss As clsCompoundShortSell) As Boolean
        Return ss.status = "R"
    End Function

    Public Function isUnsettledOrder(ByVal ss As clsCompoundShortSell) As Boolean
        Return ss.status = "P" OrElse isTodaySettledOrder(ss)
    End Function

    Public Function isBuyBackOrder(ByVal ss As clsCompoundShortSell) As Boolean
        ' Each branch requires a qty sign, so an entry with qty 0 is neither a buy-back nor a
        ' short-sell order.
        Return isBuyBackOutstandingOrder(ss) Or isBuyBackDoneOrder(ss)
    End Function

    Public Function isShortSellOrder(ByVal ss As clsCompoundShortSell) As Boolean
        Return isShortSellOutstandingOrder(ss) Or isShortSellDoneOrder(ss)
    End Function

    Public Function isBuyBackOutstandingOrder(ByVal ss As clsCompoundShortSell) As Boolean
        Return isOutstandingOrder(ss) AndAlso ss.qty > 0
    End Function


    Public Function isShortSellOutstandingOrder(ByVal ss As clsCompoundShortSell) As Boolean
        Return isOutstandingOrder(ss) AndAlso ss.qty < 0
    End Function

    Public Function isBuyBackDoneOrder(ByVal ss As clsCompoundShortSell) As Boolean
        Return isDoneOrder(ss) AndAlso ss.qty > 0
    End Function

    Public Function isShortSellDoneOrder(ByVal ss As clsCompoundShortSell) As Boolean
        Return isDoneOrder(ss) AndAlso ss.qty < 0
    End Function

    Public Function isDoneOrder(ByVal ss As clsCompoundShortSell) As Boolean
        ' Done needs an orderNo above 0 together with status "S" or "R".
        Return ss.orderNo > 0 AndAlso isSettledOrder(ss)
    End Function

    Public Function isTempOrder(ByVal ss As clsCompoundShortSell) As Boolean
        Return ss.status = "I"
    End Function

    Public Enum CountMode
        All
        CompoundOnly
        SuborderOnly
    End Enum

    ''' <summary>
    ''' Returns Object, so callers convert the result with CBool. An empty accode matches any entry,
    ''' and done set to True keeps only done orders.
    ''' </summary>
    Public Function FilterCondition(ByVal ord As clsCompoundShortSell, ByVal accode As String, ByVal inputer As String, ByVal done As Boolean)
        Return If((accode <> "" AndAlso ord.accode <> accode) OrElse (done AndAlso Not isDoneOrder(ord)), False, True)
    End Function

    Public Function GetFilterCnt(ByVal orderCon As _OrderCondition, ByVal cntMode As CountMode, ByVal accode As String, ByVal inputer As String, ByVal done As Boolean) As Integer
        Dim c As Integer
        For Each o As clsCompoundShortSell In Values
            ' A Nothing orderCon adds no extra test. All and SuborderOnly both add the suborder
            ' count, so an entry with 3 suborders adds 3, while CompoundOnly adds 1.
            If CBool(FilterCondition(o, accode, inputer, done)) AndAlso ((IsNothing(orderCon)) OrElse (orderCon(o))) Then
                If cntMode = CountMode.SuborderOnly Or cntMode = CountMode.All Then
                    c = c + o.subShortSells.Count
                ElseIf cntMode = CountMode.CompoundOnly Then
                    c = c + 1
                End If
            End If
        Next
        Return c
    End Function

    Public Function GetOrderCnt(ByVal cntMode As CountMode, ByVal condition As _OrderCondition) As Integer
        Dim c As Integer
        For Each o As clsCompoundShortSell In Values
            ' Counts the same way as GetFilterCnt but without FilterCondition; a Nothing condition
            ' counts every entry.
            If IsNothing(condition) OrElse condition(o) Then
                If cntMode = CountMode.SuborderOnly Or cntMode = CountMode.All Then
                    c = c + o.subShortSells.Count
                ElseIf cntMode = CountMode.CompoundOnly Then
                    c = c + 1
                End If
            End If
        Next
        Return c
    End Function
End Class
