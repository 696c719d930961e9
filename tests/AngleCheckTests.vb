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

End Class
