Imports BS_EN_1993_2005.MIRILIO_SectProps

Public Class TorsionTests

    ' It, Iw chosen so that G.It = 2.1E10 N.mm2 and a = (E.Iw/G.It)^0.5 = 1000 mm; T/G.It = 1E-3.
    Private Function Twist(ByVal loadCase As Integer, ByVal alpha As Double, ByVal x As Double) As Double
        Dim s As New cSectionProperties
        s.Jtorsion = 260000.0#
        s.Iwarping = 100000000000.0#
        Dim d As New cTorsionDerivatives
        d.Youngs_modulus = 210000
        d.Section = s
        d.LengthOfBeam = 3000
        d.Alpha = alpha
        d.Z_distance = x
        d.Torque = 21000000.0#
        d.LoadCase = loadCase
        d.GetDerivatives()
        Return d.P0
    End Function

    <Fact>
    Public Sub TwistAgreesWithHandValues()
        ' Case 7, cantilever tip: phi = T/GIt (L - a tanh(L/a)) = 1E-3 (3000 - 1000 tanh 3)
        Assert.Equal(2.004945, Twist(7, 1, 3000), 5)
        ' Case 3, forks, T at midspan: phi(L/2) = T/GIt (L/4 - a/2 tanh(L/2a)) = 1E-3 (750 - 500 tanh 1.5)
        Assert.Equal(0.297426, Twist(3, 0.5, 1500), 5)
        ' Case 5, fixed ends, T at midspan: each half a cantilever of L/2 with T/2 and no warping at midspan
        Assert.Equal(0.5 * (1500 - 2000 * Math.Tanh(0.75)) / 1000, Twist(5, 0.5, 1500), 5)
    End Sub

    <Fact>
    Public Sub FabricatedSectionTakesLambdaLT0Of02()
        ' 457x191x67 UB, fy 275, Lcr 6000, C1 1.13: Mcr = 194.40 kNm, lambda.LT = 1.442, alpha.LT 0.49;
        ' fabricated (lambda.LT,0 = 0.2, beta 1): phi.LT = 1.844, chi.LT = 0.3341, Mb.Rd = 135.05 kNm
        Dim d As New cSectionPropertiesData
        d.Read_Input_File(d.SectionsListBoxSelected("British", Nothing), Nothing, False)
        Dim s = d.SectionByID("457x191x67 UB")
        s.Fabricated = True
        Dim cp As New cTorsionCodeCheckPointEC3 With {.Section = s, .Fy = 275, .Lb_LTB = 6000, .C1_LTB = 1.13, .C2_LTB = 0.45, .Cmz = 0.9, .Myed = 100000000.0#}
        cp.CalculateCodeCheck()
        Assert.Equal(194.4, cp.Mcr / 1000000.0#, 1)
        Assert.Equal(135.05, cp.MbRd / 1000000.0#, 1)
    End Sub

    Private Function TorsionWindow(ByVal loadCase As Integer) As frmTorsionDev
        Dim f = BS_EN_1993_2005.My.MyProject.Forms.frmTorsionDev
        f.Show()
        f.cboSections.SelectedItem = "457x191x67 UB"
        f.txtTorque.Text = "5"
        f.txtSpan.Text = "6000"
        f.txtLb_LTB.Text = "6000"
        f.lsvLoadCases.Items(loadCase).Focused = True
        f.lsvLoadCases.Items(loadCase).Selected = True
        Return f
    End Function

    <Fact>
    Public Sub RunCheckOnTableOfPoints()
        Dim f = TorsionWindow(7)
        f.dgvFlexPoints.Rows.Clear()
        f.dgvFlexPoints.Rows.Add("0", "-150", "50")
        f.dgvFlexPoints.Rows.Add("3000", "-37.5", "25")
        f.dgvFlexPoints.Rows.Add("6000", "0", "0")
        f.btnRunCheck.PerformClick()
        Assert.Equal(3, f.dgvResults.Rows.Count)
        ' Fixed end: no twist, so no Mz.Ed; full warping moment
        Assert.Equal("0.00", f.dgvResults.Rows(0).Cells(2).Value)
        Assert.NotEqual("0.00", f.dgvResults.Rows(0).Cells(3).Value)
        ' Free end: no warping moment
        Assert.Equal("0.00", f.dgvResults.Rows(2).Cells(3).Value)
        Assert.Contains("Point 3.", f.txtCalcDetails.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub AnalysisGivesTopTen()
        Dim f = TorsionWindow(4)
        f.TabControl1.SelectedTab = f.TabPage2
        f.cmdRun2Danalysis.PerformClick()
        Dim a = BS_EN_1993_2005.My.MyProject.Forms.frmBeamAnalysisTorsion
        a.txtUDL.Text = "20"
        a.cmdAnalyse.PerformClick()
        f.cmdAnalyse2D.PerformClick()
        Assert.Equal(10, f.dgvTop10.Rows.Count)
        ' UDL and uniform torque on forks: the largest ratio at midspan, then falling away from it
        Assert.Equal("90.00", f.dgvTop10.Rows(0).Cells(1).Value)
        Assert.InRange(Val(f.dgvTop10.Rows(0).Cells(0).Value), 2990, 3010)
        Assert.True(Val(f.dgvTop10.Rows(0).Cells(5).Value) >= Val(f.dgvTop10.Rows(9).Cells(5).Value))
        a.Close()
        f.Close()
    End Sub

End Class
