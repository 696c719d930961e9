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

    ' A welded 520 x 250 I, flanges 20 mm (c/tf = 6.1), fy 275 (epsilon 0.924). A 5 mm web (hw/tw = 96 > 83 epsilon)
    ' is class 3: My.Rd = Wel.y fy = 671.41E6 / 260 x 275 = 710.15 kNm. An 8 mm web (hw/tw = 60 > 72 epsilon / eta)
    ' buckles in shear: lambda.w = 0.76 (275 / (5.34 x 190000 (8/480)^2))^0.5 = 0.751 < 0.83, but above 0.83 / eta,
    ' so chi.w = 0.83 / 0.751 = 1.106 and Vb.Rd = 1.106 x 275 x 1.2 x 480 x 8 / 3^0.5 = 808.87 kN.
    <Fact>
    Public Sub SlenderWebsTakeTheElasticModulusAndShearBuckling()
        Dim s As New cSectionProperties
        s.Fabricated = True
        s.SetDimensionsByShape("I", 520, 250, 20, 250, 20, 5)
        Dim cp As New cTorsionCodeCheckPointEC3 With {.Section = s, .Fy = 275, .Lb_LTB = 1000, .C1_LTB = 1, .Cmz = 0.9}
        cp.CalculateCodeCheck()
        Assert.Equal(710.15, cp.MyRd / 1000000.0#, 2)
        s.SetDimensionsByShape("I", 520, 250, 20, 250, 20, 8)
        cp = New cTorsionCodeCheckPointEC3 With {.Section = s, .Fy = 275, .Lb_LTB = 1000, .C1_LTB = 1, .Cmz = 0.9, .Vyed = 400000}
        cp.CalculateCodeCheck()
        Assert.Equal(400 / 808.87, cp.IR_WebShear, 4)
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
        ' Signs must not lower a ratio. T = 10 kNm, a = (E.Iw/G.It)^0.5 = 2222.8 mm, T/2 each side of midspan.
        ' Case 5: phi''(0) = T/2/(G.It.a) tanh(3000/2a), Mw.Ed = E.Iz/2.(h-tf)/2.phi'' = 14.81 of Mw.Rd = Wpl.z.fy/2 = 32.59 kNm.
        f.txtTorque.Text = "10"
        Assert.Equal({"0.45", "0.45"}, Check(f, 5, "0", "0"))
        ' Case 3: phi'(0) = T/2/G.It (1 - 1/cosh(3000/a)), tau.t = G.tw.phi' = 58.9 MPa at both ends,
        ' V.Rd = 693.1 (1 - 58.9/198.5)^0.5 = 581.3 kN, so 100 kN either way gives 0.17.
        Assert.Equal({"0.17", "0.17"}, Check(f, 3, "100", "-100"))
        ' A second point at the same x is checked as well.
        f.dgvFlexPoints.Rows.Add("6000", "0", "-100")
        f.btnRunCheck.PerformClick()
        Assert.Equal("0.17", f.dgvResults.Rows(2).Cells(5).Value)
        f.Close()
    End Sub

    ' Selects the case as a click does, puts My = 0 and the shears at x = 0 and 6000, runs, and gives the two IRmax.
    Private Function Check(ByVal f As frmTorsionDev, ByVal loadCase As Integer, ByVal v0 As String, ByVal v1 As String) As String()
        f.lsvLoadCases.Items(loadCase).Focused = True
        f.lsvLoadCases.Items(loadCase).Selected = True
        f.txtAlphaL.Text = "3000"
        f.dgvFlexPoints.Rows.Clear()
        f.dgvFlexPoints.Rows.Add("0", "0", v0)
        f.dgvFlexPoints.Rows.Add("6000", "0", v1)
        Return IRmax(f)
    End Function

    Private Function IRmax(ByVal f As frmTorsionDev) As String()
        f.btnRunCheck.PerformClick()
        Return {f.dgvResults.Rows(0).Cells(5).Value, f.dgvResults.Rows(1).Cells(5).Value}
    End Function

    <Fact>
    Public Sub SavedFileReopensWithItsCase()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "TorsionCase3.dat")
        Dim f = TorsionWindow(5)
        f.txtTorque.Text = "10"
        Assert.Equal({"0.17", "0.17"}, Check(f, 3, "100", "-100"))
        Dim callFile = Sub(g As frmTorsionDev, name As String) GetType(frmTorsionDev).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {path})
        callFile(f, "FileSave")
        f.lsvLoadCases.Items(6).Focused = True
        f.lsvLoadCases.Items(6).Selected = True
        callFile(f, "FileRead")
        Assert.Equal(3, f.lsvLoadCases.SelectedIndices.Cast(Of Integer).Single)
        Assert.Equal({"0.17", "0.17"}, IRmax(f))
        f.Close()
        ' A fresh window, no case clicked yet
        f = BS_EN_1993_2005.My.MyProject.Forms.frmTorsionDev
        f.Show()
        callFile(f, "FileRead")
        Assert.Equal("Case 3", f.lblSelectedCase.Text)
        Assert.Equal({"0.17", "0.17"}, IRmax(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub UserSectionAndCatalogueChoiceTakeFyOfTheirFlange()
        Dim f = TorsionWindow(1)
        f.cmdUserSection.PerformClick()
        Dim u = BS_EN_1993_2005.My.MyProject.Forms.frmUserSection
        u.txtD.Text = "500" : u.txtB1.Text = "250" : u.txtT1.Text = "20" : u.txtB2.Text = "250" : u.txtT2.Text = "20" : u.txtTw.Text = "10"
        u.cmdOK.PerformClick()
        ' S 275 to EN 10025-2: 265 for 16 < t <= 40
        Assert.Equal("265.0", f.lbl_Fy.Text)
        ' A catalogue channel chosen after it: the five channels listed, its data and Fy shown
        f.cmdShape_C.PerformClick()
        Assert.Equal(5, f.cboSections.Items.Count)
        f.cboSections.SelectedItem = "260x90x35 PFC"
        Assert.Equal("T = 14", f.Lbl_sec_data_3.Text)
        Assert.Equal("section weight = 34.9 kg/m", f.lbl_sec_data_13.Text)
        Assert.Equal("275.0", f.lbl_Fy.Text)
        ' "Clear" empties the effective length and puts the cursor there
        f.Button1.PerformClick()
        Assert.Equal("", f.txtLb_LTB.Text)
        Assert.Same(f.txtLb_LTB, f.ActiveControl)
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
        f.TabControl1.SelectedIndex = 0
        f.btnRunCheck.PerformClick()
        f.TabControl1.SelectedTab = f.TabPage2
        f.cmdAnalyse2D.PerformClick()
        Assert.Equal(10, f.dgvTop10.Rows.Count)
        ' UDL and uniform torque on forks: the largest ratio at midspan, then falling away from it
        Assert.Equal("90.00", f.dgvTop10.Rows(0).Cells(1).Value)
        Assert.InRange(Val(f.dgvTop10.Rows(0).Cells(0).Value), 2990, 3010)
        Assert.True(Val(f.dgvTop10.Rows(0).Cells(5).Value) >= Val(f.dgvTop10.Rows(9).Cells(5).Value))
        ' Printed after a table check, the sheet has the ten rows only, and is blank above the footer
        Dim b As New Bitmap(850, 1100)
        Using g = Graphics.FromImage(b)
            g.Clear(Color.White)
            f.Print_Output(Nothing, New Printing.PrintPageEventArgs(g, New Rectangle(40, 15, 800, 1075), New Rectangle(0, 0, 850, 1100), New Printing.PageSettings))
        End Using
        Dim band = b.LockBits(New Rectangle(0, 800, 850, 200), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
        Dim px(850 * 4 * 200 - 1) As Byte
        Runtime.InteropServices.Marshal.Copy(band.Scan0, px, 0, px.Length)
        Assert.True(px.All(Function(v) v = 255))
        a.Close()
        f.Close()
    End Sub

End Class
