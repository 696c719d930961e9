Public Class JointsTests

    Private Const Chord As String = "01=200 02=200 03=10 04=355 06=-500 07=10 "
    Private Const Brace1 As String = "11=120 12=120 13=6 15=45 16=100 "
    Private Const Brace2 As String = "21=120 22=120 23=6 25=45 26=-100 "

    ' Opens the window, picks the joint type (optJoint_n) and brace shape, types the inputs
    ' ("01=200 olap=70": txtIn_ box suffix = text) as a user would, each box recalculating.
    Private Function Joint(ByVal type As Integer, ByVal chs As Boolean, ByVal inputs As String) As BSEN_19931_8_joints
        Dim f As New BSEN_19931_8_joints
        f.Show()
        If chs Then f.optBraceType_1.Checked = True
        CType(f.Controls.Find("optJoint_" & type, True)(0), RadioButton).Checked = True
        For Each kv As String In inputs.Trim.Split(" "c)
            Dim p() As String = kv.Split("="c)
            f.Controls.Find("txtIn_" & p(0), True)(0).Text = p(1)
        Next
        Return f
    End Function

    <Fact>
    Public Sub TYJointSumsAxialAndMomentRatiosOfBrace1()
        Using f = Joint(0, False, Chord & Brace1 & "17=5 18=2")
            Assert.Equal("N1.Rd    = 522.66   (Chord plastification)", f.lblOut_5.Text)
            Assert.Equal("0.49", f.lblRes_14.Text)
            Assert.Equal(Color.Lime, f.lblPassFail_0.BackColor)
            ' 120 degrees is taken as 90. N0 = 0, beta = eta = 0.6: fy0 t0^2 / (1 - beta) (2 eta + 4 sqrt(1 - beta))
            f.txtIn_06.Text = "0" : f.txtIn_07.Text = "0" : f.txtIn_15.Text = "120"
            Assert.Equal("90", f.txtIn_15.Text)
            Assert.False(f.lblerror.Visible)
            Assert.Equal("N1.Rd    = 331.02   (Chord plastification)", f.lblOut_5.Text)
        End Using
    End Sub

    <Fact>
    Public Sub XJointUnderChordCompressionInterpolatesWithReducedSideWall()
        Using f = Joint(1, False, Chord & Brace1 & "17=5 18=2 06=500 11=180 12=180 13=8")
            Assert.Equal("N1.Rd    = 1426.01   (N1.Rd Is interpolated For beta)", f.lblOut_5.Text)
            Assert.Equal("0.15", f.lblRes_14.Text)
        End Using
    End Sub

    <Fact>
    Public Sub KGapJointChecksBothBracesAndChordShear()
        Using f = Joint(2, False, Chord & Brace1 & Brace2 & "06=-2550 07=0 16=400 26=-400 gap=40")
            ' Chord in tension: n0 = 2550 kN / (A0 fy0) = 0.990, Qf = (1 - n0)^0.1 = 0.632 on 847.78
            Assert.Equal("N2.Rd    = 535.63   (Chord plastification)", f.lblOut_6.Text)
            Assert.Equal("0.75", f.lblRes_24.Text)
            ' |N0.Ed| / N0.gap.Rd, (A0 - Av) fy0 + Av fy0 sqrt(1 - (V / Vpl)^2) = 2497.73 kN
            Assert.Equal("1.02", f.lblRes_34.Text)
            Assert.Equal(Color.Red, f.lblPassFail_2.BackColor)
            ' Chord in compression: n0 = -0.58, C1 = max((0.5 - 0.5 beta) beta, 0.1) = 0.12, Qf = 0.901 on 847.78
            f.txtIn_06.Text = "1500" : f.txtIn_gap.Text = "50"
            Assert.Equal("N1.Rd    = 763.47   (Chord plastification)", f.lblOut_5.Text)
            ' Flange plate 5 mm: punching fy0 (t0 + tp) / (sqrt 3 sin 45) (2 h1 / sin 45 + b1 + be.p) = 4347.84 N/mm x 519.41 mm
            f.txtReinforcement_0.Text = "5"
            f.cmdViewCalcDetails.PerformClick()
            Using d = Application.OpenForms.OfType(Of frmCodeData).Last
                Assert.Contains("N1.Rd = 2258.32        Chord punching shear", d.txtData.Text)
            End Using
            ' CHS braces of the same size take pi/4 of it
            f.optBraceType_1.Checked = True
            f.cmdViewCalcDetails.PerformClick()
            Using d = Application.OpenForms.OfType(Of frmCodeData).Last
                Assert.Contains("N1.Rd = 1773.68        Chord punching shear", d.txtData.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub KGapJointWithTooSmallGapListsTheFailedValidityCheck()
        Using f = Joint(2, False, Chord & Brace1 & Brace2 & "gap=10")
            Assert.Equal("Validity checks failed", f.lblerror.Text)
            Assert.Contains("Gap size", f.txtMessages.Text)
        End Using
    End Sub

    <Fact>
    Public Sub KOverlapJointChordRatioTakesTheChordForce()
        Dim said As New Text.StringBuilder
        Dim t As Timer = MainWindowTests.ClosingBoxes(said)
        Using f = Joint(3, False, Chord & Brace1 & Brace2 & "olap=70 26=100")
            Assert.Equal("0.12", f.lblRes_14.Text)
            ' |N0.Ed| / (A0 fy0) = 500 kN / (7257 mm2 x 355 MPa)
            Assert.Equal("0.19", f.lblRes_31.Text)
            ' 40 %, valid (25 % <= lov): fyi ti (beff + be.ov + 2 hi lov / 50 - 4 ti) = 2130 (100 + 60 + 192 - 24)
            f.txtIn_olap.Text = "40"
            Assert.Equal("Ni.Rd    = 698.64   (O'lapping brace i (1))", f.lblOut_5.Text)
            ' CHS d120x6: pi/4 fyi ti (deff + de.ov + 2 di lov / 50 - 4 ti), deff 100, de.ov 72
            f.optBraceType_1.Checked = True
            Assert.Equal("Ni.Rd    = 568.79   (O'lapping brace i (1))", f.lblOut_5.Text)
            ' 70 % > lov.lim 60 %: (Ni + Nj) cos 45 / Ns.Rd, Ns.Rd = pi/4 (Nu,i lb,i + Nu,j lb,j) = 761.85 kN
            f.txtIn_olap.Text = "70"
            Assert.Equal("0.19", f.lblRes_43.Text)
            ' A brace at 30 degrees is within the limit
            f.txtIn_15.Text = "30"
            Assert.DoesNotContain("< 30 degrees", f.txtMessages.Text)
        End Using
        t.Stop()
        Assert.Equal("", said.ToString)
    End Sub

    <Fact>
    Public Sub KTJointChecksVerticalComponentSums()
        Using f = Joint(4, False, Chord & Brace1 & Brace2 & "07=0 31=100 32=100 33=3 35=120 36=450 gap=40")
            ' Qf = (1 - 500 kN / (A0 fy0))^0.1 = 0.979: 8.9 beta sqrt(gamma) fy0 t0^2 / sin 45 Qf, beta = 680 / 1200
            Assert.Equal("N1.Rd    = 783.59   (Chord plastification)", f.lblOut_5.Text)
            ' Brace 3 failure: fy t3 (2 h3 - 4 t3 + b3 + beff) = 355 x 3 x 388 = 413.22 kN
            Assert.Equal("1.09", f.lblRes_34.Text)
            ' (N1 sin 45 + N3 sin 90) / (N1.Rd sin 45), the same in the calculation details
            Assert.Equal("0.94", f.lblRes_43.Text)
            Assert.Equal("0.13", f.lblRes_45.Text)
            f.cmdViewCalcDetails.PerformClick()
            Using d = Application.OpenForms.OfType(Of frmCodeData).Last
                Assert.Contains("/ N1.Rd.sin(Ɵ1)  = 0.940", d.txtData.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ChsBraceMomentResistancesArePositive()
        Using f = Joint(0, True, Chord & Brace1)
            ' Brace failure: fy (Wpl - (1 - beff/d) d (d - t) t), d 120, t 6, beff 100
            Assert.Equal("Mip.1.Rd  =  22.85   (Brace failure)", f.lblOut_6.Text)
            Assert.Equal("0.24", f.lblRes_14.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ChsBracesChordShearFailureMarkerFailsTheJoint()
        Using f = Joint(2, True, Chord & Brace1 & Brace2 & "06=500 16=1200 gap=40")
            Assert.Equal("99.00", f.lblRes_34.Text)
            Assert.Equal("X", f.lblPassFail_2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SavedJointReopensFromTheRecentFilesMenu()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "JointsTests.joint")
        Dim results As String
        Using f = Joint(3, True, Chord & Brace1 & Brace2 & "olap=70")
            ' As File > Save does after its (modal) dialog: write the file, list it as recent.
            f.GetType().GetMethod("SaveDataFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {path})
            results = f.lblOut_5.Text & f.lblOut_6.Text & f.lblRes_34.Text
        End Using
        Call New cMruList("BSEN1993_MRU", "frmJoint", New ToolStripMenuItem, 5).Add(path)
        Using g As New BSEN_19931_8_joints
            g.Show()
            g.mnuFileM.DropDownItems.Cast(Of ToolStripItem).First(Function(x) CStr(x.Tag) = path).PerformClick()
            Assert.True(g.optJoint_3.Checked And g.optBraceType_1.Checked)
            Assert.Equal("70", g.txtIn_olap.Text)
            Assert.Equal(results, g.lblOut_5.Text & g.lblOut_6.Text & g.lblRes_34.Text)
        End Using
        IO.File.Delete(path)
    End Sub

End Class
