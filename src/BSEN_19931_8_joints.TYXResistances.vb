' Computes the axial and moment resistances of a welded joint's braces and the utilisation ratios
' that compare them with the applied loads, writing intermediate values to the calculation log
' through AddCalcDetails. Calc_T_X works through several failure modes for brace 1 of a T, Y or X
' joint, picks the governing axial resistance by the width ratio mBeta, and then calls
' Calc_BraceMoments for each brace to fill mMip_Rd and mMop_Rd. The K-joint helpers return
' single-mode resistances for a given brace or angle. CalcIR reads mN_Rd, mMip_Rd and mMop_Rd, so
' the resistance routines must run before it; it writes ratios into mIR. All methods share the
' form's fields for geometry (mH, mB, mt, mTheta), yield strengths mFy and the factor mGammaM5.
Option Strict Off
Option Explicit On
Partial Public Class BSEN_19931_8_joints
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Logs the applied loads, then computes utilisation ratios for the flagged joint type. Select
    ''' Case True runs the first case whose flag is True, so if several flags are set only the
    ''' earliest listed type is checked. mIR(c, k) holds ratios per brace c: column 1 axial, 2
    ''' in-plane moment, 3 out-of-plane moment, and 4 and 5 the KT vertical sum checks.
    ''' </summary>
    Private Sub CalcIR()

        Dim a As String
        Dim b As String
        Dim c As Short
        Dim IRsum As Double

        a = vbNewLine
        Call AddCalcDetails(a)
        a = "Code checks"
        Call AddCalcDetails(a)

        a = "Applied loads .Ed"
        Call AddCalcDetails(a)
        ' Forces are divided by 1000 and moments by 1000 ^ 2 for display; ^ binds tighter than /,
        ' so a moment of 2.5E7 prints as 25.0.
        b = "Chord.    " & ("N0.Ed = " & (mN_Ed(0) / 1000).ToString("0.0") & " .      Mip.Ed = " & (mMip_Ed(0) / 1000 ^ 2).ToString("0.0"))
        Call AddCalcDetails(b)

        b = "Brace 1.  " & ("N.Ed  = " & (mN_Ed(1) / 1000).ToString("0.0") & " .  Mip.Ed = " & (mMip_Ed(1) / 1000 ^ 2).ToString("0.0") & " .  Mop.Ed = " & (mMop_Ed(1) / 1000 ^ 2).ToString("0.0"))
        Call AddCalcDetails(b)
        ' Braces 2 and up print only axial and in-plane moment; with mNumBraces of 1 the loop body
        ' does not run.
        For c = 2 To mNumBraces
            b = "Brace " & CStr(c)
            b = b & ")  " & ("N.Ed = " & (mN_Ed(c) / 1000).ToString("0.0") & " .  Mip.Ed = " & (mMip_Ed(c) / 1000 ^ 2).ToString("0.0"))
            Call AddCalcDetails(b)
        Next c
        b = ""
        Call AddCalcDetails(b)

        Select Case True

            Case mIs_TY, mIs_X
                c = 1
                ' Absolute loads are used so tension and compression are compared against the same
                ' positive resistance. A zero resistance gives Infinity or NaN in Double
                ' arithmetic rather than an exception.
                mIR(c, 1) = System.Math.Abs(mN_Ed(c)) / mN_Rd(c)
                mIR(c, 2) = System.Math.Abs(mMip_Ed(c)) / mMip_Rd(c)
                mIR(c, 3) = System.Math.Abs(mMop_Ed(c)) / mMop_Rd(c)
                ' The three ratios are added linearly; for example 0.50 + 0.30 + 0.10 gives a sum
                ' of 0.90.
                IRsum = mIR(c, 1) + mIR(c, 2) + mIR(c, 3)
                a = "N1.Ed/N1.Rd = " & (mIR(c, 1).ToString("0.00"))

                Call AddCalcDetails(a)

                a = "M1.Ed/M1.Rd ip = " & (mIR(c, 2).ToString("0.00"))
                Call AddCalcDetails(a)
                a = "M1.Ed/M1.Rd op = " & (mIR(c, 3).ToString("0.00"))
                Call AddCalcDetails(a)
                a = "sum = " & (IRsum.ToString("0.00"))
                Call AddCalcDetails(a)

            Case mIs_Kgap
                c = 1
                mIR(c, 1) = System.Math.Abs(mN_Ed(c) / mN_Rd(c))
                IRsum = mIR(c, 1)
                a = "N1.Ed/N1.Rd = " & (mIR(c, 1).ToString("0.00"))
                Call AddCalcDetails(a)
                c = 2
                mIR(c, 1) = System.Math.Abs(mN_Ed(c) / mN_Rd(c))
                a = "N2.Ed/N2.Rd = " & (mIR(c, 1).ToString("0.00"))
                Call AddCalcDetails(a)

                ' mIR(0, 1) is not assigned in this method; it shows whatever an earlier step
                ' stored for the chord.
                a = "Chord shear (table 9.16)   N0.v.Ed / N0.v.Rd = " & (mIR(0, 1).ToString("0.00"))
                Call AddCalcDetails(a)
            Case mIs_Kolap
                mIR(1, 1) = System.Math.Abs(mN_Ed(1) / mN_Rd(1))
                mIR(2, 1) = System.Math.Abs(mN_Ed(2) / mN_Rd(2))
                a = "Ni.Ed/Ni.Rd = " & (mIR(1, 1).ToString("0.00"))
                Call AddCalcDetails(a)
                a = "Nj.Ed/Nj.Rd = " & (mIR(2, 1).ToString("0.00"))
                Call AddCalcDetails(a)

            Case mIs_KT
                mIR(1, 1) = System.Math.Abs(mN_Ed(1) / mN_Rd(1))
                ' Compares the combined vertical components of braces 1 and 3 with the vertical
                ' component of brace 1's resistance; with N1 = 100, N3 = 50, both angles π/2 and
                ' N1.Rd = 200 the ratio is (100 + 50) / 200 = 0.75.
                mIR(1, 4) = System.Math.Abs((mN_Ed(1) * System.Math.Sin(mTheta(1)) + mN_Ed(3) * System.Math.Sin(mTheta(3))) / (mN_Rd(1) * System.Math.Sin(mTheta(1))))
                ' Brace 2's vertical component is measured against the same brace 1 vertical
                ' resistance.
                mIR(1, 5) = System.Math.Abs((mN_Ed(2) * System.Math.Sin(mTheta(2))) / (mN_Rd(1) * System.Math.Sin(mTheta(1))))
                a = "N1Ed/N1Rd = " & (mIR(1, 1).ToString("0.00"))
                Call AddCalcDetails(a)
                a = "vertical sum 1 check = " & (mIR(1, 4).ToString("0.00"))
                Call AddCalcDetails(a)
                a = "vertical sum 2 check = " & (mIR(1, 5).ToString("0.00"))
                Call AddCalcDetails(a)

            Case Else
                ' With no flag set the user is told, and mIR keeps its earlier values, which the
                ' capping loop below still processes.
                MsgBox("fall through, CalcIR")

        End Select

        ' Caps each brace's ratios at 99 so the displayed figures stay bounded. An Infinity from a
        ' zero resistance becomes 99, while NaN fails the comparison and stays as it is. Row 0 is
        ' left untouched.
        For c = 1 To mNumBraces
            If mIR(c, 1) > 99 Then mIR(c, 1) = 99
            If mIR(c, 2) > 99 Then mIR(c, 2) = 99
            If mIR(c, 3) > 99 Then mIR(c, 3) = 99
            If mIR(c, 4) > 99 Then mIR(c, 4) = 99
            If mIR(c, 5) > 99 Then mIR(c, 5) = 99
        Next c

    End Sub

    ''' <summary>
    ''' Reports eccentricity of braces 1 and 2 outside the range −0.55·h0 to 0.25·h0 by adding a
    ''' cMessageJoint to mcMessages and echoing the text to the log; values inside the range add
    ''' nothing.
    ''' </summary>
    Private Sub CheckValidEccentricity()
        Dim ecc As Double
        Dim aMessage As cMessageJoint
        Dim a As String
        'check brace eccentricity
        ecc = fncEccentricity(1, 2)
        ' For example h0 = 200 and ecc = 60 gives 0.30, above 0.25, so the first branch reports;
        ' ecc = −120 gives −0.60 and the second branch reports.
        If ecc / mH(0) > 0.25 Then
            aMessage = New cMessageJoint
            aMessage.Message = "Section 5.1.5 (5) Eccentricity = " & (Format(ecc, "0.00") & " > 0.25 * h0")
            mcMessages.Add(aMessage)

            a = "Section 5.1.5 (5) Eccentricity = " & (Format(ecc, "0.00") & " > 0.25 * h0")
            Call AddCalcDetails(a)

        ElseIf ecc / mH(0) < -0.55 Then
            aMessage = New cMessageJoint
            aMessage.Message = "Section 5.1.5 (5)   Eccentricity = " & (Format(ecc, "0.00") & " < -0.55 * h0")
            mcMessages.Add(aMessage)
            a = "Section 5.1.5 (5)   Eccentricity = " & (Format(ecc, "0.00") & " < -0.55 * h0")
            Call AddCalcDetails(a)
        End If

    End Sub

    ''' <summary>
    ''' Returns the offset of the point where the two brace axes meet from the chord centreline, and
    ''' logs it both as a length and as a fraction of H0. Angles are in radians, as Math.Sin
    ''' requires.
    ''' </summary>
    Private Function fncEccentricity(ByVal i As Short, ByVal j As Short) As Double
        Dim a As Double
        Dim b As Double
        Dim c As Double
        Dim d As String

        ' a is the distance along the chord face between the two brace-axis crossings plus the
        ' gap; b turns it into a perpendicular depth by the sine rule; subtracting h0/2 measures
        ' from mid-depth. With h1 = h2 = 100, both angles π/4, gap 20 and h0 = 200: a ≈ 161.4, b =
        ' 0.5, so c ≈ 80.7 − 100 = −19.3.
        a = mH(i) / (2 * System.Math.Sin(mTheta(i))) + mH(j) / (2 * System.Math.Sin(mTheta(j))) + mGap
        b = System.Math.Sin(mTheta(i)) * System.Math.Sin(mTheta(j)) / System.Math.Sin(mTheta(i) + mTheta(j))

        c = a * b - mH(0) / 2
        d = "chord vertical eccentricity = " & c.ToString("0") & " = " & (c / mH(0)).ToString("0.00") & " * H0"
        AddCalcDetails(d)

        fncEccentricity = c
    End Function

    ''' <summary>
    ''' Computes in-plane and out-of-plane moment resistances for brace i from four failure modes
    ''' each, logs them, and stores the governing value and label in mMip_Rd/mMip_Rd_case and
    ''' mMop_Rd/mMop_Rd_case. Which modes may govern depends on mBeta: up to 0.85 chord
    ''' plastification and brace failure, between 0.85 and 1 an interpolation capped by brace
    ''' failure, and at exactly 1 side wall and brace failure. Punching shear enters only the first
    ''' minimum, which these branches overwrite.
    ''' </summary>
    Private Sub Calc_BraceMoments(ByVal i As Short)
        Dim Res(4) As Double
        Dim Res_case(4) As String
        Dim Wpch As Double
        Dim Kp As Double
        Dim kQ As Double
        Dim Kg As Double
        Dim fbMip As Double
        Dim fbMop As Double
        Dim bep As Double
        Dim BeffChord As Double
        Dim a As String
        Dim LeastRes As Double

        Dim x As Short

        a = "Calculating brace moment capacities Table 9.18"
        Call AddCalcDetails(a)
        a = "brace " & CStr(i)
        AddCalcDetails(a)

        'mfy(i) = min(Chord, ip)
        Kp = System.Math.Min(fncTable_9_1_Cf(mFy(0)), fncTable_9_1_Cf(mFy(i)))
        ' The "Mip" and "Mop" cases make the X-joint branch of the wall buckling stress leave out
        ' the sin θ factor.
        fbMip = fnc_TX_fb_wallbuckling("Mip")
        fbMop = fnc_TX_fb_wallbuckling("Mop")

        BeffChord = mBep(i)
        bep = mBep(i)

        '***************************************************
        'brace moment TABLE 9.18
        '***************************************************
        'mip
        Wpch = Kp * mFy(0) * mt(0) ^ 2 * mH(i)
        ' The (1 − mBeta) denominators grow without bound as β approaches 1, and β = 1 gives
        ' Infinity; the β = 1 branch below leaves Res(1) out.
        kQ = 1 / (2 * mNeta(i)) + 2 / System.Math.Sqrt(1 - mBeta) + mNeta(i) / (1 - mBeta)
        Res(1) = Wpch * kQ * mQf / mGammaM5
        Res_case(1) = "Chord plastification"
        a = "Mip.Rd = " & Format(Res(1) * mcvM, "0.00") & "        " & Res_case(1)
        Call AddCalcDetails(a)

        ' Side wall resistance takes the chord wall plus any web plate mTpWeb as the wall
        ' thickness, over a bearing length of h_i plus five such walls.
        Res(2) = 0.5 * Kp * fbMip * (mt(0) + mTpWeb) * (mH(i) + 5 * (mt(0) + mTpWeb)) ^ 2 * mQf / mGammaM5
        Res_case(2) = "Chord side wall fail"
        a = "Mip.Rd = " & Format(Res(2) * mcvM, "0.00") & "        " & Res_case(2)
        Call AddCalcDetails(a)
        a = " Table 9.18 fb Mip = " & fbMip.ToString("0")
        Call AddCalcDetails(a)
        ' Reduces the brace's plastic modulus Wpl_1 by the ineffective flange part (1 −
        ' beff/b)·b·(h − t)·t; when beff equals b no reduction applies.
        Res(3) = Kp * mFy(i) * (mSect(i).Wpl_1 - (1 - mBeff(i) / mB(i)) * mB(i) * (mH(i) - mt(i)) * mt(i)) / mGammaM5
        Res_case(3) = "Brace failure"
        a = "Mip.Rd = " & Format(Res(3) * mcvM, "0.00") & "        " & Res_case(3)
        Call AddCalcDetails(a)

        Res(4) = Kp * mFy(0) * mt(0) / System.Math.Sqrt(3) * (0.33 * mH(i) ^ 2 + bep * mH(i)) / mGammaM5
        Res_case(4) = "Chord punching shear"
        a = "Mip.Rd = " & Format(Res(4) * mcvM, "0.00") & "        " & Res_case(4)
        Call AddCalcDetails(a)

        ' Takes the smallest of the four; the β branches below then replace both value and label.
        LeastRes = Res(1)
        For x = 2 To 4
            If Res(x) < LeastRes Then LeastRes = Res(x)
        Next x
        mMip_Rd(i) = LeastRes
        For x = 1 To 3
            If mMip_Rd(i) = Res(x) Then
                mMip_Rd_case(i) = Res_case(x)
            End If
        Next x
        If mBeta <= 0.85 Then
            mMip_Rd(i) = System.Math.Min(Res(1), Res(3))
            If mMip_Rd(i) = Res(1) Then
                mMip_Rd_case(i) = "Chord plastification"
            Else
                mMip_Rd_case(i) = "Brace failure"
            End If
        ElseIf mBeta > 0.85 And mBeta < 1 Then
            Dim r1 As Double
            Dim r2 As Double
            r1 = System.Math.Min(Res(1), Res(3))
            r2 = System.Math.Min(Res(2), Res(3))
            mMip_Rd(i) = fnc_interpolateBeta(r1, r2)
            a = " 0.85 < β < 1.0. Interpolate For M1.Rd"
            AddCalcDetails(a)
            a = " Mip(" & CStr(i) & ").Rd interpolated = " & Format(mMip_Rd(i) * mcvM, "0.00")
            AddCalcDetails(a)
            mMip_Rd(i) = fnc_interpolateBeta(Res(1), Res(2))
            mMip_Rd(i) = System.Math.Min(mMip_Rd(i), Res(3))
            ' Exact Double equality works here because Math.Min returns one of its arguments
            ' unchanged.
            If mMip_Rd(i) = Res(3) Then
                mMip_Rd_case(i) = "Brace failure"
            Else
                mMip_Rd_case(i) = "Interpolated For Beta"
            End If
        ElseIf mBeta = 1 Then
            'Brace with a width of more than 75% of width of chord
            mMip_Rd(i) = System.Math.Min(Res(2), Res(3))
            If mMip_Rd(i) = Res(2) Then
                mMip_Rd_case(i) = "Chord side wall fail"
            Else
                mMip_Rd_case(i) = "Brace failure"
            End If
        End If

        a = "Minimum M.ip.Rd For brace " & CStr(i)
        Call AddCalcDetails(a)
        ' mcvM scales the moment only for display; mMip_Rd stays in the units used in the
        ' formulas.
        a = "M(" & CStr(i) & ")ip.Rd = " & Format(mMip_Rd(i) * mcvM, "0.00    " & mMip_Rd_case(i))
        Call AddCalcDetails(a)
        a = ""
        Call AddCalcDetails(a)

        '**************************************************************************************
        'calc m.op resistance
        Wpch = Kp * mFy(0) * mt(0) ^ 2 * mB(i)
        ' With β = 0.5, kQ = h/(2b)·3 and Kg = √(2/0.5·3) ≈ 3.46; both contain (1 + β)/(1 − β), so
        ' they become Infinity at β = 1, and Kg also divides by β.
        kQ = mH(i) / (2 * mB(i)) * (1 + mBeta) / (1 - mBeta)
        Kg = System.Math.Sqrt(2 / mBeta * (1 + mBeta) / (1 - mBeta))
        Res(1) = Wpch * (kQ + Kg) * mQf / mGammaM5
        Res_case(1) = "Chord plastification"
        a = "Mop.Rd = " & Format(Res(1) * mcvM, "0.00") & "        " & Res_case(1)
        Call AddCalcDetails(a)


        ' Out-of-plane side wall uses chord width less one wall, (b0 − t0), and the plain chord
        ' wall t0 without mTpWeb.
        Res(2) = Kp * fbMop * mt(0) * (mB(0) - mt(0)) * (mH(i) + 5 * mt(0)) * mQf / mGammaM5
        Res_case(2) = "Chord side wall fail"
        a = "Mop.Rd = " & Format(Res(2) * mcvM, "0.00") & "        " & Res_case(2)
        Call AddCalcDetails(a)
        a = "Table 9.18  fb Mop = " & fbMop.ToString("0")
        Call AddCalcDetails(a)
        ' Subtracts the ineffective flange contribution 0.5·t·(b − beff)² from Wpl_2.
        Res(3) = Kp * mFy(i) * (mSect(i).Wpl_2 - 0.5 * mt(i) * (mB(i) - mBeff(i)) ^ 2) / mGammaM5
        '5.4 says to use (b(i - 2 * tp) For Beff(i)... Included in Wpl_load
        Res_case(3) = "Brace failure"
        a = "Mop.Rd = " & Format(Res(3) * mcvM, "0.00") & "        " & Res_case(3)
        Call AddCalcDetails(a)

        Res(4) = Kp * mFy(0) * mt(0) / System.Math.Sqrt(3) * (mH(i) * mB(i) + 0.33 * (mB(i) ^ 2 - (mB(i) - bep) ^ 2)) / mGammaM5
        Res_case(4) = "Chord punching shear"
        a = "Mop.Rd = " & Format(Res(4) * mcvM, "0.00") & "        " & Res_case(4)
        Call AddCalcDetails(a)

        LeastRes = Res(1)
        For x = 2 To 4
            If Res(x) < LeastRes Then LeastRes = Res(x)
        Next x
        mMop_Rd(i) = LeastRes
        For x = 1 To 3
            If mMop_Rd(i) = Res(x) Then
                mMop_Rd_case(i) = Res_case(x)
            End If
        Next x


        If mBeta <= 0.85 Then
            mMop_Rd(i) = System.Math.Min(Res(1), Res(3))
            If mMop_Rd(i) = Res(1) Then
                mMop_Rd_case(i) = "Chord plastification"
            Else
                mMop_Rd_case(i) = "Brace failure"
            End If
        ElseIf mBeta > 0.85 And mBeta < 1 Then
            Dim r1 As Double
            Dim r2 As Double
            r1 = System.Math.Min(Res(1), Res(3))
            r2 = System.Math.Min(Res(2), Res(3))
            mMop_Rd(i) = fnc_interpolateBeta(r1, r2)
            a = " 0.85 < β < 1.0. Interpolate For M1.Rd"
            AddCalcDetails(a)
            a = " Mop(" & CStr(i) & ").Rd interpolated = " & Format(mMop_Rd(i) * mcvM, "0.00")
            AddCalcDetails(a)
            mMop_Rd(i) = fnc_interpolateBeta(Res(1), Res(2))
            mMop_Rd(i) = System.Math.Min(mMop_Rd(i), Res(3))
            If mMop_Rd(i) = Res(3) Then
                mMop_Rd_case(i) = "Brace failure"
            Else
                mMop_Rd_case(i) = "Interpolated For Beta"
            End If
        ElseIf mBeta = 1 Then
            'Brace with a width of more than 75% of width of chord
            mMop_Rd(i) = System.Math.Min(Res(2), Res(3))
            If mMop_Rd(i) = Res(2) Then
                mMop_Rd_case(i) = "Chord side wall fail"
            Else
                mMop_Rd_case(i) = "Brace failure"
            End If
        End If

        'calc mop and mip seperately (ie dont use kQ') normative can be different
        a = "Minimum M.op.Rd For brace " & CStr(i)
        Call AddCalcDetails(a)
        a = "M(" & CStr(i) & ")op.Rd = " & Format(mMop_Rd(i) * mcvM, "0.00    " & mMop_Rd_case(i))
        Call AddCalcDetails(a)
        a = ""
        Call AddCalcDetails(a)

    End Sub

    ''' <summary>
    ''' Builds brace 1's axial resistance for a T, Y or X joint from chord plastification, side wall
    ''' buckling, brace failure and punching shear, each scaled by mSectionFactor, then selects by
    ''' mBeta and applies optional chord shear limits. It fills mN_Rd(1) and mN_Rd_case(1), which
    ''' CalcIR later reads, and finally computes moment resistances for all braces.
    ''' </summary>
    Private Sub Calc_T_X()
        Dim Res(8) As Double 'design brace capacity
        Dim Res_case(8) As String 'design brace capacity
        Dim a As String 'For output

        Dim i As Short 'brace no.

        a = "T Y or X joint"
        AddCalcDetails(a)
        a = "Get brace limit state capacities"
        AddCalcDetails(a)


        Res(1) = mSectionFactor * fnc_T_ChordPlastification(1)
        Res_case(1) = "Chord plastification"
        a = "N1.Rd = " & Format(Res(1) * mcvP, "0.00") & "        " & Res_case(1)
        Call AddCalcDetails(a)

        If mIs_X = True Then
            '5,7 note: purlin connection made wuth end plates.
            'built up sections, and stacks of cold formed sections
            Res(2) = mSectionFactor * fnc_T_ChordSideWallBuckling(1, "X")
            Res_case(2) = "Chord side wall fail"
            a = "N1.Rd = " & Format(Res(2) * mcvP, "0.00") & "        " & Res_case(2)
            Call AddCalcDetails(a)
            ' mfbtemp was just set inside fnc_T_ChordSideWallBuckling, so this line must follow
            ' that call.
            a = "table 9.15 fb (X) = " & mfbtemp.ToString("0")
            Call AddCalcDetails(a)
        Else
            Res(2) = mSectionFactor * fnc_T_ChordSideWallBuckling(1, "TY")
            Res_case(2) = "Chord side wall fail"
            a = "N1.Rd = " & Format(Res(2) * mcvP, "0.00") & "        " & Res_case(2)
            Call AddCalcDetails(a)
            a = "table 9.15 fb (TY) = " & mfbtemp.ToString("0")
            Call AddCalcDetails(a)
        End If

        Res(3) = mSectionFactor * fnc_T_BraceFailure(1)
        Res_case(3) = "Brace failure"
        a = "N1.Rd = " & Format(Res(3) * mcvP, "0.00") & "       " & Res_case(3)
        Call AddCalcDetails(a)

        Res(4) = mSectionFactor * fnc_T_ChordPunchingShear(1)
        Res_case(4) = "Chord punching shear"
        a = "N1.Rd = " & Format(Res(4) * mcvP, "0.00") & "        " & Res_case(4)
        Call AddCalcDetails(a)

        If mJointType = "X" Then
            ' The extra chord shear mode applies only when cos θ1 exceeds h1/h0; with θ1 = π/3 the
            ' cosine is 0.5, so h1 = 80 and h0 = 200 (ratio 0.4) bring it in.
            If System.Math.Cos(mTheta(1)) > mH(1) / mH(0) Then
                a = "Table 9.15 note b applies. Use table 16 to check chord shear failure"
                Call AddCalcDetails(a)
                '8.1.1
                Dim Av As Double
                ' Shear area counts both chord side walls, 2·h0·t0. Res(5) stays 0 when this block
                ' is skipped, and it is read below only under the same condition.
                Av = 2 * mH(0) * mt(0)
                Res(5) = mFy(0) * Av / (System.Math.Sqrt(3) * System.Math.Sin(mTheta(1))) / mGammaM5
                Res_case(5) = "X Chord shear"
                a = "N1.Rd = " & Format(Res(5) * mcvP, "0.00") & "        " & Res_case(5)
                Call AddCalcDetails(a)
            End If

        End If

        Dim temp1 As Double
        Dim temp2 As Double

        'mN_Rd(1) = min chord plast, side all buckle
        If mBeta <= 0.85 Then
            ' At β of exactly 0.85 this branch is taken, because the next test is reached only for
            ' larger values. Side wall buckling Res(2) takes part only from there up.
            temp1 = System.Math.Min(Res(1), Res(3))
            mN_Rd(1) = System.Math.Min(temp1, Res(4))
            If mN_Rd(1) = Res(1) Then
                mN_Rd_case(1) = "Chord plastification"
            ElseIf mN_Rd(1) = Res(3) Then
                mN_Rd_case(1) = "Brace failure"
            Else
                mN_Rd_case(1) = "Chord punching"

            End If



        ElseIf mBeta >= 0.85 And mBeta < 1 Then
            ' Interpolates between the minimum without side wall buckling, weighted fully at β =
            ' 0.85, and the minimum without plastification, weighted fully at β = 1; β = 0.925
            ' gives their midpoint.
            temp1 = System.Math.Min(Res(1), Res(3))
            temp1 = System.Math.Min(temp1, Res(4))
            temp2 = System.Math.Min(Res(2), Res(3))
            temp2 = System.Math.Min(temp2, Res(4))
            mN_Rd(1) = fnc_interpolateBeta(temp1, temp2)
            mN_Rd_case(1) = "N1.Rd Is interpolated For beta"
            a = " 0.85 < β <1.0. Interpolate For N1.Rd"

            Call AddCalcDetails(a)
            a = " N1.Rd interpolated = " & Format(mN_Rd(1) * mcvP, "0.00")
            Call AddCalcDetails(a)


        ElseIf mBeta = 1 Then
            'Brace with a width of more than 75% of width of chord
            temp1 = System.Math.Min(Res(2), Res(3))
            mN_Rd(1) = System.Math.Min(temp1, Res(4))
            If mN_Rd(1) = Res(2) Then
                mN_Rd_case(1) = "Chord side wall fail"
            ElseIf mN_Rd(1) = Res(3) Then
                mN_Rd_case(1) = "Brace failure"
            Else
                mN_Rd_case(1) = "Chord punching"
            End If

        End If


        ' The X-joint shear mode here and the optional chord shear below can only lower mN_Rd(1),
        ' never raise it.
        If mJointType = "X" Then
            If System.Math.Cos(mTheta(1)) > mH(1) / mH(0) Then
                ' The colon keeps both assignments on the single-line If, so value and label
                ' change together.
                If Res(5) < mN_Rd(1) Then mN_Rd(1) = Res(5) : mN_Rd_case(1) = Res_case(5)
            End If
        End If

        'shear
        If mApplyTYChordshear Then
            'refer 9.2.2
            Dim fw As Double
            ' Same shear area and formula as the X case, but applied whenever mApplyTYChordshear
            ' is set, whatever the joint type.
            fw = 2 * mH(0) * mt(0)
            Res(6) = mFy(0) * fw / (System.Math.Sqrt(3) * System.Math.Sin(mTheta(1))) / mGammaM5
            Res_case(6) = "Chord shear failure check 9.7.1 (5)"
            a = " N1.Rd  = " & Format(Res(6) * mcvP, "0.00") & "    " & Res_case(6)
            Call AddCalcDetails(a)

            If Res(6) < mN_Rd(1) Then
                mN_Rd(1) = Res(6) : mN_Rd_case(1) = Res_case(6)
            End If
        End If



        a = "Brace minimum axial resistance kN"
        Call AddCalcDetails(a)

        a = "N1.Rd = " & Format(mN_Rd(1) * mcvP, "0.00") & "      " & mN_Rd_case(1)
        Call AddCalcDetails(a)

        a = " "
        Call AddCalcDetails(a)

        ' Moment resistances follow the axial ones for braces 1 through mNumBraces, each logged in
        ' turn.
        For i = 1 To mNumBraces
            Call Calc_BraceMoments(i)
        Next i

    End Sub


    ''' <summary>
    ''' Linear interpolation on mBeta between the first argument at β = 0.85 and the second at β =
    ''' 1; 100 and 60 with β = 0.9 give 100 + 0.05·(−40)/0.15 ≈ 86.7. Values of β outside that range
    ''' extrapolate. The Object arguments are converted to Double on assignment, which Option Strict
    ''' Off permits.
    ''' </summary>
    Private Function fnc_interpolateBeta(ByVal NiRd_chordplastification As Object, ByVal NiRd_chordsidewallfail As Object) As Double
        Dim ans As Double
        Dim Beta_0_85 As Double
        Dim Res_0_85 As Double
        Dim Beta_1 As Double
        Dim Res_1 As Double

        Beta_0_85 = 0.85
        Res_0_85 = NiRd_chordplastification
        Beta_1 = 1
        Res_1 = NiRd_chordsidewallfail
        ans = Res_0_85 + (mBeta - Beta_0_85) * (Res_1 - Res_0_85) / (Beta_1 - Beta_0_85)
        fnc_interpolateBeta = ans
    End Function


    ''' <summary>
    ''' Chord face plastification kp·fy0·t0²/sinθ·(2η/((1 − β)·sinθ) + 4/√(1 − β))·mQf/mGammaM5,
    ''' with kp taken from the brace's yield strength; at β = 0.75 the second term is 4/0.5 = 8.
    ''' </summary>
    Private Function fnc_T_ChordPlastification(ByVal i As Integer) As Double
        Dim ans As Double
        Dim kp As Double
        Dim Temp1 As Double
        Dim Temp2 As Double
        Dim Temp3 As Double

        kp = fncTable_9_1_Cf(mFy(i))

        Temp1 = kp * mFy(0) * mt(0) ^ 2 / System.Math.Sin(mTheta(i))
        Temp2 = 2 * mNeta(i)
        Temp3 = (1 - mBeta) * System.Math.Sin(mTheta(i))
        ans = Temp1 * (Temp2 / Temp3 + 4 / System.Math.Sqrt(1 - mBeta)) * mQf / mGammaM5
        Return ans
    End Function

    ''' <summary>
    ''' Effective perimeter of the brace walls: two sides of depth h less four wall thicknesses for
    ''' the corners, plus twice the effective width from fnc_Beff.
    ''' </summary>
    Private Function fnc_T_BraceFailure(ByVal i As Integer) As Double
        'Output is for Brace 1
        Dim Ans As Double
        Dim Kp As Double
        Dim Beff As Double = Nothing

        Kp = fncTable_9_1_Cf(mFy(i))
        Beff = fnc_Beff(i)
        Ans = Kp * mFy(i) * mt(i) * (2 * mH(i) - 4 * mt(i) + 2 * Beff) / mGammaM5
        Return Ans
    End Function

    ''' <summary>
    ''' Punching shear through the chord wall around the brace footprint, using bep from fnc_Bep and
    ''' kp from the chord yield strength.
    ''' </summary>
    Private Function fnc_T_ChordPunchingShear(ByVal i As Integer) As Double
        'Output is for Brace 1

        'mBeff as calculated in Beff_branch(i) in 9.3.1.2 to 5
        'mBep is recalculated here as in 9.3.2 is different from effective widths for plastic resistance (p84)
        Dim Ans As Double
        Dim kp As Double
        kp = fncTable_9_1_Cf(mFy(0))
        Dim bep As Double
        bep = fnc_Bep(i)
        Ans = kp * mFy(0) * mt(0) / (System.Math.Sqrt(3) * System.Math.Sin(mTheta(i))) * (2 * mH(1) / System.Math.Sin(mTheta(i)) + 2 * bep) / mGammaM5
        Return Ans
    End Function

    ''' <summary>
    ''' Side wall bearing: fb times t0/sinθ1 over a length 2h1/sinθ1 + 10t0, taken from brace 1's
    ''' angle and depth; fb is also saved in mfbtemp for Calc_T_X's log.
    ''' </summary>
    Private Function fnc_T_ChordSideWallBuckling(ByVal i As Integer, ByVal Case_ As String) As Double
        ' mbeta <= 0.85
        Dim fb As Double
        Dim A1 As Double
        Dim A2 As Double
        fb = fnc_TX_fb_wallbuckling(Case_)
        mfbtemp = fb
        A1 = fb * mt(0) / System.Math.Sin(mTheta(1))
        A2 = 2 * mH(1) / System.Math.Sin(mTheta(1)) + 10 * mt(0)
        fnc_T_ChordSideWallBuckling = A1 * A2 * mQf / mGammaM5
    End Function

    ''' <summary>
    ''' Returns the buckling stress fb for the chord side walls. A slenderness comes from the wall
    ''' ratio h0/tw − 2 and θ1, divided by π·√(210000/fy0), and is turned into a reduction factor
    ''' capped at 1. When mn0 is zero or positive the full fy0 is returned; otherwise TY joints use
    ''' the factor times fy0, and X joints 0.8 times that, with an extra sin θ1 for the axial case.
    ''' </summary>
    Private Function fnc_TX_fb_wallbuckling(ByVal case_ As String) As Double
        Dim L_Ly As Double
        Dim PhiP As Double
        Dim alpha As Double
        Dim LLy_ As Double

        Dim tw As Double
        tw = mt(0) + mTpWeb
        L_Ly = 2 * System.Math.Sqrt(3) * (mH(0) / (tw) - 2) * System.Math.Sqrt(1 / System.Math.Sin(mTheta(1))) / (System.Math.PI * System.Math.Sqrt(210000 / mFy(0)))
        '9.4
        If mRolled Then
            alpha = 0.21
        Else
            alpha = 0.49
        End If

        ' φ = 0.5·(1 + α·(λ − 0.2) + λ²) and χ = 1/(φ + √(φ² − λ²)); λ = 0.2 gives φ = 0.52 and χ
        ' = 1/(0.52 + 0.48) = 1.0.
        PhiP = 0.5 * (1 + alpha * (L_Ly - 0.2) + (L_Ly ^ 2))

        LLy_ = 1 / (PhiP + (PhiP ^ 2 - L_Ly ^ 2) ^ 0.5)

        If LLy_ > 1 Then
            LLy_ = 1
        End If

        If mn0 >= 0 Then
            'For X and K try reduced stress first and then full yield
            fnc_TX_fb_wallbuckling = mFy(0)
        Else
            If mIs_TY Then
                fnc_TX_fb_wallbuckling = LLy_ * mFy(0)
            ElseIf mIs_X Then

                If case_ = "Mip" Or case_ = "Mop" Then
                    fnc_TX_fb_wallbuckling = 0.8 * LLy_ * mFy(0)
                Else
                    fnc_TX_fb_wallbuckling = 0.8 * LLy_ * mFy(0) * System.Math.Sin(mTheta(1))
                End If

            End If
        End If
    End Function

    ''' <summary>
    ''' K-joint chord plastification 8.9·kp·β·√mGamma·fy0·t²/sinθ, using the flange plate mTpFlange
    ''' in place of t0 when it is thicker.
    ''' </summary>
    Private Function fnc_K_ChordPlastification(ByVal theta As Double) As Double
        Dim ans As Double
        Dim kp As Double

        kp = fncTable_9_1_Cf(mFy(0))

        If mTpFlange > mt(0) Then
            ans = 8.9 * kp * mBeta * (mGamma ^ 0.5) * mFy(0) * (mTpFlange ^ 2) / System.Math.Sin(theta)
        Else
            ans = 8.9 * kp * mBeta * (mGamma ^ 0.5) * mFy(0) * mt(0) ^ 2 / System.Math.Sin(theta)
        End If
        fnc_K_ChordPlastification = ans * mQf / mGammaM5
    End Function

    ''' <summary>
    ''' Brace resistance limited by chord shear over the gap area mAreaV0_gap, resolved through sin
    ''' θ of brace i.
    ''' </summary>
    Private Function fnc_K_ChordShear_NiRd(ByVal i As Short) As Double
        'EC3 9.7.1 (2)
        fnc_K_ChordShear_NiRd = mFy(0) * mAreaV0_gap / (System.Math.Sqrt(3) * System.Math.Sin(mTheta(i))) / mGammaM5
    End Function

    ''' <summary>
    ''' The larger vertical brace component is the gap shear demand. If it exceeds the shear
    ''' resistance, the function returns −99 at once, with mV0gap_Ed and mV0gap_Rd already set as a
    ''' side effect. Otherwise the shear area keeps fy0·√(1 − (V/Vpl)²) and the rest of the chord
    ''' keeps full fy0; a ratio of 0.6 leaves 0.8 of the shear area's strength.
    ''' </summary>
    Private Function fnc_K_ChordShear_N0Rd() As Double
        Dim ans As Double

        'refer 9.7.1 (5) for should be used for TY and X and K joint
        mV0gap_Ed = System.Math.Max(System.Math.Abs(mN_Ed(1)) * System.Math.Sin(mTheta(1)), System.Math.Abs(mN_Ed(2)) * System.Math.Sin(mTheta(2)))
        mV0gap_Rd = mFy(0) / System.Math.Sqrt(3) * mAreaV0_gap / mGammaM5

        If (mV0gap_Ed / mV0gap_Rd) > 1 Then
            fnc_K_ChordShear_N0Rd = -99
            Exit Function
        End If
        ans = ((mArea(0) - mAreaV0_gap) * mFy(0) + mAreaV0_gap * mFy(0) * System.Math.Sqrt(1 - (mV0gap_Ed / mV0gap_Rd) ^ 2)) / mGammaM5

        fnc_K_ChordShear_N0Rd = ans
    End Function

    ''' <summary>
    ''' Same reduction for one brace's signed vertical component, using mSect(0).Area; if |VG|
    ''' exceeds the shear resistance, 1 − ratio² is negative and Math.Sqrt returns NaN.
    ''' </summary>
    Private Function fnc_ChordAxial_nu(ByVal i As Short) As Double
        'refer 9.7.1 (5)
        Dim Av As Double
        Dim VG As Double ' vertical load applied to parallel chord
        Dim ans As Double 'reduced yield axial load on chord caused by bending/transverse loads

        Av = mFy(0) * mAreaV0_gap / System.Math.Sqrt(3)
        VG = mN_Ed(i) * System.Math.Sin(mTheta(i))
        ans = (mSect(0).Area - mAreaV0_gap) * mFy(0) + mAreaV0_gap * mFy(0) * System.Math.Sqrt(1 - (VG / Av) ^ 2)
        fnc_ChordAxial_nu = ans / mGammaM5
    End Function
    ''' <summary>
    ''' K-joint brace failure over the perimeter 2h − 4t plus the full brace width and one effective
    ''' width from fnc_Beff, held in the variable named Kg.
    ''' </summary>
    Private Function fnc_K_BraceFailure(ByVal i As Short) As Double

        Dim ans As Double
        Dim Kp As Double
        Dim Kg As Double
        Kp = fncTable_9_1_Cf(mFy(i))
        Kg = fnc_Beff(i) 'kg
        'New version for tubes 4.4
        ans = Kp * mFy(i) * mt(i) * (2 * mH(i) - 4 * mt(i) + mB(i) + Kg) / mGammaM5

        Return ans

    End Function

    ''' <summary>
    ''' Punching shear along 2h/sinθ plus the brace width and the punching effective width; a
    ''' positive mTpFlange thickens the sheared wall to t0 + mTpFlange.
    ''' </summary>
    Private Function fnc_K_ChordPunch(ByVal i As Short) As Double
        Dim ans As Double
        Dim Beta_p As Double
        Dim Av As Double
        Dim Kp As Double
        Beta_p = fnc_Bep(i)
        Kp = fncTable_9_1_Cf(mFy(i))


        If mTpFlange > 0 Then
            'related to Ep local load
            Av = Kp * mFy(0) * (mt(0) + mTpFlange) / (System.Math.Sqrt(3) * System.Math.Sin(mTheta(i)))
        Else
            Av = Kp * mFy(0) * mt(0) / (System.Math.Sqrt(3) * System.Math.Sin(mTheta(i)))
        End If

        Dim X As Double
        X = 2 * mH(i) / System.Math.Sin(mTheta(i)) + mB(i) + Beta_p
        ans = Av * X
        fnc_K_ChordPunch = ans / mGammaM5

    End Function

End Class
