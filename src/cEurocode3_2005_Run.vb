Option Strict Off
Option Explicit On

Imports System.Math
Imports System.IO
Imports System.Drawing.Printing

''' <summary>
''' One member check to BS EN 1993-1-1 for the main window. frmMain makes a new instance for
''' every change of input and calls InputData, which works the check in N and mm and writes the
''' results into frmMain's result labels. The boxes of frmMain are in kN, kNm and mm.
''' </summary>
Public Class cEurocode3_2005_Run

    ''' <summary>
    ''' Name printed in the sheet header by Print_Output and in the first lines of the rich text
    ''' file; set through RegisteredUser.
    ''' </summary>
    Private mRegisteredUser As String = ""

    'Input
    Private mS As cSectionProperties
    ''' <summary>
    ''' When False, GetFy replaces mFy with a value looked up from mGrade and the section's
    ''' governing thickness; when True, the typed mFy is kept and only checked for being positive.
    ''' </summary>
    Private mIsUserFy As Boolean
    Private mFy As Double
    Private mGrade As String
    Private mCmLT As Double
    Private mCmy As Double
    Private mCmz As Double
    Private mRolled As Boolean
    Private mWelded As Boolean
    Private mLb As Double
    Private mLcrY As Double
    Private mLcrZ As Double
    Private mLcrT As Double
    ''' <summary>
    ''' Converted from kN by InputData. A negative value is tension: the cross-section checks take
    ''' its absolute value, while C_6_3_3_AnnexB and C_Interaction clamp it to zero.
    ''' </summary>
    Private mNEd As Double      'N, compression +ve
    Private mMyEd As Double     'Nmm
    Private mMzEd As Double     'Nmm
    Private mVzEd As Double     'N
    Private mVyEd As Double     'N
    Private mC1LTB As Double
    Private mC2LTB As Double
    Private mkcLTB As Double
    Private mkLTB As Double
    Private mGammaM0 As Double
    Private mGammaM1 As Double
    Private mNeta As Double
    ''' <summary>
    ''' Imperfection factors for lateral torsional buckling curves a to d, supplied by the caller;
    ''' C_6_3_2_LTB picks one by the curve letter it chooses for the section.
    ''' </summary>
    Private mAlphaLT_a As Double
    Private mAlphaLT_b As Double
    Private mAlphaLT_c As Double
    Private mAlphaLT_d As Double
    ''' <summary>
    ''' "US" and "BS" select the AISC and BS5950_2000 tables in GetFy; any other value selects
    ''' EN10025.
    ''' </summary>
    Private mThicknessCode As String
    Private mUse6312_4 As Boolean
    Private mUse6322_4 As Boolean

    ''' <summary>
    ''' Defaults that InputData overwrites from cEurocode3_2005. G = E / (2(1 + ν)) with ν = 0.3, so
    ''' 210000 / 2.6 gives about 80769 N/mm2.
    ''' </summary>
    Private mEyoung As Double = 210000
    Private mG As Double = 210000 / 2 / (1 + 0.3)
    ''' <summary>
    ''' sqrt(235 / fy), set by GetFy only when fy &gt; 0; fy = 355 gives 0.814. Every classification
    ''' limit and the hw/tw shear limit scale with it.
    ''' </summary>
    Private mEpsilon As Double

    'Classification
    Private mClassF As Integer
    ''' <summary>
    ''' mClass is the larger of the flange and web classes. mWy and mWz hold the plastic moduli for
    ''' classes 1 and 2 and the elastic moduli for class 3; every resistance below uses them.
    ''' </summary>
    Private mClassW As Integer
    Private mClass As Integer
    Private mWy As Double
    Private mWz As Double

    'Cross-section resistances (N, Nmm)
    Private mNplRd As Double
    ''' <summary>
    ''' The mV fields are the shear-reduced resistances of 6.2.8; where V.Ed &lt;= 0.5 Vpl.Rd they
    ''' equal the unreduced values.
    ''' </summary>
    Private mMycRd As Double
    Private mMzcRd As Double
    Private mAvz As Double
    Private mAvy As Double
    Private mVzRd As Double
    Private mVyRd As Double
    Private mMyVRd As Double
    Private mMzVRd As Double
    Private mNVRd As Double

    'Member resistances
    Private mLambdaY As Double
    Private mLambdaZ As Double
    Private mLambdaT As Double
    ''' <summary>
    ''' Start at 1 so that a skipped check leaves the interaction terms unreduced.
    ''' </summary>
    Private mChiY As Double = 1
    Private mChiZ As Double = 1
    Private mChiT As Double = 1
    Private mNbyRd As Double
    Private mNbzRd As Double
    Private mNbTRd As Double
    ''' <summary>
    ''' True only when the matching check was actually worked; DisplayResults prints "n.a." for the
    ''' values otherwise.
    ''' </summary>
    Private mHasTorsionalBuckling As Boolean
    Private mHasLTB As Boolean
    Private mMcr As Double
    Private mLambdaLT As Double
    Private mChiLT As Double = 1
    Private mfLTB As Double = 1
    Private mChiLTmod As Double = 1
    Private mMbRd As Double
    Private mkyy As Double
    Private mkyz As Double
    Private mkzy As Double
    Private mkzz As Double

    'Ratios
    Private mIR_Vz As Double
    Private mIR_Vy As Double
    ''' <summary>
    ''' Indices 0 to 2 hold the separate terms, index 3 their sum, which alone decides pass or fail.
    ''' </summary>
    Private mIR_62(3) As Double     'N, My, Mz, total  (6.2)
    Private mIR_661(3) As Double    '(6.61)
    Private mIR_662(3) As Double    '(6.62)
    Private mIR_641(3) As Double    'n, y, z, total  (6.41)
    ''' <summary>
    ''' True for class 1 and 2 sections other than channels; only then is mIR_641 filled and shown.
    ''' </summary>
    Private mHas641 As Boolean

    ''' <summary>
    ''' Any entry marks the check as failed for frmMain and suppresses the results in
    ''' CalculationSheet. Both lists, like mCalcDetails, start empty for each new instance.
    ''' </summary>
    Private mErrors As New List(Of String)
    Private mWarnings As New List(Of String)
    ''' <summary>
    ''' Built line by line by AddCalcDetails in the order the checks run; shown in the code data
    ''' window and appended to the printed and saved calculation sheet.
    ''' </summary>
    Private mCalcDetails As String = ""

    'Printing
    Private mPrintLines() As String
    ''' <summary>
    ''' Index of the next line of mPrintLines to draw; it carries over from one page to the next.
    ''' </summary>
    Private mPrintIndex As Integer

    ''' <summary>
    ''' Greek letters used in the calculation text and the result labels.
    ''' </summary>
    Private mchrPhi = "Φ"c
    Private mchrGamma As String = "γ"
    Private mchrLambda As String = "λ"
    Private mchrChi As String = "χ"
    Private mchralpha As String = "α"
    Private mchrbeta As String = "β"
    Private mchrNeta As String = "η"
    Private mchrEpsilon As String = "ε"
    Private mchrPsi As String = "ψ"
    Private mchrRho As String = "ρ"

    Public Property RegisteredUser() As String
        Get
            Return mRegisteredUser
        End Get
        Set(ByVal value As String)
            mRegisteredUser = value
        End Set
    End Property

    Public WriteOnly Property DataDisplayContents() As String

        'Purpose: Shows the calculation details in the code data window

        Set(ByVal value As String)
            ' Only the value "CODEDATA", in any case, shows the window; any other value does
            ' nothing.
            Select Case UCase(value)
                Case "CODEDATA"
                    With frmCodeData
                        .Text = "Calculation details - BS EN 1993-1-1"
                        .txtData.Text = mCalcDetails
                        .Show()
                        .BringToFront()
                    End With
            End Select
        End Set

    End Property

    Public Sub InputData(ByVal Section As cSectionProperties, ByVal IsUserFy As Boolean, ByVal Fy As Double, ByVal Grade As String,
                         ByVal CmLT As Double, ByVal Cmy As Double, ByVal Cmz As Double, ByVal Rolled As Boolean, ByVal Welded As Boolean,
                         ByVal Lb As Double, ByVal LcrY As Double, ByVal LcrZ As Double, ByVal LcrT As Double,
                         ByVal NEd As Double, ByVal MyEd As Double, ByVal MzEd As Double, ByVal VzEd As Double, ByVal VyEd As Double,
                         ByVal C1 As Double, ByVal C2 As Double, ByVal kc As Double, ByVal k As Double,
                         ByVal GammaM0 As Double, ByVal GammaM1 As Double, ByVal Neta As Double,
                         ByVal AlphaLT_a As Double, ByVal AlphaLT_b As Double, ByVal AlphaLT_c As Double, ByVal AlphaLT_d As Double,
                         ByVal ThicknessCode As String, ByVal Use6312_4 As Boolean, ByVal Use6322_4 As Boolean)

        'Purpose: take the main window's input (kN, kNm, mm), run the code check and display it
        mS = Section
        mIsUserFy = IsUserFy
        mFy = Fy
        mGrade = Grade
        mCmLT = CmLT
        mCmy = Cmy
        mCmz = Cmz
        mRolled = Rolled
        mWelded = Welded
        mLb = Lb
        mLcrY = LcrY
        mLcrZ = LcrZ
        mLcrT = LcrT
        ' Loads arrive in kN and kNm and are kept in N and Nmm: 150 kNm becomes 1.5E8 Nmm. Lengths
        ' arrive in mm and are stored unchanged.
        mNEd = NEd * 1000
        mMyEd = MyEd * 1000000
        mMzEd = MzEd * 1000000
        mVzEd = VzEd * 1000
        mVyEd = VyEd * 1000
        mC1LTB = C1
        mC2LTB = C2
        mkcLTB = kc
        mkLTB = k
        mGammaM0 = GammaM0
        mGammaM1 = GammaM1
        mNeta = Neta
        mAlphaLT_a = AlphaLT_a
        mAlphaLT_b = AlphaLT_b
        mAlphaLT_c = AlphaLT_c
        mAlphaLT_d = AlphaLT_d
        mThicknessCode = ThicknessCode
        mUse6312_4 = Use6312_4
        mUse6322_4 = Use6322_4

        ' E is read from the code constants and G is worked out again, so both always follow the
        ' same modulus.
        Dim c As New cEurocode3_2005
        mEyoung = c.YoungsModulus
        mG = mEyoung / 2 / (1 + 0.3)

        RunCodeCheck()

    End Sub

    Private Sub RunCodeCheck()

        ' Both lists are emptied and hidden first, so messages of an earlier run do not stay on
        ' the window.
        DisplayList(frmMain.lstErrors, frmMain.lbl_lstErrors, "CLEAR")
        DisplayList(frmMain.lstWarnings, frmMain.Lbl_LstWarnings, "CLEAR")

        ' The section labels are filled only when there is a section. GetFy runs either way, so
        ' the grade and fy labels are always updated.
        If Not IsNothing(mS) Then DisplaySectionData()
        GetFy()

        ' The order matters: classification sets the moduli that every resistance uses; flexural
        ' and torsional buckling set the χ and λ values that Annex B and the interaction read; the
        ' LTB step sets χ.LT,mod. A class 4 section stops after classification and the result
        ' labels are left as they were.
        If DataCheckOK() Then
            AddInputDetails()
            GetClassification()
            If mClass = 4 Then
                mErrors.Add("Class 4 (flange " & mClassF & ", web " & mClassW & "): not covered")
            Else
                C_6_2_Resistances()
                C_6_3_1_FlexuralBuckling()
                C_6_3_1_4_TorsionalBuckling()
                C_6_3_2_LTB()
                C_6_3_3_AnnexB()
                C_Interaction()
                DisplayResults()
            End If
        End If

        ' Messages are listed only after all steps have run, so errors and warnings from any step
        ' show, and they are appended after the calculation details.
        For Each s As String In mErrors
            DisplayList(frmMain.lstErrors, frmMain.lbl_lstErrors, s)
            AddCalcDetails("ERROR: " & s)
        Next
        For Each s As String In mWarnings
            DisplayList(frmMain.lstWarnings, frmMain.Lbl_LstWarnings, s)
            AddCalcDetails("Note: " & s)
        Next
        ' True whenever any step, GetFy included, added an error.
        frmMain.CodeCheckClassError = (mErrors.Count > 0)

    End Sub

    ''' <summary>
    ''' Every failed test is recorded, not only the first. The result also counts errors GetFy added
    ''' earlier, such as a grade with no fy.
    ''' </summary>
    Private Function DataCheckOK() As Boolean

        If IsNothing(mS) OrElse mS.Area <= 0 Then
            mErrors.Add("No section data")
        ElseIf mS.Shape <> "I" And mS.Shape <> "[" And mS.Shape <> "[]" And mS.Shape <> "O" Then
            mErrors.Add("Section shape " & mS.Shape & " is not covered")
        End If
        ' Only a typed fy is checked here; a looked-up fy of zero has already been reported by
        ' GetFy.
        If mFy <= 0 And mIsUserFy Then mErrors.Add("Fy must be greater than zero")
        If mGammaM0 <= 0 Or mGammaM1 <= 0 Then mErrors.Add("NAD settings: " & mchrGamma & "M0, " & mchrGamma & "M1 must be > 0")
        ' CmLT must exceed 0.25 because Annex B divides by (CmLT - 0.25).
        If mCmy <= 0 Or mCmz <= 0 Or mCmLT <= 0.25 Then mErrors.Add("Cmy, Cmz > 0 and CmLT > 0.25 needed")
        ' Tested only when an LTB length is given; both C1 and k are tested.
        If mLb > 0 And (mC1LTB <= 0 Or mkLTB <= 0) Then mErrors.Add("C1 must be greater than zero")
        If mkcLTB <= 0 Or mkcLTB > 1 Then mErrors.Add("kc must lie between 0 and 1")
        Return mErrors.Count = 0

    End Function

    Private Sub GetFy()
        'Fy from the grade and the governing thickness unless the user typed it
        If Not mIsUserFy And Not IsNothing(mS) Then
            Dim y As New cSteelYield
            y.OutputUnits = "UK"
            y.Grade = mGrade
            If mS.Shape = "O" Or mS.Shape = "[]" Then
                y.thickness = mS.tweb
            Else
                y.thickness = Max(mS.Tflange, mS.tweb)
            End If
            Select Case mThicknessCode
                Case "US" : mFy = y.FyByMaterialCode("AISC")
                Case "BS" : mFy = y.FyByMaterialCode("BS5950_2000")
                Case Else : mFy = y.FyByMaterialCode("EN10025")
            End Select
            If mFy <= 0 Then mErrors.Add("No fy for grade " & mGrade & " at t = " & y.thickness & " mm")
        End If
        frmMain.lblGrade.Text = mGrade
        frmMain.lbl_Fy.Text = mFy.ToString("0.0")
        ' fy = 275 gives ε = 0.924; with fy <= 0 ε keeps its earlier value.
        If mFy > 0 Then mEpsilon = Sqrt(235.0 / mFy)
    End Sub

    Private Sub DisplaySectionData()
        Dim strData As String
        Dim FormatStr As String = "00.00E+00"

        With frmMain
            ' A blank section ID falls back to the user's description.
            .lblsection.Text = IIf(Trim(mS.ID) = "", mS.UserDescription, mS.ID)

            .imgShape_0.Visible = (mS.Shape = "I")
            .imgShape_1.Visible = (mS.Shape = "[")
            .imgShape_2.Visible = (mS.Shape = "[]")
            .imgShape_3.Visible = (mS.Shape = "O")

            .lbl_sec_data_0.Text = "Moduli         y-y                  z-z"
            .lbl_sec_data_16.Text = "Wel"
            .lbl_sec_data_17.Text = "Wpl"
            .lbl_sec_data_1.Text = "D = " & mS.Depth
            If mS.Shape = "O" Then
                .lbl_sec_data_2.Text = "t = " & mS.tweb
                .lbl_sec_data_3.Text = "D / t  = " & Format(mS.Depth / mS.tweb, "##.#")
            Else
                .lbl_sec_data_2.Text = "B = " & mS.Bflange
                .lbl_sec_data_3.Text = "T = " & mS.Tflange
                .lbl_sec_data_4.Text = "tw = " & mS.tweb
            End If
            .lbl_sec_data_5.Text = "Area = " & Format(mS.Area, FormatStr)
            ' The section's x-x and y-y properties are shown as the y-y and z-z of EN 1993: Ixx is
            ' Iy, Iyy is Iz, Zxx and Sxx are Wel.y and Wpl.y. The checks below use the same
            ' mapping.
            .lbl_sec_data_6.Text = "Iy = " & Format(mS.Ixx, FormatStr)
            .lbl_sec_data_7.Text = "Iz = " & Format(mS.Iyy, FormatStr)
            If mS.Shape = "I" Or mS.Shape = "[" Then
                ' These two labels are narrower than the others: the values take the short form.
                .lbl_sec_data_8.Text = "It=" & Format(mS.Jtorsion, "0.00E+00")
                .lbl_sec_data_9.Text = "Iw=" & Format(mS.Iwarping, "0.00E+00")
            Else
                .lbl_sec_data_8.Text = "ry = " & Format(mS.rxx, "####.## ")
                .lbl_sec_data_9.Text = "rz = " & Format(mS.ryy, "####.## ")
            End If
            ' Area in mm2 times 7850 kg/m3 divided by 1E6 gives kg/m: 10000 mm2 gives 78.5 kg/m.
            strData = "section weight = " & Format(mS.Area * 7850.0# / 1000000, "######.0") & " kg/m"
            .lbl_sec_data_13.Text = strData
            .lbl_sec_data_11.Text = Format(mS.Zxx, FormatStr)
            .lbl_sec_data_12.Text = Format(mS.Zyy, FormatStr)
            .lbl_sec_data_14.Text = Format(mS.Sxx, FormatStr)
            .lbl_sec_data_15.Text = Format(mS.Syy, FormatStr)
        End With
    End Sub

    ''' <summary>
    ''' Echoes the input at the head of the calculation details, with loads converted back to kN and
    ''' kNm.
    ''' </summary>
    Private Sub AddInputDetails()
        AddCalcDetails("BS EN 1993-1-1:2005 member check")
        AddCalcDetails("Section " & frmMain.lblsection.Text & "   (shape " & mS.Shape & ", " & IIf(mRolled, "rolled", "welded") & ")")
        AddCalcDetails("Grade " & mGrade & "   fy = " & mFy.ToString("0.0") & " N/mm2   " & mchrEpsilon & " = " & mEpsilon.ToString("0.000"))
        AddCalcDetails(mchrGamma & "M0 = " & mGammaM0.ToString("0.00") & "   " & mchrGamma & "M1 = " & mGammaM1.ToString("0.00") & "   " & mchrNeta & " = " & mNeta.ToString("0.00"))
        AddCalcDetails("N.Ed = " & (mNEd / 1000).ToString("0.00") & " kN (compression +ve)   My.Ed = " & (mMyEd / 1000000).ToString("0.00") & " kNm   Mz.Ed = " & (mMzEd / 1000000).ToString("0.00") & " kNm")
        AddCalcDetails("Vz.Ed = " & (mVzEd / 1000).ToString("0.00") & " kN   Vy.Ed = " & (mVyEd / 1000).ToString("0.00") & " kN")
        AddCalcDetails("Lcr.LTB = " & mLb & "   Lcr.y = " & mLcrY & "   Lcr.z = " & mLcrZ & "   Lcr.T = " & mLcrT & " mm")
        AddCalcDetails("C1 = " & mC1LTB.ToString("0.000") & "   C2 = " & mC2LTB.ToString("0.000") & "   k = " & mkLTB.ToString("0.00") & "   kc = " & mkcLTB.ToString("0.00"))
        AddCalcDetails("CmLT = " & mCmLT.ToString("0.00") & "   Cmy = " & mCmy.ToString("0.00") & "   Cmz = " & mCmz.ToString("0.00"))
        AddCalcDetails("")
    End Sub

    Private Sub GetClassification()
        'Table 5.2
        Dim cf As Double, cw As Double, tw As Double, tf As Double, twTotal As Double

        Select Case mS.Shape
            Case "O"
                ' Circular hollow sections are classed on D/t against 50ε², 70ε² and 90ε²: D =
                ' 168.3 and t = 5 give 33.7; with fy = 355, ε² = 0.662 and the first limit is
                ' 33.1, so the result is class 2.
                Dim dt As Double = mS.Depth / mS.tweb
                mClassF = ClassByLimits(dt, 50 * mEpsilon ^ 2, 70 * mEpsilon ^ 2, 90 * mEpsilon ^ 2)
                mClassW = mClassF
                AddCalcDetails("Classification, Table 5.2 (sheet 3): d/t = " & dt.ToString("0.0") & "   class " & mClassF)
            Case Else
                If mS.Shape = "[]" Then
                    ' The rectangular hollow section has one wall thickness, taken from tweb for
                    ' flange and web; each flat is taken as the outer width less 3t: B = 100 and t
                    ' = 5 give c = 85 and c/t = 17.
                    tf = mS.tweb : tw = mS.tweb : twTotal = 2 * tw
                    cf = mS.Bflange - 3 * tf
                    cw = mS.Depth - 3 * tw
                    mClassF = ClassByLimits(cf / tf, 33 * mEpsilon, 38 * mEpsilon, 42 * mEpsilon)
                Else
                    tf = mS.Tflange : tw = mS.tweb : twTotal = tw
                    If mS.Shape = "I" Then
                        cf = (mS.Bflange - mS.tweb - 2 * mS.radius) / 2
                    Else
                        cf = mS.Bflange - mS.tweb - mS.radius
                    End If
                    cw = mS.Depth - 2 * mS.Tflange - 2 * mS.radius
                    mClassF = ClassByLimits(cf / tf, 9 * mEpsilon, 10 * mEpsilon, 14 * mEpsilon)
                End If

                'Web in bending and compression: alpha for classes 1 and 2, psi for class 3
                Dim alpha As Double, psi As Double
                ' Pure compression puts the whole web in compression: α = ψ = 1.
                If mNEd > 0 And mMyEd = 0 Then
                    alpha = 1 : psi = 1
                Else
                    ' α is the compressed fraction of the web: 0.5 with no axial force, more with
                    ' compression, less with tension, clamped to 0..1.
                    alpha = Min(Max(0.5 + mNEd / (2 * mFy * cw * twTotal), 0), 1)
                    ' ψ is the ratio of the stresses at the two web ends, from the axial stress
                    ' N/A and the bending stress at ±c/2; where their sum is not positive, ψ = -1
                    ' is taken.
                    Dim sN = mNEd / mS.Area
                    Dim sM = mMyEd / mS.Ixx * cw / 2
                    psi = IIf(sN + sM > 0, (sN - sM) / (sN + sM), -1)
                End If
                Dim r = cw / tw
                ' α <= 0 leaves the web with no compression, so it is class 1.
                If alpha <= 0 Then
                    mClassW = 1
                ElseIf r <= IIf(alpha > 0.5, 396 * mEpsilon / (13 * alpha - 1), 36 * mEpsilon / alpha) Then
                    mClassW = 1
                ElseIf r <= IIf(alpha > 0.5, 456 * mEpsilon / (13 * alpha - 1), 41.5 * mEpsilon / alpha) Then
                    mClassW = 2
                ElseIf r <= IIf(psi > -1, 42 * mEpsilon / (0.67 + 0.33 * psi), 62 * mEpsilon * (1 - psi) * Sqrt(-psi)) Then
                    mClassW = 3
                Else
                    mClassW = 4
                End If
                AddCalcDetails("Classification, Table 5.2: flange c/t = " & (cf / tf).ToString("0.0") & "  class " & mClassF &
                               "    web c/t = " & r.ToString("0.0") & " (" & mchralpha & " = " & alpha.ToString("0.00") & ", " & mchrPsi & " = " & psi.ToString("0.00") & ")  class " & mClassW)
        End Select

        ' The worse of flange and web sets the class and hence plastic or elastic moduli.
        mClass = Max(mClassF, mClassW)
        If mClass <= 2 Then
            mWy = mS.Sxx : mWz = mS.Syy
        Else
            mWy = mS.Zxx : mWz = mS.Zyy
        End If
        AddCalcDetails("Section class = " & mClass & IIf(mClass <= 2, "  (plastic moduli)", IIf(mClass = 3, "  (elastic moduli)", "")))
        AddCalcDetails("")
    End Sub

    ''' <summary>
    ''' Limits are inclusive: a ratio equal to lim1 is class 1. The limits must rise in order for
    ''' the test to mean anything.
    ''' </summary>
    Private Function ClassByLimits(ByVal ratio As Double, ByVal lim1 As Double, ByVal lim2 As Double, ByVal lim3 As Double) As Integer
        If ratio <= lim1 Then Return 1
        If ratio <= lim2 Then Return 2
        If ratio <= lim3 Then Return 3
        Return 4
    End Function

    Private Sub C_6_2_Resistances()
        Dim hw As Double, AwZ As Double, AwY As Double, hwY As Double
        Dim A = mS.Area

        AddCalcDetails("6.2 Cross-section resistances")
        ' A = 10000 mm2, fy = 355 and γM0 = 1.0 give N.pl.Rd = 3.55E6 N, 3550 kN.
        mNplRd = A * mFy / mGammaM0
        mMycRd = mWy * mFy / mGammaM0
        mMzcRd = mWz * mFy / mGammaM0
        AddCalcDetails("N.pl.Rd = A.fy/" & mchrGamma & "M0 = " & (mNplRd / 1000).ToString("0.0") & " kN   (6.6, 6.10)")
        AddCalcDetails("My.c.Rd = " & (mMycRd / 1000000).ToString("0.0") & " kNm   Mz.c.Rd = " & (mMzcRd / 1000000).ToString("0.0") & " kNm   (6.13, 6.14)")

        '6.2.6(3) shear areas
        Select Case mS.Shape
            Case "I", "["
                hw = mS.Depth - 2 * mS.Tflange
                AwZ = hw * mS.tweb
                If mS.Shape = "I" Then
                    If mRolled Then
                        ' Rolled I: A - 2bT + (tw + 2r)T, but not less than η.hw.tw; welded I:
                        ' η.hw.tw alone.
                        mAvz = Max(A - 2 * mS.Bflange * mS.Tflange + (mS.tweb + 2 * mS.radius) * mS.Tflange, mNeta * AwZ)
                    Else
                        mAvz = mNeta * AwZ
                    End If
                Else
                    ' Rolled channel: A - 2bT + (tw + r)T; welded channel: hw.tw.
                    mAvz = IIf(mRolled, A - 2 * mS.Bflange * mS.Tflange + (mS.tweb + mS.radius) * mS.Tflange, AwZ)
                End If
                ' The shear area for z-z shear is everything but the web; AwY and hwY are that
                ' area and the flange width, used for the shear reduction.
                mAvy = A - AwZ
                AwY = mAvy : hwY = mS.Bflange
                If hw / mS.tweb > 72 * mEpsilon / mNeta Then
                    mWarnings.Add("hw/tw > 72" & mchrEpsilon & "/" & mchrNeta & ": see Web check (1993-1-5)")
                End If
            Case "[]"
                ' The area is shared by the ratio of depth to width: a 100 x 50 section gives Av.z
                ' = 2/3 A and Av.y = 1/3 A.
                mAvz = A * mS.Depth / (mS.Bflange + mS.Depth)
                mAvy = A * mS.Bflange / (mS.Bflange + mS.Depth)
                hw = mS.Depth - 2 * mS.tweb : AwZ = 2 * hw * mS.tweb
                hwY = mS.Bflange - 2 * mS.tweb : AwY = 2 * hwY * mS.tweb
                If hw / mS.tweb > 72 * mEpsilon / mNeta Then
                    mWarnings.Add("hw/t > 72" & mchrEpsilon & "/" & mchrNeta & ": shear buckling, 1993-1-5")
                End If
            Case "O"
                ' 2A / π, about 0.637A, in both directions.
                mAvz = 2 * A / PI
                mAvy = mAvz
        End Select
        ' Vpl.Rd = Av.fy / sqrt(3) / γM0: Av = 3000 mm2 and fy = 355 give 614.9 kN with γM0 = 1.0.
        mVzRd = mAvz * (mFy / Sqrt(3)) / mGammaM0
        mVyRd = mAvy * (mFy / Sqrt(3)) / mGammaM0
        mIR_Vz = mVzEd / mVzRd
        mIR_Vy = mVyEd / mVyRd
        AddCalcDetails("6.2.6 Av.z = " & mAvz.ToString("0") & " mm2   Vpl.z.Rd = " & (mVzRd / 1000).ToString("0.0") & " kN   Vz.Ed/Vpl.z.Rd = " & mIR_Vz.ToString("0.00"))
        AddCalcDetails("      Av.y = " & mAvy.ToString("0") & " mm2   Vpl.y.Rd = " & (mVyRd / 1000).ToString("0.0") & " kN   Vy.Ed/Vpl.y.Rd = " & mIR_Vy.ToString("0.00"))

        '6.2.8 and 6.2.10: reduced yield strength (1 - rho).fy over the shear area where V.Ed > 0.5 Vpl.Rd
        Dim rhoZ = RhoShear(mVzEd, mVzRd)
        Dim rhoY = RhoShear(mVyEd, mVyRd)
        ' Divisor of the web term Aw.hw: 4 for the plastic modulus of a web, 6 for the elastic
        ' one.
        Dim dW As Double = IIf(mClass <= 2, 4, 6)
        Select Case mS.Shape
            Case "O"
                ' The circular section has no separate web, so the moment and axial resistances
                ' are reduced by ρ times the shear area's share of A.
                mMyVRd = (1 - rhoZ * mAvz / A) * mMycRd
                mMzVRd = (1 - rhoY * mAvy / A) * mMzcRd
                mNVRd = (1 - Max(rhoZ, rhoY) * mAvz / A) * mNplRd
            Case "[]"
                ' The reduced moments are capped at the unreduced resistances.
                mMyVRd = Min((mWy - rhoZ * AwZ * hw / dW) * mFy / mGammaM0, mMycRd)
                mMzVRd = Min((mWz - rhoY * AwY * hwY / dW) * mFy / mGammaM0, mMzcRd)
                mNVRd = (A - rhoZ * AwZ - rhoY * AwY) * mFy / mGammaM0
            Case Else
                mMyVRd = Min((mWy - rhoZ * AwZ * hw / dW) * mFy / mGammaM0, mMycRd)
                mMzVRd = (1 - rhoY) * mMzcRd
                mNVRd = (A - rhoZ * AwZ - rhoY * AwY) * mFy / mGammaM0
        End Select
        If rhoZ > 0 Or rhoY > 0 Then
            mWarnings.Add("V.Ed > 0.5 Vpl.Rd: reduced for shear 6.2.8")
            AddCalcDetails("6.2.8 " & mchrRho & ".z = " & rhoZ.ToString("0.000") & "   " & mchrRho & ".y = " & rhoY.ToString("0.000") &
                           "   My.V.Rd = " & (mMyVRd / 1000000).ToString("0.0") & " kNm   Mz.V.Rd = " & (mMzVRd / 1000000).ToString("0.0") & " kNm   N.V.Rd = " & (mNVRd / 1000).ToString("0.0") & " kN")
        End If

        '6.2.1(7) linear summation (6.2), for all classes; 6.2.9.2 (6.42) for class 3
        Dim NVRd = Max(mNVRd, 1)
        mIR_62(0) = Abs(mNEd) / NVRd
        mIR_62(1) = mMyEd / Max(mMyVRd, 1)
        mIR_62(2) = mMzEd / Max(mMzVRd, 1)
        mIR_62(3) = mIR_62(0) + mIR_62(1) + mIR_62(2)
        AddCalcDetails("6.2.1(7) N.Ed/N.Rd + My.Ed/My.Rd + Mz.Ed/Mz.Rd = " & mIR_62(0).ToString("0.00") & " + " & mIR_62(1).ToString("0.00") & " + " & mIR_62(2).ToString("0.00") & " = " & mIR_62(3).ToString("0.00") & "   (6.2)")

        '6.2.9.1 bending and axial force, class 1 and 2
        mHas641 = (mClass <= 2 And mS.Shape <> "[")
        If mHas641 Then
            Dim n = Abs(mNEd) / NVRd
            Dim MNy As Double, MNz As Double, aExp As Double, bExp As Double
            Select Case mS.Shape
                Case "I"
                    ' a = (A - 2bT)/A, capped at 0.5. MN.y.Rd = My.Rd(1 - n)/(1 - 0.5a), not above
                    ' My.Rd: n = 0.2 and a = 0.4 give 0.8 / 0.8 = 1, so no reduction yet.
                    Dim aw = Min((A - 2 * mS.Bflange * mS.Tflange) / A, 0.5)
                    MNy = Min(mMyVRd * (1 - n) / (1 - 0.5 * aw), mMyVRd)      '(6.36)
                    ' The minor-axis moment is not reduced until n exceeds a, then falls as 1 -
                    ' ((n - a)/(1 - a))².
                    If n <= aw Then                                          '(6.37), (6.38)
                        MNz = mMzVRd
                    Else
                        MNz = mMzVRd * (1 - ((n - aw) / (1 - aw)) ^ 2)
                    End If
                    ' α = 2 and β = 5n, not less than 1.
                    aExp = 2 : bExp = Max(5 * n, 1)
                Case "[]"
                    Dim t = mS.tweb
                    ' The web share a.w uses the width and the flange share a.f the depth, each
                    ' capped at 0.5; α = β = 1.66/(1 - 1.13n²), capped at 6.
                    Dim aw = Min((A - 2 * mS.Bflange * t) / A, 0.5)
                    Dim af = Min((A - 2 * mS.Depth * t) / A, 0.5)
                    MNy = Min(mMyVRd * (1 - n) / (1 - 0.5 * aw), mMyVRd)      '(6.39)
                    MNz = Min(mMzVRd * (1 - n) / (1 - 0.5 * af), mMzVRd)      '(6.40)
                    aExp = Min(1.66 / (1 - 1.13 * n ^ 2), 6) : bExp = aExp
                Case "O"
                    ' Both moments fall as 1 - n^1.7 with α = β = 2.
                    MNy = mMyVRd * (1 - n ^ 1.7)
                    MNz = mMzVRd * (1 - n ^ 1.7)
                    aExp = 2 : bExp = 2
            End Select
            mIR_641(0) = n
            ' With n >= 1 no moment can be carried, so the sum is set to n and still fails.
            If n < 1 Then
                mIR_641(1) = (mMyEd / MNy) ^ aExp
                mIR_641(2) = (mMzEd / MNz) ^ bExp
                mIR_641(3) = mIR_641(1) + mIR_641(2)
            Else
                mIR_641(1) = 0 : mIR_641(2) = 0 : mIR_641(3) = n
            End If
            AddCalcDetails("6.2.9.1 n = " & n.ToString("0.000") & "   MN.y.Rd = " & (MNy / 1000000).ToString("0.0") & " kNm   MN.z.Rd = " & (MNz / 1000000).ToString("0.0") &
                           " kNm   " & mchralpha & " = " & aExp.ToString("0.00") & "   " & mchrbeta & " = " & bExp.ToString("0.00"))
            AddCalcDetails("        [My.Ed/MN.y.Rd]^" & mchralpha & " + [Mz.Ed/MN.z.Rd]^" & mchrbeta & " = " & mIR_641(3).ToString("0.00") & "   (6.41)")
        End If
        AddCalcDetails("")
    End Sub

    Private Function RhoShear(ByVal VEd As Double, ByVal VplRd As Double) As Double
        'EN 1993-1-1 6.2.8(3) (6.29)
        If VEd <= 0.5 * VplRd Then Return 0
        Return Min((2 * VEd / VplRd - 1) ^ 2, 1)
    End Function

    ''' <summary>
    ''' Any letter other than a0, a, b or c gets 0.76, the value of curve d.
    ''' </summary>
    Private Function AlphaCurve(ByVal curve As String) As Double
        'Table 6.1 imperfection factors
        Select Case curve
            Case "a0" : Return 0.13
            Case "a" : Return 0.21
            Case "b" : Return 0.34
            Case "c" : Return 0.49
            Case Else : Return 0.76
        End Select
    End Function

    ''' <summary>
    ''' φ = 0.5[1 + α(λ - 0.2) + λ²]: λ = 1 and α = 0.34 give φ = 1.136 and χ = 1 / (1.136 + 0.539)
    ''' = 0.597. The cap at 1 matters below λ = 0.2, where the formula gives more than 1.
    ''' </summary>
    Private Function ChiBuckling(ByVal lambda As Double, ByVal alpha As Double) As Double
        '6.3.1.2 (6.49)
        Dim phi = 0.5 * (1 + alpha * (lambda - 0.2) + lambda ^ 2)
        Return Min(1 / (phi + Sqrt(phi ^ 2 - lambda ^ 2)), 1)
    End Function

    Private Sub BucklingCurves(ByRef curveY As String, ByRef curveZ As String)
        'Table 6.2
        Dim S460 As Boolean = (mFy >= 460 Or mGrade Like "*460*")
        Select Case mS.Shape
            Case "I"
                Dim tf = mS.Tflange
                ' Welded I: b and c up to T = 40, c and d above. Rolled I: curves depend on h/b >
                ' 1.2 and on T against 40 or 100, one step better for S460. Channels take c; hot
                ' finished hollow sections a (a0 for S460), cold formed c.
                If mWelded Then
                    If tf <= 40 Then curveY = "b" : curveZ = "c" Else curveY = "c" : curveZ = "d"
                ElseIf mS.Depth / mS.Bflange > 1.2 Then
                    If tf <= 40 Then
                        curveY = IIf(S460, "a0", "a") : curveZ = IIf(S460, "a0", "b")
                    Else
                        curveY = IIf(S460, "a", "b") : curveZ = IIf(S460, "a", "c")
                    End If
                ElseIf tf <= 100 Then
                    curveY = IIf(S460, "a", "b") : curveZ = IIf(S460, "a", "c")
                Else
                    curveY = IIf(S460, "c", "d") : curveZ = curveY
                End If
            Case "["
                curveY = "c" : curveZ = "c"
            Case Else
                'hollow sections: hot finished or cold formed
                If mRolled Then curveY = IIf(S460, "a0", "a") Else curveY = "c"
                curveZ = curveY
        End Select
    End Sub

    Private Sub C_6_3_1_FlexuralBuckling()
        Dim curveY As String = "", curveZ As String = ""
        BucklingCurves(curveY, curveZ)
        Dim NRk = mS.Area * mFy

        AddCalcDetails("6.3.1 Flexural buckling (buckling curves y-y " & curveY & ", z-z " & curveZ & ", Table 6.2)")
        ' Each call also returns λ through its last argument, which Annex B reads later.
        mChiY = FlexuralChi(mLcrY, mS.Ixx, curveY, "y", mLambdaY)
        mChiZ = FlexuralChi(mLcrZ, mS.Iyy, curveZ, "z", mLambdaZ)
        mNbyRd = mChiY * NRk / mGammaM1
        mNbzRd = mChiZ * NRk / mGammaM1
        AddCalcDetails("Nb.y.Rd = " & (mNbyRd / 1000).ToString("0.0") & " kN   Nb.z.Rd = " & (mNbzRd / 1000).ToString("0.0") & " kN   (6.47)")
        AddCalcDetails("")
    End Sub

    Private Function FlexuralChi(ByVal Lcr As Double, ByVal I As Double, ByVal curve As String, ByVal axis As String, ByRef lambda As Double) As Double
        lambda = 0
        ' No buckling length gives χ = 1 and λ = 0; the warning appears only under compression.
        If Lcr <= 0 Then
            If mNEd > 0 Then mWarnings.Add("Lcr." & axis & " not given: no buckling about " & axis & "-" & axis)
            Return 1
        End If
        ' Ncr = π².E.I / Lcr², and λ = sqrt(A.fy / Ncr).
        Dim Ncr = PI ^ 2 * mEyoung * I / Lcr ^ 2
        lambda = Sqrt(mS.Area * mFy / Ncr)
        Dim chi = ChiBuckling(lambda, AlphaCurve(curve))
        AddCalcDetails(axis & "-" & axis & ": Ncr = " & (Ncr / 1000).ToString("0.0") & " kN   " & mchrLambda & " = " & lambda.ToString("0.000") &
                       "   " & mchralpha & " = " & AlphaCurve(curve).ToString("0.00") & "   " & mchrChi & " = " & chi.ToString("0.000"))
        If mUse6312_4 And (lambda <= 0.2 Or mNEd / Ncr <= 0.04) Then
            mWarnings.Add("6.3.1.2(4): buckling " & axis & "-" & axis & " ignored")
            AddCalcDetails("     6.3.1.2(4): " & mchrLambda & " <= 0.2 or N.Ed/Ncr = " & (mNEd / Ncr).ToString("0.000") & " <= 0.04: " & mchrChi & " = 1")
            chi = 1
        End If
        Return chi
    End Function

    Private Sub C_6_3_1_4_TorsionalBuckling()
        'Open sections only: closed hollow sections are not susceptible
        mHasTorsionalBuckling = (mS.Shape = "I" Or mS.Shape = "[") And mLcrT > 0
        mChiT = 1 : mLambdaT = 0
        If Not (mS.Shape = "I" Or mS.Shape = "[") Then Exit Sub
        If mLcrT <= 0 Then
            If mNEd > 0 Then mWarnings.Add("Lcr.T not given: no torsional buckling")
            Exit Sub
        End If

        Dim A = mS.Area
        Dim y0 As Double = 0
        If mS.Shape = "[" Then
            'shear centre from the web centre line, and the centroid, from the plate dimensions
            Dim b1 = mS.Bflange - mS.tweb / 2
            Dim h1 = mS.Depth - mS.Tflange
            Dim e0 = 3 * b1 ^ 2 * mS.Tflange / (6 * b1 * mS.Tflange + h1 * mS.tweb)
            Dim xc = b1 ^ 2 * mS.Tflange / (2 * b1 * mS.Tflange + h1 * mS.tweb)
            y0 = e0 + xc
        End If
        ' i0² = (Iy + Iz)/A + y0²; y0 is 0 for the doubly symmetric I.
        Dim i02 = (mS.Ixx + mS.Iyy) / A + y0 ^ 2
        ' Ncr.T = (G.It + π².E.Iw / Lcr.T²) / i0².
        Dim NcrT = (mG * mS.Jtorsion + PI ^ 2 * mEyoung * mS.Iwarping / mLcrT ^ 2) / i02
        Dim Ncr = NcrT
        Dim s = "6.3.1.4 Torsional buckling: i0 = " & Sqrt(i02).ToString("0.0") & " mm   Ncr.T = " & (NcrT / 1000).ToString("0.0") & " kN"
        ' A channel with a y-y length also gets the torsional-flexural load, and the lower of the
        ' two governs.
        If mS.Shape = "[" And mLcrY > 0 Then
            'torsional-flexural, EN 1993-1-3 (6.35): the axis of symmetry is y-y
            Dim NcrY = PI ^ 2 * mEyoung * mS.Ixx / mLcrY ^ 2
            Dim beta = 1 - y0 ^ 2 / i02
            Dim NcrTF = NcrY / (2 * beta) * (1 + NcrT / NcrY - Sqrt((1 - NcrT / NcrY) ^ 2 + 4 * (y0 ^ 2 / i02) * NcrT / NcrY))
            Ncr = Min(NcrT, NcrTF)
            s &= "   y0 = " & y0.ToString("0.0") & " mm   Ncr.TF = " & (NcrTF / 1000).ToString("0.0") & " kN"
        End If
        AddCalcDetails(s)

        Dim curveY As String = "", curveZ As String = ""
        ' χ.T uses the z-z buckling curve of Table 6.2.
        BucklingCurves(curveY, curveZ)
        mLambdaT = Sqrt(A * mFy / Ncr)
        mChiT = ChiBuckling(mLambdaT, AlphaCurve(curveZ))
        AddCalcDetails(mchrLambda & ".T = " & mLambdaT.ToString("0.000") & "   (curve " & curveZ & ")   " & mchrChi & ".T = " & mChiT.ToString("0.000"))
        If mUse6312_4 And (mLambdaT <= 0.2 Or mNEd / Ncr <= 0.04) Then
            mWarnings.Add("6.3.1.2(4): torsional buckling ignored")
            mChiT = 1
        End If
        mNbTRd = mChiT * A * mFy / mGammaM1
        AddCalcDetails("Nb.T.Rd = " & (mNbTRd / 1000).ToString("0.0") & " kN")
        AddCalcDetails("")
    End Sub

    Private Function M_cr_LTB() As Double
        'Elastic critical moment, C1 and C2 with the load at zg = D/2 from the shear centre, kw = 1
        Dim zg = mS.Depth / 2
        Dim kL = mkLTB * mLb
        Dim buffer1 = mC1LTB * PI ^ 2 * mEyoung * mS.Iyy / kL ^ 2
        Dim buffer2 = mkLTB ^ 2 * mS.Iwarping / mS.Iyy
        Dim buffer3 = kL ^ 2 * mG * mS.Jtorsion / (PI ^ 2 * mEyoung * mS.Iyy) + (mC2LTB * zg) ^ 2
        Return buffer1 * (Sqrt(buffer2 + buffer3) - mC2LTB * zg)
    End Function

    Private Sub C_6_3_2_LTB()
        ' Reset first, so a section with no LTB check has χ.LT = 1 and Mb.Rd = Wy.fy/γM1.
        mChiLT = 1 : mfLTB = 1 : mChiLTmod = 1 : mMcr = 0 : mLambdaLT = 0
        mHasLTB = False
        If mS.Shape = "O" Then
            mWarnings.Add("CHS: no lateral torsional buckling")
        ElseIf mLb <= 0 Then
            If mMyEd > 0 Then mWarnings.Add("Lcr.LTB not given: no LTB (" & mchrChi & ".LT = 1)")
        Else
            mHasLTB = True
            mMcr = M_cr_LTB()
            ' λ.LT = sqrt(Wy.fy / Mcr), with the class-dependent modulus.
            mLambdaLT = Sqrt(mWy * mFy / mMcr)
            AddCalcDetails("6.3.2 Lateral torsional buckling")
            AddCalcDetails("Mcr = " & (mMcr / 1000000).ToString("0.00") & " kNm   " & mchrLambda & ".LT = " & mLambdaLT.ToString("0.000"))

            'UK NA curves: rolled I and hot finished hollow sections, welded I and cold formed hollow sections
            Dim hb = mS.Depth / mS.Bflange
            Dim curve As String
            Dim lambda0 As Double, betaLT As Double, is6323 As Boolean = True
            If mS.Shape = "[" Then
                is6323 = False : curve = "d" : lambda0 = 0.2 : betaLT = 1
            ElseIf mRolled Then
                curve = IIf(hb <= 2, "b", IIf(hb <= 3.1, "c", "d")) : lambda0 = 0.4 : betaLT = 0.75
            Else
                curve = IIf(hb <= 2, "c", "d") : lambda0 = 0.2 : betaLT = 1
            End If
            Dim alphaLT As Double
            Select Case curve
                Case "a" : alphaLT = mAlphaLT_a
                Case "b" : alphaLT = mAlphaLT_b
                Case "c" : alphaLT = mAlphaLT_c
                Case Else : alphaLT = mAlphaLT_d
            End Select
            ' λ.LT = 1 on curve b with α.LT = 0.34, λ0 = 0.4 and β = 0.75 give φ.LT = 0.977 and
            ' χ.LT = 1 / (0.977 + 0.452) = 0.700, below the cap 1/λ² = 1.
            Dim phiLT = 0.5 * (1 + alphaLT * (mLambdaLT - lambda0) + betaLT * mLambdaLT ^ 2)
            mChiLT = Min(1 / (phiLT + Sqrt(phiLT ^ 2 - betaLT * mLambdaLT ^ 2)), 1)
            If is6323 Then mChiLT = Min(mChiLT, 1 / mLambdaLT ^ 2)
            AddCalcDetails(IIf(is6323, "6.3.2.3", "6.3.2.2") & ": curve " & curve & "   " & mchralpha & ".LT = " & alphaLT.ToString("0.00") &
                           "   " & mchrLambda & ".LT,0 = " & lambda0.ToString("0.00") & "   " & mchrbeta & " = " & betaLT.ToString("0.00") &
                           "   " & mchrPhi & ".LT = " & phiLT.ToString("0.000") & "   " & mchrChi & ".LT = " & mChiLT.ToString("0.000"))
            mChiLTmod = mChiLT
            If is6323 Then
                '6.3.2.3(2) (6.58)
                mfLTB = Min(1 - 0.5 * (1 - mkcLTB) * (1 - 2 * (mLambdaLT - 0.8) ^ 2), 1)
                mChiLTmod = Min(Min(mChiLT / mfLTB, 1), 1 / mLambdaLT ^ 2)
                AddCalcDetails("kc = " & mkcLTB.ToString("0.00") & "   f = " & mfLTB.ToString("0.000") & "   " & mchrChi & ".LT,mod = " & mChiLTmod.ToString("0.000"))
            End If
            If mUse6322_4 And (mLambdaLT <= lambda0 Or mMyEd / mMcr <= lambda0 ^ 2) Then
                mWarnings.Add("6.3.2.2(4): LTB ignored")
                AddCalcDetails("6.3.2.2(4): " & mchrLambda & ".LT <= " & mchrLambda & ".LT,0 or My.Ed/Mcr = " & (mMyEd / mMcr).ToString("0.000") & " <= " & mchrLambda & ".LT,0^2: " & mchrChi & ".LT = 1")
                mChiLT = 1 : mChiLTmod = 1
            End If
        End If
        ' Mb.Rd uses the modified χ.LT.
        mMbRd = mChiLTmod * mWy * mFy / mGammaM1
        If mHasLTB Then
            AddCalcDetails("Mb.Rd = " & mchrChi & ".LT.Wy.fy/" & mchrGamma & "M1 = " & (mMbRd / 1000000).ToString("0.00") & " kNm   (6.55)")
            AddCalcDetails("")
        End If
    End Sub

    Private Sub C_6_3_3_AnnexB()
        'Interaction factors, Annex B (method 2)
        Dim NRk = mS.Area * mFy
        ' Tension enters Annex B as zero axial load.
        Dim NEd = Max(mNEd, 0)
        If mNEd < 0 Then mWarnings.Add("N.Ed is tension: 6.3.3 taken with N.Ed = 0")
        ' Axial ratios against the buckling resistances. nz uses the smaller of χ.z and χ.T, so
        ' torsional buckling raises kzz and kzy.
        Dim ny = NEd / (mChiY * NRk / mGammaM1)
        Dim nz = NEd / (Min(mChiZ, mChiT) * NRk / mGammaM1)
        Dim susceptible = (mS.Shape = "I" Or mS.Shape = "[") And mHasLTB
        Dim ly = mLambdaY, lz = mLambdaZ

        If mClass <= 2 Then
            ' Class 1 and 2: λ.y = 0.5 and ny = 0.3 give 1 + 0.09 = 1.09 against 1.24, so kyy =
            ' 1.09 Cmy.
            mkyy = mCmy * Min(1 + (ly - 0.2) * ny, 1 + 0.8 * ny)
            If mS.Shape = "I" Or mS.Shape = "[" Then
                mkzz = mCmz * Min(1 + (2 * lz - 0.6) * nz, 1 + 1.4 * nz)
            Else
                mkzz = mCmz * Min(1 + (lz - 0.2) * nz, 1 + 0.8 * nz)
            End If
            mkyz = 0.6 * mkzz
            If Not susceptible Then
                mkzy = 0.6 * mkyy
            ElseIf lz < 0.4 Then
                ' Below λ.z = 0.4 kzy is the smaller of 0.6 + λ.z and the λ.z-weighted form.
                mkzy = Min(0.6 + lz, 1 - 0.1 * lz * nz / (mCmLT - 0.25))
            Else
                mkzy = Max(1 - 0.1 * lz * nz / (mCmLT - 0.25), 1 - 0.1 * nz / (mCmLT - 0.25))
            End If
        Else
            ' Class 3 uses the elastic factors with 0.6, kyz equal to kzz and kzy = 0.8 kyy when
            ' not susceptible.
            mkyy = mCmy * Min(1 + 0.6 * ly * ny, 1 + 0.6 * ny)
            mkzz = mCmz * Min(1 + 0.6 * lz * nz, 1 + 0.6 * nz)
            mkyz = mkzz
            If Not susceptible Then
                mkzy = 0.8 * mkyy
            Else
                mkzy = Max(1 - 0.05 * lz * nz / (mCmLT - 0.25), 1 - 0.05 * nz / (mCmLT - 0.25))
            End If
        End If
        AddCalcDetails("6.3.3 Annex B, Table " & IIf(susceptible, "B.2", "B.1") & ":  kyy = " & mkyy.ToString("0.000") & "   kyz = " & mkyz.ToString("0.000") &
                       "   kzy = " & mkzy.ToString("0.000") & "   kzz = " & mkzz.ToString("0.000"))
    End Sub

    Private Sub C_Interaction()
        Dim NRk = mS.Area * mFy
        Dim MyRk = mWy * mFy
        Dim MzRk = mWz * mFy
        Dim NEd = Max(mNEd, 0)

        ' (6.61) divides the axial load by the y-y buckling resistance, (6.62) by the z-z or
        ' torsional one; both moment terms divide My by χ.LT,mod, and the minor-axis moment is not
        ' reduced for buckling.
        mIR_661(0) = NEd / (mChiY * NRk / mGammaM1)
        mIR_661(1) = mkyy * mMyEd / (mChiLTmod * MyRk / mGammaM1)
        mIR_661(2) = mkyz * mMzEd / (MzRk / mGammaM1)
        mIR_661(3) = mIR_661(0) + mIR_661(1) + mIR_661(2)

        mIR_662(0) = NEd / (Min(mChiZ, mChiT) * NRk / mGammaM1)
        mIR_662(1) = mkzy * mMyEd / (mChiLTmod * MyRk / mGammaM1)
        mIR_662(2) = mkzz * mMzEd / (MzRk / mGammaM1)
        mIR_662(3) = mIR_662(0) + mIR_662(1) + mIR_662(2)

        AddCalcDetails("(6.61) " & mIR_661(0).ToString("0.00") & " + " & mIR_661(1).ToString("0.00") & " + " & mIR_661(2).ToString("0.00") & " = " & mIR_661(3).ToString("0.00"))
        AddCalcDetails("(6.62) " & mIR_662(0).ToString("0.00") & " + " & mIR_662(1).ToString("0.00") & " + " & mIR_662(2).ToString("0.00") & " = " & mIR_662(3).ToString("0.00") &
                       IIf(mChiT < mChiZ, "   (" & mchrChi & ".T governs the axial term)", ""))
        AddCalcDetails("")
    End Sub

    ''' <summary>
    ''' The labels filled here are read back by CalculationSheet, so the printed sheet shows what
    ''' the window last displayed.
    ''' </summary>
    Private Sub DisplayResults()
        With frmMain
            .lbl_res_0.Text = "Ratio  (pass <= 1)"

            .lbl_res_1.Text = "Shear  Vz.Ed / Vpl.z.Rd"
            .lbl_res_2.Text = mIR_Vz.ToString("0.00")
            PassFail(.lblPass_Fail_0, mIR_Vz)
            .lbl_res_3.Text = "Shear  Vy.Ed / Vpl.y.Rd"
            .lblVy_IR.Text = mIR_Vy.ToString("0.00")
            PassFail(.lblPass_Fail_Vy, mIR_Vy)

            .lbl_res_4.Text = "Cross-section 6.2.1(7)  (6.2)"
            .lbl_res_5.Text = "N/N.Rd + My/My.Rd + Mz/Mz.Rd = sum"
            ShowRow(.lbl_res_6, .lbl_res_7, .lbl_res_8, .lbl_res_9, .lblPass_Fail_1, mIR_62)

            .lbl_res_10.Text = "Member 6.3.3  (6.61)"
            .lbl_res_11.Text = "N/Nb.y + kyy.My/Mb + kyz.Mz/Mz"
            ShowRow(.lbl_res_12, .lbl_res_13, .lbl_res_14, .lbl_res_15, .lblPass_Fail_2, mIR_661)

            .lbl_res_16.Text = "(6.62)  N/Nb.z + kzy.My/Mb + kzz.Mz/Mz"
            ShowRow(.lbl_res_17, .lbl_res_18, .lbl_res_19, .lbl_res_20, .lblPass_Fail_3, mIR_662)

            If mHas641 Then
                .lbl_res_21.Text = "6.2.9 (6.41)  n, [My/MNy]^" & mchralpha & ", [Mz/MNz]^" & mchrbeta
                ShowRow(.lbl_res_22, .lbl_res_23, .lbl_res_24, .lbl_res_25, .lblPass_Fail_4, mIR_641)
            Else
                .lbl_res_21.Text = "6.2.9 (6.41)  n.a.: (6.2) applies"
            End If

            .lblSecRd_0.Text = ""
            .lblSecRd_1.Text = "N.pl.Rd   = " & (mNplRd / 1000).ToString("0.0") & " kN"
            .lblSecRd_2.Text = "Nb.y.Rd   = " & (mNbyRd / 1000).ToString("0.0") & " kN"
            .lblSecRd_3.Text = "Nb.z.Rd   = " & (mNbzRd / 1000).ToString("0.0") & " kN"
            .lblSecRd_4.Text = "Nb.T.Rd   = " & IIf(mHasTorsionalBuckling, (mNbTRd / 1000).ToString("0.0") & " kN", "n.a.")
            .lblSecRd_5.Text = "My.c.Rd   = " & (mMycRd / 1000000).ToString("0.0") & " kNm"
            .lblSecRd_6.Text = "Mz.c.Rd   = " & (mMzcRd / 1000000).ToString("0.0") & " kNm"
            .lblSecRd_7.Text = "Mb.Rd     = " & (mMbRd / 1000000).ToString("0.0") & " kNm"
            .lblSecRd_8.Text = "Vpl.z.Rd  = " & (mVzRd / 1000).ToString("0.0") & " kN"
            .lblSecRd_9.Text = "Vpl.y.Rd  = " & (mVyRd / 1000).ToString("0.0") & " kN"

            .lbl_add_data_1.Text = "Class " & mClass & "  (flange " & mClassF & ", web " & mClassW & ")"
            .lbl_add_data_2.Text = mchrLambda & ".y = " & mLambdaY.ToString("0.00") & "   " & mchrChi & ".y = " & mChiY.ToString("0.00")
            .lbl_add_data_3.Text = mchrLambda & ".z = " & mLambdaZ.ToString("0.00") & "   " & mchrChi & ".z = " & mChiZ.ToString("0.00")
            .lbl_add_data_4.Text = IIf(mHasTorsionalBuckling, mchrLambda & ".T = " & mLambdaT.ToString("0.00") & "   " & mchrChi & ".T = " & mChiT.ToString("0.00"), mchrLambda & ".T  n.a.")
            .lbl_add_data_5.Text = IIf(mHasLTB, "Mcr = " & (mMcr / 1000000).ToString("0.0") & " kNm", "Mcr  n.a.")
            .lbl_add_data_6.Text = mchrLambda & ".LT = " & mLambdaLT.ToString("0.00") & "   " & mchrChi & ".LT = " & mChiLT.ToString("0.00")
            .lbl_add_data_7.Text = "f = " & mfLTB.ToString("0.00") & "   " & mchrChi & ".LT,mod = " & mChiLTmod.ToString("0.00")
            .lbl_add_data_8.Text = "kyy = " & mkyy.ToString("0.00") & "   kyz = " & mkyz.ToString("0.00")
            .lbl_add_data_9.Text = "kzy = " & mkzy.ToString("0.00") & "   kzz = " & mkzz.ToString("0.00")
            .lbl_add_data_0.Text = mchrGamma & "M0 = " & mGammaM0.ToString("0.00") & "  " & mchrGamma & "M1 = " & mGammaM1.ToString("0.00")
        End With
    End Sub

    ''' <summary>
    ''' Shows the three terms and their sum; only the sum sets the pass or fail colour.
    ''' </summary>
    Private Sub ShowRow(ByVal l1 As Label, ByVal l2 As Label, ByVal l3 As Label, ByVal lSum As Label, ByVal lPF As Label, ByVal IR() As Double)
        l1.Text = IR(0).ToString("0.00")
        l2.Text = IR(1).ToString("0.00")
        l3.Text = IR(2).ToString("0.00")
        lSum.Text = IR(3).ToString("0.00")
        PassFail(lPF, IR(3))
    End Sub

    Private Sub PassFail(ByVal lbl As Label, ByVal IR As Double)
        ' A ratio of exactly 1 passes; only values above 1 fail.
        lbl.Visible = True
        If IR > 1 Then
            lbl.BackColor = Drawing.Color.Red
        Else
            lbl.BackColor = Drawing.Color.LightGreen
        End If
    End Sub

    ''' <summary>
    ''' The text "CLEAR", in any case, empties and hides the list and its title; any other text is
    ''' appended and the list shown.
    ''' </summary>
    Private Sub DisplayList(ByVal lst As ListBox, ByVal lbl As Label, ByVal txt As String)
        With lst
            If UCase(txt) = "CLEAR" Then
                lbl.Visible = False
                .BackColor = SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                lbl.Visible = True
                .BackColor = Color.White
                .ForeColor = Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With
    End Sub

    Private Sub AddCalcDetails(ByVal s As String)
        mCalcDetails = mCalcDetails & s & vbNewLine
    End Sub

    Public Sub ShowfrmSettings()
        'NAD settings: the window saves them and hands them to the calling form, which runs again
        Dim f As New frmSettings
        f.CallingObject = frmMain
        f.Show()
        f.BringToFront()
    End Sub

#Region "Printing"
    ''' <summary>
    ''' The standard controller prints without a progress window; margins are in hundredths of an
    ''' inch, and the drawing origin is set at the margins.
    ''' </summary>
    Public Sub PrintOutput(ByVal dlgPrint As PrintDialog, ByVal dlgPreview As PrintPreviewDialog, ByVal IsPrintPreview As Boolean)
        Dim dpPrintDoc As New PrintDocument
        dpPrintDoc.PrintController = New StandardPrintController
        dpPrintDoc.DefaultPageSettings.Margins = New Margins(40, 10, 15, 10)
        dpPrintDoc.OriginAtMargins = True

        ' The print dialog is shown only for printing; cancelling it ends the call before any
        ' handler is attached.
        If Not IsPrintPreview Then
            dlgPrint.Document = dpPrintDoc
            If dlgPrint.ShowDialog() <> DialogResult.OK Then Exit Sub
        End If

        ' Handlers are attached after the dialog and removed after ShowDialog or Print returns,
        ' which happens only once the job has ended.
        AddHandler dpPrintDoc.BeginPrint, AddressOf Print_Begin
        AddHandler dpPrintDoc.PrintPage, AddressOf Print_Output
        If IsPrintPreview Then
            dlgPreview.Document = dpPrintDoc
            dlgPreview.UseAntiAlias = True
            dlgPreview.WindowState = FormWindowState.Maximized
            dlgPreview.ShowDialog()
        Else
            dpPrintDoc.Print()
        End If
        RemoveHandler dpPrintDoc.BeginPrint, AddressOf Print_Begin
        RemoveHandler dpPrintDoc.PrintPage, AddressOf Print_Output
    End Sub

    Private Sub Print_Begin(ByVal sender As Object, ByVal e As PrintEventArgs)
        ' Rebuilt at the start of each print, so a preview followed by printing starts again from
        ' the first line.
        mPrintLines = Split(CalculationSheet(), vbNewLine)
        mPrintIndex = 0
    End Sub

    Private Sub Print_Output(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim y As Single
        ' The body starts at y = 180, below the three-row header box that ends at 40 + 3 × 22 =
        ' 106.
        If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            y = 180
        Else
            Exit Sub
        End If
        Dim LeftMargin As Integer = e.MarginBounds.X
        Dim Font As New Drawing.Font("Courier New", 9, Drawing.FontStyle.Regular)
        Dim line_h As Single = Font.GetHeight(e.Graphics)
        ' Room for five line heights is kept at the foot for the three footer lines.
        Dim yEnd As Single = e.MarginBounds.Bottom - 5 * line_h

        ' Lines are drawn as they are, without wrapping; each page takes as many as fit between y
        ' and yEnd.
        Do While mPrintIndex < mPrintLines.Length And y < yEnd
            e.Graphics.DrawString(mPrintLines(mPrintIndex), Font, Brushes.Black, LeftMargin, y)
            y += line_h
            mPrintIndex += 1
        Loop

        y = e.MarginBounds.Bottom - 4 * line_h
        e.Graphics.DrawString(Footer1, Font, Brushes.Black, LeftMargin, y)
        y += line_h
        e.Graphics.DrawString(Footer2, Font, Brushes.Black, LeftMargin, y)
        y += line_h
        e.Graphics.DrawString(Footer3, Font, Brushes.Black, LeftMargin, y)
        ' The same flag tells the header routine to count the next page rather than restart at 1.
        e.HasMorePages = (mPrintIndex < mPrintLines.Length)
    End Sub

    Private Function CalculationSheet() As String
        'The calculation sheet: the results as the window shows them, then the calculation details
        Dim s As String = "Design to BS EN 1993-1-1:2005" & vbNewLine & vbNewLine
        With frmMain
            s &= "Section " & .lblsection.Text & "    Grade " & .lblGrade.Text & "    fy = " & .lbl_Fy.Text & " N/mm2" & vbNewLine & vbNewLine
            ' Results appear only when the run had no errors; the calculation details, with their
            ' error lines, follow in every case.
            If mErrors.Count = 0 Then
                s &= .lbl_res_1.Text & " = " & .lbl_res_2.Text & vbNewLine
                s &= .lbl_res_3.Text & " = " & .lblVy_IR.Text & vbNewLine
                s &= .lbl_res_4.Text & ":  " & .lbl_res_6.Text & " + " & .lbl_res_7.Text & " + " & .lbl_res_8.Text & " = " & .lbl_res_9.Text & vbNewLine
                s &= .lbl_res_10.Text & ":  " & .lbl_res_12.Text & " + " & .lbl_res_13.Text & " + " & .lbl_res_14.Text & " = " & .lbl_res_15.Text & vbNewLine
                s &= "(6.62):  " & .lbl_res_17.Text & " + " & .lbl_res_18.Text & " + " & .lbl_res_19.Text & " = " & .lbl_res_20.Text & vbNewLine
                If mHas641 Then s &= "6.2.9 (6.41):  " & .lbl_res_23.Text & " + " & .lbl_res_24.Text & " = " & .lbl_res_25.Text & vbNewLine
                s &= vbNewLine
            End If
        End With
        Return s & mCalcDetails
    End Function

    Public Sub PrintOutputWord()
        'The calculation sheet as a document a word processor opens (rich text)
        Dim dlg As New SaveFileDialog
        dlg.Title = "Save the calculation sheet"
        dlg.Filter = "Rich Text Format (*.rtf)|*.rtf"
        dlg.DefaultExt = "rtf"
        If dlg.ShowDialog() = DialogResult.OK Then WriteRtf(dlg.FileName)
    End Sub

    Private Sub WriteRtf(ByVal fname As String)
        Dim sb As New System.Text.StringBuilder
        sb.Append("{\rtf1\ansi\deff0{\fonttbl{\f0 Courier New;}}\f0\fs18 ")
        Dim text = "BS EN 1993-1-1:2005  (Eurocode 3)" & vbNewLine & "User: " & mRegisteredUser & "    Date: " & Format(Now, "dd MMM yyyy") & vbNewLine & vbNewLine &
                   CalculationSheet() & vbNewLine & Footer1 & vbNewLine & Footer2 & vbNewLine & Footer3
        For Each ch As Char In text.Replace(vbCr, "")
            Select Case ch
                Case "\"c, "{"c, "}"c : sb.Append("\" & ch)
                Case vbLf : sb.Append("\par" & vbNewLine)
                Case Else
                    If AscW(ch) > 127 Then sb.Append("\u" & AscW(ch) & "?") Else sb.Append(ch)
            End Select
        Next
        sb.Append("}")
        ' Every character written is ASCII, so the text encoding does not change the result.
        File.WriteAllText(fname, sb.ToString)
    End Sub
#End Region

End Class
