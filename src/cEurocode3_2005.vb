''' <summary>
''' Constants of BS EN 1993-1-1:2005.
''' </summary>
Public Class cEurocode3_2005

    ''' <summary>
    ''' Modulus of elasticity E = 210000 N/mm2 (3.2.6).
    ''' </summary>
    Public ReadOnly Property YoungsModulus() As Double
        Get
            Return 210000
        End Get
    End Property

End Class
