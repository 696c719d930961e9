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
        Using f = Joint(2, False, Chord & Brace1 & Brace2 & "06=500 gap=40")
            Assert.Equal("N2.Rd    = 847.78   (Chord plastification)", f.lblOut_6.Text)
            Assert.Equal("0.12", f.lblRes_24.Text)
            Assert.Equal("0.19", f.lblRes_34.Text)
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
        Using f = Joint(3, False, Chord & Brace1 & Brace2 & "olap=70")
            Assert.Equal("0.12", f.lblRes_14.Text)
            ' |N0.Ed| / (A0 fy0) = 500 kN / (7257 mm2 x 355 MPa)
            Assert.Equal("0.19", f.lblRes_31.Text)
        End Using
    End Sub

    <Fact>
    Public Sub KTJointChecksVerticalComponentSums()
        Using f = Joint(4, False, Chord & Brace1 & Brace2 & "31=120 32=120 33=6 35=90 36=50 gap=40")
            Assert.Equal("0.06", f.lblRes_34.Text)
            Assert.Equal("0.20", f.lblRes_43.Text)
            Assert.Equal("0.12", f.lblRes_45.Text)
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
