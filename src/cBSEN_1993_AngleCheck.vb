' Checks a single angle member against BS EN 1993-1-1 under axial load, biaxial bending and shear,
' and builds a text report of every step. Callers set the section, material strengths, design
' actions, buckling lengths and joint data through write-only properties, call CodeCheck, then
' read resistances and utilisation ratios through read-only properties. CodeCheck first classifies
' the section, lowering fy when it would be class 4. It then resolves the moments onto the
' principal u-v axes and finds leg-tip stresses. Next it runs the axial, bending, shear and
' lateral-torsional checks in a fixed order, and a summary adds the governing ratios. The checks
' share fields: mFy_red from classification feeds most resistances, the signed tip stresses feed
' the BS 5950 Appendix B lateral-torsional step, and its mMcr feeds clause 6.3.2.
Option Explicit On

Public Class cBSEN_1993_AngleCheck


    ''' <summary>
    ''' Section geometry and properties read by every check; must be set through AngleSection before
    ''' CodeCheck.
    ''' </summary>
    Private mS As cSectionAngle
    ''' <summary>
    ''' Design yield strength as supplied; classification, shear and tension use it directly, while
    ''' compression, bending and buckling use mFy_red.
    ''' </summary>
    Private mFy As Double
    Private mFu As Double
    ''' <summary>
    ''' Yield strength used for compression, bending and buckling: equal to mFy unless
    ''' classification lowered it for a class 4 section.
    ''' </summary>
    Private mFy_red As Double
    ''' <summary>
    ''' Set by classification so callers can tell that the reported class 3 came from a lowered fy.
    ''' </summary>
    Private mFyIsChangedClass4 As Boolean = False
    ''' <summary>
    ''' Shear-reduced yield strengths written by c6_2_10_Bending_and_shear_NU_yet.
    ''' </summary>
    Private mFy_Shear_Y As Double
    Private mFy_Shear_z As Double

    ''' <summary>
    ''' Young's modulus in MPa, the stress unit the report uses for pb.
    ''' </summary>
    Private mEyoung As Double = 210000
    ''' <summary>
    ''' Applied axial force in kN; a negative value selects the tension path, zero or positive the
    ''' compression path.
    ''' </summary>
    Private mN_Ed As Double
    Private mMyy_Ed As Double
    Private mMzz_Ed As Double
    Private mFv_Y_Ed As Double
    Private mFv_Z_Ed As Double
    ''' <summary>
    ''' Moments resolved onto the principal u-u and v-v axes; signed until GetSectionStresses has
    ''' run, then replaced by their absolute values.
    ''' </summary>
    Private mMuu_Ed As Double
    Private mMvv_Ed As Double
    ''' <summary>
    ''' Buckling lengths in mm; a zero mLc_VV skips the lateral-torsional buckling check.
    ''' </summary>
    Private mLc_YY As Double
    Private mLc_ZZ As Double
    Private mLc_VV As Double
    ''' <summary>
    ''' When True, compression buckling uses the Annex BB.1.2 effective slenderness about all three
    ''' axes instead of the v-v axis alone.
    ''' </summary>
    Private mIsAnnexBB As Boolean = False

    ''' <summary>
    ''' Bolted-joint data for net-section tension; read only when mJointIsBolted is True and the
    ''' member is in tension.
    ''' </summary>
    Private mJoint_Bolt_number As Integer
    Private mJoint_e2 As Double
    Private mJoint_d0 As Double
    Private mJoint_pitch As Double
    Private mJointIsBolted As Boolean

    ''' <summary>
    ''' Result of c5_6_Classification; class 4 sections are reported as class 3 with a lowered fy,
    ''' so this holds 3 after CodeCheck.
    ''' </summary>
    Private mSectionClassification As Integer
    ''' <summary>
    ''' γM0 divides the cross-section and flexural buckling resistances; γM1 divides only the
    ''' lateral-torsional buckling resistance.
    ''' </summary>
    Private mGammaM0 As Double = 1
    Private mGammaM1 As Double = 1
    ''' <summary>
    ''' γM2 applies only to the bolted net-section tension resistance.
    ''' </summary>
    Private mGammaM2 As Double = 1.25

    Private mcolMessages As Collection
    ''' <summary>
    ''' Report text built up by AddCalcDetails, one line per call.
    ''' </summary>
    Private mCalcDetails As String

    ''' <summary>
    ''' Resistances in N and N·mm, set by the check methods; the public properties convert them to
    ''' kN and kNm.
    ''' </summary>
    Private mNtRd As Double
    Private mNcRd As Double
    Private mNbRd As Double
    Private mMel_uuRd As Double
    Private mMel_vvRd As Double
    Private mMbuuRd As Double
    ''' <summary>
    ''' Lateral-torsional buckling moment from BS5950_B_2_LTB in N·mm.
    ''' </summary>
    Private mMcr As Double
    Private mVplRd_Y As Double
    Private mVplRd_z As Double


    'Stresses for points 1 & 2 (+ve compression)
    Private mfax As Double
    ''' <summary>
    ''' Combined stresses at leg tips 1 and 2; their signs decide the sign of the monosymmetry index
    ''' in BS5950_B_2_LTB.
    ''' </summary>
    Private mf_1 As Double
    Private mf_2 As Double

    'Coordinates of points 1,2 & 3 on the principal axes
    Private mcoord1u As Double
    Private mcoord1v As Double
    Private mcoord2u As Double
    Private mcoord2v As Double
    Private mcoord3u As Double
    Private mcoord3v As Double

    ''' <summary>
    ''' Utilisation ratios (design action over resistance) for each clause; a value above 1 means
    ''' the action exceeds the resistance.
    ''' </summary>
    Private mIR_6_5 As Double 'Tension
    Private mIR_6_9 As Double 'Compression
    Private mIR_6_12_uu As Double 'Bending about u-u
    Private mIR_6_12_vv As Double 'Bending about v-v
    Private mIR_6_17_Y As Double 'Shear (Y)
    Private mIR_6_17_Z As Double 'Shear (Z)
    Private mIR_6_46 As Double
    Private mIR_6_54 As Double

    ''' <summary>
    ''' Terms of the summary interaction sum: the governing axial, u-u and v-v ratios.
    ''' </summary>
    Private mIRtermN As Double
    Private mIRtermMu As Double
    Private mIRtermMv As Double

    ''' <summary>
    ''' Converts N to kN; mcvM converts N·mm to kNm.
    ''' </summary>
    Private mcvF As Double = 0.001
    Private mcvM As Double = 0.000001

    ''' <summary>
    ''' Symbol characters used as labels in the report text.
    ''' </summary>
    Dim mchrLambda As String = ChrW(955)
    Dim mchrPsiU As String = ChrW(936)
    Dim mchrPsi As String = ChrW(968)
    Dim mchrPhi As String = ChrW(934)
    Dim mchrChi As String = ChrW(935)
    Dim mchrAlpha As String = ChrW(945)
    Dim mchrBeta As String = ChrW(946)
    Dim mchrNeta As String = ChrW(414)
    Dim mchrTheta As String = ChrW(415)
    Dim mchrNu As String = ChrW(957)

    '====================================================================================================================   

    'PROPERTIES

    '====================================================================================================================   
    Public WriteOnly Property AngleSection As Object
        Set(value As Object)
            ' The Object passed in is converted to cSectionAngle when it is assigned.
            mS = value
        End Set
    End Property

    Public WriteOnly Property Fy() As Double
        Set(value As Double)
            mFy = value
        End Set
    End Property

    ''' <summary>
    ''' Ultimate strength, used only for the bolted net-section tension resistance.
    ''' </summary>
    Public WriteOnly Property Fu() As Double
        Set(value As Double)
            mFu = value
        End Set
    End Property
    Public WriteOnly Property N_Ed() As Double
        Set(value As Double)
            mN_Ed = value
        End Set
    End Property

    Public WriteOnly Property Myy_Ed() As Double
        Set(value As Double)
            mMyy_Ed = value
        End Set
    End Property
    Public WriteOnly Property Mzz_Ed() As Double
        Set(value As Double)
            mMzz_Ed = value
        End Set
    End Property
    Public WriteOnly Property Fv_Y_Ed() As Double
        Set(value As Double)
            mFv_Y_Ed = value
        End Set
    End Property
    Public WriteOnly Property Fv_Z_Ed() As Double
        Set(value As Double)
            mFv_Z_Ed = value
        End Set
    End Property
    Public WriteOnly Property lcYY() As Double
        Set(value As Double)
            mLc_YY = value
        End Set
    End Property
    Public WriteOnly Property lcZZ() As Double
        Set(value As Double)
            mLc_ZZ = value
        End Set
    End Property
    Public WriteOnly Property lcVV() As Double
        Set(value As Double)
            mLc_VV = value
        End Set
    End Property
    Public WriteOnly Property IsAnnexBB() As Boolean
        Set(value As Boolean)
            mIsAnnexBB = value
        End Set
    End Property
    Public WriteOnly Property Joint_Bolt_number() As Integer
        Set(value As Integer)
            mJoint_Bolt_number = value
        End Set
    End Property
    Public WriteOnly Property Joint_e2() As Double
        Set(value As Double)

            ' Stored in a Double field, so fractional millimetres are kept.
            mJoint_e2 = value
        End Set
    End Property
    Public WriteOnly Property Joint_pitch() As Double
        Set(value As Double)

            ' Stored unrounded, as for Joint_e2.
            mJoint_pitch = value
        End Set
    End Property
    Public WriteOnly Property Joint_d0() As Double
        Set(value As Double)

            ' Stored unrounded, as for Joint_e2.
            mJoint_d0 = value
        End Set
    End Property

    Public WriteOnly Property IsBolted() As Boolean
        Set(value As Boolean)
            mJointIsBolted = value
        End Set
    End Property

    '---------------

    Public ReadOnly Property SectionClassification As Integer

        Get
            SectionClassification = mSectionClassification
        End Get

    End Property

    Public ReadOnly Property FyIsChangedClass4() As Boolean
        Get
            Return mFyIsChangedClass4
        End Get
    End Property

    ''' <summary>
    ''' Equal to Fy unless the section was class 4; only meaningful after CodeCheck.
    ''' </summary>
    Public ReadOnly Property Fy_reduced() As Double
        Get
            Fy_reduced = mFy_red
        End Get
    End Property

    ''' <summary>
    ''' Resolved u-u moment in kNm; after CodeCheck this is its magnitude, because the sign is
    ''' dropped once the tip stresses are computed.
    ''' </summary>
    Public ReadOnly Property Muu_Ed() As Double
        Get

            Return mMuu_Ed

        End Get
    End Property
    Public ReadOnly Property Mvv_Ed() As Double
        Get

            Return mMvv_Ed

        End Get
    End Property

    ''' <summary>
    ''' Set only when CodeCheck takes the tension path; otherwise it keeps its earlier value, zero
    ''' on a new object.
    ''' </summary>
    Public ReadOnly Property NtRd_kN() As Double
        Get
            Return mNtRd * mcvF

        End Get
    End Property
    Public ReadOnly Property NcRd_kN() As Double
        Get
            Return mNcRd * mcvF

        End Get
    End Property
    Public ReadOnly Property NbRd_kN() As Double
        Get
            Return mNbRd * mcvF

        End Get
    End Property
    ''' <summary>
    ''' Moment resistances are held in N·mm; mcvM converts them to kNm.
    ''' </summary>
    Public ReadOnly Property Mel_uu_Rd_kNm() As Double
        Get

            Return mMel_uuRd * mcvM

        End Get
    End Property
    Public ReadOnly Property Mel_vv_Rd_kNm() As Double
        Get

            Return mMel_vvRd * mcvM

        End Get
    End Property

    Public ReadOnly Property MbuuRd_kNm() As Double
        Get

            Return mMbuuRd * mcvM

        End Get
    End Property
    Public ReadOnly Property Mcr_kNm() As Double
        Get
            Return mMcr * mcvM

        End Get
    End Property

    Public ReadOnly Property Vpl_Rd_Y_kN() As Double
        Get
            Return mVplRd_Y * mcvF

        End Get
    End Property
    Public ReadOnly Property Vpl_Rd_Z_kN() As Double
        Get
            Return mVplRd_z * mcvF

        End Get
    End Property

    Public ReadOnly Property IR_6_5() As Double
        Get
            Return mIR_6_5
        End Get
    End Property
    Public ReadOnly Property IR_6_9() As Double
        Get
            Return mIR_6_9
        End Get
    End Property
    Public ReadOnly Property IR_6_12_uu() As Double
        Get
            Return mIR_6_12_uu
        End Get
    End Property
    Public ReadOnly Property IR_6_12_vv() As Double
        Get
            Return mIR_6_12_vv
        End Get
    End Property
    Public ReadOnly Property IR_6_46() As Double
        Get
            Return mIR_6_46
        End Get
    End Property
    Public ReadOnly Property IR_6_54() As Double
        Get
            Return mIR_6_54
        End Get
    End Property
    Public ReadOnly Property IR_6_17_Y() As Double
        Get
            Return mIR_6_17_Y
        End Get
    End Property
    Public ReadOnly Property IR_6_17_Z() As Double
        Get
            Return mIR_6_17_Z
        End Get
    End Property
    ''' <summary>
    ''' Set by CodeChecksSummary as the terms of the interaction sum.
    ''' </summary>
    Public ReadOnly Property IRtermN() As Double
        Get
            Return mIRtermN
        End Get
    End Property
    Public ReadOnly Property IRtermMu() As Double
        Get
            Return mIRtermMu
        End Get
    End Property
    Public ReadOnly Property IRtermMv() As Double
        Get
            Return mIRtermMv
        End Get
    End Property

    Public ReadOnly Property MessagesCollection As Collection
        Get
            Return mcolMessages
        End Get
    End Property
    ''' <summary>
    ''' Full step-by-step report; it grows with each CodeCheck call because AddCalcDetails only
    ''' appends.
    ''' </summary>
    Public ReadOnly Property CalculationDetails() As String
        Get
            Return mCalcDetails
        End Get
    End Property

    '====================================================================================================================   

    'PUBLIC PROCEDURES

    '====================================================================================================================     

    Public Sub CodeCheck()

        ' BS EN 1993 1-1 2005

        Dim theta As Double

        'Section classification - output as basic number 1, 2, 3 or 4

        mSectionClassification = c5_6_Classification()

        'Get reduced Fy if class 4 - this is then used instead of original value

        Dim str As String
        ' Classification has already run, so mFy_red and mFyIsChangedClass4 are set before this
        ' part of the report reads them.
        str = "Section: " & mS.ID
        AddCalcDetails(str)
        If mFyIsChangedClass4 = True Then
            str = "The section is class 4 for the designated Fy."
            AddCalcDetails(str)
            str = "To design as a class 3 section the Fy to be used has been reduced."
            AddCalcDetails(str)
            str = "Fy for class 3 = " & mFy_red.ToString("#.00")
            AddCalcDetails(str)
        Else
            str = " Section classification = " & mSectionClassification
            AddCalcDetails(str)
            str = " Fy = " & mFy
            AddCalcDetails(str)
        End If

        'Get resolved moments 
        theta = mS.theta

        ' Rotates the y-z moments onto the principal u-v axes by the section angle θ. Example: Myy
        ' = 10 kNm, Mzz = 0 and θ = 0.785 rad give Muu = 7.07 and Mvv = -7.07.
        mMuu_Ed = mMyy_Ed * Math.Cos(theta) + mMzz_Ed * Math.Sin(theta)
        mMvv_Ed = -mMyy_Ed * Math.Sin(theta) + mMzz_Ed * Math.Cos(theta)

        str = vbCrLf & "Applied loads kN, kNm"
        AddCalcDetails(str)
        str = " N.Ed = " & Format(mN_Ed, "#,##0.00")
        AddCalcDetails(str)
        str = " Myy.Ed = " & Format(mMyy_Ed, "#,##0.00")
        AddCalcDetails(str)
        str = " Mzz.Ed = " & Format(mMzz_Ed, "#,##0.00")
        AddCalcDetails(str)
        str = " Vy .Ed = " & Format(mFv_Y_Ed, "#,##0.00")
        AddCalcDetails(str)
        str = " Vz .Ed = " & Format(mFv_Z_Ed, "#,##0.00")
        AddCalcDetails(str)
        str = "Resolved moments"
        AddCalcDetails(str)
        str = mchrAlpha & " = " & mS.theta.ToString("0.00") & " rad  =  " & (mS.theta * 180 / Math.PI).ToString("0.00") & " deg"
        AddCalcDetails(str)
        str = " Mu-u.Ed = " & Format(mMuu_Ed, "#,##0.00")
        AddCalcDetails(str)
        str = " Mv-v.Ed = " & Format(mMvv_Ed, "#,##0.00")
        AddCalcDetails(str)

        str = vbCrLf & "Column buckling lengths mm"
        AddCalcDetails(str)
        str = " Lc vv = " & Format(mLc_VV, "#,##0.00")
        AddCalcDetails(str)
        str = " Lc yy = " & Format(mLc_YY, "#,##0.00")
        AddCalcDetails(str)
        str = " Lc zz = " & Format(mLc_ZZ, "#,##0.00")
        AddCalcDetails(str)


        ' Must run while Muu and Mvv still carry their signs; the tip stresses it stores decide
        ' which leg is in compression for the lateral-torsional check.
        GetSectionStresses()

        ' From here on every check works with moment magnitudes only.
        mMuu_Ed = Math.Abs(mMuu_Ed)
        mMvv_Ed = Math.Abs(mMvv_Ed)

        'Tension or compression with buckling
        If (mN_Ed < 0) Then
            ' An N_Ed of exactly zero takes the compression branch, giving zero ratios for 6.9 and
            ' 6.46.
            c6_2_3_Tension()
        Else
            c6_2_4_Compression()
            c6_3_1_CompressionBuckling()
        End If

        'Moment and shear resistance

        c6_2_5_Moment()
        ' Bending and shear run for both axial cases.
        c6_2_6_Shear()

        'Lateral torsional buckling

        If (mLc_VV = 0) Or (mMuu_Ed = 0 And mMvv_Ed = 0) Then
            ' With no v-v length or no moment there is no lateral-torsional ratio, so 6.54 is zero
            ' and the summary's u-u term falls back to 6.12.
            str = "LTB check. Lvv = 0  or no moments applied. No check required"
            AddCalcDetails(str)
            mIR_6_54 = 0
        Else
            ' BS5950_B_2_LTB must run first because it sets mMcr, which c6_3_2_LTB_check divides
            ' by. When this branch is skipped, mIR_6_54 is set to 0.
            BS5950_B_2_LTB()
            c6_3_2_LTB_check()
        End If

        ' Combines the ratios set above; it must come last because it reads every mIR field.
        CodeChecksSummary()

    End Sub
    ''' <summary>
    ''' Reports each clause ratio and a linear interaction sum: the axial term, plus the larger of
    ''' the cross-section and lateral-torsional u-u ratios, plus the v-v ratio. Example: compression
    ''' 0.40, u-u 0.30 and v-v 0.10 give 0.80.
    ''' </summary>
    Private Sub CodeChecksSummary()
        Dim str1 As String
        Dim d As Double

        Dim str As String = vbCrLf & "Summary of code checks"
        AddCalcDetails(str)

        If mN_Ed < 0 Then
            str = "6.2.3 Tension      (6.5)  = " & mIR_6_5.ToString("0.00")
            AddCalcDetails(str)
        Else
            str = "6.2.4 Compression  (6.9)  = " & mIR_6_9.ToString("0.00")
            AddCalcDetails(str)
        End If

        str = "6.2.5 Bending u-u       6.12) = " & mIR_6_12_uu.ToString("0.00")
        AddCalcDetails(str)

        str = "6.2.5 Bending v-v      (6.12) = " & mIR_6_12_vv.ToString("0.00")
        AddCalcDetails(str)
        str = "6.2.6 Shear (Y)         (6.17) = " & mIR_6_17_Y.ToString("0.00")
        AddCalcDetails(str)
        str = "6.2.6 Shear (Z)         (6.17) = " & mIR_6_17_Z.ToString("0.00")
        AddCalcDetails(str)
        str = "6.3.1.1 Col buckle     (6.46) = " & mIR_6_46.ToString("0.00")
        AddCalcDetails(str)
        str = "6.3.2.1 LTB  u-u       (6.54) = " & mIR_6_54.ToString("0.00")
        AddCalcDetails(str)
        str = " "
        AddCalcDetails(str)
        str = "6.2 Resistance of cross-sections"
        AddCalcDetails(str)
        str = "6.2.1 General (7)"
        AddCalcDetails(str)
        str = "N.Ed/N.Rd + Mu.Ed/Mu.Rd + Mv.Ed/Mv.Rd"
        AddCalcDetails(str)
        If mN_Ed < 0 Then
            mIRtermN = mIR_6_5
            str1 = "     " & mIRtermN.ToString("0.00")
            d = mIRtermN
        Else
            ' With γM0 = 1 and χ capped at 1, Nb.Rd cannot exceed Nc.Rd, so 6.46 is at least 6.9;
            ' the Max still takes the larger of the two.
            mIRtermN = Math.Max(mIR_6_9, mIR_6_46)
            str1 = "     " & mIRtermN.ToString("0.00")
            d = mIRtermN
        End If
        ' The lateral-torsional ratio replaces the cross-section u-u ratio only when it is larger.
        mIRtermMu = Math.Max(mIR_6_12_uu, mIR_6_54)
        str1 = str1 & "          " & mIRtermMu.ToString("0.00")
        d = d + mIRtermMu
        str1 = str1 & "          " & mIR_6_12_vv.ToString("0.00")
        mIRtermMv = mIR_6_12_vv
        d = d + mIRtermMv
        str = str1 & "       = " & d.ToString("0.00")
        AddCalcDetails(str)
    End Sub


    ''' <summary>
    ''' Computes the combined elastic stress at leg tips 1 and 2 from the axial force and the signed
    ''' principal moments, with compression positive, and stores them in mf_1 and mf_2 for
    ''' BS5950_B_2_LTB. It also copies the tip coordinates into fields for the report.
    ''' </summary>
    Private Sub GetSectionStresses()

        'Stresses at points 1 & 2 from the axial load and the bending about u-u and v-v

        Dim cv As Double = 1000
        ' cv converts kN to N and cu converts kNm to N·mm, so the stresses come out in N/mm² when
        ' area and moduli are in mm² and mm³.
        Dim cu As Double = 1000000

        Dim str As String
        'Output section moduli

        str = vbCrLf & "Section stresses"
        AddCalcDetails(str)
        str = "W.el.uu.1 = " & mS.EC_Wel_uu1.ToString("#,0") & _
            "    W.el.uu.2 = " & mS.EC_Wel_uu2.ToString("#0") & _
              "    W.el.uu.3 = " & mS.EC_Wel_uu3.ToString("#0")
            
        AddCalcDetails(str)
        str = "W.el.vv.1 = " & mS.EC_Wel_vv1.ToString("#,0") & _
            "    W.el.vv.2 = " & mS.EC_Wel_vv2.ToString("#0") & _
               "    W.el.vv.3 = " & mS.EC_Wel_vv3.ToString("#0")
        AddCalcDetails(str)

        'Coordinates of points 1, 2, 3 on the u & v axes

        mcoord1u = mS.c_uu1
        ' Tip 3 coordinates are only reported; the stresses below use tips 1 and 2.
        mcoord1v = mS.c_vv1
        mcoord2u = mS.c_uu2
        mcoord2v = mS.c_vv2
        mcoord3u = mS.c_uu3
        mcoord3v = mS.c_vv3

        str = "u,v coords of tips"
        AddCalcDetails(str)
        str = "1u = " & mcoord1u.ToString("0.0") & "    1v = " & mcoord1v.ToString("0.0")

        AddCalcDetails(str)
        str = "2u = " & mcoord2u.ToString("0.0") & "    2v = " & mcoord2v.ToString("0.0")

        AddCalcDetails(str)
        str = "3u = " & mcoord3u.ToString("0.0") & "    3v = " & mcoord3v.ToString("0.0")
        AddCalcDetails(str)

        'Stresses at respective points (+ve compression)
        Dim f_axial As Double
        Dim f_bu1 As Double
        Dim f_bu2 As Double
        Dim f_bv1 As Double
        Dim f_bv2 As Double

        f_axial = mN_Ed * cv / mS.Area
        ' These must use the still-signed resolved moments; the signed moduli place each point on
        ' the correct side of each axis.
        f_bu1 = -mMuu_Ed * cu / mS.EC_Wel_uu1
        f_bu2 = -mMuu_Ed * cu / mS.EC_Wel_uu2
        f_bv1 = -mMvv_Ed * cu / mS.EC_Wel_vv1
        f_bv2 = -mMvv_Ed * cu / mS.EC_Wel_vv2

        ' Example: 100 kN on 1,900 mm² gives 52.6; adding -80 from u-u and +20 from v-v at tip 1
        ' gives f.1 = -7.4, so tip 1 is in tension.
        mf_1 = f_axial + f_bu1 + f_bv1
        mf_2 = f_axial + f_bu2 + f_bv2

        'Output for calculation detail

        str = vbCrLf & "Stresses at points 1 and 2 using Ed loads. Tension is -ve"
        AddCalcDetails(str)
        str = "to determine if long leg is in compression for use in BS5950 Appendix B "
        AddCalcDetails(str)
        str = " Axial stress = " & f_axial.ToString("0.00")
        AddCalcDetails(str)
        str = " fbu.1 = " & f_bu1.ToString("0.00") & "   fbu.2 = " & f_bu2.ToString("0.00")
        AddCalcDetails(str)
        str = " fbv.1 = " & f_bv1.ToString("0.00") & "   fbv.2 = " & f_bv2.ToString("0.00")
        AddCalcDetails(str)
        str = "Sum bending and axial"
        AddCalcDetails(str)
        str = " f.1 = " & mf_1.ToString("0.00") & "   f.2 = " & mf_2.ToString("0.00")
        AddCalcDetails(str)


    End Sub

    '====================================================================================================================   

    'PRIVATE PROCEDURES

    '====================================================================================================================   

    Private Function c5_6_Classification()

        ' BS EN 1993 1-1 2005
        ' Angles assessed as outstand elements

        Dim plateEps As Double

        Dim p As Double  'ratio limit
        Dim pC As Double  'ratio checked
        Dim d, t As Double

        ' ε = sqrt(235/fy); for example fy = 355 gives ε = 0.814, so the limits are 15ε = 12.2 and
        ' 11.5ε = 9.36.
        plateEps = Math.Sqrt(235 / mFy)

        d = mS.Depth - mS.thickness
        t = d / mS.thickness

        ' Reset before testing, so a later CodeCheck on the same object does not keep a reduction
        ' from an earlier run.
        mFy_red = mFy
        mFyIsChangedClass4 = False

        ' Both outstand limits must hold for class 3: h/t and (h+b)/2t. Example with fy = 355: a
        ' 100×100×10 angle has h/t = 10 ≤ 12.2 but (h+b)/2t = 10 > 9.36, so it is class 4.
        If mS.Depth / mS.thickness <= 15 * plateEps And _
           (mS.Depth + mS.Breadth) / (2.0F * mS.thickness) <= 11.5 * plateEps Then
            c5_6_Classification = 3
        Else
            ' A class 4 section is not designed as class 4: fy is lowered until both limits are
            ' just met, and the section is then treated as class 3.
            c5_6_Classification = 4
            mFy_red = AdjustFy_Class4to3()
            mFyIsChangedClass4 = True
            c5_6_Classification = 3
        End If

    End Function

    ''' <summary>
    ''' Finds the yield strength at which each slenderness ratio sits exactly on its class 3 limit,
    ''' from ratio = limit·sqrt(235/fy), and takes the lower. For the 100×100×10 example,
    ''' 235×(15/10)² = 528.75 and 235×(11.5/10)² = 310.8, so fy.red = 310.8. At least one limit
    ''' failed, so the minimum always lies below the original fy.
    ''' </summary>
    Private Function AdjustFy_Class4to3() As Double

        'GET ADJUSTED FYRED IF CLASS 4

        Dim FYRed As Double
        Dim p As Double  'ratio limit
        Dim pC As Double  'ratio checked
        Dim d, t As Double
        Dim FyRed_1 As Double
        Dim FyRed_2 As Double

        p = 15
        pC = mS.Depth / mS.thickness
        FyRed_1 = 235 * (p / pC) ^ 2

        p = 11.5
        pC = (mS.Depth + mS.Breadth) / (2.0F * mS.thickness)
        FyRed_2 = 235 * (p / pC) ^ 2

        FyRed = Math.Min(FyRed_1, FyRed_2)
        Return FyRed

    End Function

    ''' <summary>
    ''' Sets the tension resistance Nt.Rd and ratio 6.5. A welded end uses the gross resistance
    ''' A·fy/γM0; a bolted end uses the lower of that and a net-section resistance based on the bolt
    ''' count, from EN 1993-1-8 3.10.3.
    ''' </summary>
    Private Sub c6_2_3_Tension()

        ' BS EN 1993 1-1 2005
        ' Cl 6.2.3 Equation 6.5 tension resistance

        Dim Nupl As Double
        Dim NuRd As Double

        Dim n3 As Double
        Dim n2 As Double
        Dim e2d0 As Double
        Dim pd0 As Double

        ' Uses the original fy, not mFy_red, so the class 4 reduction does not reach tension.
        Nupl = mS.Area * mFy / mGammaM0

        Dim str As String
        str = vbCrLf & "6.2.3 Tension"
        AddCalcDetails(str)

        If mJointIsBolted = True Then
            'Check Joints 3.10.3

            str = "Joint is bolted. Use 1993-1-8 Joints, 3.10.3"
            AddCalcDetails(str)

            Dim Beta1, Beta2, Beta3 As Double

            Dim e2d0_1, e2d0_2 As Double
            Dim Beta2_1, Beta2_2, Beta3_1 As Double

            ' Interpolation points for β against p/d0 are (2.5, 0.4) and (5, 0.7) for two bolts,
            ' and (2.5, 0.5) and (5, 0.7) for three or more; Beta2_2 supplies the 0.7 end for
            ' both.
            e2d0_1 = 2.5
            e2d0_2 = 5
            Beta2_1 = 0.4
            Beta3_1 = 0.5
            Beta2_2 = 0.7

            Dim pd0_Actual As Double
            Dim AnetUnwelded As Double

            pd0_Actual = mJoint_pitch / mJoint_d0
            ' Net area deducts one hole of diameter d0 through the thickness.
            AnetUnwelded = mS.Area - mS.thickness * mJoint_d0

            'Write calc detail
            str = " Bolts = " & mJoint_Bolt_number
            AddCalcDetails(str)
            str = " Pitch = " & mJoint_pitch
            AddCalcDetails(str)
            str = " e2 = " & mJoint_e2
            AddCalcDetails(str)
            str = " d0 = " & mJoint_d0
            AddCalcDetails(str)

            ' A count of 1 uses 2(e2 - 0.5·d0)·t·fu/γM2; e2 = 40, d0 = 22, t = 10 and fu = 430
            ' give 2×29×10×430/1.25 = 199,520 N. A count of 2 uses β2; any other count, including
            ' 0, uses β3.
            If mJoint_Bolt_number = 1 Then
                'No interpolation required
                NuRd = 2 * (mJoint_e2 - 0.5 * mJoint_d0) * mS.thickness * mFu / mGammaM2
                str = " 1 bolt. Nu.Rd kN = " & (NuRd * mcvF).ToString("##.00")
                AddCalcDetails(str)

            ElseIf mJoint_Bolt_number = 2 Then
                Beta2 = MathFunctions.LinearInterp(e2d0_1, Beta2_1, e2d0_2, Beta2_2, pd0_Actual)
                NuRd = Beta2 * AnetUnwelded * mFu / mGammaM2
                str = " " & mchrBeta & " 2 = " & Beta2.ToString("0.00") & "   Nu.Rd = " & (NuRd * mcvF).ToString("0.00")
                AddCalcDetails(str)
            Else
                Beta3 = MathFunctions.LinearInterp(e2d0_1, Beta3_1, e2d0_2, Beta2_2, pd0_Actual)
                NuRd = Beta3 * AnetUnwelded * mFu / mGammaM2
                str = " " & mchrBeta & " 3 = " & Beta3.ToString("0.00") & "   Nu.Rd = " & (NuRd * mcvF).ToString("0.00")
                AddCalcDetails(str)
            End If

            ' The net-section resistance can only lower the result, never raise it above A·fy/γM0.
            mNtRd = Math.Min(NuRd, Nupl)

            str = " Npl.Rd kN (6.2.3) = " & (Nupl * mcvF).ToString("##.00")
            AddCalcDetails(str)

        Else
            ' Welded section use 1993-1-1
            str = "Joint is welded. use 1993-1-1 6.2.3"
            AddCalcDetails(str)

            mNtRd = Nupl
            str = " Npl.Rd kN = " & (Nupl * mcvF).ToString("##.00")
            AddCalcDetails(str)

        End If

        str = " Nt.Rd kN = " & (mNtRd * mcvF).ToString("##.00")
        AddCalcDetails(str)

        ' N_Ed is negative in tension, so the sign flip gives a positive ratio. Example: N_Ed =
        ' -100 kN with Nt.Rd = 250 kN gives 0.40.
        mIR_6_5 = -mN_Ed / (mNtRd * mcvF)
        str = " Nt.Ed/Nt.Rd (6.5) = " & mIR_6_5.ToString("##0.00")
        AddCalcDetails(str)
    End Sub

    ''' <summary>
    ''' Cross-section compression resistance A·fy.red; γM0 is 1 and is not applied here.
    ''' </summary>
    Private Sub c6_2_4_Compression()

        ' BS EN 1993 1-1 2005
        ' Cl 6.2.4 Equation 6.9 compression resistance

        Dim Nupl As Double


        Nupl = mS.Area * mFy_red
        mNcRd = Nupl

        mIR_6_9 = mN_Ed / (mNcRd * mcvF)

        Dim str As String = vbCrLf & "6.2.4 Compression"
        AddCalcDetails(str)
        str = " Nc.Rd kN = " & (mNcRd * mcvF).ToString("##.00")
        AddCalcDetails(str)
        str = " Nc.Ed/Nc.Rd (6.9) = " & mIR_6_9.ToString("##0.00")
        AddCalcDetails(str)

    End Sub
    ''' <summary>
    ''' Elastic bending resistance about each principal axis from the smallest magnitude among the
    ''' tip moduli, so the most highly stressed tip governs. The u-u axis uses tips 1 and 2; the v-v
    ''' axis uses tips 1, 2 and 3.
    ''' </summary>
    Private Sub c6_2_5_Moment()

        'Cl 6.2.5 Bending moment
        'Elastic section moduli with the reduced Fy for class 4

        Dim Weffu1 As Double
        Dim Weffu2 As Double
        Dim Weffv1 As Double
        Dim Weffv2 As Double
        Dim Weffv3 As Double

        'Smallest absolute modulus for u-u and v-v
        Weffu1 = Math.Abs(mS.EC_Wel_uu1)
        Weffu2 = Math.Abs(mS.EC_Wel_uu2)
        Weffv1 = Math.Abs(mS.EC_Wel_vv1)
        Weffv2 = Math.Abs(mS.EC_Wel_vv2)
        Weffv3 = Math.Abs(mS.EC_Wel_vv3)

        ' Example: |W| of 25,000 and 60,000 mm³ with fy.red = 275 gives 6.875e6 N·mm, or 6.88 kNm.
        mMel_uuRd = mFy_red * Math.Min(Weffu1, Weffu2)
        mMel_vvRd = mFy_red * Math.Min(Math.Min(Weffv1, Weffv2), Weffv3)

        Dim str As String
        str = vbCrLf & "6.2.5 Bending moment"
        AddCalcDetails(str)
        str = " Mel.uu.Rd kNm = " & (mMel_uuRd * mcvM).ToString("##.00")
        AddCalcDetails(str)
        str = " Mel.vv.Rd kNm = " & (mMel_vvRd * mcvM).ToString("##.00")
        AddCalcDetails(str)

        ' The moments are magnitudes at this point, so both ratios are non-negative.
        mIR_6_12_uu = mMuu_Ed / (mMel_uuRd * mcvM)
        mIR_6_12_vv = mMvv_Ed / (mMel_vvRd * mcvM)

        str = " Mu.Ed/Mu.Rd (6.12) = " & mIR_6_12_uu.ToString("##0.00")
        AddCalcDetails(str)
        str = " Mv.Ed/Mv.Rd (6.12) = " & mIR_6_12_vv.ToString("##0.00")
        AddCalcDetails(str)

    End Sub

    ''' <summary>
    ''' Plastic shear resistance of each leg taken alone: Y uses breadth × thickness and Z uses
    ''' depth × thickness, each at fy/√3/γM0 with the original fy. Example: a 100 × 10 leg at fy =
    ''' 275 gives 1,000 × 158.8 N, or 158.8 kN.
    ''' </summary>
    Private Sub c6_2_6_Shear()

        ' BS EN 1993 1-1 2005
        ' Cl 6.2.6 Vpl.Rd,  (6.17) V.Ed/V.pl.Rd

        Dim ShearAreaY As Double
        Dim ShearAreaZ As Double

        ShearAreaY = mS.Breadth * mS.thickness
        ShearAreaZ = mS.Depth * mS.thickness

        mVplRd_Y = ShearAreaY * (mFy / Math.Sqrt(3)) / (mGammaM0)
        mVplRd_z = ShearAreaZ * (mFy / Math.Sqrt(3)) / (mGammaM0)

        ' Shear forces are taken as magnitudes, so their direction does not change the ratio.
        mIR_6_17_Y = Math.Abs(mFv_Y_Ed) / (mVplRd_Y * mcvF)
        mIR_6_17_Z = Math.Abs(mFv_Z_Ed) / (mVplRd_z * mcvF)

        Dim str As String
        str = vbCrLf & "6.2.6 Shear"
        AddCalcDetails(str)
        str = vbCrLf & "This uses the designated material fy. Vpl = Av * fy / sqrt(3)"
        AddCalcDetails(str)
        str = " Av.Y = " & ShearAreaY.ToString("0.00") & "    Av.Z = " & ShearAreaZ.ToString("0.00")
        AddCalcDetails(str)
        str = " Vpl.Rd Y   kN = " & (mVplRd_Y * mcvF).ToString("0.00")
        AddCalcDetails(str)
        str = " Vpl.Rd Z   kN = " & (mVplRd_z * mcvF).ToString("0.00")
        AddCalcDetails(str)
        str = " Ved / Vpl.Rd  (Y) (6.17) = " & mIR_6_17_Y.ToString("0.00")
        AddCalcDetails(str)
        str = " Ved / Vpl.Rd  (Z) (6.17) = " & mIR_6_17_Z.ToString("0.00")
        AddCalcDetails(str)

    End Sub

    ''' <summary>
    ''' For each axis whose shear ratio exceeds 0.5, sets the reduced yield strength (1 - ρ)·fy with
    ''' ρ = (2·ratio - 1)²; a ratio of 0.75 gives ρ = 0.25 and 0.75·fy. At or below 0.5 the field is
    ''' left unchanged. It divides by mVplRd_Y and mVplRd_z, so c6_2_6_Shear must run first.
    ''' </summary>
    Private Sub c6_2_10_Bending_and_shear_NU_yet()

        ' BS EN 1993 1-1 2005
        ' Cl 6.2.10

        Dim Rho As Double

        ' Cl 6.2.8 (3) Reduce Fy if Ved>0.5 Vpl.Rd
        If mFv_Y_Ed / mVplRd_Y <= 0.5 Then
            'Do nothing

        Else
            Rho = (2 * mFv_Y_Ed / mVplRd_Y - 1) ^ 2
            mFy_Shear_Y = (1 - Rho) * mFy

        End If

        'z axis
        ' Cl 6.2.8 (3) Reduce Fy if Ved>0.5 Vpl.Rd
        If mFv_Z_Ed / mVplRd_z <= 0.5 Then
            'Do nothing

        Else
            Rho = (2 * mFv_Z_Ed / mVplRd_z - 1) ^ 2
            mFy_Shear_z = (1 - Rho) * mFy

        End If

    End Sub

    ''' <summary>
    ''' Flexural buckling resistance Nb.Rd = χ·A·fy.red/γM0 with imperfection factor 0.34. Without
    ''' Annex BB only v-v buckling is checked, from Ncr = π²E·Ivv/Lv². With it, BB_Lambda_eff gives
    ''' an effective slenderness for v-v, y-y and z-z, and the smallest χ governs.
    ''' </summary>
    Private Sub c6_3_1_CompressionBuckling()

        ' BS EN 1993 1-1 2005
        ' Cl 6.3.1 compression buckling check

        Dim alpha As Double
        Dim Ncrdz_Truss As Double
        Dim Ncrdf_Truss As Double
        Dim Ncrdt_Truss As Double
        Dim Ncrd_Truss As Double
        Dim Ncrd_Minor As Double
        Dim Ncrd_Major As Double
        Dim f As Double
        Dim phi As Double
        Dim lambda As Double
        Dim LambdaSetVar As Double
        Dim PhiSetVar As Double
        Dim ChiSetVar As Double
        Dim ChiPyMinor As Double
        Dim ChiPyMajor As Double
        Dim Chi As Double
        Dim Chi_U_M As Double
        Dim ChiMinor As Double
        Dim ChiMajor As Double
        Dim Chi1 As Double
        Dim Chi2 As Double
        Dim Chi3 As Double
        Dim lv As Double
        Dim ly As Double
        Dim lz As Double


        lv = mLc_VV
        ly = mLc_YY
        lz = mLc_ZZ

        alpha = 0.34

        Dim str As String
        str = vbCrLf & "6.3.1 Buckling resistance"
        AddCalcDetails(str)

        If mIsAnnexBB = True Then
            'Use BB.1.2

            str = "Annex BB.1.2 is applied"
            AddCalcDetails(str)

            ' LambdaSetVar is reused for each axis in turn; lambda keeps only the v-v value.
            LambdaSetVar = BB_Lambda_eff("v", lv)
            lambda = LambdaSetVar
            phi = 0.5 * (1 + alpha * (LambdaSetVar - 0.2) + LambdaSetVar ^ 2)
            ChiPyMinor = 1 / (phi + Math.Sqrt((phi ^ 2 - LambdaSetVar ^ 2)))


            LambdaSetVar = BB_Lambda_eff("y", ly)
            phi = 0.5 * (1 + alpha * (LambdaSetVar - 0.2) + LambdaSetVar ^ 2)
            ChiPyMajor = 1 / (phi + Math.Sqrt((phi ^ 2 - LambdaSetVar ^ 2)))

            LambdaSetVar = BB_Lambda_eff("z", lz)
            phi = 0.5 * (1 + alpha * (LambdaSetVar - 0.2) + LambdaSetVar ^ 2)
            Chi3 = 1 / (phi + Math.Sqrt((phi ^ 2 - LambdaSetVar ^ 2)))

            Chi = Math.Min(Math.Min(ChiPyMajor, Chi3), ChiPyMinor)

            ' χ from this formula exceeds 1 for slenderness below 0.2, so it is capped.
            Chi_U_M = Math.Min(Chi, 1)

            str = " " & mchrChi & " calculated = " & Chi.ToString("#0.00") & _
                "    " & mchrChi & " used = " & Chi_U_M.ToString("0.00")
            AddCalcDetails(str)

        Else

            'Only check buckling on vv axis
            'Euler critical load

            str = "Annex BB.1.2 is not applied. Check v-v only"
            AddCalcDetails(str)

            ' A zero Lv makes Ncr infinite in floating point, so λ becomes 0, χ is calculated as
            ' 1.07 and the cap gives 1: no buckling reduction.
            Ncrdz_Truss = (Math.PI ^ 2) * mEyoung * mS.EC_Ivv / lv ^ 2

            'Relative slenderness (Fy replaced by reduced Fy if class 4)
            lambda = Math.Sqrt(mS.Area * mFy_red / Ncrdz_Truss)

            phi = 0.5 * (1 + alpha * (lambda - 0.2) + lambda ^ 2)

            ' Example: λ = 1.0 gives φ = 0.5(1 + 0.34×0.8 + 1) = 1.136 and χ = 1/(1.136 + √(1.136²
            ' - 1)) = 0.597.
            Chi1 = 1 / (phi + Math.Sqrt(phi ^ 2 - lambda ^ 2))
            Chi = Chi1

            Chi_U_M = Math.Min(Chi, 1)
            str = " " & mchrLambda & ".v = " & lambda.ToString("0.00")
            AddCalcDetails(str)

            str = " " & mchrChi & " calculated = " & Chi.ToString("##0.00") & _
                "  (<=1)  " & mchrChi & " used = " & _
                Chi_U_M.ToString("0.00")
            AddCalcDetails(str)

        End If


        mNbRd = Chi_U_M * mS.Area * mFy_red / mGammaM0
        ' Guards the division when the resistance is zero, for example with a zero area or fy; the
        ' ratio is then reported as 0.
        If mNbRd = 0 Then
            mIR_6_46 = 0
        Else
            mIR_6_46 = mN_Ed / (mNbRd * mcvF)
        End If

        str = " Nb.Rd kN = " & (mNbRd * mcvF).ToString("##.00")
        AddCalcDetails(str)
        str = " Nc.Ed/Nb.Rd (6.46) = " & mIR_6_46.ToString("#0.00")
        AddCalcDetails(str)


    End Sub

    ''' <summary>
    ''' Returns the Annex BB.1.2 effective slenderness for one axis from λ = sqrt(A·fy.red/Ncr):
    ''' 0.35 + 0.7λ for v-v and 0.5 + 0.7λ for y-y and z-z. Example: λ = 1.0 gives 1.05 about v-v
    ''' and 1.20 about y-y. The axis letter is matched in either case; any other letter leaves the
    ''' result at 0.
    ''' </summary>
    Private Function BB_Lambda_eff(ByVal Axis As String, ByVal Lc As Double) As Double

        'BB.1.2 effective slenderness

        Dim Lambda As Double
        Dim Ncr As Double
        Dim Lambdaeff As Double
        Dim CompSigma As Double
        Dim Atotal As Double

        Select Case UCase(Axis)
            Case Is = "V"
                Ncr = (Math.PI ^ 2) * mEyoung * mS.EC_Ivv / Lc ^ 2
                Lambda = Math.Sqrt(mS.Area * mFy_red / Ncr)
                ' Ncr is in N here, so dividing by 1000 reports kN.
                AddCalcDetails("Ncr.v (kN) = " & (Ncr / 1000).ToString("0.00"))
                AddCalcDetails(mchrLambda & ".v = " & Lambda.ToString("0.00"))
                Lambdaeff = 0.35 + 0.7 * Lambda
                AddCalcDetails(" " & mchrLambda & "eff.v = " & Lambdaeff.ToString("0.00"))


            Case Is = "Y"
                Ncr = (Math.PI ^ 2) * mEyoung * mS.EC_Iyy / Lc ^ 2
                Lambda = Math.Sqrt(mS.Area * mFy_red / Ncr)
                AddCalcDetails("Ncr.y (kN)= " & (Ncr / 1000).ToString("0.00"))
                AddCalcDetails(mchrLambda & ".y = " & Lambda.ToString("0.00"))
                Lambdaeff = 0.5 + 0.7 * Lambda
                AddCalcDetails(" " & mchrLambda & "eff.y = " & Lambdaeff.ToString("0.00"))

            Case Is = "Z"
                Ncr = (Math.PI ^ 2) * mEyoung * mS.EC_Izz / Lc ^ 2
                Lambda = Math.Sqrt(mS.Area * mFy_red / Ncr)
                AddCalcDetails("Ncr.z (kN) = " & (Ncr / 1000).ToString("0.00"))
                AddCalcDetails(mchrLambda & ".z = " & Lambda.ToString("0.00"))
                Lambdaeff = 0.5 + 0.7 * Lambda
                AddCalcDetails(" " & mchrLambda & "eff.z = " & Lambdaeff.ToString("0.00"))


        End Select


        Return Lambdaeff

    End Function

    ''' <summary>
    ''' Computes the coefficient φa = sqrt(1 - Ivv/Iuu)·|W.el.uu.1| / sqrt(A·EC_TorsionalConstant)
    ''' and reports it together with mS.Jtorsion.
    ''' </summary>
    Private Sub EquivSlendernesscoeft_Arcelor_NU()

        ' Equivalent slenderness coefficient

        Dim Atotal As Double
        Dim iuu As Double
        Dim ivv As Double

        Dim EquivSlendernessCoeft As Double
        Dim e1 As Double
        Dim e2 As Double
        Dim uoM As Double

        uoM = Math.Pow((1 - mS.EC_Ivv / mS.EC_Iuu), 0.5)

        e2 = uoM * Math.Abs(mS.EC_Wel_uu1)
        e1 = Math.Sqrt(mS.Area * mS.EC_TorsionalConstant)
        EquivSlendernessCoeft = e2 / e1

        Dim str As String
        str = "Equivslender"
        AddCalcDetails(str)

        str = " " & mchrPhi & ".a = " & EquivSlendernessCoeft.ToString("##0.000")
        AddCalcDetails(str)
        str = " Jtorsion  = " & mS.Jtorsion.ToString("##0.000")
        AddCalcDetails(str)
    End Sub

    ''' <summary>
    ''' Computes λLT for an unequal angle with the monosymmetry index ψa = Bw/t always taken as
    ''' positive, using EC_rvv and Jtorsion, and reports ψa and λLT without storing them in fields.
    ''' </summary>
    Private Sub BS5950_B_2_LTB_UnEqualAngles_NU()
        'Buckling about the v-v axis

        Dim Omeg_u As Double
        Dim Lambdbar_LTs As Double

        Dim lamdavv As Double
        Dim u0 As Double
        Dim Phi_a As Double

        Dim Psi_a As Double
        Dim CommonTemp As Double

        Dim Iv_major As Double

        u0 = (1 - mS.EC_Ivv / mS.EC_Iuu)
        lamdavv = mLc_VV / mS.EC_rvv
        Phi_a = Math.Sqrt(mS.EC_Wel_uu1 ^ 2 * u0 / (mS.Area * mS.Jtorsion))
        Psi_a = mS.Bw / mS.thickness
        CommonTemp = Math.Pow((1 + (4.5 * Psi_a / lamdavv) ^ 2), 0.5)

        Omeg_u = 1 / Math.Pow(CommonTemp + 4.5 * Psi_a / lamdavv, 0.5)
        Lambdbar_LTs = 2.25 * Omeg_u * Math.Pow(Phi_a * lamdavv, 0.5)
        AddCalcDetails(" " & mchrPsi & ".a = " & Psi_a.ToString("##.000"))
        AddCalcDetails(" " & mchrLambda & ".LT = " & Lambdbar_LTs.ToString("##0.00"))

    End Sub
    ''' <summary>
    ''' Finds the lateral-torsional buckling moment from BS 5950 Appendix B. It takes the equivalent
    ''' slenderness λLT from the leg geometry, then the Perry-Robertson bending strength pb, then
    ''' Mcr = pb × smallest |W.el.uu|. The equal-leg branch has no νa factor, which amounts to νa =
    ''' 1.
    ''' </summary>
    Private Sub BS5950_B_2_LTB()

        'Appendix B.2.9.2  Equal angles
        'Appendix B.2.9.3  Unequal angles

        'Buckling about the v-v axis

        Dim Lambdbar_LTs As Double
        Dim py As Double
        Dim AlphaLT As Double
        Dim Lambda0 As Double
        Dim Nu As Double
        Dim Psi_a As Double
        Dim strLegCompression As String
        Dim str As String


        str = vbCrLf & "BS5950 Appendix B.2"
        AddCalcDetails(str)

        str = " py = Fy or Fy.reduced for a class 4 section  =  " & mFy_red.ToString("0.00")
        AddCalcDetails(str)
        str = " Lv =  " & mLc_VV.ToString("0.0")
        AddCalcDetails(str)

        ' Legs are compared for exact equality, so any difference at all between Depth and Breadth
        ' takes the unequal branch.
        If mS.Depth = mS.Breadth Then

            'Equal legs

            Dim lamdavv As Double
            Dim u0 As Double

            Dim My_cr As Double
            Dim temp As Double
            Dim TorsionalConst As Double

            lamdavv = mLc_VV / mS.rvv

            u0 = (1 - mS.EC_Ivv / mS.EC_Iuu)

            ' Uses the larger |W.el.uu| here, while the final Mcr uses the smaller one.
            My_cr = Math.Max(Math.Abs(mS.EC_Wel_uu1), Math.Abs(mS.EC_Wel_uu2)) ^ 2 * u0

            TorsionalConst = mS.Area * mS.EC_TorsionalConstant

            temp = Math.Pow((My_cr / TorsionalConst), 0.5)

            ' λLT = 2.25·sqrt(φa·λv). Example: φa = 1.2 and λv = 150 give 2.25 × sqrt(180) = 30.2.
            Lambdbar_LTs = 2.25 * Math.Pow((temp * lamdavv), 0.5)
            AddCalcDetails(" B.2.9.2 " & mchrPhi & "a = " & temp.ToString("##0.000"))
            AddCalcDetails(" B.2.9.2 " & mchrLambda & "LT = " & Lambdbar_LTs.ToString("##0.000"))

        Else
            'Unequal legs

            Dim lamdavv As Double
            Dim Phi_a As Double
            Dim u0 As Double
            Dim My_cr As Double
            Dim TorsionalConst As Double
            Dim Nu_a As Double
            Dim CommonTemp As Double
            Dim PsiTerm As Double

            lamdavv = mLc_VV / mS.rvv
            u0 = (1 - mS.EC_Ivv / mS.EC_Iuu)

            My_cr = Math.Max(Math.Abs(mS.EC_Wel_uu1), Math.Abs(mS.EC_Wel_uu2)) ^ 2 * u0

            TorsionalConst = mS.Area * mS.EC_TorsionalConstant

            Phi_a = Math.Pow((My_cr / TorsionalConst), 0.5)

            'Monosymmetry index: sign depends on which leg is in compression
            If mf_2 >= 0 Then
                ' Tip 2 is tested first, so when both tips are in compression ψa is positive; when
                ' neither is, ψa stays 0 and νa becomes 1.
                Psi_a = mS.Bw / mS.thickness
                strLegCompression = " Short leg is in compression   " & mchrPsi & "a  is +ve"
            ElseIf mf_1 >= 0 Then
                Psi_a = -mS.Bw / mS.thickness
                strLegCompression = " Long leg is in compression   " & mchrPsi & "a  is -ve"
            End If

            CommonTemp = Math.Pow((1 + (4.5 * Psi_a / lamdavv) ^ 2), 0.5)
            PsiTerm = 4.5 * Psi_a / lamdavv
            ' A positive ψa makes the denominator's inner sum greater than 1, giving νa below 1; a
            ' negative ψa gives νa above 1.
            Nu_a = 1 / Math.Pow(CommonTemp + PsiTerm, 0.5)

            Lambdbar_LTs = 2.25 * Nu_a * Math.Pow(Phi_a * lamdavv, 0.5)

            str = " " & mchrNu & "a = " & Nu_a.ToString("##0.000")
            AddCalcDetails(str)
            str = " monosymmetry index = " & mchrPsi & "a = " & Psi_a.ToString("##0.000")
            AddCalcDetails(str)
            AddCalcDetails(strLegCompression)
            str = " B.2.9.3 " & mchrPhi & "a = " & Phi_a.ToString("##0.000")
            AddCalcDetails(str)
            str = " B.2.9.3 " & mchrLambda & "LT = " & Lambdbar_LTs.ToString("##0.000")
            AddCalcDetails(str)

        End If

        'B.2.2 Perry factor and Robertson constant

        py = mFy_red
        AlphaLT = 7
        ' Limiting slenderness λ0 = 0.4·sqrt(π²E/py); py = 275 and E = 210,000 give 34.7.
        Lambda0 = 0.4 * Math.Pow(Math.PI ^ 2 * mEyoung / py, 0.5)
        ' Perry factor η = 7(λLT - λ0)/1000; it is clamped at zero further down, so when λLT ≤ λ0
        ' there is no imperfection term.
        Nu = AlphaLT * (Lambdbar_LTs - Lambda0) / 1000

        str = " B.2.2 Perry factor and Robertson constant"
        AddCalcDetails(str)
        str = " Robertson constant"
        AddCalcDetails(str)
        str = " " & mchrAlpha & "LT = 7.0"
        AddCalcDetails(str)
        str = " " & mchrLambda & "0 = " & Lambda0.ToString("##0.000")
        AddCalcDetails(str)
        str = " Perry factor"
        AddCalcDetails(str)

        str = " " & mchrNeta & "LT calculated as = " & Nu.ToString("##0.000") & "  ( >=0)"
        AddCalcDetails(str)


        Nu = Math.Max(Nu, 0)
        str = " " & mchrNeta & "LT used = " & Nu.ToString("##0.000")
        AddCalcDetails(str)

        Dim pE As Double
        Dim phiLT As Double
        Dim pb As Double

        ' Euler stress for λLT, in N/mm².
        pE = Math.PI ^ 2 * mEyoung / Lambdbar_LTs ^ 2

        phiLT = (py + (Nu + 1) * pE) / 2

        ' Smaller root of the Perry-Robertson equation. When η = 0, λLT ≤ λ0, so pE ≥ py/0.16 > py
        ' and pb reduces to exactly py, which the report states next.
        pb = (pE * py) / (phiLT + Math.Pow(phiLT ^ 2 - pE * py, 0.5))

        str = " B.2.1 Bending strength"
        AddCalcDetails(str)
        str = " " & mchrPhi & ".LT = " & phiLT.ToString("##0.000")
        AddCalcDetails(str)
        str = " pE = " & pE.ToString("##0.000")
        AddCalcDetails(str)
        str = " pb = " & pb.ToString("##0.000")
        AddCalcDetails(str)

        If Nu = 0 Then
            str = " " & mchrNeta & "LT = zero therefore pb = py = " & pb.ToString("##0.000")
            AddCalcDetails(str)
        Else
            str = " pb MPa = " & pb.ToString("##0.000")
            AddCalcDetails(str)
        End If


        ' Converts the buckling stress to a moment in N·mm using the smallest |W.el.uu|, that of
        ' the most stressed tip.
        mMcr = pb * Math.Min(Math.Abs(mS.EC_Wel_uu1), Math.Abs(mS.EC_Wel_uu2))

        str = " Mcr = pb * W.eluu_min kNm = " & (mMcr * mcvM).ToString("##0.000")
        AddCalcDetails(str)

    End Sub
    ''' <summary>
    ''' Turns Mcr into the EN 1993 lateral-torsional reduction χLT with the general-case curve (α =
    ''' 0.34). It then gives Mb.Rd = χLT·|W.el.uu|min·fy.red/γM1 and ratio 6.54 against the u-u
    ''' moment magnitude.
    ''' </summary>
    Private Sub c6_3_2_LTB_check()
        ' BS EN 1993 1-1 2005
        ' Cl 6.3.2 lateral torsional stability

        Dim alpha As Double
        Dim LambdaLT As Double
        Dim PhiLT As Double
        Dim ChiLT As Double
        Dim ChiLT_U_M As Double
        Dim u0 As Double

        ' Exiting here leaves mIR_6_54 and mMbuuRd as they were; CodeCheck does not call this
        ' method when Lv is zero.
        If mLc_VV = 0 Then
            'No LTB check req if length of angle = 0
            Exit Sub
        End If


        Dim str As String = vbCrLf & "6.3.2.1 Buckling resistance  (LTB)"
        AddCalcDetails(str)
        str = " Mcr is derived from BS5950 Appendix B.2.1 for use in 6.3.1.4"
        AddCalcDetails(str)
        str = " Buckling is about the u-u axis"
        AddCalcDetails(str)

        str = " 6.3.2.2 General case"
        AddCalcDetails(str)

        str = " " & mchrAlpha & " =  0.34"
        AddCalcDetails(str)

        alpha = 0.34

        ' Mcr here is pb × smallest |W.el.uu|. Using that same modulus, this reduces to
        ' sqrt(fy_red / pb). Example: 275 / 200 gives λLT = 1.17.
        LambdaLT = Math.Sqrt(Math.Min(Math.Abs(mS.EC_Wel_uu1), Math.Abs(mS.EC_Wel_uu2)) * mFy_red / mMcr)
        PhiLT = 0.5 * (1 + alpha * (LambdaLT - 0.2) + LambdaLT ^ 2)

        str = " " & mchrLambda & "bar.LT = " & LambdaLT.ToString("0.00") & "     " & mchrPhi & " = " & _
                PhiLT.ToString("##0.00")
        AddCalcDetails(str)

        ' Example: λLT = 1.17 gives φLT = 0.5(1 + 0.34×0.97 + 1.369) = 1.349 and χLT = 1/(1.349 +
        ' √(1.821 - 1.369)) = 0.495.
        ChiLT = 1 / (PhiLT + Math.Sqrt(PhiLT ^ 2 - LambdaLT ^ 2))
        str = " " & mchrChi & "LT calculated  = " & ChiLT.ToString("##0.00")
        AddCalcDetails(str)

        ' χLT exceeds 1 only for λLT below 0.2, where it is capped.
        ChiLT_U_M = Math.Min(ChiLT, 1)
        str = " " & mchrChi & "LT used  = " & ChiLT_U_M.ToString("##0.00")
        AddCalcDetails(str)


        ' Uses the smallest absolute modulus, as in 6.2.5.
        mMbuuRd = ChiLT_U_M * Math.Min(Math.Abs(mS.EC_Wel_uu1), Math.Abs(mS.EC_Wel_uu2)) * mFy_red / mGammaM1

        ' mMuu_Ed is already a magnitude, so the ratio is non-negative.
        mIR_6_54 = mMuu_Ed / (mMbuuRd * mcvM)
        str = " Mb.uu.Rd kNm = " & (mMbuuRd * mcvM).ToString("##.00")
        AddCalcDetails(str)
        str = " M.uu.Ed/Mb.uu.Rd  (6.54)= " & mIR_6_54.ToString("##0.00")
        AddCalcDetails(str)


    End Sub

    ''' <summary>
    ''' Appends one line and a CR-LF to the report. No method of the class clears mCalcDetails, so
    ''' repeated CodeCheck calls keep adding to the same report.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails = mCalcDetails & s & vbCrLf
    End Sub

End Class
