' Keeps IPO order records in a hashtable keyed by each record's inNum, and offers status tests and
' counters over them. Records enter only through the public Add, which builds an order from a
' string array and stores it through the private overloads, so a record with a repeated inNum
' replaces the earlier one. The status tests read the msg, ordProg and Side fields. GetOrderCnt
' counts records passing one test, while GetFilterCnt first narrows by account code, inputer and
' acceptance, then applies an optional test.
Option Explicit On
Imports System.Collections

'///////////////////////////////////////////////////////////////////////////////
'A Collection of IPO Orders, using Inputer Seq. No. as its key
'///////////////////////////////////////////////////////////////////////////////
Public Class clsIPOOrders
    Inherits Hashtable

#Region "Declarations"

#Region "FilterCondition Function"
    ''' <summary>
    ''' Has the same parameters as FilterCondition below, with an Object result because
    ''' FilterCondition declares no return type.
    ''' </summary>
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
        ' Starts the table with room for 128 entries; it still grows past that.
        MyBase.New(128)
    End Sub
#End Region

#Region "Destructors"
#End Region

#Region "Protected Methods"
    'make "Add" protected in order to avoid improper operation of clsOrders object
    Private Overloads Sub Add(ByVal key As Object, ByVal value As Object)
        ' Assigning through the indexer overwrites an existing key instead of throwing as
        ' Hashtable.Add would.
        MyBase.Item(key) = value
    End Sub

    Private Overloads Sub Add(ByVal ord As clsSimpleOrder)
        Add(ord.inNum, ord)
    End Sub
#End Region

    ''' <summary>
    ''' Stores one 25-field IPO record (the order layout) and returns it.
    ''' </summary>
    Public Overloads Function Add(ByVal data() As String) As clsSimpleOrder
        Dim ord As New clsSimpleOrder(data)
        Add(ord)
        Return ord
    End Function

#Region "Methods"
    Public Function isProcessedOrder(ByVal ord As clsSimpleOrder) As Boolean
        isProcessedOrder = Not isNonProcessedOrder(ord)
    End Function

    Public Function isNonProcessedOrder(ByVal ord As clsSimpleOrder) As Boolean
        ' An empty msg means unprocessed; any other msg, including "+" or "*", makes
        ' isProcessedOrder true.
        isNonProcessedOrder = (ord.msg = "")
    End Function

    Public Function isHoldOrder(ByVal ord As clsSimpleOrder) As Boolean
        ' Hold, accept and outstanding all need ordProg "O" and differ only by msg: "+", "*" and
        ' empty respectively.
        If ord.msg <> "+" Then Return False
        If ord.ordProg <> "O" Then Return False
        Return True
    End Function

    Public Function isAcceptOrder(ByVal ord As clsSimpleOrder) As Boolean
        If ord.msg <> "*" Then Return False
        If ord.ordProg <> "O" Then Return False
        Return True
    End Function

    'to tell a order is outstanding.
    Public Function isOutstandOrder(ByVal ord As clsSimpleOrder) As Boolean
        If ord.msg <> "" Then Return False
        If ord.ordProg <> "O" Then Return False
        Return True
    End Function

    Public Function isRejectOrder(ByVal ord As clsSimpleOrder) As Boolean
        isRejectOrder = (ord.ordProg = "R")
    End Function

    Public Function isCancelOrder(ByVal ord As clsSimpleOrder) As Boolean
        isCancelOrder = (ord.ordProg = "C")
    End Function

    Public Function isFullOrder(ByVal ord As clsSimpleOrder) As Boolean
        isFullOrder = (ord.Side = "F")
    End Function

    Public Function isMargin90Order(ByVal ord As clsSimpleOrder) As Boolean
        isMargin90Order = (ord.Side = "M")
    End Function
    Public Function isMargin95Order(ByVal ord As clsSimpleOrder) As Boolean
        isMargin95Order = (ord.Side = "N")
    End Function
    Public Function isMargin100Order(ByVal ord As clsSimpleOrder) As Boolean
        isMargin100Order = (ord.Side = "U")
    End Function
    Public Function isMarginPercentageOrder(ByVal ord As clsSimpleOrder) As Boolean
        ' Side may hold a number instead of a letter: "5" passes, "11" and "-1" fail, and a
        ' non-numeric letter such as "F" returns False here before CInt can throw.
        If IsNumeric(ord.Side) = False Then Return False
        If CInt(ord.Side) < 0 Then Return False
        If CInt(ord.Side) > 10 Then Return False

        Return True
    End Function

    Public Function GetOrderCnt(ByVal orderCon As _OrderCondition) As Integer
        Dim _ret As Integer
        Dim _ok As Boolean

        For Each _ord As clsSimpleOrder In Me.Values
            ' orderCon must be set here; unlike GetFilterCnt, this method has no check for a
            ' Nothing delegate.
            _ok = orderCon.Invoke(_ord)
            If _ok Then
                _ret += 1
            End If
        Next

        Return _ret
    End Function

    Public Function FilterCondition(ByVal ord As clsSimpleOrder, ByVal accode As String, ByVal inputer As String, ByVal done As Boolean)
        ' An empty accode or inputer switches that test off; with done True only accepted orders
        ' (msg "*", ordProg "O") pass.
        If accode <> "" AndAlso ord.acCode <> accode Then
            Return False
        ElseIf inputer <> "" AndAlso ord.inputer <> inputer Then
            Return False
        ElseIf done = True AndAlso isAcceptOrder(ord) = False Then
            Return False
        Else
            Return True
        End If

    End Function

    Public Function GetFilterCnt(ByVal orderCon As _OrderCondition, ByVal accode As String, ByVal inputer As String, ByVal done As Boolean) As Integer
        Dim _ret As Integer

        For Each _ord As clsSimpleOrder In Me.Values
            ' A Nothing orderCon counts every record that passes the filter; AndAlso and OrElse
            ' skip the delegate call when the filter fails.
            If FilterCondition(_ord, accode, inputer, done) AndAlso (IsNothing(orderCon) OrElse orderCon.Invoke(_ord)) Then
                _ret += 1
            End If
        Next

        Return _ret
    End Function

#End Region
End Class
