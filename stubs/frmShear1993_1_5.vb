' Stand-in for the maker's separate EN 1993-1-5 web check program (frmShear1993_1_5) that
' frmMain's "Web check" menu opens: a plain window listing the values handed to it.
Option Strict Off
Option Explicit On

Public Class frmShear1993_1_5
    Inherits frmSeparateProgram

    Public Property Section As cSectionProperties
    Public Property GammaM0 As Double
    Public Property GammaM1 As Double
    Public Property Neta As Double
    Public Property Fed As Double
    Public Property Ved As Double
    Public Property Med As Double
    Public Property Ned As Double
    Public Property fyweb As Double
    Public Property fyflange As Double

    ' Used as a default instance that may be shown again with new values.
    Protected Overrides Sub OnVisibleChanged(ByVal e As System.EventArgs)
        MyBase.OnVisibleChanged(e)
        If Not Me.Visible Then Exit Sub
        Me.Text = "Web check to EN 1993-1-5"
        ShowHandedValues(Me.Text, "Section", Section.ID, "GammaM0", GammaM0, "GammaM1", GammaM1,
                         "Neta", Neta, "Fed", Fed, "Ved", Ved, "Med", Med, "Ned", Ned,
                         "fy web", fyweb, "fy flange", fyflange)
    End Sub

End Class
