Imports System.Reflection

Public Class AngleWindowTests

    ' The window as the program opens it, with a catalogue angle chosen and the user's Fy typed.
    Private Function OpenWindow() As frmAngleMain
        Dim f As New frmAngleMain
        f.Show()
        f.lstSections.SelectedIndex = 0
        f.txtFy.Text = "275"
        Return f
    End Function

    Private Sub CallPrivate(ByVal f As frmAngleMain, ByVal name As String, ByVal path As String)
        GetType(frmAngleMain).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {path})
    End Sub

    <Fact>
    Public Sub TypedLoadsAndLengthsReachTheCodeCheck()
        Dim f = OpenWindow()
        f.txtPax.Text = "60"
        f.txtMyy.Text = "2"
        f.txtMzz.Text = "-1"
        f.txtFvv_Y.Text = "10"
        f.txtLcVV.Text = "1500"

        ' 6.3.1, curve b about v-v: Ncr = pi^2 E Iv / L^2, chi from (6.49); 6.2.5 with the least
        ' elastic modulus of each axis; 6.2.6 Av = B.t. Moments resolved by theta into u-u and v-v.
        Dim s = BaseCodeVB.SectionByID(f.lstSections.Items(0).ToString)
        Dim lambda As Double = Math.Sqrt(s.Area * 275 / (Math.PI ^ 2 * 210000 * s.EC_Ivv / 1500 ^ 2))
        Dim phi As Double = 0.5 * (1 + 0.34 * (lambda - 0.2) + lambda ^ 2)
        Dim nbRd As Double = 1 / (phi + Math.Sqrt(phi ^ 2 - lambda ^ 2)) * s.Area * 275 / 1000
        Dim mu As Double = 2 * Math.Cos(s.theta) - Math.Sin(s.theta), mv As Double = 2 * Math.Sin(s.theta) + Math.Cos(s.theta)
        Dim muRd As Double = 275 * Math.Min(Math.Abs(s.EC_Wel_uu1), Math.Abs(s.EC_Wel_uu2)) / 1000000.0
        Dim mvRd As Double = 275 * {Math.Abs(s.EC_Wel_vv1), Math.Abs(s.EC_Wel_vv2), Math.Abs(s.EC_Wel_vv3)}.Min / 1000000.0
        Assert.Equal((60 / nbRd).ToString("0.00"), f.lbl62_N.Text)
        Assert.Equal((mv / mvRd).ToString("0.00"), f.lbl62_Mvv.Text)
        Assert.Equal((10 / (s.Breadth * s.thickness * 275 / Math.Sqrt(3) / 1000)).ToString("0.00"), f.lblResults_FvY.Text)
        ' A shear in the other direction is as large
        f.txtFvv_Y.Text = "-10"
        Assert.Equal((10 / (s.Breadth * s.thickness * 275 / Math.Sqrt(3) / 1000)).ToString("0.00"), f.lblResults_FvY.Text)
        Dim sum As Double = Val(f.lbl62_N.Text) + Val(f.lbl62_Muu.Text) + Val(f.lbl62_Mvv.Text)
        Assert.Equal(If(sum <= 1, Color.LightGreen, Color.Red), f.lblPassFail_62.BackColor)
        f.cmdViewCalcs.PerformClick()
        Assert.Contains("Bending u-u       6.12) = " & (mu / muRd).ToString("0.00"), Application.OpenForms.OfType(Of frmCodeData).Last.txtData.Text)
        ' The Fy line is tall enough for its font to be drawn
        Assert.True(f.lblShowFy.Height >= f.lblShowFy.Font.Height)

        ' 100x75x8: both toes lie on the same side of v-v (u = 16.52 and 33.66 mm, Iv = 349376 mm4),
        ' Mv.Ed = -2 sin 28.99 - cos 28.99 = -1.844 kNm stresses both alike; f.2 = 44.91 + 41.80 + 177.64 > 0
        f.lstSections.SelectedIndex = 3
        ' Annex BB.1.2 needs the y-y and z-z lengths
        f.chkUseBB_1_2.Checked = True
        Assert.True(f.txtLcYY.Enabled)
        Assert.Equal("Column Lc.y or Lc.x <= 0", f.lblError.Text)

        f.cmdViewCalcs.PerformClick()
        Dim calcs As String = Application.OpenForms.OfType(Of frmCodeData).Last.txtData.Text
        Assert.Contains("Summary of code checks", calcs)
        Assert.Contains(" fbv.1 = 87.17   fbv.2 = 177.64", calcs)
        Assert.Contains("Short leg is in compression", calcs)
        f.mnuExit.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub BoltedLegInTensionTakesTheBoltData()
        Dim f = OpenWindow()
        f.txtPax.Text = "-100"
        Assert.True(f.fraTensionLoad.Visible)
        Assert.Equal("Bolted joint data is missing", f.lblError.Text)

        f.txtJointBolts.Text = "2"
        f.txtJointPitch.Text = "75"
        f.txtJointE2.Text = "40"
        f.txtJointD0.Text = "20"
        Dim s = BaseCodeVB.SectionByID(f.lstSections.Items(0).ToString)
        ' EN 1993-1-8 3.10.3: beta2 = 0.55 at p1 = 3.75 d0, fu = 410 beside the user's Fy
        Dim nuRd As Double = 0.55 * (s.Area - s.thickness * 20) * 410 / 1.25 / 1000
        Assert.Equal((100 / Math.Min(nuRd, s.Area * 275 / 1000)).ToString("0.00"), f.lbl62_N.Text)
        ' d0 = 22.5: p1 = 3.33 d0 gives beta2 = 0.5
        f.txtJointD0.Text = "22.5"
        f.cmdViewCalcs.PerformClick()
        Assert.Contains(" 2 = 0.50   Nu.Rd = " & (0.5 * (s.Area - s.thickness * 22.5) * 410 / 1.25 / 1000).ToString("0.00"), Application.OpenForms.OfType(Of frmCodeData).Last.txtData.Text)
        f.txtJointD0.Text = "20"
        f.cmdJointHelp.PerformClick()
        Assert.Contains("3.10.3", Application.OpenForms.OfType(Of frmCodeData).Last.txtData.Text)

        f.optLegFixingWelded.PerformClick()
        Assert.False(f.pnlBolted.Visible)
        Assert.Equal((100 / (s.Area * 275 / 1000)).ToString("0.00"), f.lbl62_N.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub FileSaveAndOpenRestoreSectionAndInputs()
        Dim path As String = IO.Path.GetTempFileName()
        For Each isUser As Boolean In {False, True}
            Dim f = OpenWindow()
            f.lstSections.SelectedIndex = 1
            If isUser Then
                ' saved with no loads, so reading the file changes no load box
                f.TabControl1.SelectedIndex = 1
                f.txtUserData_D.Text = "120"
                f.txtUserData_B.Text = "80"
                f.txtUserData_t.Text = "10"
                f.cmdRunUserSection.PerformClick()
            Else
                f.txtPax.Text = "50"
                f.txtMyy.Text = "1.5"
                f.txtLcVV.Text = "1200"
            End If
            CallPrivate(f, "FileSave", path)
            Dim section As String = f.lblSection.Text
            Dim sum As String = f.lbl62_sum.Text
            f.Close()

            Dim g = OpenWindow()
            CallPrivate(g, "FileRead", path)
            Assert.Equal(section, g.lblSection.Text)
            Assert.Equal(If(isUser, "120x80x10 RSA", g.lstSections.Items(1).ToString), g.lblSection.Text)
            Assert.Equal(If(isUser, "", "1.5"), g.txtMyy.Text)
            Assert.Equal(If(isUser, "", "1200"), g.txtLcVV.Text)
            Assert.Equal(sum, g.lbl62_sum.Text)
            g.Close()
        Next
        IO.File.Delete(path)
    End Sub

    ' The torsion windows read their catalogue through the same calls; the angle window keeps its own.
    <Fact>
    Public Sub KeepsItsCatalogueWhenTheTorsionWindowsReadAnother()
        Dim f = OpenWindow()
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, "My I,I,300,150,7,10,0,,,,,,,,," & vbCrLf)
        BS_EN_1993_2005.MIRILIO_SectProps.Read_Input_File(path, Nothing, False)
        Assert.Equal(200, BaseCodeVB.SectionByID(f.lstSections.Items(2).ToString).Depth)
        BS_EN_1993_2005.MIRILIO_SectProps.Read_Input_File(BS_EN_1993_2005.MIRILIO_SectProps.SectionsListBoxSelected("British", Nothing), Nothing, False)
        IO.File.Delete(path)
        f.Close()
    End Sub

End Class
