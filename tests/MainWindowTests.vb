Imports System.IO
Imports System.Reflection
Imports BS_EN_1993_2005.MIRILIO_SectProps

Public Class MainWindowTests

    ' frmMain as the program makes it (its default instance, which the code check writes into),
    ' set going behind the licence check: the rest of Load without Load's call of Main.
    Private Function Started() As frmMain
        BS_EN_1993_2005.My.MyProject.Forms.frmMain = Nothing
        Dim f As frmMain = BS_EN_1993_2005.My.MyProject.Forms.frmMain
        f.LoadAfterMain()
        Return f
    End Function

    ' File > Save goes through a dialog; the test saves straight to a path, as the dialog would.
    Private Sub Save(ByVal f As frmMain, ByVal path As String)
        GetType(frmMain).GetMethod("FileSave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {path})
    End Sub

    ' Opens the file again from the recent-files items of the File menu.
    Private Sub OpenRecent(ByVal f As frmMain, ByVal path As String)
        For Each item As ToolStripItem In f.mnuFileM.DropDownItems
            If CStr(item.Tag) = path Then item.PerformClick() : Exit Sub
        Next
        Assert.True(False, "not in the recent files: " & path)
    End Sub

    ' The NAD settings hold eta = 1.2 from the start. 457x191x67 UB S 275 (tf = 12.7 mm, fy = 275):
    ' Av.z = max(A - 2 b tf + (tw + 2 r) tf = 4094, eta hw tw = 1.2 x 428.0 x 8.5 = 4366) mm2,
    ' Vpl.z.Rd = 4366 x 275 / sqrt(3) / 1.0 = 693.1 kN.
    <Fact>
    Public Sub StartedBehindTheLicenceCheckShowsTheSectionChosen()
        SaveSetting("EC3_2005", "NAD", "Neta", "1.2")
        Dim f As frmMain = Started()
        Assert.True(f.lstSections.Items.Count > 1)
        Assert.Equal(f.lstSections.Items(0).ToString, f.SectionObject.ID)
        f.lstSections.SelectedItem = "457x191x67 UB"
        Assert.Equal("457x191x67 UB", f.SectionObject.ID)
        Assert.Contains(f.SectionObject.ID, f.lblsection.Text)
        Assert.Equal("Vpl.z.Rd  = 693.1 kN", f.lblSecRd_8.Text)
    End Sub

    <Fact>
    Public Sub ViewSectionDrawsTheSectionShown()
        Dim f As frmMain = Started()
        f.lstSections.SelectedItem = "457x191x67 UB"
        ' A button clicks only on a window on show: shown without Load's call of Main.
        RemoveHandler f.Load, DirectCast([Delegate].CreateDelegate(GetType(EventHandler), f, "frmMain_Load"), EventHandler)
        f.Show()
        f.cmdPlotSection.PerformClick()
        Dim p = Application.OpenForms.OfType(Of frmPlotSection)().Last()
        Assert.Same(f.SectionObject, p.SectionObject)
        ' The web at the middle of the picture is filled; the corner beside the flanges is not.
        Dim b As New Bitmap(p.picSection.Width, p.picSection.Height)
        p.picSection.DrawToBitmap(b, New Rectangle(0, 0, b.Width, b.Height))
        Assert.Equal(Color.LightSteelBlue.ToArgb, b.GetPixel(b.Width \ 2, b.Height \ 2).ToArgb)
        Assert.NotEqual(Color.LightSteelBlue.ToArgb, b.GetPixel(b.Width \ 2 - 40, b.Height \ 2).ToArgb)
        p.Close()
        f.Close()
    End Sub

    ' Saved before a grade is clicked, opened over a user section and a typed Fy while the file's
    ' section and grade are still the ones highlighted: the file's section and grade are checked.
    <Fact>
    Public Sub CatalogueSectionFileSavedAndOpenedAgain()
        Dim f As frmMain = Started()
        Dim path As String = IO.Path.GetTempFileName()
        Assert.Equal("S 275", f.lstSteelGrade.Text)
        f.lstSections.SelectedIndex = 1
        f.txtInput_3.Text = "6000"
        f.txtShearVy.Text = "12.5"
        Save(f, path)
        f.SectionObject = UserI(300)
        f.txt_Fy.Text = "420"
        f.txtInput_3.Text = ""
        f.txtShearVy.Text = ""
        OpenRecent(f, path)
        Assert.Equal(f.lstSections.Items(1).ToString, f.SectionObject.ID)
        ' 254x146x31 UB, tf = 8.6 mm <= 16 mm: S 275 gives fy = 275 (EN 10025-2)
        Assert.Equal("275.0", f.lbl_Fy.Text)
        Assert.Equal("6000", f.txtInput_3.Text)
        Assert.Equal("12.5", f.txtShearVy.Text)
        File.Delete(path)
    End Sub

    ' A user section file starts with the catalogue and grade index lines, as a catalogue one does;
    ' it opens with a catalogue section on show.
    <Fact>
    Public Sub UserSectionFileSavedAndOpenedAgain()
        Dim f As frmMain = Started()
        Dim path As String = IO.Path.GetTempFileName()
        f.SectionObject = UserI(300)
        f.lstSteelGrade.SelectedIndex = 1
        f.txtInput_3.Text = "4000"
        f.txtShearVy.Text = "12.5"
        Save(f, path)
        f.lstSections.SelectedIndex = 1
        f.lstSteelGrade.SelectedIndex = 0
        f.txtInput_3.Text = ""
        f.txtShearVy.Text = ""
        OpenRecent(f, path)
        Assert.Equal(300, f.SectionObject.Depth)
        Assert.Equal("My I 300", f.SectionObject.UserDescription)
        Assert.Equal(1, f.lstSteelGrade.SelectedIndex)
        Assert.Equal("4000", f.txtInput_3.Text)
        Assert.Equal("12.5", f.txtShearVy.Text)
        File.Delete(path)
    End Sub

    Private Function UserI(ByVal d As Double) As cSectionProperties
        Dim s As New cSectionProperties
        s.Units = "mm"
        s.UserDescription = "My I " & d
        s.ID = s.UserDescription
        s.SetDimensionsByShape("I", d, 150, 10, 150, 10, 7)
        Return s
    End Function

    ' A started timer that reads and closes each message box (a modal window), as a user would,
    ' noting its title in said.
    Friend Shared Function ClosingBoxes(ByVal said As Text.StringBuilder) As Timer
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If box.Modal Then said.Append(box.Text) : box.Close()
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ' SecurityCheck's refusal is a message box.
    <Fact>
    Public Sub SecurityCheckRefuses()
        Dim said As New Text.StringBuilder
        Dim t As Timer = ClosingBoxes(said)
        Dim ok As Boolean = True
        SecurityCheck(ok)
        t.Stop()
        Assert.False(ok)
        Assert.Equal("", RegisteredUser)
        Assert.Equal("Licence", said.ToString)
    End Sub

End Class
