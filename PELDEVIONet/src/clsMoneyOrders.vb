' Keeps money order records in a hashtable keyed by each record's inNum and classifies them by the
' single-letter ordProg field. Records arrive through the public Add, which builds an order from a
' string array; a repeated inNum replaces the earlier record. GetOrderCnt counts records passing
' one status test, and GetFilterCnt narrows first by account code, inputer and acceptance before
' an optional test.
Option Explicit On
Imports System.Collections

'///////////////////////////////////////////////////////////////////////////////
'A Collection of Money Orders, using Inputer Seq. No. as its key
'///////////////////////////////////////////////////////////////////////////////
Public Class clsMoneyOrders
    Inherits Hashtable

#Region "Declarations"

#Region "FilterCondition Function"
    Public Delegate Function _FilterCondition(ByVal ord As clsSimpleOrder, ByVal accode As String, ByVal inputer As String, ByVal done As Boolean) As Object

#End Region

#Region "OrderCondition Function"
    Public Delegate Function _OrderCondition(ByVal ord As clsSimpleOrder) As Boolean
#End Region

#End Region

#Region "Class Member Declarations"

#End Region

#Region "Constructors"
    Public Sub New()
        MyBase.New(128)
    End Sub
#End Region

#Region "Destructors"
#End Region

#Region "Protected Methods"
    'make "Add" protected in order to avoid improper operation of clsOrders object
    Private Overloads Sub Add(ByVal key As Object, ByVal value As Object)
        ' The indexer assignment overwrites an existing inNum instead of throwing as Hashtable.Add
        ' would.
        MyBase.Item(key) = value
    End Sub

    Private Overloads Sub Add(ByVal ord As clsSimpleOrder)
        Add(ord.inNum, ord)
    End Sub
#End Region

    ''' <summary>
    ''' Stores one 25-field money record (the order layout) and returns it.
    ''' </summary>
    Public Overloads Function Add(ByVal data() As String) As clsSimpleOrder
        Dim ord As New clsSimpleOrder(data)
        Add(ord)
        Return ord
    End Function

#Region "Methods"

    Public Function isCancelOrder(ByVal ord As clsSimpleOrder) As Boolean
        ' ordProg "C" also satisfies isNextDayOrder and isNextDayCancelOrder, so one record can be
        ' counted under cancel and next-day tests alike.
        isCancelOrder = (ord.ordProg = "C")
    End Function

    Public Function isRejectOrder(ByVal ord As clsSimpleOrder) As Boolean
        isRejectOrder = (ord.ordProg = "R")
    End Function

    Public Function isOutstandingOrder(ByVal ord As clsSimpleOrder) As Boolean
        isOutstandingOrder = (ord.ordProg = "O")
    End Function

    Public Function isAcceptedOrder(ByVal ord As clsSimpleOrder) As Boolean
        ' Accepted is ordProg "F"; FilterCondition uses this test when done is True.
        isAcceptedOrder = (ord.ordProg = "F")
    End Function

    Public Function isNextDayOrder(ByVal ord As clsSimpleOrder) As Boolean
        '"N": Next day order ("C" is also)
        isNextDayOrder = (ord.ordProg = "N" Or ord.ordProg = "C")
    End Function

    Public Function isNextDayCancelOrder(ByVal ord As clsSimpleOrder) As Boolean
        isNextDayCancelOrder = (ord.ordProg = "C")
    End Function

    Public Function isCompleteOrder(ByVal ord As clsSimpleOrder) As Boolean
        ' Anything not "O" is complete, so "C", "R", "F", "N" and any unlisted code all count.
        isCompleteOrder = Not isOutstandingOrder(ord)
    End Function

    Public Function GetOrderCnt(ByVal orderCon As _OrderCondition) As Integer
        Dim _ret As Integer
        Dim _ok As Boolean

        For Each _ord As clsSimpleOrder In Me.Values
            ' orderCon must not be Nothing here; GetFilterCnt is the variant that accepts a
            ' missing test.
            _ok = orderCon.Invoke(_ord)
            If _ok Then
                _ret += 1
            End If
        Next

        Return _ret
    End Function

    Public Function FilterCondition(ByVal ord As clsSimpleOrder, ByVal accode As String, ByVal inputer As String, ByVal done As Boolean)
        ' An empty accode or inputer disables that check.
        If accode <> "" AndAlso ord.acCode <> accode Then
            Return False
        ElseIf inputer <> "" AndAlso ord.inputer <> inputer Then
            Return False
        ElseIf done = True AndAlso isAcceptedOrder(ord) = False Then
            Return False
        Else
            Return True
        End If

    End Function

    Public Function GetFilterCnt(ByVal orderCon As _OrderCondition, ByVal accode As String, ByVal inputer As String, ByVal done As Boolean) As Integer
        Dim _ret As Integer

        For Each _ord As clsSimpleOrder In Me.Values
            ' With orderCon Nothing every record passing FilterCondition is counted;
            ' short-circuiting skips the delegate for filtered-out records.
            If FilterCondition(_ord, accode, inputer, done) AndAlso (IsNothing(orderCon) OrElse orderCon.Invoke(_ord)) Then
                _ret += 1
            End If
        Next

        Return _ret
    End Function

#End Region
End Class
