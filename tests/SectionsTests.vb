Imports System.IO
Imports BS_EN_1993_2005.MIRILIO_SectProps

Public Class SectionsTests

    ' The catalogue as the program finds it (under the test runner My.Application.Info.DirectoryPath
    ' is the tests' folder, where the build copies British.csv too).
    Private Function British() As cSectionPropertiesData
        Dim d As New cSectionPropertiesData
        d.Read_Input_File(d.SectionsListBoxSelected("British", Nothing), Nothing, False)
        Return d
    End Function

    ' Stands for the window that opens frmUserSection.
    Public Class Caller
        Public SectionObject As cSectionProperties
        Public UserSectionCancelled As Boolean
    End Class

    <Fact>
    Public Sub CatalogueIsFilteredByShapeAndReversed()
        Dim d = British()
        Dim lst As New ListBox
        Dim nI As Integer = d.LoadSectionsListBoxByShape("I", lst, False)
        Assert.Equal(10, nI)
        Assert.Equal("203x133x25 UB", lst.Items(0))
        Assert.Equal(nI, d.LoadSectionsListBoxByShape("I", lst, True))
        Assert.Equal("305x305x97 UC", lst.Items(0))
        Assert.Equal(5, d.LoadSectionsListBoxByShape("L", lst, False))
        ' "ALL" lists the shapes the main window checks, not the angles.
        Assert.Equal(24, d.LoadSectionsListBoxByShape("ALL", lst, False))
        ' A shape with no sections leaves the list as it was.
        Assert.Equal(0, d.LoadSectionsListBoxByShape("T", lst, False))
        Assert.Equal(24, lst.Items.Count)
    End Sub

    <Fact>
    Public Sub SectionByIDGivesACopyOrThrows()
        Dim d = British()
        Dim s = d.SectionByID("457x191x67 UB")
        Assert.Equal(453.4, s.Depth)
        Assert.Equal(29400 * 10000.0, s.Imajor)
        Assert.Equal(0.705 * 1000000000000.0, s.Iwarping, 0)
        s.Depth = 1
        Assert.Equal(453.4, d.SectionByID("457x191x67 UB").Depth)
        Dim a = d.SectionByID("100x75x8 RSA")
        Assert.Equal("L", a.Shape)
        Assert.Equal(75.0, a.Bflange)
        Assert.Equal(8.0, a.tweb)
        Assert.Throws(Of ArgumentException)(Function() d.SectionByID("999x999x999 UB"))
    End Sub

    <Fact>
    Public Sub SingleSymmetricIPropertiesFromPlates()
        ' Top flange 200x20, bottom flange 100x10, web 270x10, D = 300, typed in the window.
        Dim c As New Caller
        Dim f As New frmUserSection
        f.CallingObject = c
        f.Show()
        f.txtDescription.Text = "Plated"
        f.txtD.Text = "300" : f.txtB1.Text = "200" : f.txtT1.Text = "20"
        f.txtB2.Text = "100" : f.txtT2.Text = "10" : f.txtTw.Text = "10"
        f.cmdOK.PerformClick()
        Dim s = c.SectionObject
        Assert.Equal("Plated", s.UserDescription)
        Assert.Equal("mm", s.Units)
        Assert.True(s.IsSingleSymmetricI)
        Assert.Equal(7700, s.Area, 6)
        ' Centroid 100.844 mm below the top.
        Dim yc As Double = (4000 * 10 + 2700 * 155 + 1000 * 295) / 7700.0
        Dim Iy As Double = 200 * 20 ^ 3 / 12 + 4000 * (yc - 10) ^ 2 + 10 * 270 ^ 3 / 12 + 2700 * (155 - yc) ^ 2 + 100 * 10 ^ 3 / 12 + 1000 * (295 - yc) ^ 2
        Assert.Equal(Iy, s.Imajor, 3)
        Assert.Equal(Iy / (300 - yc), s.Wely, 3)
        Assert.Equal((20 * 200 ^ 3 + 10 * 100 ^ 3 + 270 * 10 ^ 3) / 12.0, s.Iminor, 3)
        ' Plastic axis 3850 mm2 down: inside the top flange at 19.25 mm.
        Dim Wply As Double = 200 * (19.25 ^ 2 + 0.75 ^ 2) / 2 + 2700 * (155 - 19.25) + 1000 * (295 - 19.25)
        Assert.Equal(Wply, s.Wply, 3)
        Assert.Equal((200 * 20 ^ 3 + 100 * 10 ^ 3 + 270 * 10 ^ 3) / 3.0, s.Jtorsion, 3)
        Dim I1 As Double = 20 * 200 ^ 3 / 12.0, I2 As Double = 10 * 100 ^ 3 / 12.0
        Assert.Equal(285 ^ 2 * I1 * I2 / (I1 + I2), s.Iwarping, 0)
    End Sub

    <Fact>
    Public Sub HollowSectionPropertiesFromWalls()
        ' RHS 200x100x10 with sharp corners.
        Dim s As New cSectionProperties
        s.SetDimensionsByShape("[]", 200, 100, 0, 0, 0, 10)
        Assert.Equal(200 * 100 - 180 * 80, s.Area, 6)
        Assert.Equal((100 * 200 ^ 3 - 80 * 180 ^ 3) / 12.0, s.Imajor, 3)
        Assert.Equal((200 * 100 ^ 3 - 180 * 80 ^ 3) / 12.0, s.Iminor, 3)
        Assert.Equal((100 * 200 ^ 2 - 80 * 180 ^ 2) / 4.0, s.Wply, 3)
        ' EN 10210-2: Ah = 90 x 190, h = 560, K = 2.Ah.t/h, It = t^3.h/3 + 2.K.Ah.
        Dim K As Double = 2 * 17100 * 10 / 560.0
        Assert.Equal(1000 * 560 / 3.0 + 2 * K * 17100, s.Jtorsion, 3)

        s.SetDimensionsByShape("O", 168.3, 0, 0, 0, 0, 7.1)
        Assert.Equal(Math.PI / 4 * (168.3 ^ 2 - 154.1 ^ 2), s.Area, 6)
        Assert.Equal(Math.PI / 64 * (168.3 ^ 4 - 154.1 ^ 4), s.Imajor, 2)
        Assert.Equal((168.3 ^ 3 - 154.1 ^ 3) / 6, s.Wply, 3)
        Assert.Equal(2 * s.Imajor, s.Jtorsion, 3)
    End Sub

End Class
