Module modDerivatives

    'Purpose    : Function Identification for Derivatives
    'Calls      : None
    'Parameters : STRIKE, NOMINAL OF WARRANT, NOMINAL OF UNDERLYING ASSET, TIME TO MATURITY
    '               RISK FREE RATE, VOLATILITY, CALL OR PUT, UPPER BOUND, 
    '               LOWER BOUND, DIVIDEND YIELD
    'Returns    : IMPLIED VOLATILITY OF UNDERLYING ASSET
    Public Function ImpVol(ByVal undNominal As Double, ByVal undDividend As Double, _
                ByVal warNominal As Double, ByVal cRatio As Double, _
                ByVal strike As Double, ByVal iMaturity As String, _
                ByVal type As String) As Double

        Dim aDate As Date
        Dim warPrice As Double, warPrice0 As Double, warPrice1 As Double, warPrice2 As Double
        Dim n As Long = 0
        Dim tmpVol As Double, tmpPrice As Double
        Dim testage() As String
        testage = Split(iMaturity, "/")
        ' iMaturity must be month/day/year separated by "/", with index 2 the year. It is parsed
        ' before the Try, so a malformed string raises to the caller instead of returning 0.
        aDate = New Date(CInt(testage(2)), CInt(testage(0)), CInt(testage(1)))

        Try
            ' Scaled by cRatio to a per-unit price that compares with TheoreticalPrice, e.g. 0.25
            ' × 10 = 2.5.
            warPrice = warNominal * cRatio
            ' The bisection bracket is volatility 0.01 to 3; tmpVol holds the lower end and
            ' tmpPrice the upper end.
            tmpVol = 0.01
            tmpPrice = 3
            warPrice1 = TheoreticalPrice(undNominal, strike, tmpVol, aDate, undDividend, type)
            warPrice2 = TheoreticalPrice(undNominal, strike, tmpPrice, aDate, undDividend, type)

            ' Returns 0 when warPrice lies outside the prices at the two ends, because then no
            ' root is bracketed.
            If (((warPrice1 - warPrice) * (warPrice - warPrice2)) < 0) Then
                Return 0
            End If

            ' At most 24 halvings narrow the bracket from 2.99 to about 2.99 / 2^24 ≈ 1.8e-7. If
            ' the tolerance is never met, the last midpoint assigned to ImpVol is returned on
            ' exit.
            Do
                n += 1
                ImpVol = (tmpVol + tmpPrice) / 2
                warPrice0 = TheoreticalPrice(undNominal, strike, ImpVol, aDate, undDividend, type)

                If (Math.Abs((warPrice0 - warPrice) / warPrice) < 0.000000005) Then
                    Return ImpVol
                End If

                ' Keeps the half whose two ends still price on opposite sides of warPrice.
                If (((warPrice1 - warPrice) * (warPrice0 - warPrice)) > 0) Then
                    tmpVol = ImpVol
                    warPrice1 = warPrice0
                Else
                    tmpPrice = ImpVol
                    warPrice2 = warPrice0
                End If
            Loop Until (n >= 24)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    'Purpose    : Function Identification for Derivatives
    'Calls      : None
    'Parameters : STRIKE, NOMINAL OF UNDERLYING ASSET, TIME TO MATURITY
    '               RISK FREE RATE, VOLATILITY, CALL OR PUT, UPPER BOUND, 
    '               LOWER BOUND, DIVIDEND YIELD
    'Returns    : THEORETICALPRICE OF UNDERLYING ASSET
    Private Function TheoreticalPrice(ByVal iNominal As Double, _
                     ByVal iStrike As Double, ByVal iVolatility As Double, _
                     ByVal iMaturity As Date, _
                     ByVal iDividend As Double, ByVal type As String) As Double

        Dim d1 As Double, d2 As Double
        Dim t As Double, Slope As Double
        Dim LnNSK As Double, NuT As Double, Rate As Double
        Dim Cost As Double

        Rate = 0.0
        ' The dividend amount becomes a yield by dividing by spot, e.g. 2 / 50 gives Cost = -0.04.
        ' A zero iNominal gives an infinite Cost without raising, and the guard below then returns
        ' 0.
        Cost = Rate - iDividend / iNominal

        Try
            ' Counts calendar days and divides by 365. A maturity of today or earlier gives t ≤ 0,
            ' and the price is then 0.
            t = DateDiff("d", Now(), iMaturity) / 365
            If (iNominal > 0 And iStrike > 0 And iVolatility > 0 And t > 0) Then
                Slope = iVolatility * Math.Sqrt(t)
                LnNSK = Math.Log(iNominal / iStrike)
                NuT = (Cost + iVolatility * iVolatility / 2#) * t
                d1 = (LnNSK + NuT) / Slope
                d2 = d1 - Slope
                ' Only exactly "C" prices a call; any other type, including "c", prices a put.
                If (type.Equals("C")) Then
                    Return iNominal * Math.Exp((Cost - Rate) * t) * CND(d1) - iStrike * Math.Exp(-(Rate) * t) * CND(d2)
                Else
                    Return iStrike * Math.Exp(-(Rate) * t) * CND(-d2) - iNominal * Math.Exp((Cost - Rate) * t) * CND(-d1)
                End If
            Else
                Return 0
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function

    'Purpose    : Function Identification for Derivatives
    'Calls      : None
    'Parameters : SUITABLE VALUE OF 'X'
    'Returns    : VALUE OF NORMAL CUMULATIVE DISTRIBUTIVE FUNCTION OF X
    Public Function CND(ByVal x As Double) As Double

        Dim L As Double, k As Double

        Try
            ' Polynomial approximation of the standard normal CDF; 0.3989422804 is 1/√(2π). It
            ' computes the lower tail at -|x|, and the next step mirrors it for x ≥ 0, so CND(0) ≈
            ' 0.5.
            L = Math.Abs(x)
            k = 1 / (1 + 0.2316419 * L)
            CND = 0.3989422804 * System.Math.Exp(-(L ^ 2) / 2) * _
                (0.31938153 * k + -0.356563782 * (k ^ 2) + 1.781477937 * (k ^ 3) + -1.821255978 * (k ^ 4) + 1.330274429 * (k ^ 5))

            If (x >= 0) Then
                CND = 1.0 - CND
            End If
        Catch ex As Exception
            CND = 0
        End Try

    End Function

    'Purpose    : Function Identification for Derivatives
    'Calls      : CND
    'Parameters : Variable for Black-Scholes Model
    'Returns    : Delta Value (Equivalent to Share Exposure / Nominal of Derivatives)
    Public Function Delta(ByVal iNominal As Double, ByVal iStrike As Double, _
                     ByVal iVolatility As Double, ByVal iMaturity As String, _
                     ByVal iDividend As Double, ByVal type As String) As Double

        Dim d1 As Double
        Dim t As Double, Slope As Double
        Dim LnNSK As Double, NuT As Double, Rate As Double
        Dim Cost As Double, aDate As Date
        Dim testage() As String

        Rate = 0.0
        Cost = Rate - iDividend / iNominal
        testage = Split(iMaturity, "/")
        aDate = New Date(CInt(testage(2)), CInt(testage(0)), CInt(testage(1)))

        Try
            t = DateDiff("d", Now(), aDate) / 365
            If (iNominal > 0 And iStrike > 0 And iVolatility > 0 And t > 0) Then
                Slope = iVolatility * Math.Sqrt(t)
                LnNSK = Math.Log(iNominal / iStrike)
                NuT = (Cost + iVolatility * iVolatility / 2#) * t
                d1 = (LnNSK + NuT) / Slope

                ' Call delta lies in 0..1 and put delta in -1..0, equal to the carry factor times
                ' (N(d1) − 1). Delta is 0 when an input fails the guard or the date is past.
                If (type.Equals("C")) Then
                    Return Math.Exp((Cost - Rate) * t) * CND(d1)
                Else
                    Return -Math.Exp((Cost - Rate) * t) * CND(-d1)
                End If
            Else
                Return 0
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function

End Module
