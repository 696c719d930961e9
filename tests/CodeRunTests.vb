Imports BS_EN_1993_2005.MIRILIO_SectProps

''' <summary>
''' The main window's EN 1993-1-1 member check (cEurocode3_2005_Run) through frmMain as the
''' program joins it: inputs typed into its boxes, results read from its labels. Hand values use
''' the British catalogue's published properties, E = 210000 and G = E/2.6 N/mm2.
''' </summary>
Public Class CodeRunTests

    ' A fresh default instance (the one the check writes into), started behind the licence check.
    Private Function Main() As frmMain
        BS_EN_1993_2005.My.MyProject.Forms.frmMain = Nothing
        Dim f = BS_EN_1993_2005.My.MyProject.Forms.frmMain
        f.LoadAfterMain()
        Return f
    End Function

    Private Function Member(ByVal id As String, ByVal grade As String, ByVal Lb As Double, ByVal Lcr As Double,
                            ByVal N As Double, ByVal My As Double, ByVal Mz As Double) As frmMain
        Dim f = Main()
        With f
            .lstSteelGrade.SelectedItem = grade
            .lstSections.SelectedItem = id
            .txtInput_0.Text = "1" : .txtInput_1.Text = "0.9" : .txtInput_2.Text = "0.9"
            .txtInput_11.Text = "1" : .txtInput_12.Text = "0" : .txtInput_13.Text = "1"
            .txtInput_3.Text = CStr(Lb)
            .txtInput_4.Text = CStr(Lcr) : .txtInput_5.Text = CStr(Lcr) : .txtLcrT.Text = CStr(Lcr)
            .txtInput_7.Text = CStr(N) : .txtInput_8.Text = CStr(My) : .txtInput_9.Text = CStr(Mz)
            .txtInput_10.Text = "0" : .txtShearVy.Text = "0"
        End With
        Return f
    End Function

    ' The number after "=" in a result label such as "Mb.Rd     = 231.3 kNm".
    Private Function Value(ByVal lbl As Label) As Double
        Return Val(Mid(lbl.Text, InStr(lbl.Text, "=") + 1))
    End Function

    <Fact>
    Public Sub RolledBeamLTBGivesHandWorkedMbRd()
        ' 457x191x67 UB S275, Lcr.LTB = 5 m, C1 = 1, C2 = 0: Mcr = 326.0 kNm, lambda.LT = 1.114,
        ' h/b = 2.39: curve c (0.49), 6.3.2.3: phi.LT = 1.140, chi.LT = 0.572, Mb.Rd = 231.3 kNm.
        Dim f = Member("457x191x67 UB", "S 275", 5000, 0, 0, 200, 0)
        Assert.Equal(0, f.lstErrors.Items.Count)
        Assert.InRange(Value(f.lbl_add_data_5), 325.9, 326.1)
        Assert.InRange(Value(f.lblSecRd_7), 231.2, 231.4)
        ' (6.61) with N = 0: kyy = Cmy = 0.9; 0.9 x 200 / 231.3 = 0.78
        Assert.Equal("0.78", f.lbl_res_15.Text)
        Assert.Equal(Color.LightGreen, f.lblPass_Fail_2.BackColor)
    End Sub

    <Fact>
    Public Sub ViewCalculationDetailsShowsTheCheckMade()
        Dim f = Member("457x191x67 UB", "S 275", 5000, 0, 0, 200, 0)
        RemoveHandler f.Load, DirectCast([Delegate].CreateDelegate(GetType(EventHandler), f, "frmMain_Load"), EventHandler)
        f.Show()
        f.cmdMoreData.PerformClick()
        Dim d = Application.OpenForms.OfType(Of frmCodeData)().Last()
        ' chi.LT = 0.5723, Wpl.y = 1470 cm3: Mb.Rd = 231.34 kNm
        Assert.Contains("= 231.34 kNm   (6.55)", d.txtData.Text)
        d.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub ColumnWithAxialAndMomentsGivesAnnexBTotals()
        ' 254x254x73 UC S355 (class 2), L = 4 m, N = 1200 kN, My = 80, Mz = 20 kNm: chi.y = 0.896,
        ' chi.z = 0.657, chi.LT = 0.883, kyy = 1.000, kyz = 0.843, kzy = 0.941, kzz = 1.405
        Dim f = Member("254x254x73 UC", "S 355", 4000, 4000, 1200, 80, 20)
        Assert.Equal("0.76", f.lbl_res_15.Text)
        Assert.Equal("0.96", f.lbl_res_20.Text)
        Assert.Equal(Color.LightGreen, f.lblPass_Fail_3.BackColor)
        ' Doubled moments fail (6.62)
        f.txtInput_8.Text = "160" : f.txtInput_9.Text = "40"
        Assert.Equal(Color.Red, f.lblPass_Fail_3.BackColor)
    End Sub

    <Fact>
    Public Sub CHSHasNoLateralTorsionalBuckling()
        Dim f = Member("168.3x7.1 CHS", "S 355", 3000, 3000, 300, 20, 0)
        Assert.Contains("n.a.", f.lbl_add_data_5.Text)
        Assert.Contains("CHS: no lateral torsional buckling", f.lstWarnings.Items.Cast(Of String))
        Assert.Equal(Value(f.lblSecRd_5), Value(f.lblSecRd_7))
    End Sub

    <Fact>
    Public Sub Class4SectionShowsItsError()
        Dim f = Main()
        Dim s As New cSectionProperties
        s.ID = "1000x200 girder"
        s.SetDimensionsByShape("I", 1000, 200, 10, 200, 10, 6)
        f.SectionObject = s
        Assert.StartsWith("Class 4 (flange 3, web 4)", CStr(f.lstErrors.Items(0)))
        ' No result is shown for a section the check does not cover
        Assert.Equal("", f.lbl_res_9.Text)
    End Sub

    <Fact>
    Public Sub NADSettingsChangeTheResult()
        Dim f = Member("457x191x67 UB", "S 275", 5000, 0, 0, 200, 0)
        Dim mb = Value(f.lblSecRd_7)
        Dim saved = GetSetting("EC3_2005", "NAD", "GammaM1", "1")
        Try
            f.mnuSettings.PerformClick()
            Dim st = Application.OpenForms.OfType(Of frmSettings)().Last()
            st.txtGammaM1.Text = "1.1"
            st.cmdOK.PerformClick()
            Assert.InRange(Value(f.lblSecRd_7), mb / 1.1 - 0.1, mb / 1.1 + 0.1)
            Assert.Equal("1.1", GetSetting("EC3_2005", "NAD", "GammaM1", ""))
        Finally
            SaveSetting("EC3_2005", "NAD", "GammaM1", saved)
            f.GammaM1 = Val(saved)
            f.RunCodeCheck()
        End Try
    End Sub

End Class
