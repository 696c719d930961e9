''' <summary>
''' Steel yield and tensile strengths by grade and thickness, in the thickness bands of the
''' material code named: EN 10025-2 (ReH, Rm), BS 5950-1:2000 Table 9 (py) and the AISC
''' values of the ASTM grades (Fy).
''' OutputUnits "UK": thickness in mm, strengths in N/mm2; "US": thickness in inches, strengths
''' in ksi.
''' </summary>
Public Class cSteelYield

    Private Const KsiToNmm2 As Double = 6.894757
    Private Const InchToMm As Double = 25.4

    Private mGrade As String = ""
    Private mThickness As Double
    Private mOutputUnits As String = "UK"

    ' EN 10025-2: minimum yield strength ReH for nominal thickness t <= 16, 40, 63, 80, 100,
    ' 150, 200, 250 mm.
    Private ReadOnly mEnYieldBands() As Double = {16, 40, 63, 80, 100, 150, 200, 250}
    ' EN 10025-2: minimum tensile strength Rm for t < 3, 3 <= t <= 100, t <= 150, t <= 250 mm.
    Private ReadOnly mEnTensileBands() As Double = {0, 100, 150, 250}
    ' BS 5950-1:2000 Table 9: design strength py for t <= 16, 40, 63, 80, 100, 150 mm.
    Private ReadOnly mBsBands() As Double = {16, 40, 63, 80, 100, 150}

    Public Property Grade() As String
        Get
            Return mGrade
        End Get
        Set(ByVal value As String)
            mGrade = value
        End Set
    End Property

    ''' <summary>
    ''' Thickness of the governing element, mm ("UK") or inches ("US").
    ''' </summary>
    Public Property thickness() As Double
        Get
            Return mThickness
        End Get
        Set(ByVal value As Double)
            mThickness = value
        End Set
    End Property

    ''' <summary>
    ''' "UK" (mm, N/mm2) or "US" (inches, ksi).
    ''' </summary>
    Public Property OutputUnits() As String
        Get
            Return mOutputUnits
        End Get
        Set(ByVal value As String)
            mOutputUnits = value
        End Set
    End Property

    ''' <summary>
    ''' The grades of EN 10025-2, written like "S 275"; S 275 first, as the default grade.
    ''' </summary>
    Public Sub LoadListBoxEN10025(ByVal lst As ListBox)
        lst.Items.Clear()
        lst.Items.Add("S 275")
        lst.Items.Add("S 355")
        lst.Items.Add("S 235")
        lst.Items.Add("S 450")
    End Sub

    ''' <summary>
    ''' Yield strength to EN 10025-2 (0 outside the standard).
    ''' </summary>
    Public ReadOnly Property FyEN10025() As Double
        Get
            Return ToOutput(EnYield(ThicknessMm()))
        End Get
    End Property

    ''' <summary>
    ''' Tensile strength to EN 10025-2 (0 outside the standard).
    ''' </summary>
    Public ReadOnly Property FuEN10025() As Double
        Get
            Return ToOutput(EnTensile(ThicknessMm()))
        End Get
    End Property

    ''' <summary>
    ''' Yield strength by material code: "EN10025", "BS5950_2000" or "AISC"; 0 for an unknown
    ''' code, grade or a thickness outside the code.
    ''' </summary>
    Public Function FyByMaterialCode(ByVal code As String) As Double
        Dim t As Double = ThicknessMm()
        Select Case UCase(Trim(code))
            Case "EN10025"
                Return ToOutput(EnYield(t))
            Case "BS5950_2000"
                Return ToOutput(BsDesignStrength(t))
            Case "AISC"
                Dim fy As Double = AiscFy(t / InchToMm)
                If mOutputUnits = "US" Then Return fy
                Return fy * KsiToNmm2
            Case Else
                Return 0
        End Select
    End Function

    ' "S 275", "S275" or "S275JR" all give "S275".
    Private Function GradeKey() As String
        Dim g As String = UCase(Replace(mGrade & "", " ", ""))
        If g.StartsWith("S") AndAlso Len(g) > 4 Then g = Left(g, 4)
        Return g
    End Function

    Private Function ThicknessMm() As Double
        If mOutputUnits = "US" Then Return mThickness * InchToMm
        Return mThickness
    End Function

    Private Function ToOutput(ByVal nmm2 As Double) As Double
        If mOutputUnits = "US" Then Return nmm2 / KsiToNmm2
        Return nmm2
    End Function

    ' The value of the band holding t; upper limits inclusive. 0 beyond the last band.
    Private Function ByBand(ByVal t As Double, ByVal bands() As Double, ByVal values() As Double) As Double
        For i As Integer = 0 To values.Length - 1
            If t <= bands(i) Then Return values(i)
        Next
        Return 0
    End Function

    Private Function EnYield(ByVal t As Double) As Double
        Select Case GradeKey()
            Case "S235" : Return ByBand(t, mEnYieldBands, {235, 225, 215, 215, 215, 195, 185, 175})
            Case "S275" : Return ByBand(t, mEnYieldBands, {275, 265, 255, 245, 235, 225, 215, 205})
            Case "S355" : Return ByBand(t, mEnYieldBands, {355, 345, 335, 325, 315, 295, 285, 275})
            Case "S450" : Return ByBand(t, mEnYieldBands, {450, 430, 410, 390, 380, 380})
            Case Else : Return 0
        End Select
    End Function

    Private Function EnTensile(ByVal t As Double) As Double
        Dim v() As Double
        Select Case GradeKey()
            Case "S235" : v = {360, 360, 350, 340}
            Case "S275" : v = {430, 410, 400, 380}
            Case "S355" : v = {510, 470, 450, 450}
            Case "S450" : v = {0, 550, 530, 0}
            Case Else : Return 0
        End Select
        ' The first band is t < 3 mm; the others include their upper limit.
        If t < 3 Then Return v(0)
        Return ByBand(t, mEnTensileBands, v)
    End Function

    Private Function BsDesignStrength(ByVal t As Double) As Double
        Select Case GradeKey()
            Case "S275" : Return ByBand(t, mBsBands, {275, 265, 255, 245, 235, 225})
            Case "S355" : Return ByBand(t, mBsBands, {355, 345, 335, 325, 315, 295})
            Case "S460" : Return ByBand(t, mBsBands, {460, 440, 430, 410, 400})
            Case Else
                ' Grades not in Table 9 (3.1.1): py = Ys but not more than Us/1.2.
                Return Math.Min(EnYield(t), EnTensile(t) / 1.2)
        End Select
    End Function

    ' AISC: Fy in ksi of the ASTM grade, t in inches. An EN grade takes the ASTM grade of the
    ' nearest nominal yield: S 235 A36, S 275 A572 Gr 42, S 355 A992, S 450 A572
    ' Gr 65.
    Private Function AiscFy(ByVal t As Double) As Double
        Select Case GradeKey()
            Case "A36", "S235" : Return If(t <= 8, 36, 32)
            Case "A572-42", "S275" : Return If(t <= 6, 42, 0)
            Case "A572-50" : Return If(t <= 4, 50, 0)
            Case "A992", "S355" : Return 50
            Case "A572-65", "S450" : Return If(t <= 1.25, 65, 0)
            Case Else : Return 0
        End Select
    End Function

End Class
