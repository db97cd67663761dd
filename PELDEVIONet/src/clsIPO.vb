' Models IPO offerings: clsIPOEntry parses a 13-field record and prices an application for a given
' quantity, and clsIPO holds entries by sctycode in first-insertion order. GetRequirement and
' GetTotalInterest both build on GetAmount. The interest rate comes from the clsIPOQty whose qty
' equals the applied quantity, chosen by margin ratio.
Imports System.Threading

Public Class clsIPOQty
    Public qty As Long
    Public interest90 As Double
    Public interest95 As Double

End Class

Public Class clsIPOEntry
    Public sctycode As Integer
    Public sctyname As String
    Public sctychiname As String
    Public price As Double
    Public lotsize As Integer
    Public marginratio As Double
    Public expirydate As String
    Public status As String
    Public description As String
    Public interestday As String
    Public largeqty As Integer
    Public url As String
    Public charges As Double
    Public availableQtyInterest As New Collection  'Collection - clsIPOQty
    Public Const IPOHandlingFee As Double = 100

    Public Sub New(ByVal value As String)
        Try
            value = value.Replace("~:~", Chr(4))
            Dim data() As String = value.Split(Chr(4))
            initFromArray(data)
        Catch ex As Exception
            writeError("clsSimpleOrder New - " & ex.Message, False)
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
        Try
            ' Fields are read in order, so a short or unconvertible record stops at the failing
            ' field, is logged, and keeps what was already set.
            sctycode = data(0)
            sctyname = data(1)
            sctychiname = data(2)
            price = data(3)
            lotsize = data(4)
            marginratio = data(5)
            expirydate = data(6)
            status = data(7)
            description = data(8)
            interestday = data(9)
            largeqty = data(10)
            url = data(11)
            charges = data(12)
        Catch ex As Exception
            writeError("clsSimpleOrder initFromArray - " & ex.Message, False)
        End Try
    End Sub

    Public Function GetHandlingFee(ByVal inQty As Long) As Double
        ' Applications of at least largeqty pay no fee, and a largeqty left at 0 makes every fee
        ' 0.
        If (inQty >= largeqty) Then Return 0
        Return IPOHandlingFee
    End Function

    Public Function GetRequirement(ByVal inQty As Long, ByVal marginRatio As Integer) As Double
        Try
            Dim degree As Double = 0
            degree = GetAmount(inQty)
            ' IPOHandlingFee doubles as the percent divisor. For an amount of 50,000 at
            ' marginRatio 90, 50,000 − 45,000 = 5,000, and the fee below largeqty brings it to
            ' 5,100.
            degree = degree - ((degree * marginRatio) / IPOHandlingFee)
            degree = degree + GetHandlingFee(inQty)
            Return degree
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function GetTotalInterest(ByVal inQty As Long, ByVal marginRatio As Integer) As Double
        Try
            If (marginRatio = 0) Then Return 0
            ' Interest on the financed part: 50,000 × 0.9 = 45,000, × 3 / 100 at rate 3 = 1,350, ×
            ' 7 / 365 for interestday "7" ≈ 25.89. interestday is a string converted here, and a
            ' bad value returns 0.
            Return GetAmount(inQty) * (marginRatio / IPOHandlingFee) * GetInterestRate(inQty, marginRatio) / IPOHandlingFee * interestday / 365
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function GetInterestRate(ByVal inQty As Long, ByVal marginRatio As Integer) As Double
        Try
            Dim ipoqty As clsIPOQty = GetIPOQty(inQty)
            If Not IsNothing(ipoqty) Then
                ' Only 95 uses interest95, while 90, 100, 70 and 50 use interest90. Any other
                ' ratio gives 0, and with no matching quantity the function falls through to its
                ' default of 0.
                If (marginRatio = 95) Then
                    Return ipoqty.interest95
                End If
                If (marginRatio = 90) Then
                    Return ipoqty.interest90
                End If
                If (marginRatio = 100) Then
                    Return ipoqty.interest90
                End If
                If (marginRatio = 70) Then
                    Return ipoqty.interest90
                End If
                If (marginRatio = 50) Then
                    Return ipoqty.interest90
                End If
                Return 0
            End If
        Catch ex As Exception
            Return 0
        End Try

    End Function

    Public Function GetAmount(ByVal inQty As Long) As Double
        ' Rounds up to two decimals in Decimal arithmetic: 2,000 × 3.25 × 1.010077 = 6,565.5005, ×
        ' 100 = 656,550.05, ceiling 656,551, / 100 = 6,565.51.
        Return CDbl(Math.Ceiling(CDec(inQty) * CDec(price) * CDec(charges) * CDec(IPOHandlingFee)) / CDec(IPOHandlingFee))
    End Function

    Public Function GetIPOQty(ByVal inQty As String) As clsIPOQty
        Try
            inQty.Replace(",", "")
            Dim i As Integer
            Dim qtyItem As clsIPOQty
            ' Scans the 1-based Collection for an exact qty match. An element that fails the cast
            ' or comparison is skipped, and no match returns Nothing.
            For i = 1 To availableQtyInterest.Count
                Try
                    qtyItem = availableQtyInterest(i)
                    If qtyItem.qty = CLng(inQty) Then
                        Return qtyItem
                    End If
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class

Public Class clsIPO
    Inherits Hashtable
    Public Shared muxUpdateIPO As New Mutex()
    Private acctKeys As New ArrayList
    Public Overloads Sub Add(ByVal ipo As clsIPOEntry)
        ' Re-adding a sctycode replaces the entry but keeps its first position in acctKeys.
        Me(ipo.sctycode) = ipo
        If Not acctKeys.Contains(ipo.sctycode) Then acctKeys.Add(ipo.sctycode)
    End Sub


    ''' <summary>
    ''' VB names ignore case, so this hides Hashtable.Keys for callers holding a clsIPO and yields
    ''' sctycodes in first-insertion order.
    ''' </summary>
    Public ReadOnly Property keys() As ICollection
        Get
            Return acctKeys
        End Get
    End Property


End Class
