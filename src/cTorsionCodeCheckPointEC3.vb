Imports System.Math
Public Class cTorsionCodeCheckPointEC3

    Public key As Integer   ' check station number

    'Force in focus
    Public Myed As Double           'Ultimate moment Big M (Nmm)
    Public Vyed As Double           'Ultimate shear Big V (N)
    ''' <summary>
    ''' Only written to the calculation log; it takes no part in any result.
    ''' </summary>
    Public Xdistance As Double      'distance to check point

    ''' <summary>
    ''' Both are derived in CalculateCodeCheck from the twist derivatives, not set by the caller.
    ''' </summary>
    Private mMwed As Double         'warping torsion
    Private mMzed As Double         'LTB moment

    Private mEyoung As Double = 210000   'Young's modulus
    ''' <summary>
    ''' Shear modulus from E / (2(1 + ν)) with ν = 0.3, about 80769 N/mm².
    ''' </summary>
    Private mG As Double = 210000 / 2 / (1 + 0.3)

    ''' <summary>
    ''' Set through the Fy property, which also derives mEpsilon; it must be set before
    ''' CalculateCodeCheck, or the classification limits are wrong.
    ''' </summary>
    Dim mFy As Double       'Steel grade (N/mm2)
    Dim mS As cSectionProperties
    ''' <summary>
    ''' Classes run 1 to 4 from the width-to-thickness checks in GetClassification; class 4 only
    ''' raises mClass4Error and does not stop the calculation.
    ''' </summary>
    Dim mClassF As Integer  'Flange local buckling class
    Dim mClassW As Integer  'Web local buckling class
    Dim mClass4Error As Boolean = False

    ''' <summary>
    ''' Plastic or elastic section moduli, chosen by the section classes in GetClassification and
    ''' then used as the moment resistances.
    ''' </summary>
    Dim mWy As Double
    Dim mWz As Double
    Private mLb As Double
    Private mC1LTB As Double
    Private mC2LTB As Double
    Private mCmz As Double
    Private mkLTB As Double
    Private mMcr As Double      'Moment un-restrained LTB

    Private mkwLTB As Double    'reduction factor for warping stresses
    Private mkzwLTB As Double   'reduction factors for warping stresses
    Private mkaLTB As Double    'reduction factors for warping stresses
    Private mTed_StV As Double  'St venant shear stress
    Private mTt_StV As Double   'web warping shear stress
    Private mTt_Warp As Double  'web warping shear stress

    Private mMyRd As Double             'section mom.cap. (unfact. slender resp.) - for y=ux-x
    Private mMzRd As Double             'section mom.cap. (unfact. slender resp.) - for z=uy-y
    Private mMwRd As Double
    Private mMbRd As Double             'LTB Moment capacity including ML effect 
    Private mVRd As Double              'factored shear capacity
    Private mVPlRd As Double            'factored plastic shear capacity
    ''' <summary>
    ''' Both are 1, so dividing by them leaves every resistance unfactored.
    ''' </summary>
    Private Const mGammaM0 As Integer = 1 'factor safety
    Private Const mGammaM1 As Integer = 1 'factor safety
    Private mEpsilon As Double
    Private mNeta As Double

    ''' <summary>
    ''' Plastic interaction terms; the major-axis term is squared, while the warping and minor-axis
    ''' terms are linear.
    ''' </summary>
    Public IR_PI_y As Double    'interaction P385 section 3.1.2 moment y
    Public IR_PI_w As Double    'interaction P385 section 3.1.2 warping moment
    Public IR_PI_z As Double    'interaction P385 section 3.1.2 moment z
    Public IR_PI As Double      'interaction P385 section 3.1.2 
    Public IR_WebShear As Double

    ''' <summary>
    ''' Terms of the buckling interaction built in Apply_1993_6_AppxA from Mb.Rd, Mz.Rd and Mw.Rd.
    ''' </summary>
    Public IR_LTB_y As Double   'interaction for P362 section 8.2, method 3
    Public IR_LTB_z As Double   'interaction for P362 section 8.2, method 3
    Public IR_LTB_w As Double   'interaction for P362 section 8.2, method 3
    Public IR_LTB As Double   'interaction for P362 section 8.2, method 3
    ''' <summary>
    ''' Set at the end of CalculateCodeCheck; IRmax recomputes the same maximum from the public
    ''' fields instead of reading this field.
    ''' </summary>
    Private mIR_max As Double   'governing moment of IR_LTB, IR_PI 

    'iteration
    Private mP0 As Double       'Angle of twist
    Private mP1 As Double       'Derivative of twist
    Private mP2 As Double       'Derivative of twist
    Private mP3 As Double       'Derivative of twist


    Private mThetaRad As Double
    Private mThetaDeg As Double

    Dim mcvP As Double = 0.001 'convergance criterion
    Dim mcvM As Double = 0.000001 'convergance criterion

    'Output data for graphics
    Property P0 As Double
        Get
            Return mP0
        End Get
        Set(ByVal value As Double)
            mP0 = value
        End Set
    End Property
    Property P1 As Double
        Get
            Return mP1
        End Get
        Set(ByVal value As Double)
            mP1 = value
        End Set
    End Property
    Property P2 As Double
        Get
            Return mP2
        End Get
        Set(ByVal value As Double)
            mP2 = value
        End Set
    End Property
    Property P3 As Double
        Get
            Return mP3
        End Get
        Set(ByVal value As Double)
            mP3 = value
        End Set
    End Property

    ''' <summary>
    ''' Only ever set to True, so once a class 4 result is found the flag stays set for this object.
    ''' </summary>
    ReadOnly Property IsClass4 As Boolean
        Get
            Return mClass4Error
        End Get
    End Property

    Public ReadOnly Property MzEd As Double
        Get
            Return mMzed
        End Get
    End Property
    Public ReadOnly Property MwEd As Double
        Get
            Return mMwed
        End Get
    End Property
    ReadOnly Property MyRd As Double
        Get
            Return mMyRd
        End Get
    End Property
    ReadOnly Property MzRd As Double
        Get
            Return mMzRd
        End Get
    End Property
    ReadOnly Property MwRd As Double
        Get
            Return mMwRd
        End Get
    End Property
    ReadOnly Property VRd As Double
        Get
            Return mVRd
        End Get
    End Property
    ReadOnly Property VplRd As Double
        Get
            Return mVPlRd
        End Get
    End Property
    ''' <summary>
    ''' Returns the same web shear stress as MtwebstressEd_StVenant.
    ''' </summary>
    ReadOnly Property StVenantStress As Double
        Get
            Return mTt_StV
        End Get
    End Property

    ReadOnly Property Mcr As Double
        Get
            Return mMcr
        End Get
    End Property

    ReadOnly Property MbRd As Double
        Get
            Return mMbRd
        End Get
    End Property

    'P363 - Fig 1.  reduction factor for warping stresses
    ReadOnly Property kw_LTB As Double
        Get
            Return mkwLTB
        End Get
    End Property

    'P363 - Fig 1.  reduction factors for warping stresses
    ReadOnly Property kzw_LTB As Double
        Get
            Return mkzwLTB
        End Get
    End Property

    'P363 - Fig 1.  reduction factors for warping stresses
    ReadOnly Property ka_LTB As Double
        Get
            Return mkaLTB
        End Get
    End Property
    ReadOnly Property MtEd_StVenant As Double
        Get
            Return mTed_StV
        End Get
    End Property
    ReadOnly Property MtwebstressEd_StVenant As Double
        Get
            Return mTt_StV
        End Get
    End Property
    ReadOnly Property ThetaRad As Double
        Get
            Return mThetaRad
        End Get
    End Property
    ReadOnly Property ThetaDeg As Double
        Get
            Return mThetaDeg
        End Get
    End Property
    ''' <summary>
    ''' Read at call time from the public ratios, so it only has meaning after CalculateCodeCheck
    ''' has run.
    ''' </summary>
    ReadOnly Property IRmax() As Double
        Get
            Return Math.Max(Math.Max(IR_LTB, IR_PI), IR_WebShear)

        End Get
    End Property
    ''' <summary>
    ''' Grows with each AddCalcDetails call and is never cleared, so a second CalculateCodeCheck
    ''' appends its log after the first.
    ''' </summary>
    Private mCalcDetails As String = ""
    ReadOnly Property CalculationDetails As String
        Get
            Return mCalcDetails
        End Get
    End Property

    ''' <summary>
    ''' Declared without a type, so it holds a Char boxed as Object; &amp; still joins it as text.
    ''' </summary>
    Private mchrPhi = "Φ"c
    Private mchrGamma As String = "ɣ"
    Private mchrLambda As String = "λ"
    Private mchrOmega As String = "Ω"
    Private mchrBeta As String = "β"
    Private mchrSigma As String = "σ"
    Private mchrRho As String = "ρ"
    Private mchrChi As String = "χ"
    Private mchralpha As String = "α"
    Private mchrNeta As String = "η"
    Private mchrpsi As String = "Ψ"
    Private mchrtau As String = "τ"

    ''' <summary>
    ''' Every dimension comes from this object; Shape "I" or "[" selects the formulas, and "O" is
    ''' only singled out in the web buckling check.
    ''' </summary>
    WriteOnly Property Section As cSectionProperties
        Set(value As cSectionProperties)
            mS = value
        End Set
    End Property

    ''' <summary>
    ''' A zero length makes M_cr_LTB_F4 skip the buckling formula and return a large value instead.
    ''' </summary>
    WriteOnly Property Lb_LTB As Double
        Set(value As Double)
            mLb = value
        End Set
    End Property
    WriteOnly Property C1_LTB As Double
        Set(value As Double)
            mC1LTB = value
        End Set
    End Property
    ''' <summary>
    ''' The sign selects the load case: C2 &lt;= 0 is logged as stabilising, and a positive C2
    ''' raises the load-height term in Mcr and sets D = 1.2 in the channel route.
    ''' </summary>
    WriteOnly Property C2_LTB As Double
        Set(value As Double)
            mC2LTB = value
        End Set
    End Property
    WriteOnly Property Cmz As Double
        Set(value As Double)
            mCmz = value
        End Set
    End Property
    ''' <summary>
    ''' The value stored here is replaced with 1 whenever M_cr_LTB_F4 runs.
    ''' </summary>
    WriteOnly Property k_LTB As Double
        Set(value As Double)
            mkLTB = value
        End Set
    End Property
    WriteOnly Property Fy As Double
        Set(ByVal value As Double)
            mFy = value
            ' ε scales all class limits; fy = 355 gives ε = sqrt(235/355) ≈ 0.814.
            mEpsilon = Math.Sqrt(235.0 / mFy)
        End Set
    End Property

    ''' <summary>
    ''' The order matters: GetClassification fixes mWy and mWz, the plastic interaction stores
    ''' mMyRd, mMzRd and mMwRd, and the buckling routines then read those resistances.
    ''' </summary>
    Public Sub CalculateCodeCheck()

        GetClassification()

        'Iteration
        mThetaRad = mP0
        mThetaDeg = mThetaRad * 180 / PI
        ' The twisted section turns part of the major moment onto the minor axis; P0 = 0.01 rad
        ' with My.Ed = 200e6 Nmm gives Mz.Ed = 2e6 Nmm.
        mMzed = mThetaRad * Myed

        ' Both branches turn φ'' into a lateral flange moment: for I, half the minor inertia acts
        ' as one flange, with half the distance between flange centroids as lever; for a channel,
        ' E·Iw·φ'' is divided by that distance. Any other shape keeps its previous value, zero on
        ' a fresh object.
        Select Case mS.Shape
            Case "I"
                mMwed = -mEyoung * 0.5 * mS.Iminor * (mS.Depth - mS.Tflange) / 2 * mP2  'P705-11-10 :  (4.29)
            Case "["
                mMwed = -mEyoung * mS.Iwarping * mP2 / (mS.Depth - mS.Tflange)          'P705-11-10 :  (4.28)
        End Select

        Dim s = "Loading at x = " & Xdistance
        AddCalcDetails(s)
        s = "Vy.Ed = " & (Vyed / 1000).ToString("0.00")
        AddCalcDetails(s)
        s = "My.Ed = " & (Myed / 1000000).ToString("0.00")
        AddCalcDetails(s)
        s = "Mw.Ed = " & (MwEd / 1000000).ToString("0.00")
        AddCalcDetails(s)
        s = "Mz.Ed = " & (MzEd / 1000000).ToString("0.00")
        AddCalcDetails(s)
        s = ""
        AddCalcDetails(s)
        s = "Derivatives"
        AddCalcDetails(s)
        s = mchrPhi & "    = " & mP0.ToString("0.000+E000") & "  radians  = " & (mP0 * 180 / PI).ToString("0.0 deg")
        AddCalcDetails(s)
        s = mchrPhi & "'   = " & mP1.ToString("0.000+E000") & "  radians/mm" & " = " & (mP1 * 1000).ToString("0.000+E000") & "  rad./m"
        AddCalcDetails(s)
        s = mchrPhi & "''  = " & mP2.ToString("0.000+E000") & "  radians/mm^2" & " = " & (mP2 * 1000 * 1000).ToString("0.000+E000") & "  rad./m^2"
        AddCalcDetails(s)
        s = mchrPhi & "''' = " & mP3.ToString("0.000+E000") & "  radians/mm^3" & " = " & (mP3 * 1000 * 1000 * 1000).ToString("0.000+E000") & "  rad./m^3"
        AddCalcDetails(s)
        s = ""
        AddCalcDetails(s)

        ' Shear runs first and sets mVRd; the plastic interaction must come before the buckling
        ' branch, because Mb.Rd is scaled from mMyRd.
        C_6_2_6_Shear()

        P385_3_1_2_PlasticInteraction()

        ' Channels get their slenderness from the section-property route; every other shape goes
        ' through an explicit Mcr.
        If mS.Shape = "[" Then
            LTB_channel_P362()
        Else
            LTB_1993_6_Appx_A()
        End If

        mIR_max = Math.Max(IR_PI, IR_LTB)
        mIR_max = Math.Max(mIR_max, IR_WebShear)

    End Sub
    ''' <summary>
    ''' The web is checked as a part in bending against 72ε, 83ε and 124ε, and the flange as an
    ''' outstand against 9ε, 10ε and 14ε. Example: h = 400, tf = 12, r = 10, tw = 8 gives c = 356,
    ''' c/t = 44.5, which is class 1 at ε = 1.
    ''' </summary>
    Private Sub GetClassification()
        'Local buckling
        Dim L As Double
        ' web local buckling 
        L = (mS.Depth - 2 * mS.Tflange - 2 * mS.radius)
        Dim c As Double = L / mS.tweb

        If c <= 72 * mEpsilon Then
            mClassW = 1
        ElseIf c <= 83 * mEpsilon Then
            mClassW = 2
        ElseIf c <= 124 * mEpsilon Then
            mClassW = 3
        Else
            mClassW = 4
        End If

        ' flange local buckling
        Select Case mS.Shape
            Case "I"
                L = mS.Bflange / 2 - mS.tweb / 2 - mS.radius
            Case Else
                L = mS.Bflange - mS.tweb - mS.radius
        End Select
        Dim cf = L / mS.Tflange  ''P385-5.5.3-6.2.2(2) (Table 5.2-Sheet 1)

        If cf <= 9 * mEpsilon Then
            mClassF = 1
        ElseIf cf <= 10 * mEpsilon Then
            mClassF = 2
        ElseIf cf <= 14 * mEpsilon Then
            mClassF = 3
        Else
            mClassF = 4
        End If
        ' (c/t)overall ratio Overall section ratio
        If mClassF <= 2 And mClassW <= 2 Then
            mWy = mS.Wply
        Else
            mWy = mS.Wely
        End If
        If mClassF <= 2 Then
            mWz = mS.Wplz
        Else
            mWz = mS.Welz
        End If

        If mClassF = 4 Or mClassW = 4 Then
            mClass4Error = True
        End If


        Dim s = "Flange classification = " & mClassF
        AddCalcDetails(s)
        s = "Web classification    = " & mClassW
        AddCalcDetails(s)
        s = "Fy                    = " & mFy.ToString("0.00")
        AddCalcDetails(s)
        s = ""
        AddCalcDetails(s)
    End Sub
    Private Sub P385_3_1_2_PlasticInteraction()
        ' plastic moment resistance
        ' N.B. is not reduce for shear in P385
        mMyRd = mWy * mFy
        mMzRd = mWz * mFy

        Select Case mS.Shape            ' warping moment resistance
            Case "I"
                mMwRd = mMzRd / 2
            Case "["                    ' P101 (Procedures for Elastic FE and P362)
                mMwRd = (mS.Bflange ^ 2 * mS.Tflange / 4) * mFy    'P705 11-10.Commentry(4.1)
        End Select


        ' Squaring the major term means My.Ed/My.Rd = 0.6 adds only 0.36 to the sum.
        IR_PI_y = (Myed / mMyRd) ^ 2  'P385  3.1.2
        IR_PI_w = Math.Abs(mMwed) / mMwRd
        IR_PI_z = Math.Abs(mMzed) / mMzRd
        IR_PI = IR_PI_y + IR_PI_w + IR_PI_z

        Dim s = "P385 plastic interaction (3.1.2)"
        AddCalcDetails(s)
        s = "My.Rd  = " & (mMyRd / 1000000).ToString("0.00")
        AddCalcDetails(s)
        s = "Mw.Rd  = " & (mMwRd / 1000000).ToString("0.00")
        AddCalcDetails(s)
        s = "Mz.Rd  = " & (mMzRd / 1000000).ToString("0.00")
        AddCalcDetails(s)
        s = "IR_y   = (My.Ed / My.Rd) ^ 2 = " & IR_PI_y.ToString("0.00")
        AddCalcDetails(s)
        s = "IR_w   = mMw.Ed / mMw.Rd = " & IR_PI_w.ToString("0.00")
        AddCalcDetails(s)
        s = "IR_z   = mMz.Ed / mMz.Rd = " & IR_PI_z.ToString("0.00")
        AddCalcDetails(s)
        s = "Sum IR = " & IR_PI.ToString("0.00")
        AddCalcDetails(s)
        s = ""
        AddCalcDetails(s)
    End Sub

    ''' <summary>
    ''' Slenderness comes from the ratio of Lb to sqrt(Iz/A), scaled by λ1 = π·sqrt(E/fy) (about
    ''' 76.4 at fy = 355), then multiplied by 1/√C1, U, V, D and √βw. The result goes through the
    ''' rolled-section reduction curve. Mcr is then worked back from Wply·fy/λ² so that ka in
    ''' Apply_1993_6_AppxA can use it.
    ''' </summary>
    Private Sub LTB_channel_P362()
        'http://www.steel-insdag.org/TeachingMaterial/TedsDownload.aspx
        'TSD11 participants guide
        Dim lam = Math.Sqrt(mS.Iminor / mS.Area)
        Dim lambdaLTBprime = mLb / lam
        Dim lambda1 = PI * Math.Sqrt(mEyoung / mFy)
        Dim lambdaLTBbar = lambdaLTBprime / lambda1
        Dim betaW As Double = 1
        Dim U = fncU_buckle()
        ' V lowers slenderness as the ratio of Lb to sqrt(Iz/A), times tf/h, grows: the ratio
        ' inside is squared, scaled by 0.05, and the factor is raised to the power −0.25.
        Dim Vfac_1993_1_1_6_3_2_3 = 1 / (Math.Pow((1 + 0.05 * (lambdaLTBprime * mS.Tflange / mS.Depth) ^ 2), 0.25))
        Dim DFac As Double
        Dim DFacName As String
        If mC2LTB <= 0 Then
            DFac = 1
            DFacName = " (stabilising load)"
        Else
            DFac = 1.2
            DFacName = " (de-stabilising load)"
        End If
        Dim lambdaLT = 1 / Math.Sqrt(mC1LTB) * U * Vfac_1993_1_1_6_3_2_3 * DFac * lambdaLTBbar * Math.Sqrt(betaW) 'data sheet  - c1 factor omitted in P362 ???

        Dim betaLT = 0.75
        Dim lambdaLThat As Double = 0.4
        Dim alphaLT As Double = 0.76

        ' With α = 0.76, β = 0.75 and λ0 = 0.4, λ = 1.0 gives φ = 1.103 and χ = 0.560. Both caps
        ' below then leave that value unchanged, since 1/λ² = 1.
        Dim phiLT = 0.5 * (1 + alphaLT * (lambdaLT - lambdaLThat) + betaLT * lambdaLT ^ 2)
        Dim xLT = 1 / (phiLT + Math.Sqrt(phiLT ^ 2 - betaLT * lambdaLT ^ 2))
        xLT = Math.Min(xLT, 1)
        xLT = Math.Min(xLT, 1 / lambdaLT ^ 2)

        mMbRd = xLT * mMyRd

        mMcr = mS.Wply * mFy / (lambdaLT ^ 2)

        Dim s = "LTB SCI-P362, 8.2 Method 3 to get " & mchrLambda & "bar.LT then use 1993-1-1 6.3.2.3"
        AddCalcDetails(s)
        s = "C1   = " & mC1LTB.ToString("0.00")
        AddCalcDetails(s)
        s = "U    = " & U.ToString("0.00") & "         V = " & Vfac_1993_1_1_6_3_2_3.ToString("0.00") & "    D = " & DFac & DFacName
        AddCalcDetails(s)
        s = mchrBeta & ".w = " & betaW.ToString("0.00")
        AddCalcDetails(s)
        s = mchrLambda & ".bar.LT = " & lambdaLT.ToString("0.00")
        AddCalcDetails(s)
        s = "1993-1-1 6.3.2.3"
        AddCalcDetails(s)
        s = mchrBeta & "        = " & betaLT.ToString("0.00")
        AddCalcDetails(s)
        s = mchrLambda & ".LT,0 = " & lambdaLThat.ToString("0.00")
        AddCalcDetails(s)
        s = mchrPhi & ".LT = " & phiLT.ToString("0.00")
        AddCalcDetails(s)
        s = "X.LT = " & xLT.ToString("0.00")
        AddCalcDetails(s)
        s = "Mb.Rd = " & (mMbRd / 1000000).ToString("0.00")
        AddCalcDetails(s)
        s = "M.cr = " & (mMcr / 1000000).ToString("0.00")
        AddCalcDetails(s)

        Apply_1993_6_AppxA()
    End Sub

    ''' <summary>
    ''' U = sqrt(Wply·α/A)·(Iz/Iw)^0.25, where α = sqrt(1 − Iz/Iy); it needs a non-zero warping
    ''' constant and Iz below Iy to stay real.
    ''' </summary>
    Private Function fncU_buckle() As Double
        Dim alpha = Math.Sqrt(1 - mS.Iminor / mS.Imajor)
        Dim u = (mS.Wply * alpha / mS.Area) ^ 0.5 * (mS.Iminor / mS.Iwarping) ^ 0.25
        Return u
    End Function

    ''' <summary>
    ''' The imperfection factor comes from shape and h/b: for an I, up to 2 gives 0.34, up to 3.1
    ''' gives 0.49, and beyond that 0.76; channels always use 0.76. Slenderness uses Wply whatever
    ''' the class, while Mb.Rd scales mMyRd, which may be elastic.
    ''' </summary>
    Private Sub LTB_1993_6_Appx_A()
        'P357 Commentary and worked examples to en-1993-1-1 (2005)
        Dim defName As String
        If mC2LTB <= 0 Then
            defName = "(stabilising)"
        Else
            defName = "(de-stabilising)"
        End If

        ' CONSTANTS extracted from the data sheet
        Dim alphaLT As Double
        Dim alphaLT0 As Double
        Dim lambdaLT As Double, phiLT As Double, xLT As Double, xLT2 As Double, xLTfinal As Double
        Dim betaLT As Double

        Dim hend = mS.Depth / mS.Bflange

        Select Case mS.Shape
            Case "I"
                If hend <= 2 Then
                    alphaLT = 0.34      'curve a
                ElseIf hend <= 3.1 Then
                    alphaLT = 0.49      'curve b
                Else
                    alphaLT = 0.76
                End If

            Case "["
                alphaLT = 0.76      'curve c
        End Select
        ' alphaLT0 (lambda.LT,0) and betaLT feed the curve below: fabricated 0.2 and 1, rolled 0.4 and 0.75.
        If mS.Fabricated = True Then
            alphaLT0 = 0.2
            betaLT = 1
        Else
            alphaLT0 = 0.4
            betaLT = 0.75
        End If

        ' The buckling moment comes from M_cr_LTB_F4, which uses the C1, C2 and Lb set by the
        ' caller.
        mMcr = M_cr_LTB_F4()

        'Mb.Rd = xLT*MY.Rk/gammam1 [from x-x] Mb.Rd is factored (method 1)
        lambdaLT = Math.Sqrt(mS.Wply * mFy / mMcr)
        phiLT = 0.5 * (1 + alphaLT * (lambdaLT - 0.2) + Math.Pow(lambdaLT, 2))
        xLT = 1 / (phiLT + Math.Sqrt(phiLT ^ 2 - lambdaLT ^ 2))
        xLT = Math.Min(xLT, 1)

        lambdaLT = Math.Sqrt(mS.Wply * mFy / mMcr)
        phiLT = 0.5 * (1 + alphaLT * (lambdaLT - alphaLT0) + betaLT * Math.Pow(lambdaLT, 2))
        xLT2 = 1 / (phiLT + Math.Sqrt(phiLT ^ 2 - betaLT * lambdaLT ^ 2))

        xLT2 = Math.Min(xLT2, 1)
        xLT2 = Math.Min(xLT2, 1 / lambdaLT ^ 2)

        xLTfinal = xLT2
        '----------------------------
        mMbRd = xLTfinal * mMyRd
        Dim s = "LTB 1993-1-1 6.3.2.3"
        AddCalcDetails(s)
        s = "C1   = " & mC1LTB.ToString("0.00") & "   C2 = " & mC2LTB.ToString("0.00") & defName & "   Cmz = " & mCmz.ToString("0.00")
        AddCalcDetails(s)
        s = "M.cr = " & (mMcr / 1000000).ToString("0.00")
        AddCalcDetails(s)
        s = mchralpha & ".LT = " & alphaLT.ToString("0.00")
        AddCalcDetails(s)
        s = mchrLambda & ".bar.LT = " & lambdaLT.ToString("0.00")
        AddCalcDetails(s)
        s = mchrPhi & ".LT = " & phiLT.ToString("0.00")
        AddCalcDetails(s)
        s = "X.LT = " & xLTfinal.ToString("0.00")
        AddCalcDetails(s)
        s = "My.Rd = " & (mMyRd / 1000000).ToString("0.00")
        AddCalcDetails(s)
        s = "Mb.Rd = " & (mMbRd / 1000000).ToString("0.00")
        AddCalcDetails(s)
        s = "Mw.Rd = " & (mMwRd / 1000000).ToString("0.00")
        AddCalcDetails(s)

        Apply_1993_6_AppxA()

    End Sub

    ''' <summary>
    ''' Three terms are summed: My.Ed/Mb.Rd, Cmz·Mz.Ed/Mz.Rd and the warping ratio scaled by kw, kzw
    ''' and ka. ka = 1/(1 − My.Ed/Mcr) grows as My.Ed nears Mcr: a ratio of 0.5 doubles the warping
    ''' term, a ratio of exactly 1 gives infinity, and above 1 it turns negative.
    ''' </summary>
    Private Sub Apply_1993_6_AppxA()
        'Interaction 1993-1-1 6.3.2.3 (6.61)
        IR_LTB_y = Math.Abs(Myed) / mMbRd
        IR_LTB_z = mCmz * Math.Abs(mMzed) / mMzRd


        ' kw falls from 0.7 as warping use rises, and kzw falls from 1 as minor-axis use rises;
        ' for example, Mz.Ed/Mz.Rd = 0.3 gives kzw = 0.7.
        mkwLTB = 0.7 - 0.2 * Math.Abs(mMwed) / mMwRd     'EN 1993-6 Eq (A.2)
        mkzwLTB = 1 - Math.Abs(mMzed) / mMzRd          'EN 1993-6 Eq (A.3)
        mkaLTB = 1 / (1 - Math.Abs(Myed) / mMcr) 'EN 1993-6 Eq (A.4)
        IR_LTB_w = mkwLTB * mkzwLTB * mkaLTB * Math.Abs(mMwed) / mMwRd
        IR_LTB = IR_LTB_y + IR_LTB_z + IR_LTB_w


        Dim s = "1993-6 Appx A"
        AddCalcDetails(s)
        s = "Cmz   = " & mCmz.ToString("0.00")
        AddCalcDetails(s)
        s = "kw    = " & mkwLTB.ToString("0.00")
        AddCalcDetails(s)
        s = "kzw   = " & mkzwLTB.ToString("0.00")
        AddCalcDetails(s)
        s = "ka    = " & mkaLTB.ToString("0.00")
        AddCalcDetails(s)
        s = ""
        AddCalcDetails(s)
        s = "(A.1)"
        AddCalcDetails(s)
        s = "           My.Ed/Mb.Rk  = " & IR_LTB_y.ToString("0.00")
        AddCalcDetails(s)
        s = "      Cmz* Mz.Ed/Mz.Rk  = " & IR_LTB_z.ToString("0.00")
        AddCalcDetails(s)
        s = "kw*kzw*ka* Mw.Ed/Mw.Rd  = " & IR_LTB_w.ToString("0.00")
        AddCalcDetails(s)
        s = "          Sum IR (A.1)  = " & IR_LTB.ToString("0.00")
        AddCalcDetails(s)


    End Sub

    ''' <summary>
    ''' Mcr = C1·π²·E·Iz/(kL)² · [sqrt(Iw/Iz + (kL)²·G·It/(π²·E·Iz) + (C2·zg)²) − C2·zg], with k and
    ''' kw forced to 1 and the load height zg taken as h/2. The local MzRd holds this Mcr, not a
    ''' minor-axis resistance.
    ''' </summary>
    Private Function M_cr_LTB_F4() As Double
        'P323, P352  4.1 (4)  
        'Refer to data sheets for addition of torsional effects MzStLB
        mkLTB = 1
        Dim kwDash As Double = 1
        Dim bufferL As Double, buffer1 As Double, buffer2 As Double, buffer3 As Double, MzRd As Double
        Dim m_cr As Double

        Dim zg = mS.Depth / 2 '     y-y method cannot be used.    2 = zg in formula

        ' With no buckling length, a value 100 times My.Rd is returned, which keeps the
        ' slenderness near zero so χ caps at 1 and ka stays close to 1.
        If mLb = 0 Then
            MzRd = 100 * mMyRd 'This is silly but will ensure the Mcr calculation is not for LTB
        Else
            bufferL = mC1LTB * PI ^ 2 * mEyoung * mS.Iminor / ((mkLTB * mLb) ^ 2)
            m_cr = bufferL * Math.Sqrt((mS.Iwarping / mS.Iminor) + ((mLb ^ 2 * mG * mS.Jtorsion) / (PI ^ 2 * mEyoung * mS.Iminor)))
            buffer1 = mC1LTB * PI ^ 2 * mEyoung * mS.Iminor / ((mkLTB * mLb) ^ 2)
            buffer2 = (mkLTB / kwDash) ^ 2 * mS.Iwarping / mS.Iminor
            buffer3 = ((mkLTB * mLb) ^ 2 * mG * mS.Jtorsion) / (PI ^ 2 * mEyoung * mS.Iminor) + (mC2LTB * zg) ^ 2
            MzRd = buffer1 * ((buffer2 + buffer3) ^ 0.5 - mC2LTB * zg)
        End If

        Return MzRd
    End Function


    ''' <summary>
    ''' Vpl.Rd = Av·fy/√3, reduced by the web torsion stress. For I, the factor is sqrt(1 −
    ''' τt/(1.25·fy/√3)); channels also subtract the warping shear ratio. At fy = 355 the limit is
    ''' 256.2, so τt = 64 gives a factor of 0.866. A slender web then replaces V.Rd with the
    ''' buckling resistance.
    ''' </summary>
    Private Sub C_6_2_6_Shear()

        Dim s = "6.2.6 - Shear"
        AddCalcDetails(s)

        'NEW
        If mFy <= 460 Then
            mNeta = 1.2
        Else
            mNeta = 1
        End If

        'New procedure
        Dim Av = ShearAreaAv()

        mVPlRd = Av * (mFy / (Math.Sqrt(3) / mGammaM0))

        s = "Av = " & Av.ToString("0.00")
        AddCalcDetails(s)
        s = "Vpl.Rd = " & (mVPlRd / 1000).ToString("0.00")
        AddCalcDetails(s)

        'Torsion Shear
        s = "6.2.7 Torsion"
        AddCalcDetails(s)

        ' Torque is G·It·φ' and the web stress is G·tw·φ', both taken from the same twist gradient
        ' P1.
        mTed_StV = mG * mS.Jtorsion * mP1 'P705 11.10 (4.25)  Mt.Ed_StV = G.Jt.phi'

        mTt_StV = mG * mS.tweb * mP1 'P705 11.10 (4.27)  Tt.Ed_StV = G.tweb.phi'

        Dim fact As Double
        Select Case mS.Shape
            Case "I"
                fact = Math.Sqrt(1 - Math.Abs(mTt_StV) / (1.25 * mFy / (Math.Sqrt(3))))
            Case "["
                mTt_Warp = -mEyoung * mS.AISCtorsion_Sw2 * mP3 / mS.tweb      'P705 11.10 (4.30)      Mw.Ed = -E.Iw.phi'''
                fact = Math.Sqrt(1 - Math.Abs(mTt_StV) / (1.25 * mFy / Math.Sqrt(3))) - Math.Abs(mTt_Warp) / (mFy / Math.Sqrt(3))
        End Select

        ' The stresses enter as magnitudes, so the factor is at most 1 and V.Rd never exceeds Vpl.Rd.
        If fact < 1 Then
            mVRd = fact * mVPlRd
        Else
            mVRd = mVPlRd
        End If

        s = "Tt.Ed (kNm) = " & (mTed_StV / 1000000).ToString("0.00") & "       " &
             mchrtau & "t.Ed (MPa)= " & mTt_StV.ToString("0.00")
        AddCalcDetails(s)
        If mS.Shape = "[" Then
            s = "Tw.Ed (kNm) = " & (mMwed / 1000000).ToString("0.00") & "     " &
                 mchrtau & "w.Ed (MPa)= " & mTt_Warp.ToString("0.00")
            AddCalcDetails(s)
        End If
        s = "T.Ed (MPa) = " & (mTt_StV + mTt_Warp).ToString("0.00")
        AddCalcDetails(s)
        s = "Shear cap. reduction factor = " & fact.ToString("0.00")
        AddCalcDetails(s)
        s = "Vpl.T.Rd = " & (mVRd / 1000).ToString("0.00") & vbNewLine
        AddCalcDetails(s)
        If mS.Shape <> "O" Then

            Dim hw = mS.Depth - 2 * mS.Tflange

            Dim Ccheck_lim = hw / mS.tweb
            s = "Check web buckling to BS EN 1993-1-5"
            AddCalcDetails(s)
            s = "Vb.Rd = Vbw.Rd (assume flanges are fully utilized)"
            AddCalcDetails(s)
            Dim bufferLim = 72 * mEpsilon / mNeta

            ' Buckling is checked only when hw/tw exceeds 72ε/η; for example, hw = 900, tw = 8, ε
            ' = 0.814, η = 1.2 gives 112.5 against 48.8.
            If Ccheck_lim > bufferLim Then          ' 1993-1-5 5.1.(2)b   Check equation (5.1)  Shear buc
                Dim MethodA = mNeta * mFy * hw * mS.tweb / (Math.Sqrt(3) * mGammaM0)

                Dim kt As Double     'renames for web ,stiffener buckling
                Dim sigma_E As Double     'renames for web ,stiffener buckling
                kt = KtShear(mS.WebStiffenerCentres, hw)
                ' Continuing that example, σE = 190000·(8/900)² = 15.01 and unstiffened kt = 5.34,
                ' so λ̄w = 1.60 and χw = 0.83/1.60 = 0.519.
                sigma_E = 190000 * (mS.tweb / hw) ^ 2 'EN 1993-1-5 A.3(1)

                Dim lambda_bar_w = 0.76 * Math.Sqrt(mFy / (kt * sigma_E))   'EN 1993-1-5 5.3.(2)
                Dim chi_w As Double

                If mS.WebStiffenerCentres > 0 Then 'shear area vs NO further buckling shear area - applies to EN & ec3
                    'Eq (5.9) in EN 1993-1-5 gives separate factors depending on presence of stiffeners, separated at lambda_bar_w value of 1.08...
                    If lambda_bar_w < 0.83 / mNeta Then
                        chi_w = mNeta
                        'EN 1993-1-5 5.3 (3) Eq (5.5)
                    ElseIf lambda_bar_w < 1.08 Then
                        chi_w = 0.83 / lambda_bar_w
                        'EN 1993-1-5 5.3 (5) Eq (5.7)
                    Else
                        chi_w = 0.83 / lambda_bar_w
                        'EN 1993-1-1 5.3 (5) Eq (5.8)
                    End If
                Else 'No intermediate web stiffeners
                    If lambda_bar_w < 0.83 / mNeta Then
                        chi_w = mNeta
                    Else
                        chi_w = 0.83 / lambda_bar_w
                    End If
                End If
                s = "EN 1993-1-5, Annex A, (ktsl=0)   " & "kt = " & Format(kt, "0.00") & "     " & mchrSigma & "E = " & Format(sigma_E, "0.00")
                AddCalcDetails(s)

                s = "EN 1993-1-5 5.3(3) (5.3).   " & mchrLambda & "bar_w = " & Format(lambda_bar_w, "0.00") & "     Xw = " & Format(chi_w, "0.00")
                AddCalcDetails(s)

                ' Taking the smaller of χw and η keeps the result within the η·fy/√3 plateau; the
                ' resulting value overwrites the torsion-reduced V.Rd.
                Dim buffer_20 As Double = Math.Min(chi_w, mNeta) * mFy * Av / (Math.Sqrt(3) * mGammaM1)  '1993-1-5 5.2 (1)  Vbw.rd

                mVRd = buffer_20
            Else
                s = "web hw/t = " & Format(Ccheck_lim, "0.0") & "< hw/t lim = " & Format(bufferLim, "0.00") & "  Check not required."
                AddCalcDetails(s)
            End If
        Else
            'Circular has no web!
        End If


        ' Uses the magnitude of the shear, so the sign of Vyed does not matter.
        IR_WebShear = Math.Abs(Vyed) / mVRd
        s = " V.Ed/Vc.Rd = " & Format(IR_WebShear, "0.00")
        AddCalcDetails(s)
        s = ""
        AddCalcDetails(s)

    End Sub

    ''' <summary>
    ''' A is the stiffener spacing: a/hw ≥ 1 gives 5.34 + 4(hw/a)², closer spacing gives 4 +
    ''' 5.34(hw/a)², and A ≤ 0 means an unstiffened web with 5.34. A = hw gives 9.34. Neither
    ''' argument is changed despite ByRef.
    ''' </summary>
    Private Function KtShear(ByRef A As Double, ByRef hw As Double) As Double   'EN1993-1-5 A.3(1)
        Dim kt As Double
        If A > 0 Then
            If A / hw >= 1 Then
                kt = 5.34 + 4 * (hw / A) ^ 2
            Else
                kt = 4 + 5.34 * (hw / A) ^ 2
            End If
        Else
            kt = 5.34
        End If
        Return kt

    End Function
    Private Function ShearAreaAv() As Double
        Dim Av As Double
        Dim hEnds = mS.Depth
        Dim hw = mS.Depth - 2 * mS.Tflange
        Select Case mS.Shape
            Case "I"
                If Not mS.Fabricated Then 'Rolled section P385 N.B.not P303 whichis more complex) ???  Now using Green book.
                    Av = mS.Area - (2 * mS.Bflange * mS.Tflange) + (mS.tweb + 2 * mS.radius) * mS.Tflange ' EN 10025 Table 13 or EN 10210-2 Table 3.3
                    Av = Math.Max(Av, mNeta * hw * mS.tweb)
                Else
                    Av = mNeta * hw * mS.tweb
                End If
            Case "["
                If Not mS.Fabricated Then   'P254 Table 6.11  V.pl.uy-uy.pl (hs = hw) 
                    Av = mS.Area - (2 * mS.Bflange * mS.Tflange) + (mS.tweb + 1 * mS.radius) * mS.Tflange 'V.pl.a-a 
                Else    'P254 Table 6.11
                    Av = hw * mS.tweb
                End If
            Case Else

                MsgBox("Fall through in calculating shear area")
        End Select
        Return Av
    End Function
    ''' <summary>
    ''' Every entry ends with a newline, so an empty string adds a blank separator line.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails = mCalcDetails & s & vbNewLine
    End Sub
End Class
