''' <summary>
''' Builds two sorted price-band tables from triples of down price, up price and step. It returns
''' the step for moving a price down or up, or 0 at the price limits.
''' </summary>
Public Class clsSpread

    Public down As New SortedList
    Public up As New SortedList

    Private Const MAXIMUM_PRICE As Double = 9999.99
    Private Const MINIMUM_PRICE As Double = 0.01

    '"down_price~:~up_price~:~spread~:~..."
    Public Sub New(ByVal data() As String)
        Dim i As Integer
        Try
            ' Each triple feeds both lists, and a repeated price makes SortedList.Add throw.
            For i = CInt(0) To data.Length - 1 Step 3
                down.Add(CDbl(data(i)), CDbl(data(i + 2)))
                up.Add(CDbl(data(i + 1)), CDbl(data(i + 2)))
            Next i
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function getDownSpread(ByVal prc As Double) As Double
        If prc <= MINIMUM_PRICE Then Return 0

        Dim i As Integer
        ' Takes the highest key strictly below prc, else the lowest band; keys 0.01 and 1 with prc
        ' 1 pick the step for 0.01. getUpSpread mirrors this upward.
        For i = down.Count - 1 To 0 Step -1
            If CDbl(down.GetKey(i)) < prc Then
                Return CDbl(down(down.GetKey(i)))
            End If
        Next i
        Return down(down.GetKey(0))
    End Function

    Public Function getUpSpread(ByVal prc As Double) As Double
        If prc >= MAXIMUM_PRICE Then Return 0

        Dim i As Integer
        For i = 0 To up.Count - 1
            If CDbl(up.GetKey(i)) > prc Then
                Return CDbl(up(up.GetKey(i)))
            End If
        Next i
        Return up(up.GetKey(up.Count - 1))
    End Function
End Class
