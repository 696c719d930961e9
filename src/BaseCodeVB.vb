Option Explicit On

Namespace Global.BaseCodeVB

    ''' <summary>
    ''' The angle window's catalogue calls (frmAngleMain.CodeCheck.vb imports BaseCodeVB): the angles ("L")
    ''' of the section catalogue, each returned as a cSectionAngle. The window keeps the catalogue
    ''' it has read, whatever file the torsion windows read.
    ''' </summary>
    Friend Module SectionsAngle

        Private mData As New BS_EN_1993_2005.MIRILIO_SectProps.cSectionPropertiesData

        Friend Sub LoadSectionFiles(ByVal cbo As ComboBox)
            mData.LoadSectionFiles(cbo)
        End Sub

        Friend Function SectionsListBoxSelected(ByVal name As String, ByVal dlg As OpenFileDialog) As String
            Return mData.SectionsListBoxSelected(name, dlg)
        End Function

        Friend Sub Read_Input_File(ByVal fileName As String, ByVal dlg As OpenFileDialog, ByVal ShowErrors As Boolean)
            mData.Read_Input_File(fileName, dlg, ShowErrors)
        End Sub

        Friend Function LoadSectionListBoxByShape(ByVal lst As ListBox) As Integer
            Return mData.LoadSectionsListBoxByShape("L", lst, False)
        End Function

        ''' <summary>
        ''' Depth = D, Bflange = B and Tflange = t of the catalogue's angle.
        ''' </summary>
        Friend Function SectionByID(ByVal id As String) As BS_EN_1993_2005.cSectionAngle
            Dim p As BS_EN_1993_2005.MIRILIO_SectProps.cSectionProperties = mData.SectionByID(id)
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
