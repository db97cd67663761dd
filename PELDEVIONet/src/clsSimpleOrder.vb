''' <summary>
''' Holds one order status record of 25 fields, given either as an array or as a string split on
''' ~:~. initFromArray maps each position to a field and converts numbers implicitly. It also
''' normalises the 12-hour time in field 10 to a 24-hour form, which fills both ordTime and inTime.
''' CopyFrom copies every field from another record.
''' </summary>
Public Class clsSimpleOrder
	Public ordGp As String 
	Public ordNum As String 
	Public ordRef As String 
	Public ordSeq As String 
	Public acCode As String 
	Public stkCode As Integer 
	Public Side As String 
	Public qty As Integer 
	Public ordPrc As Double 
	Public ordProg As String 
	Public ordTime As String 
	Public dnPrc As Double 
	Public dnQty As Integer 
	Public redQty As Integer 
	Public rejQty As Integer 
	Public msg As String 
	Public aeCode As String 
	Public inputer As String 
	Public inTime As String 
	Public outQty As Integer 'last outstanding quantity
	Public withdrawBy As String 'Operator who cancelled/modified this sub-order
	Public inNum As Integer ' input number
	Public brokerID As String
	Public bidBroker As String
	Public askBroker As String
	Public inputMsgRef As String

    Public Sub New(ByVal value As String)
        Try
            ' A Nothing value is caught and logged here, leaving every field at its default.
            value = value.Replace("~:~", Chr(4))
            Dim data() As String = value.Split(Chr(4))
            initFromArray(data)
        Catch ex As Exception
            writeError("clsSimpleOrder New - " & value & vbNewLine & ex.Message, False)
        End Try
    End Sub

    Public Sub New(ByVal data() As String)
        Try
            initFromArray(data)
        Catch ex As Exception
            writeError("clsSimpleOrder New - " & ex.Message, False)
        End Try

    End Sub

    Private Sub initFromArray(ByVal data() As String)
        ' Fewer than 25 fields leave the record blank, which is how New("") produces an empty
        ' order.
        If UBound(data) < 24 Then Exit Sub
        Try
            ordGp = data(0)
            ordNum = data(1)
            ordRef = data(2)
            ordSeq = data(3)
            acCode = data(4)
            ' A failed conversion is logged by the outer Catch and leaves this field and every
            ' later one unset.
            stkCode = data(5)
            Side = data(6)
            qty = data(7)
            ordPrc = data(8)

            ordProg = data(9)
            Dim listData() As String
            Dim timeData As String = ""
            Dim i As Integer
            Dim newHour As Integer
            Dim ampm As String = ""
            Dim ary() As String
            Try
                ' The token holding ":" is taken as the time and one containing 午 or an M as the
                ' AM/PM marker; other tokens are ignored.
                listData = Split(data(10), " ")
                For i = 0 To listData.Length - 1
                    If listData(i).IndexOf(":") <> -1 Then
                        timeData = listData(i)
                    ElseIf listData(i).IndexOf("午") <> -1 OrElse listData(i).ToUpper.IndexOf("M") <> -1 Then
                        ampm = listData(i)
                    End If
                Next
                If timeData <> "" Then
                ary = Split(timeData, ":")
                newHour = ary(0)
                ' E.g. "3:05:10 PM" gives hour 15 and "15:05:10", while "12:30:00 AM" becomes
                ' "0:30:00" and then "00:30:00". 12 PM is left unchanged.
                If ampm = "PM" OrElse ampm = "下午" Then
                    If newHour <> 12 Then
                        newHour = newHour + 12
                        timeData = CStr(newHour) + timeData.Substring(timeData.IndexOf(":"))
                    End If
                ElseIf (ampm = "AM" OrElse ampm = "上午") AndAlso newHour = 12 Then
                    newHour = 0
                    timeData = "0" + timeData.Substring(timeData.IndexOf(":"))
                End If
                ' A single-digit hour gains a leading zero, e.g. "9:15:00" becomes "09:15:00".
                If newHour < 10 Then
                    timeData = "0" + timeData
                End If
                End If
                ' With no time token, the raw field is kept unchanged.
                If timeData = "" Then timeData = data(10)
            Catch ex As Exception
                writeError("clsSimpleOrder initFromArray split time - " & ex.Message, False)
            End Try
            ' Parsing goes on after a time error, with ordTime taking whatever timeData held at
            ' that point.
            ordTime = timeData
            dnPrc = data(11)
            dnQty = data(12)
            redQty = data(13)
            rejQty = data(14)
            msg = data(15)
            aeCode = data(16)
            inputer = data(17)
            ' The input has no inTime column, so inTime starts equal to the normalised ordTime.
            inTime = ordTime
            bidBroker = data(18)
            askBroker = data(19)
            outQty = data(20)
            withdrawBy = data(21)
            inNum = data(22)
            brokerID = data(23)
            inputMsgRef = data(24)
        Catch ex As Exception
            writeError("clsSimpleOrder initFromArray - " & ex.Message, False)
        End Try

    End Sub

    Public Sub CopyFrom(ByVal inOrd As clsSimpleOrder)
        ' Copies all 26 fields one by one; every field is a value or a string, so later changes to
        ' either object do not show in the other.
        ordGp = inOrd.ordGp
        ordNum = inOrd.ordNum
        ordRef = inOrd.ordRef
        ordSeq = inOrd.ordSeq
        acCode = inOrd.acCode
        stkCode = inOrd.stkCode
        Side = inOrd.Side
        qty = inOrd.qty
        ordPrc = inOrd.ordPrc
        ordProg = inOrd.ordProg
        ordTime = inOrd.ordTime
        dnPrc = inOrd.dnPrc
        dnQty = inOrd.dnQty
        redQty = inOrd.redQty
        rejQty = inOrd.rejQty
        msg = inOrd.msg
        aeCode = inOrd.aeCode
        inputer = inOrd.inputer
        inTime = inOrd.inTime
        outQty = inOrd.outQty
        withdrawBy = inOrd.withdrawBy
        inNum = inOrd.inNum
        brokerID = inOrd.brokerID
        bidBroker = inOrd.bidBroker
        askBroker = inOrd.askBroker
        inputMsgRef = inOrd.inputMsgRef
    End Sub

End Class
