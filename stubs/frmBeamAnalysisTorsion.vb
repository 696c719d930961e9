' Stand-in for the maker's separate 2D beam analysis program that the torsion window opens
' ("Run 2D analysis"): a simply supported span under a uniformly distributed load, analysed at 500
' points; the results go to frmTorsionDev.AnalysisArray (rows 1..500: x, Vy, My in mm, N, N.mm).
Option Strict Off
Option Explicit On

Public Class frmBeamAnalysisTorsion
    Inherits System.Windows.Forms.Form

    Public WithEvents txt_span As New TextBox With {.Left = 150, .Top = 36, .Width = 80}
    Public WithEvents lblSpan As New Label With {.Left = 10, .Top = 10, .Width = 300}
    Public WithEvents txtUDL As New TextBox With {.Left = 150, .Top = 64, .Width = 80}
    Public WithEvents cmdAnalyse As New Button With {.Left = 10, .Top = 96, .Width = 220, .Text = "Analyse"}
    Public WithEvents lblResults As New Label With {.Left = 10, .Top = 128, .Width = 300, .Height = 60}
    Private lblUDL As New Label With {.Left = 10, .Top = 66, .Width = 140}
    Private lblSpanBox As New Label With {.Left = 10, .Top = 38, .Width = 140}

    Private Const mPoints As Integer = 500
    Private mUnits As String

    Public Property Units As String
        Get
            Return mUnits
        End Get
        Set(ByVal value As String)
            mUnits = value
            If mUnits = "US" Then
                lblSpanBox.Text = "Span  ft" : lblUDL.Text = "UDL w  kip/ft"
            Else
                lblSpanBox.Text = "Span  m" : lblUDL.Text = "UDL w  kN/m"
            End If
        End Set
    End Property
    Public Property Section As cSectionProperties
    Public Property YoungsModulus As Double

    Public Sub New()
        Me.Text = "2D beam analysis: simply supported span, uniformly distributed load"
        Me.ClientSize = New Size(330, 200)
        Me.Controls.AddRange(New Control() {lblSpan, lblSpanBox, txt_span, lblUDL, txtUDL, cmdAnalyse, lblResults})
    End Sub

    Private Sub cmdAnalyse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnalyse.Click
        ' Span to mm (in) and load to N/mm (kip/in); 1 kN/m = 1 N/mm.
        Dim dubL As Double, dubW As Double, dubX As Double
        If Units = "US" Then
            dubL = Val(txt_span.Text) * 12.0# : dubW = Val(txtUDL.Text) / 12.0#
        Else
            dubL = Val(txt_span.Text) * 1000.0# : dubW = Val(txtUDL.Text)
        End If
        If dubL <= 0 Then
            lblResults.Text = "Span is zero"
            Exit Sub
        End If
        Dim dubResults(mPoints, 3) As Double
        For i As Integer = 1 To mPoints
            dubX = dubL * (i - 1) / (mPoints - 1)
            dubResults(i, 1) = dubX
            dubResults(i, 2) = dubW * (dubL / 2 - dubX)         'V = w (L/2 - x)
            dubResults(i, 3) = dubW * dubX * (dubL - dubX) / 2  'M = w x (L - x) / 2, sagging positive
        Next
        frmTorsionDev.AnalysisArray = dubResults
        lblResults.Text = "Analysed at " & mPoints & " points (" & If(mUnits = "US", "kip, in", "N, mm") & ")." & vbNewLine & "M max = w.L²/8 = " & Format(dubW * dubL ^ 2 / 8, "0.000E+00") & vbNewLine & "V max = w.L/2 = " & Format(dubW * dubL / 2, "0.000E+00")
    End Sub

End Class
