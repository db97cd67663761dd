' Keeps compound orders in a hashtable, folding later records for the same order into the stored
' compound as suborders. Add parses a "~:~"-separated string or a field array and tracks in
' SBLOrderNum which order references were flagged "B", so later records sharing such a reference
' are marked "B" too. The short-sell tests depend on SBLOrderNum having been filled by earlier Add
' calls. The counters apply a test across all orders and, per CountMode, count compounds,
' suborders or both.
Option Explicit On

'///////////////////////////////////////////////////////////////////////////////
'A Collection of Orders, using Order No. as its key
'///////////////////////////////////////////////////////////////////////////////
Public Class clsOrders
    Inherits Hashtable

#Region "Declarations"

#Region "FilterCondition Function"
    Public Delegate Function _FilterCondition(ByVal ord As clsCompoundOrder, ByVal accode As String, ByVal inputer As String, ByVal done As Boolean) As Object
#End Region

#Region "OrderCondition Function"
    Public Delegate Function _OrderCondition(ByVal ord As clsCompoundOrder) As Boolean
#End Region

    ''' <summary>
    ''' Selects what GetOrderCnt and GetFilterCnt count for each matching order: the compound, its
    ''' suborders, or both.
    ''' </summary>
    Public Enum CountMode
        AllOrder
        CompoundOnly
        SuborderOnly
    End Enum

#End Region

#Region "Class Member Declarations"
    '************************************************************************************************************************************
    'Purpose: 	Mapping from sbl-order-num (ss001) to sbl-order-ref (s001)
    'Used by: 	Add, isShortSell, isShortSellPending, isShortSellComplete, isShortSellOutstanding
    '************************************************************************************************************************************
    Friend SBLOrderNum As New Hashtable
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
        ' Indexer assignment replaces an existing key instead of throwing as Hashtable.Add would.
        MyBase.Item(key) = value
    End Sub
#End Region

#Region "Methods"

    Public Overloads Function Add(ByVal data() As String) As clsCompoundOrder
        Dim _uOrd As clsCompoundOrder
        Dim _sOrd As clsSimpleOrder

        ' Field 1 is the lookup key, while new orders are stored under the compound's ordNum, so
        ' the two must agree for later records to merge into the same entry.
        If Me.ContainsKey(data(1)) Then
            _uOrd = Me.Item(data(1))

            Dim _ordNum As Double = CDbl(data(22))
            ' Field 22 is the record's input number: only a record newer than the last one merged
            ' is added, so a repeated or older record is dropped and the existing order returned
            ' unchanged.
            If _ordNum > _uOrd.lastInputNumber Then

                _sOrd = New clsSimpleOrder(data)

                ' A "B" record registers its own ordRef; if the compound's ordRef is registered,
                ' both suborder and compound become "B", e.g. a compound first seen as "Y" with
                ' ordRef s001 turns "B" once s001 is registered.
                If CStr(_sOrd.inputMsgRef) = "B" Then
                    If Me.SBLOrderNum.ContainsKey(_sOrd.ordRef) = False Then
                        Me.SBLOrderNum.Add(_sOrd.ordRef, _sOrd.ordRef)
                    End If
                End If
                If Me.SBLOrderNum.ContainsValue(_uOrd.ordRef) Then
                    _sOrd.inputMsgRef = "B"
                    _uOrd.inputMsgRef = "B"
                End If

                _uOrd.Add(_sOrd)
            End If
        Else
            ' For a first record the same "B" registration and check apply to the new compound
            ' before it is stored.
            _uOrd = New clsCompoundOrder(data)
            If _uOrd.inputMsgRef = "B" Then
                If SBLOrderNum.ContainsKey(_uOrd.ordRef) = False Then
                    SBLOrderNum.Add(_uOrd.ordRef, _uOrd.ordRef)
                End If
            End If
            If SBLOrderNum.ContainsValue(_uOrd.ordRef) Then
                _uOrd.inputMsgRef = "B"
            End If
            Add(_uOrd.ordNum, _uOrd)
        End If
        Add = _uOrd
    End Function

    Public Overloads Function Add(ByVal value As String) As clsCompoundOrder
        ''' Convert "~:~" to EOT
        value = value.Replace("~:~", Chr(4))

        ' Each "~:~" becomes Chr(4) so a single-character Split can be used; a Chr(4) already in
        ' the text would also split a field.
        Dim data() As String
        data = value.Split(Chr(4))
        Add = Add(data)
    End Function

    Public Function isPendingOrder(ByVal ord As clsCompoundOrder) As Boolean
        isPendingOrder = ord.ordGp.Equals("PENDING")
    End Function

    Public Function isOutstandingOrder(ByVal ord As clsCompoundOrder) As Boolean
        ' Outstanding when quantity remains, or when nothing remains but ordGp is still
        ' "RECEIVE_OK"; all other cases fall through to the default False.
        If ord.outQty <= 0 Then
            If ord.ordGp.Equals("RECEIVE_OK") Then
                Return True
            End If
        Else
            Return True
        End If
    End Function

    Public Function isCompleteOrder(ByVal ord As clsCompoundOrder) As Boolean
        isCompleteOrder = Not (isPendingOrder(ord) OrElse isOutstandingOrder(ord))
    End Function

    Public Function isDoneOrder(ByVal ord As clsCompoundOrder) As Boolean
        isDoneOrder = ord.dnQty > 0
    End Function

    Public Function isTotalDoneOrder(ByVal ord As clsCompoundOrder) As Boolean
        isTotalDoneOrder = isCompleteOrder(ord) AndAlso (ord.dnQty = ord.qty)
    End Function

    Public Function isPartialDoneOrder(ByVal ord As clsCompoundOrder) As Boolean
        ' Unlike isTotalDoneOrder, this does not require the order to be complete: any done
        ' quantity other than qty counts.
        isPartialDoneOrder = isDoneOrder(ord) AndAlso (ord.dnQty <> ord.qty)
    End Function

    Public Function isOtherOrder(ByVal ord As clsCompoundOrder) As Boolean
        isOtherOrder = (CDbl(ord.ordNum) <= 0)
    End Function

    Public Function isOtherOrder(ByVal ord As clsSimpleOrder) As Boolean
        ' Input with OrderNum = 0 are all "Waiting for Further Input" orders
        ' But Amend w/ Del Instruct will be regarded as "Completed Orders"
        isOtherOrder = (CDbl(ord.ordNum) <= 0)
    End Function

    Public Function isRejectOrder(ByVal ord As clsSimpleOrder) As Boolean
        isRejectOrder = (ord.ordGp = "REJECT")
    End Function
    Public Function isCancelRejectOrder(ByVal ord As clsSimpleOrder) As Boolean
        Return ord.ordGp = "CANCEL_RJ"
    End Function
    Public Function isModifyRejectOrder(ByVal ord As clsSimpleOrder) As Boolean
        Return ord.ordGp = "MODIFY_RJ"
    End Function

    Public Function isShortSellOrder(ByVal ord As clsCompoundOrder) As Boolean
        ' An ordRef stored in SBLOrderNum counts as short sell even if this order's own
        ' inputMsgRef is neither "Y" nor "B".
        If ord.inputMsgRef = "Y" OrElse ord.inputMsgRef = "B" OrElse Me.SBLOrderNum.ContainsKey(ord.ordRef) Then
            isShortSellOrder = True
        Else
            isShortSellOrder = False
        End If
    End Function

    Public Function isShortSellPendingOrder(ByVal ord As clsCompoundOrder) As Boolean
        isShortSellPendingOrder = (isShortSellOrder(ord) And isPendingOrder(ord))
    End Function

    Public Function isShortSellCompleteOrder(ByVal ord As clsCompoundOrder) As Boolean
        isShortSellCompleteOrder = (isShortSellOrder(ord) And isCompleteOrder(ord))
    End Function

    Public Function isShortSellOutstandingOrder(ByVal ord As clsCompoundOrder) As Boolean
        isShortSellOutstandingOrder = (isShortSellOrder(ord) And isOutstandingOrder(ord))
    End Function

    Public Function GetOrderCnt(ByVal cntMode As CountMode, ByVal condition As _OrderCondition) As Integer
        Dim _ret As Integer

        For Each _ord As clsCompoundOrder In Me.Values
            ' condition must not be Nothing here, unlike in GetFilterCnt.
            If condition.Invoke(_ord) Then
                If cntMode <> CountMode.SuborderOnly Then
                    _ret += 1
                End If
                If cntMode <> CountMode.CompoundOnly Then
                    ' Suborders are added only when there is more than one: an order with 3
                    ' suborders adds 4 under AllOrder, 1 under CompoundOnly and 3 under
                    ' SuborderOnly, while one with a single suborder adds 1, 1 and 0.
                    If _ord.suborders.Count > 1 Then
                        _ret += _ord.suborders.Count
                    End If
                End If
            End If
        Next

        Return _ret
    End Function

    Public Function FilterCondition(ByVal ord As clsCompoundOrder, ByVal accode As String, ByVal inputer As String, ByVal done As Boolean)
        If accode <> "" AndAlso ord.acCode <> accode Then
            Return False
        ElseIf inputer <> "" AndAlso ord.inputer <> inputer Then
            Return False
        ElseIf done AndAlso Not isDoneOrder(ord) Then
            Return False
        Else
            Return True
        End If
    End Function

    Public Function GetFilterCnt(ByVal orderCon As _OrderCondition, ByVal cntMode As CountMode, ByVal accode As String, ByVal inputer As String, ByVal done As Boolean) As Integer
        Dim _ret As Integer

        For Each _ord As clsCompoundOrder In Me.Values
            ' A Nothing orderCon counts every order passing the filter; counting then follows the
            ' same CountMode rules as GetOrderCnt.
            If FilterCondition(_ord, accode, inputer, done) AndAlso (IsNothing(orderCon) OrElse orderCon.Invoke(_ord)) Then
                If cntMode <> CountMode.SuborderOnly Then
                    _ret += 1
                End If
                If cntMode <> CountMode.CompoundOnly Then
                    If _ord.suborders.Count > 1 Then
                        _ret += _ord.suborders.Count
                    End If
                End If
            End If
        Next

        Return _ret
    End Function
#End Region

End Class
