Public Class AngleCheckTests

    Private Function Angle(ByVal d As Single, ByVal b As Single, ByVal t As Single) As cSectionAngle
        Dim s As New cSectionAngle
        s.ID = "L test"
        s.Depth = d
        s.Breadth = b
        s.thickness = t
        s.SetProperties()
        Return s
    End Function

    <Fact>
    Public Sub BoltedLegWithTwoBoltsTakesBeta2ByInterpolation()
        Dim s = Angle(100, 100, 10)
        Dim c As New cBSEN_1993_AngleCheck
        c.AngleSection = s
        c.Fy = 275
        c.Fu = 430
        c.N_Ed = -100
        c.IsBolted = True
        c.Joint_Bolt_number = 2
        c.Joint_d0 = 20
        c.Joint_pitch = 75
        c.Joint_e2 = 40
        c.CodeCheck()

        ' p1/d0 = 3.75 lies halfway between 2.5 and 5: beta2 = (0.4 + 0.7) / 2 = 0.55
        Dim nuRd As Double = 0.55 * (s.Area - 10 * 20) * 430 / 1.25
        Assert.Equal(Math.Min(nuRd, s.Area * 275) / 1000, c.NtRd_kN, 3)
        Assert.Equal(100 / (nuRd / 1000), c.IR_6_5, 4)
    End Sub

    <Fact>
    Public Sub CompressionAndBendingCheckMatchesHandResistances()
        Dim s = Angle(100, 100, 10)
        Dim c As New cBSEN_1993_AngleCheck
        c.AngleSection = s
        c.Fy = 275
        c.Fu = 430
        c.N_Ed = 100
        c.Myy_Ed = 3
        c.lcVV = 2000
        c.CodeCheck()

        ' 6.3.1, curve b about v-v: Ncr = pi^2 E Iv / L^2, chi from (6.49); 6.2.5 elastic u-u modulus
        Dim lambda As Double = Math.Sqrt(s.Area * 275 / (Math.PI ^ 2 * 210000 * s.EC_Ivv / 2000 ^ 2))
        Dim phi As Double = 0.5 * (1 + 0.34 * (lambda - 0.2) + lambda ^ 2)
        Dim nbRd As Double = 1 / (phi + Math.Sqrt(phi ^ 2 - lambda ^ 2)) * s.Area * 275 / 1000
        Dim melRd As Double = 275 * Math.Min(Math.Abs(s.EC_Wel_uu1), Math.Abs(s.EC_Wel_uu2)) / 1000000.0
        Assert.Equal(nbRd, c.NbRd_kN, 3)
        Assert.Equal(100 / nbRd, c.IRtermN, 4)
        Assert.Equal(3 * Math.Cos(s.theta) / melRd, c.IR_6_12_uu, 4)
    End Sub

End Class
