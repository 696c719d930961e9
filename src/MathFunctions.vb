Module MathFunctions

    ' Straight-line interpolation of y at x between (x1, y1) and (x2, y2).
    ' Outside x1..x2 the end value is held.
    Public Function LinearInterp(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x As Double) As Double

        If x <= x1 Then Return y1
        If x >= x2 Then Return y2
        Return y1 + (y2 - y1) * (x - x1) / (x2 - x1)

    End Function

End Module
