Option Explicit On

Imports System.IO

Namespace MIRILIO_SectProps

    ''' <summary>
    ''' The section catalogues: "British" (British.csv beside the program) and "Your data file"
    ''' (a file of the same format chosen by the user). One line a section:
    ''' ID,Shape,D,B,tw,tf,r,A,Iy,Iz,Wel.y,Wel.z,Wpl.y,Wpl.z,It,Iw
    ''' with dimensions in mm and properties in cm2, cm4, cm3, cm4 and dm6 as published; a blank
    ''' property is worked out from the dimensions. Lines starting with # are comments.
    ''' </summary>
    Public Class cSectionPropertiesData

        Public Const BritishFile As String = "British"
        Public Const UserFile As String = "Your data file"

        Private mSections As New List(Of cSectionProperties)
        Private mFileName As String = ""

        ''' <summary>Lists the catalogues the user can choose from.</summary>
        Public Sub LoadSectionFiles(ByVal cbo As ComboBox)
            cbo.Items.Clear()
            cbo.Items.Add(BritishFile)
            cbo.Items.Add(UserFile)
        End Sub

        ''' <summary>
        ''' The file of the named catalogue; for "Your data file" the user picks it with dlg
        ''' ("" when cancelled).
        ''' </summary>
        Public Function SectionsListBoxSelected(ByVal name As String, ByVal dlg As OpenFileDialog) As String
            If name = UserFile Then
                dlg.Title = "Section data file"
                dlg.Filter = "Section files (*.csv;*.txt)|*.csv;*.txt|All files (*.*)|*.*"
                If dlg.ShowDialog() = DialogResult.OK Then Return dlg.FileName
                Return ""
            End If
            Return Path.Combine(My.Application.Info.DirectoryPath, BritishFile & ".csv")
        End Function

        ''' <summary>
        ''' Reads a catalogue file. An empty name (a cancelled choice) keeps the sections already
        ''' read; ShowErrors lists the lines that could not be read.
        ''' </summary>
        Public Sub Read_Input_File(ByVal fileName As String, ByVal dlg As OpenFileDialog, ByVal ShowErrors As Boolean)
            If fileName = "" Then Exit Sub
            If Not File.Exists(fileName) Then
                MsgBox("Section file not found:" & vbNewLine & fileName, MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim list As New List(Of cSectionProperties)
            Dim bad As String = ""
            For Each line As String In File.ReadAllLines(fileName)
                If line.Trim = "" OrElse line.TrimStart.StartsWith("#") Then Continue For
                Try
                    list.Add(ParseLine(line))
                Catch ex As Exception
                    bad &= line & vbNewLine
                End Try
            Next
            If ShowErrors And bad <> "" Then
                MsgBox("These lines could not be read:" & vbNewLine & bad, MsgBoxStyle.Exclamation)
            End If
            mSections = list
            mFileName = fileName
        End Sub

        ' One catalogue line to a section, in N and mm.
        Private Function ParseLine(ByVal line As String) As cSectionProperties
            Dim f() As String = line.Split(","c)
            Dim v(15) As Double
            For k As Integer = 2 To 15
                If k < f.Length AndAlso f(k).Trim <> "" Then v(k) = Val(f(k))
            Next
            Dim s As New cSectionProperties
            s.ID = f(0).Trim
            s.UserDescription = s.ID
            s.SetDimensionsByShape(f(1).Trim, v(2), v(3), v(5), v(3), v(5), v(4))
            s.radius = v(6)
            ' Published units to mm: cm2, cm4, cm3, cm4, dm6.
            If v(7) > 0 Then s.Area = v(7) * 100.0#
            If v(8) > 0 Then s.Ixx = v(8) * 10000.0#
            If v(9) > 0 Then s.Iyy = v(9) * 10000.0#
            If v(10) > 0 Then s.Wely = v(10) * 1000.0#
            If v(11) > 0 Then s.Welz = v(11) * 1000.0#
            If v(12) > 0 Then s.Wply = v(12) * 1000.0#
            If v(13) > 0 Then s.Wplz = v(13) * 1000.0#
            If v(14) > 0 Then s.Jtorsion = v(14) * 10000.0#
            If v(15) > 0 Then s.Iwarping = v(15) * 1000000000000.0#
            If s.Area > 0 Then
                s.rxx = Math.Sqrt(s.Ixx / s.Area)
                s.ryy = Math.Sqrt(s.Iyy / s.Area)
            End If
            s.Units = "mm"
            Return s
        End Function

        ''' <summary>
        ''' Fills the list with the IDs of the sections of one shape ("ALL": I, [, [] and O) in
        ''' file order or reversed, and returns how many. When there are none the list is left
        ''' as it was.
        ''' </summary>
        Public Function LoadSectionsListBoxByShape(ByVal shape As String, ByVal lst As ListBox, ByVal reverse As Boolean) As Integer
            Return LoadItems(shape, lst.Items, reverse)
        End Function

        Public Function LoadSectionsComboBoxByShape(ByVal shape As String, ByVal cbo As ComboBox, ByVal reverse As Boolean) As Integer
            Return LoadItems(shape, cbo.Items, reverse)
        End Function

        Private Function LoadItems(ByVal shape As String, ByVal items As IList, ByVal reverse As Boolean) As Integer
            Dim ids As New List(Of String)
            For Each s As cSectionProperties In mSections
                If s.Shape = shape Or (shape = "ALL" And InStr("|I|[|[]|O|", "|" & s.Shape & "|") > 0) Then ids.Add(s.ID)
            Next
            If ids.Count = 0 Then Return 0
            If reverse Then ids.Reverse()
            items.Clear()
            For Each id As String In ids
                items.Add(id)
            Next
            Return ids.Count
        End Function

        ''' <summary>A copy of the section with this ID; throws if the catalogue has none.</summary>
        Public Function SectionByID(ByVal id As String) As cSectionProperties
            For Each s As cSectionProperties In mSections
                If s.ID = id Then Return s.CopySection
            Next
            Throw New ArgumentException("Section " & id & " is not in the section file " & mFileName)
        End Function

        ''' <summary>The section's properties as text, one a line.</summary>
        Public Function ReturnSectionProperties(ByVal s As cSectionProperties) As String
            Dim u As String = s.Units
            If u = "inch" Then u = "in"
            Dim t As String = "Section  " & s.UserDescription & "   (" & s.ID & ")" & vbCrLf & vbCrLf
            t &= "D = " & Format(s.Depth, "0.0") & " " & u & vbCrLf
            If s.Shape = "O" Then
                t &= "t = " & Format(s.tweb, "0.0") & " " & u & vbCrLf
            Else
                t &= "B top = " & Format(s.Bflange1, "0.0") & "   T top = " & Format(s.Tflange1, "0.0") & " " & u & vbCrLf
                t &= "B bottom = " & Format(s.Bflange2, "0.0") & "   T bottom = " & Format(s.Tflange2, "0.0") & " " & u & vbCrLf
                t &= "tw = " & Format(s.tweb, "0.0") & "   r = " & Format(s.radius, "0.0") & " " & u & vbCrLf
            End If
            t &= vbCrLf
            t &= "A = " & Format(s.Area, "#,##0.0") & " " & u & "2" & vbCrLf
            t &= "Iy = " & Format(s.Imajor, "#,##0") & "   Iz = " & Format(s.Iminor, "#,##0") & " " & u & "4" & vbCrLf
            t &= "iy = " & Format(s.rxx, "0.0") & "   iz = " & Format(s.ryy, "0.0") & " " & u & vbCrLf
            t &= "Wel.y = " & Format(s.Wely, "#,##0") & "   Wel.z = " & Format(s.Welz, "#,##0") & " " & u & "3" & vbCrLf
            t &= "Wpl.y = " & Format(s.Wply, "#,##0") & "   Wpl.z = " & Format(s.Wplz, "#,##0") & " " & u & "3" & vbCrLf
            t &= "It = " & Format(s.Jtorsion, "#,##0") & " " & u & "4" & vbCrLf
            t &= "Iw = " & Format(s.Iwarping, "0.000E+00") & " " & u & "6" & vbCrLf
            If s.Shape = "O" Or s.Shape = "[]" Then t &= "C torsion = " & Format(s.C_AISCtorsion, "#,##0") & " " & u & "3" & vbCrLf
            If s.Shape = "[" Then t &= "eo = " & Format(s.AISCtorsion_Eo, "0.0") & " " & u & vbCrLf
            Return t
        End Function

    End Class

    ''' <summary>
    ''' The catalogue functions the torsion windows call without an object: one shared catalogue.
    ''' </summary>
    Public Module modSectionData

        Friend SectionData As New cSectionPropertiesData

        Public Sub LoadSectionFiles(ByVal cbo As ComboBox)
            SectionData.LoadSectionFiles(cbo)
        End Sub

        Public Function SectionsListBoxSelected(ByVal name As String, ByVal dlg As OpenFileDialog) As String
            Return SectionData.SectionsListBoxSelected(name, dlg)
        End Function

        Public Sub Read_Input_File(ByVal fileName As String, ByVal dlg As OpenFileDialog, ByVal ShowErrors As Boolean)
            SectionData.Read_Input_File(fileName, dlg, ShowErrors)
        End Sub

        Public Function LoadSectionsComboBoxByShape(ByVal shape As String, ByVal cbo As ComboBox, ByVal reverse As Boolean) As Integer
            Return SectionData.LoadSectionsComboBoxByShape(shape, cbo, reverse)
        End Function

        Public Function SectionByID(ByVal id As String) As cSectionProperties
            Return SectionData.SectionByID(id)
        End Function

        Public Function ReturnSectionProperties(ByVal s As cSectionProperties) As String
            Return SectionData.ReturnSectionProperties(s)
        End Function

    End Module

End Namespace
