' Stand-in for the maker's separate beam analysis program (frmBeamAnalysisUnits) that frmMain's
' beam analysis button opens: a plain window listing the values handed to it.
Option Strict Off
Option Explicit On

Public Class frmBeamAnalysisUnits
    Inherits frmSeparateProgram

    Public Property CallingObject As Object
    Public Property RegisteredUser As String
    Public Property BeamSection As cSectionProperties
    Public Property Units As String
    Public Property AllowSummaryPrintout As Boolean
    Public Property YoungsModulus As Double
    Public Property SectionArea As Double
    Public Property SectionIxx As Double
    Public Property SectionIyy As Double

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        Me.Text = "Beam analysis"
        ShowHandedValues(Me.Text, "Section", BeamSection.ID, "Units", Units, "E", YoungsModulus,
                         "Area", SectionArea, "Ixx", SectionIxx, "Iyy", SectionIyy)
    End Sub

End Class
