' Folds the status messages of one order into a single running record. Add picks, by the message's
' ordGp, which inherited fields it overwrites or sums. Messages that lower the outstanding
' quantity are kept in suborders under their inNum, and GetLastSuborder returns a copy of the one
' with the highest inNum. lastInputNumber tracks the largest inNum seen. INPUT_OK and MODIFY_OK
' empty the kept messages, so the history restarts from that message.
Option Strict Off
Option Explicit On
Public Class clsCompoundOrder
	Inherits clsSimpleOrder
	
	''' <summary>
	''' Keyed by each message's inNum, so Add drops a repeated inNum before changing anything.
	''' </summary>
	Public suborders As New Hashtable(4)
	Public lastInputNumber As Long = 0
	
	Public Sub New(ByVal data() As String)
		MyBase.New(data)
        
        bidBroker = ""
        askBroker = ""

		lastInputNumber = Math.max(lastInputNumber, inNum)
		' Add rebuilds a clsSimpleOrder from the same data and folds it in. The DONE, REJECT and
		' cancel branches add to dnQty, rejQty and redQty, so these are saved and restored to
		' avoid counting the seed record twice. The seed's outQty equals the current one, so it
		' never lands in suborders.
		Dim baseDnQty = dnQty, baseRedQty = redQty, baseRejQty = rejQty
		Add(data)
		dnQty = baseDnQty : redQty = baseRedQty : rejQty = baseRejQty
	End Sub
	Public Sub New(ByVal value As String)
		MyBase.New(value)
        
        bidBroker = ""
        askBroker = ""
		
		lastInputNumber = Math.max(lastInputNumber, inNum)
		Dim baseDnQty = dnQty, baseRedQty = redQty, baseRejQty = rejQty
		Add(value)
		dnQty = baseDnQty : redQty = baseRedQty : rejQty = baseRejQty
	End Sub
	
	Public Sub Add(ByVal subOrd As clsSimpleOrder)
		
		' A duplicate returns before the Try, so its inNum does not reach lastInputNumber either.
		If suborders.ContainsKey(subOrd.inNum) Then Exit Sub
		Dim preOutQty As Integer = outQty
		Try
			
			If subOrd.ordGp.Equals("RECEIVE_OK") Then
				ordGp = subOrd.ordGp
				ordProg = subOrd.ordProg
				qty = subOrd.qty
				outQty = subOrd.outQty
				inTime = subOrd.ordTime
				ordTime = subOrd.ordTime
				msg = subOrd.msg
				
			ElseIf subOrd.ordGp.Equals("PENDING") Then 
				
				ordGp = subOrd.ordGp
				ordProg = subOrd.ordProg
				outQty = subOrd.outQty
				inTime = subOrd.ordTime
				msg = subOrd.msg
				
			ElseIf subOrd.ordGp.Equals("INPUT_OK") Then 
				
				ordGp = subOrd.ordGp
				qty = subOrd.qty
				ordPrc = subOrd.ordPrc
				ordProg = subOrd.ordProg
				inTime = subOrd.ordTime
				ordTime = subOrd.ordTime
				brokerID = subOrd.brokerID
				outQty = subOrd.outQty
				' A fresh input discards the history, though this message may still be stored
				' below.
				suborders.Clear()
				
			ElseIf subOrd.ordGp.Equals("CANCEL_OK") Then 
				
				ordGp = subOrd.ordGp
				ordProg = subOrd.ordProg
				ordTime = subOrd.ordTime
				redQty += subOrd.redQty
				outQty = subOrd.outQty
				withdrawBy = subOrd.withdrawBy
				subOrd.bidBroker = ""
				subOrd.askBroker = ""

			ElseIf subOrd.ordGp.Equals("MODIFY_OC") Then 
				
				ordGp = subOrd.ordGp
				ordProg = subOrd.ordProg
				ordTime = subOrd.ordTime
				redQty += subOrd.redQty
				outQty = subOrd.outQty
				withdrawBy = subOrd.withdrawBy
				
			ElseIf subOrd.ordGp.Equals("MODIFY_OK") Then 
				
				ordGp = subOrd.ordGp
				ordProg = subOrd.ordProg
				ordTime = subOrd.ordTime
				qty = subOrd.qty
				ordPrc = subOrd.ordPrc
				brokerID = subOrd.brokerID
				inTime = subOrd.ordTime
				redQty = 0
				outQty = subOrd.outQty
				suborders.Clear()
				
			ElseIf subOrd.ordGp.Equals("DONE") Then 
				
				ordGp = subOrd.ordGp
				ordProg = subOrd.ordProg
				ordTime = subOrd.ordTime
				outQty = subOrd.outQty
				' Volume-weighted fill price: 1,000 at 10.0 followed by 500 at 10.3 gives (10,000
				' + 5,150) / 1,500 = 10.1.
				dnPrc = (dnPrc * dnQty + subOrd.dnPrc * subOrd.dnQty) / (dnQty + subOrd.dnQty)
				dnQty += subOrd.dnQty
				
			ElseIf subOrd.ordGp.Equals("REJECT") Then 
				
				ordGp = subOrd.ordGp
				rejQty += subOrd.rejQty
				ordTime = subOrd.ordTime
				ordProg = subOrd.ordProg
				msg = subOrd.msg
				outQty = subOrd.outQty
				withdrawBy = subOrd.withdrawBy
				
			ElseIf subOrd.ordGp.Equals("MODIFY_RJ") Then 
				
				rejQty += subOrd.rejQty
				outQty = subOrd.outQty
				msg = subOrd.msg
				
			ElseIf subOrd.ordGp.Equals("CANCEL_RJ") Then 
				
				rejQty += subOrd.rejQty
				outQty = subOrd.outQty
				msg = subOrd.msg

			Else
				ordGp = subOrd.ordGp
				ordProg = subOrd.ordProg
				outQty = subOrd.outQty
			End If
			
			' Only messages that lowered outQty are kept, e.g. 1,000 outstanding falling to 600
			' after a DONE.
			If preOutQty > Me.outQty Then
				suborders.Add(subOrd.inNum, subOrd)
			End If
			
		Catch e As Exception
			writeError("clsCompoundOrder Add - " & e.Message, False)
		Finally
			' Runs even when a branch throws, so a failing message's inNum still counts.
			lastInputNumber = Math.max(lastInputNumber, subOrd.inNum)
		End Try
	End Sub
	
	Public Sub Add(ByVal data() As String)
		Dim subOrd As clsSimpleOrder = New clsSimpleOrder(data)
		Add(subOrd)
	End Sub
	
	Public Sub Add(ByVal value As String)
		Dim subOrd As clsSimpleOrder = New clsSimpleOrder(value)
		Add(subOrd)
	End Sub
	
	Public Function GetLastSuborder() As clsSimpleOrder
		Try
			' Starts from a blank order with inNum 0, so only a positive inNum can win and an
			' empty suborders returns the blank order; the winner is copied, not shared.
			Dim result As clsSimpleOrder = New clsSimpleOrder("")
			Dim nextSuborder As clsSimpleOrder
			For Each nextSuborder In suborders.Values
				Try
					If IsNothing(result) OrElse nextSuborder.inNum > result.inNum Then
						result.CopyFrom(nextSuborder)
					End If
				Catch ex As Exception
					
				End Try
			Next 
			Return result
		Catch ex As Exception
			
		End Try
	End Function
	
	''' <summary>
	''' Declared Overloads, not Overrides, so only calls through a clsCompoundOrder reference reach
	''' it. The layout is the one initFromArray reads, with inTime inserted after inputer, giving 26
	''' fields joined by ~:~.
	''' </summary>
	Public Overloads Function ToString() As String
		Return _
		ordGp & "~:~" & _
        ordNum & "~:~" & _
        ordRef & "~:~" & _
        ordSeq & "~:~" & _
        acCode & "~:~" & _
        stkCode & "~:~" & _
        Side & "~:~" & _
        qty & "~:~" & _
        ordPrc & "~:~" & _
        ordProg & "~:~" & _
        ordTime & "~:~" & _
        dnPrc & "~:~" & _
        dnQty & "~:~" & _
        redQty & "~:~" & _
        rejQty & "~:~" & _
        msg & "~:~" & _
        aeCode & "~:~" & _
        inputer & "~:~" & _
        inTime & "~:~" & _
        bidBroker & "~:~" & _
        askBroker & "~:~" & _
        outQty & "~:~" & _
        withdrawBy & "~:~" & _
        inNum & "~:~" & _
        brokerID & "~:~" & _
        inputMsgRef
	End Function
	
	
End Class
