Option Explicit On

Namespace Global.BaseCodeVB

    ''' <summary>
    ''' The angle window's catalogue calls (frmAngleMain.3.vb imports BaseCodeVB): the angles ("L")
    ''' of the shared section catalogue, each returned as a cSectionAngle.
    ''' </summary>
    Friend Module SectionsAngle

        Friend Function LoadSectionListBoxByShape(ByVal lst As ListBox) As Integer
            Return BS_EN_1993_2005.MIRILIO_SectProps.SectionData.LoadSectionsListBoxByShape("L", lst, False)
        End Function

        ''' <summary>
        ''' Depth = D, Bflange = B and Tflange = t of the catalogue's angle.
        ''' </summary>
        Friend Function SectionByID(ByVal id As String) As BS_EN_1993_2005.cSectionAngle
            Dim p As BS_EN_1993_2005.MIRILIO_SectProps.cSectionProperties = BS_EN_1993_2005.MIRILIO_SectProps.SectionByID(id)
            Dim s As New BS_EN_1993_2005.cSectionAngle
            s.ID = p.ID
            s.Depth = p.Depth
            s.Breadth = p.Bflange
            s.thickness = p.Tflange
            s.SetProperties()
            Return s
        End Function

    End Module

End Namespace
