' Works out the design resistances and utilisation ratios for welded hollow-section truss joints
' (K gap, KT and K overlap) on this form, following the EN 1993-1-8 tables, and writes each step
' to the calculation report through AddCalcDetails. The routines share form-level arrays where
' index 0 is the chord and 1 upward are the braces: mH, mB, mt and mFy in, mN_Rd, mN_Rd_case and
' mIR out. CalcSectionProperties must run before CalcNonDimensionalAndOtherParameters, because the
' latter reads mSect(0).Area and Wpl_1. The overlap check uses Table_9_29 for the effective brace
' length and Table_9_30 for the brace shear resistance. Values are multiplied by mcvP or mcvM only
' when they are written to the report.
Partial Public Class BSEN_19931_8_joints
    Inherits System.Windows.Forms.Form

#Region "Variables for this part of the Form"

    '7.3 Geometrical effects 7.3.1 Static design

    'Joint parameters

#End Region

#Region "Private Calculation Functions"

    ''' <summary>
    ''' K gap joint: each of the two braces takes the least of chord plastification, chord shear and
    ''' brace failure, all scaled by mSectionFactor. Chord punching then lowers that value only when
    ''' the brace is narrow enough. The chord shear resistance N0.Rd and its utilisation go into
    ''' mN_Rd(0) and mIR(0, 1).
    ''' </summary>
    Private Sub Calc_K_gap()
        'Calculates joint capacities and checks for K gap joints
        'Table 9.5

        Dim fValue(8) As Double
        ' Slots 1 to 4 hold the candidate resistances and their report labels; slots 0 and 5 to 8
        ' are never used here.
        Dim fText(8) As String

        'In the following
        '1 plastification
        '2 chord shear failure
        '3 brace failure
        '4 chord shear check
        '5 chord punching shear
        '----------------------

        Dim lVcheck, lbcheck, tempval2, tempVal As Double
        Dim listMsg As String
        Dim bv As Short
        Dim i As Short

        listMsg = vbCrLf & "K gap joint" :       AddCalcDetails(listMsg)
        listMsg = "Brace 1 N1.Rd" :         AddCalcDetails(listMsg)
        ' bv selects the brace whose index is passed to the resistance helpers and used for mTheta
        ' and mB.
        bv = 1

        'Check plastification
        fValue(1) = mSectionFactor * fnc_K_ChordPlastification(mTheta(bv))
        ' fValue keeps internal units; only the report text is converted by mcvP.
        fText(1) = "Chord plastification" : listMsg = "N1.Rd = " & Format(fValue(1) * mcvP, "0.00") & "        " & fText(1) : AddCalcDetails(listMsg)

        'Chord shear check
        fValue(2) = mSectionFactor * fnc_K_ChordShear_NiRd(bv)
        fText(2) = "Chord shear fail" : listMsg = "N1.Rd = " & Format(fValue(2) * mcvP, "0.00") & "        " & fText(2) : AddCalcDetails(listMsg)

        'Check brace failure
        fValue(3) = mSectionFactor * fnc_K_BraceFailure(bv)
        fText(3) = "Brace failure" :            listMsg = "N1.Rd = " & Format(fValue(3) * mcvP, "0.00") & "        " & fText(3) : AddCalcDetails(listMsg)

        ' Takes the minimum of the three candidates. Example: 120, 95 and 140 give 95, so the case
        ' text becomes "Chord shear fail".
        tempVal = fValue(1)
        For i = 2 To 3
            If fValue(i) < tempVal Then tempVal = fValue(i)
        Next i
        mN_Rd(1) = tempVal
        ' The governing mode is found by exact equality with the minimum. On a tie the later entry
        ' in the loop wins, because its text overwrites the earlier one.
        For i = 1 To 3
            If mN_Rd(1) = fValue(i) Then mN_Rd_case(bv) = fText(i)
        Next i

        'Chord punching failure check
        fValue(4) = mSectionFactor * fnc_K_ChordPunch(1)
        fText(4) = "Chord punching shear"
        listMsg = "N1.Rd = " & Format(fValue(4) * mcvP, "0.00") & "        " & fText(4) : AddCalcDetails(listMsg)

        ' Punching applies when the brace width is within the flat part of the chord face.
        ' Example: b0 = 200 and t0 = 10 give a limit of 180, so a 150 wide brace is checked.
        If mB(bv) <= mB(0) - 2 * mt(0) Then
            listMsg = " bi <= (b0-2t0) Chord punching shear check required " : AddCalcDetails(listMsg)

            ' Punching replaces the resistance only when it is lower, and the case text changes
            ' with it.
            If fValue(4) < mN_Rd(bv) Then
                mN_Rd(bv) = fValue(4)
                mN_Rd_case(bv) = "Chord punching shear fail"
            End If
        Else
            listMsg = " bi > (b0-2t0) Chord punching shear check Not required " : AddCalcDetails(listMsg)
        End If

        listMsg = " " : AddCalcDetails(listMsg)
        listMsg = "Brace minimum axial resistance kN" : AddCalcDetails(listMsg)
        listMsg = "N1.Rd = " & Format(mN_Rd(1) * mcvP, "0.00") & "    " & mN_Rd_case(1) : AddCalcDetails(listMsg)
        listMsg = "" : AddCalcDetails(listMsg)

        listMsg = "Brace 2 N2.Rd" : AddCalcDetails(listMsg)
        ' Brace 2 repeats the same sequence with its own angle and index.
        bv = 2

        'Check plastification
        fValue(1) = mSectionFactor * fnc_K_ChordPlastification(mTheta(bv))
        fText(1) = "Chord plastification" : listMsg = "N2.Rd = " & Format(fValue(1) * mcvP, "0.00") & "        " & fText(1) : AddCalcDetails(listMsg)

        'Chord shear check
        fValue(2) = mSectionFactor * fnc_K_ChordShear_NiRd(bv)
        fText(2) = "Chord shear fail" : listMsg = "N2.Rd = " & Format(fValue(2) * mcvP, "0.00") & "        " & fText(2) : AddCalcDetails(listMsg)

        'Check brace failure
        fValue(3) = mSectionFactor * fnc_K_BraceFailure(bv)
        fText(3) = "Brace failure" :    listMsg = "N2.Rd = " & Format(fValue(3) * mcvP, "0.00") & "        " & fText(3) : AddCalcDetails(listMsg)

        tempVal = fValue(1)
        For i = 2 To 3
            If fValue(i) < tempVal Then tempVal = fValue(i)
        Next i
        mN_Rd(bv) = tempVal
        For i = 1 To 3
            If mN_Rd(2) = fValue(i) Then mN_Rd_case(2) = fText(i)
        Next i

        'Chord punching failure check
        fValue(4) = fnc_K_ChordPunch(bv)
        fText(4) = "Chord punching shear"
        listMsg = "N2.Rd = " & Format(fValue(4) * mcvP, "0.00") & "        " & fText(4) : AddCalcDetails(listMsg)

        If mB(bv) <= mB(0) - 2 * mt(0) Then
            listMsg = "b <= (b0-2t0)   Chord punching shear check required" : AddCalcDetails(listMsg)
            lVcheck = fValue(4)
            lVcheck = mSectionFactor * lVcheck
            If lVcheck < mN_Rd(2) Then
                mN_Rd(2) = lVcheck
                mN_Rd_case(2) = "Chord punching shear fail"
            End If
        Else
            listMsg = " b2 > (b0-2t0) Chord punching shear check Not required " : AddCalcDetails(listMsg)
        End If

        listMsg = "" : AddCalcDetails(listMsg)
        listMsg = "Brace minimum axial resistance kN" : AddCalcDetails(listMsg)
        listMsg = "N2.Rd = " & Format(mN_Rd(2) * mcvP, "0.00") & "    " & mN_Rd_case(2) : AddCalcDetails(listMsg)

        listMsg = "" : AddCalcDetails(listMsg)

        listMsg = "Check chord shear failure resistance N0.v.Rd" : AddCalcDetails(listMsg)
        ' Chord shear resistance for the gap region. The two branches below differ in whether the
        ' ratio is computed or forced.
        fValue(4) = mSectionFactor * fnc_K_ChordShear_N0Rd()
        ' A negative value (the -99 marker, scaled by the section factor) is taken as a failed
        ' chord shear result. The ratio is forced to 99 and N0.Rd to zero, so the joint reports
        ' as failing without the ratio being divided by that value.
        If fValue(4) < 0 Then
            mIR(0, 1) = 99
            mN_Rd(0) = 0
            fText(4) = "Chord shear failure "

            listMsg = "Av.0 = " & mAreaV0_gap.ToString("0.0") : AddCalcDetails(listMsg)
            listMsg = "N0.v.Rd = " & Format(fValue(4) * mcvP, "0.00") :      AddCalcDetails(listMsg)
            listMsg = "V0.gap.Ed = " & Format(mV0gap_Ed * mcvP, "0.00") : AddCalcDetails(listMsg)
            listMsg = "V0.gap.Rd = " & Format(mV0gap_Rd * mcvP, "0.00") : AddCalcDetails(listMsg)
            ' This ratio divides by mV0gap_Rd as the form currently holds it.
            listMsg = "V0.gap.Ed / V0.gap.Rd = " & Format(mV0gap_Ed / mV0gap_Rd, "0.00") : AddCalcDetails(listMsg)

        Else
            fText(4) = "Chord shear failure "
            listMsg = "N0.v.Rd = " & Format(fValue(4) * mcvP, "0.00") : AddCalcDetails(listMsg)
            listMsg = "V0.gap.Ed = " & Format(mV0gap_Ed * mcvP, "0.00") : AddCalcDetails(listMsg)
            listMsg = "V0.gap.Rd = " & Format(mV0gap_Rd * mcvP, "0.00") : AddCalcDetails(listMsg)
            listMsg = "Av.0.gap = " & mAreaV0_gap.ToString("0") : AddCalcDetails(listMsg)
            ' Stores N0.Rd and uses the absolute chord force, so tension and compression give the
            ' same ratio. Example: N0.Ed = -500 and N0.Rd = 800 give 0.625.
            mN_Rd(0) = fValue(4)

            mIR(0, 1) = Math.Abs(mN_Ed(0)) / mN_Rd(0)
        End If

    End Sub

    ''' <summary>
    ''' KT joint. Each brace takes the least of the Table 9.6 checks, as brace 1 of a K gap joint.
    ''' </summary>
    Private Sub Calc_KT()
        'Table 9.6

        Dim fmin As Double
        ' Slots 1 to 4 hold the plastification, chord shear, brace failure and punching candidates
        ' for the current brace.
        Dim fValue(8) As Double
        Dim fText(8) As String
        Dim i, bv As Short
        Dim listMsg As String

        ' The chord value is stored here without mSectionFactor, and no chord ratio is formed in
        ' this routine.
        mN_Rd(0) = fnc_K_ChordShear_N0Rd()
        For bv = 1 To 3
            fValue(1) = mSectionFactor * fnc_K_ChordPlastification(mTheta(bv))
            fText(1) = "Chord plastification" : listMsg = "N" & bv & ".Rd = " & Format(fValue(1) * mcvP, "0.00") & "        " & fText(1) : AddCalcDetails(listMsg)
            fValue(2) = mSectionFactor * fnc_K_ChordShear_NiRd(bv)
            fText(2) = "Chord shear" : listMsg = "N" & bv & ".Rd = " & Format(fValue(2) * mcvP, "0.00") & "        " & fText(2) : AddCalcDetails(listMsg)
            fValue(3) = mSectionFactor * fnc_K_BraceFailure(bv)
            fText(3) = "Brace failure" : listMsg = "N" & bv & ".Rd = " & Format(fValue(3) * mcvP, "0.00") & "        " & fText(3) : AddCalcDetails(listMsg)

            ' Punching is computed and reported for every brace, but it only enters the minimum
            ' when the width test holds.
            fValue(4) = mSectionFactor * fnc_K_ChordPunch(bv)                    'Chord punching shear check Table 9.12
            fText(4) = "Chord punching shear" : listMsg = "N" & bv & ".Rd = " & Format(fValue(4) * mcvP, "0.00") & "        " & fText(4) : AddCalcDetails(listMsg)

            ' The minimum of slots 1 to 3 is taken before punching is considered. Ties take the
            ' later label, as in Calc_K_gap.
            fmin = fValue(1)
            For i = 2 To 3
                If fValue(i) < fmin Then fmin = fValue(i)
            Next i
            mN_Rd(bv) = fmin
            For i = 1 To 3
                If mN_Rd(bv) = fValue(i) Then mN_Rd_case(bv) = fText(i)
            Next i
            If mB(bv) <= mB(0) - 2 * mt(0) Then
                listMsg = "b <= (b0-2t0)   Chord punching shear must be checked" : AddCalcDetails(listMsg)
                ' If punching equals the earlier minimum, the case text switches to punching
                ' because of the equality test that follows.
                mN_Rd(bv) = Math.Min(mN_Rd(bv), fValue(4))
                If mN_Rd(bv) = fValue(4) Then mN_Rd_case(bv) = "Chord punching shear"
            Else
                listMsg = "Chord punching shear need not be checked" : AddCalcDetails(listMsg)
            End If

            listMsg = " " : AddCalcDetails(listMsg)
            listMsg = "Brace minimum axial resistance kN" : AddCalcDetails(listMsg)
            listMsg = "N" & bv & ".Rd = " & Format(mN_Rd(bv) * mcvP, "0.00") & "        " & mN_Rd_case(bv) : AddCalcDetails(listMsg)
        Next bv

        Dim lN1i, lN2i, lN3i As Double
        ' Vertical force components use Math.Sin, so mTheta is held in radians.
        lN1i = mN_Ed(1) * Math.Sin(mTheta(1))
        lN2i = mN_Ed(2) * Math.Sin(mTheta(2))
        lN3i = mN_Ed(3) * Math.Sin(mTheta(3))
        ' Braces 1 and 3 are combined against the vertical resistance of brace 1. Example: N1
        ' sinθ1 = 50, N3 sinθ3 = 30 and N1.Rd sinθ1 = 160 give 0.5. The sign of the forces is kept
        ' in the stored ratio.
        mIR(1, 4) = (lN1i + lN3i) / (mN_Rd(1) * Math.Sin(mTheta(1)))
        mIR(1, 5) = lN2i / (mN_Rd(1) * Math.Sin(mTheta(1)))
        ' Per-brace utilisations use absolute forces, so they are never negative.
        mIR(1, 1) = Math.Abs(mN_Ed(1)) / mN_Rd(1)
        mIR(2, 1) = Math.Abs(mN_Ed(2)) / mN_Rd(2)
        mIR(3, 1) = Math.Abs(mN_Ed(3)) / mN_Rd(3)

        listMsg = "" : AddCalcDetails(listMsg)
        listMsg = "N1.Ed.Sin(Ɵ1)  = " & (lN1i * mcvP).ToString("0.00") : AddCalcDetails(listMsg)
        listMsg = "N2.Ed.Sin(Ɵ2)  = " & (lN2i * mcvP).ToString("0.00") : AddCalcDetails(listMsg)
        listMsg = "N3.Ed.Sin(Ɵ3)  = " & (lN3i * mcvP).ToString("0.00") : AddCalcDetails(listMsg)
        listMsg = "" : AddCalcDetails(listMsg)

        listMsg = "N1.Rd = " & Format(mN_Rd(1) * mcvP, "0.00") : AddCalcDetails(listMsg)
        listMsg = "N2.Rd = " & Format(mN_Rd(2) * mcvP, "0.00") : AddCalcDetails(listMsg)
        listMsg = "N3.Rd = " & Format(mN_Rd(3) * mcvP, "0.00") : AddCalcDetails(listMsg)
        listMsg = "" : AddCalcDetails(listMsg)
        ' Only the report shows the absolute value; mIR(1, 4) and mIR(1, 5) keep their sign.
        listMsg = "(N1.Ed.sin(Ɵ1) +  N3.Ed.sin(Ɵ3))  / N1.Rd.sin(Ɵ1)  = " & Math.Abs(mIR(1, 4)).ToString("0.000") : AddCalcDetails(listMsg)
        listMsg = "N2.Ed.sin(Ɵ2)/ N1.Rd.sin(Ɵ1)  = " & Math.Abs(mIR(1, 5)).ToString("0.000") : AddCalcDetails(listMsg)

        listMsg = "Abs(N1.Ed)/N1.Rd = " & mIR(1, 1).ToString("0.000") : AddCalcDetails(listMsg)
        listMsg = "Abs(N2.Ed)/N2.Rd = " & mIR(2, 1).ToString("0.000") : AddCalcDetails(listMsg)
        listMsg = "Abs(N3.Ed)/N3.Rd = " & mIR(3, 1).ToString("0.000") : AddCalcDetails(listMsg)

    End Sub

    ''' <summary>
    ''' Effective widths for the overlapping brace (index 1) against the overlapped brace (index 2).
    ''' Results come back through the ByRef arguments, and mBe_ov is set as a field. Arguments that
    ''' a branch does not assign keep the values the caller passed in.
    ''' </summary>
    Private Sub Table_9_29(ByRef deov As Double, ByRef beff As Double, ByRef deff As Double, ByRef lbeff As Double)

        'Note this table is different from the table in the EC3 document BS_EN_1993-1-8-2005
        'It follows the corrigeded table in 
        'April 2009 Published Corrigeneda


        Dim li As Int32
        Dim lj As Int32
        ' mOverlapRatio is a percentage; 75 becomes 0.75.
        Dim lov As Double = mOverlapRatio / 100

        li = 1
        lj = 2

        ' An RHS brace on an RHS chord uses the be.ov and beff widths. Any other combination
        ' computes the CHS de.ov and deff values and leaves mBe_ov unchanged.
        If mIsRHSbrace And mIsRHSchord Then
            mBe_ov = fnc_Be_ov(li, lj)
            beff = fnc_Beff(li)
        Else
            ' Example: tj = ti = 5, hj = hi = 100 and equal yields give 12·5/100·1·100 = 60. The
            ' cap then limits this to hi.
            deov = 12 * mt(lj) / mH(lj) * (mFy(lj) * mt(lj) / (mFy(li) * mt(li))) * mH(li)
            deov = Math.Min(deov, mH(li))
            ' Example: t0 = 10, b0 = 200, ti = 5, hi = 100 and equal yields give 10·10/200·2·100 =
            ' 100. No cap is applied.
            deff = 10 * mt(0) / mB(0) * (mFy(0) * mt(0) / (mFy(li) * mt(li))) * mH(li)
        End If

        ' The bands are 25–50% inclusive, above 50 to below 100%, and exactly 100%. An overlap of
        ' exactly 50% takes the first band.
        If lov >= 0.25 And lov <= 0.5 Then
            If mIsRHSbrace Then
                ' 2 hi λov / 50 with λov in per cent. Example: lov = 0.5, hi = 100, beff = 64, be.ov =
                ' 50, ti = 5 gives 200 + 64 + 50 - 20 = 294.
                lbeff = 4 * lov * mH(li) + beff + mBe_ov - 4 * mt(li)
            Else
                ' 45/180·π is π/4, the circular-section factor applied to the whole effective
                ' length.
                lbeff = 45 / 180 * Math.PI * (4 * lov * mH(li) + deff + deov - 4 * mt(li))
            End If

        ElseIf lov > 0.5 And lov < 1 Then
            If mIsRHSbrace Then
                lbeff = 2 * mH(li) + beff + mBe_ov - 4 * mt(li)
            Else
                lbeff = 45 / 180 * Math.PI * (2 * mH(li) + deff + deov - 4 * mt(li))
            End If

        ElseIf lov = 1 Then
            If mIsRHSbrace Then
                ' At full overlap the RHS form uses the brace width mB(li) in place of beff.
                lbeff = 2 * mH(li) + mB(li) + mBe_ov - 4 * mt(li)
            Else
                lbeff = 45 / 180 * Math.PI * (2 * mH(li) + 2 * deov - 4 * mt(li))
            End If

        Else
            ' Below 25%, above 100%, or a ratio not exactly 1 between those bands: a critical
            ' message is shown and lbeff keeps the caller's value.
            MsgBox("Fall through In Table_9_29, If lov .. Then ", MsgBoxStyle.Critical, "Error")
        End If

    End Sub

    ''' <summary>
    ''' Brace shear resistance Ns.Rd for overlaps above the limit ratio. Both arguments are untyped
    ''' ByRef and are filled in place; Cs is 2 when the hidden toe is welded and 1 otherwise.
    ''' </summary>
    Private Sub Table_9_30(ByRef Ns_Rd, ByRef Cs)

        Dim lov As Double = mOverlapRatio / 100
        Dim lnOv As Double          'lov lim
        ' Both brace factors are 1.4; the report in Calc_K_Olap prints the same value as Cui and
        ' Cuj.
        Dim lfyi As Double = 1.4    '2009 added for RHS and CHS overlapped brace
        Dim lfyj As Double = 1.4    '2009 added for RHS and CHS overlapped brace
        Dim Nui_Rd As Double        'Temp variable for calculating N1i.Rd
        Dim lBeff As Double
        Dim Nuj_Rd As Double        'Temp variable for calculating N2j.Rd
        Dim lBeffj As Double
        Dim LI As Int32
        Dim LJ As Int32

        LI = 1
        LJ = 2

        If mOverlapIsWelded Then Cs = 2 Else Cs = 1
        'Cs = concrete filled factor but really set to cope with welded or not welded

        If mOverlapIsWelded Then
            ' The limit overlap ratio is 0.8 when the hidden toe is welded and 0.6 when it is not.
            ' Calc_K_Olap repeats these limits to decide whether to call this routine.
            lnOv = 0.8
            'Note this table is different from the table in the EC3 document BS_EN_1993-1-8-2005
            'It follows the corrigeded table in 
            'April 2009 Published Corrigeneda

        Else
            lnOv = 0.6
        End If


        ' An RHS brace uses a 6t edge allowance, and a circular brace uses 1.8·4t (7.2t) with a
        ' π/4 factor.
        If mIsRHSbrace Then
            'RHS Rectangular Hollow Section
            If lov = 1 Then
                'Both braces are overlapped
                Nui_Rd = lfyj * mFy(LJ) * mt(LJ) / (Math.Sqrt(3) * Math.Sin(mTheta(LJ)))
                ' Full overlap uses brace j only. Example: hj = 100, bj = 100 and tj = 5 give 200
                ' + 100 + 30 = 330.
                lBeff = (2 * mH(LJ) + mB(LJ) + 6 * mt(LJ))
                Ns_Rd = Nui_Rd * lBeff / mGammaM5
            ElseIf lnOv < lov And lnOv < 1 Then
                Nui_Rd = lfyi * mFy(LI) * mt(LI) / (Math.Sqrt(3) * Math.Sin(mTheta(LI)))
                ' The overlapping brace contributes only its non-overlapped length. Example: lov =
                ' 0.9, hi = 100 and ti = 5 give 20 + 30 = 50.
                lBeff = (1 - lov) * 2 * mH(LI) + 6 * mt(LI)
                Nuj_Rd = lfyj * mFy(LJ) * mt(LJ) / (Math.Sqrt(3) * Math.Sin(mTheta(LJ)))
                ' Cs doubles the edge allowance of the overlapped brace when its hidden toe is
                ' welded.
                lBeffj = 2 * mH(LJ) + Cs * 6 * mt(LJ)
                Ns_Rd = (Nui_Rd * lBeff + Nuj_Rd * lBeffj) / mGammaM5
            Else
                ' When neither condition holds, Ns_Rd is left as passed in after the message.
                MsgBox("Fall through In Table_9_30, RHS If lov = 1...", MsgBoxStyle.Critical, "Error")
            End If

        Else
            'CHS Circular Hollow Section

            If lov = 1 Then
                ' The full circular overlap puts π/4 into the unit resistance, not into the final
                ' sum.
                Nui_Rd = lfyi * mFy(LJ) * mt(LJ) * Math.PI / 4 / (Math.Sqrt(3) * Math.Sin(mTheta(LJ)))
                lBeff = (3 * mH(LJ) + 1.8 * 4 * mt(LJ))
                Ns_Rd = Nui_Rd * lBeff / mGammaM5

            ElseIf lnOv < lov And lnOv < 1 Then
                Nui_Rd = lfyi * mFy(LI) * mt(LI) / (Math.Sqrt(3) * Math.Sin(mTheta(LI)))
                lBeff = (1 - lov) * 2 * mH(LI) + 1.8 * 4 * mt(LI)
                Nuj_Rd = lfyj * mFy(LJ) * mt(LJ) / (Math.Sqrt(3) * Math.Sin(mTheta(LJ)))
                lBeffj = 2 * mH(LJ) + Cs * 7.2 * mt(LJ)
                ' π/4 converts the combined length to the circular form, and is applied once to
                ' both brace terms.
                Ns_Rd = Math.PI / 4 * (Nui_Rd * lBeff + Nuj_Rd * lBeffj) / mGammaM5
            Else
                MsgBox("Fall through In Table_9_30, CHS If lov = 1 ...", MsgBoxStyle.Critical, "Error")
            End If
        End If

    End Sub

    ''' <summary>
    ''' K overlap joint: brace resistances come from the effective length of Table_9_29. The chord
    ''' axial and in-plane bending ratios go into mIR(5, 1) and mIR(5, 2). Above the limit overlap,
    ''' the brace shear check of Table_9_30 fills mIR(4, 4).
    ''' </summary>
    Private Sub Calc_K_Olap()

        Dim lN0_Rd As Double
        Dim lM0_Rd As Double = mSect(0).Wel_1 * mFy(0)
        ' The Table 9.1 reduction factor is taken from the overlapping brace yield and the chord
        ' yield separately.
        Dim mCfi As Double = fncTable_9_1_Cf(mFy(1))
        Dim mCfo As Double = fncTable_9_1_Cf(mFy(0))
        Dim lNs_Rd As Double, lQov As Double
        Dim lov As Double = mOverlapRatio / 100
        Dim i As Int32 = 1
        Dim j As Int32 = 2
        ' These start at 1.0, so any output that Table_9_29 does not assign on its branch is
        ' reported as 1.0.
        Dim lbeff As Double = 1.0
        Dim ldeov As Double = 1.0
        Dim ldeff As Double = 1.0
        Dim llbeff As Double = 1.0
        Dim lnOv As Double
        Dim lCs As Double
        Dim LcvMsg As String = ""

        Table_9_29(ldeov, lbeff, ldeff, llbeff)       'CHS braces only used to find lb.eff


        ' LcvMsg is empty here, so this writes a blank spacer line.
        AddCalcDetails(LcvMsg)

        ' Example: Cf = 1, fy = 355, t = 5, lb.eff = 294 and γM5 = 1 give about 521,850 in
        ' internal units.
        mN_Rd(i) = mCfi * mFy(i) * mt(i) * llbeff / mGammaM5
        mN_Rd_case(i) = "O'lapping brace i (1)"
        ' Brace j is scaled by the ratio of squash loads; equal sections and steels give the same
        ' resistance as brace i.
        mN_Rd(j) = mN_Rd(i) * mArea(j) * mFy(j) / (mArea(i) * mFy(i))
        mN_Rd_case(j) = "O'lapped brace j (2)"


        ' The chord axial ratio is raised to 1.0 for an RHS chord and 1.7 for a circular chord.
        ' Example: 0.5^1.7 ≈ 0.31.
        If mIsRHSchord Then
            lQov = 1.0
        Else
            lQov = 1.7
        End If

        lN0_Rd = mArea(0) * mCfo * mFy(0)
        lM0_Rd = mSect(0).Wel_1 * mFy(0)
        mIR(5, 1) = Math.Abs(mN_Ed(0) / lN0_Rd) ^ lQov
        mIR(5, 2) = Math.Abs(mMip_Ed(0)) / lM0_Rd


        ' lov.lim: the brace shear check applies only above it (Table 9.30 note c).
        If mOverlapIsWelded Then lnOv = 0.8 Else lnOv = 0.6
        ' The comparison is strict, so an overlap of exactly 80% with a welded toe is not checked.
        ' When the check is skipped, lCs and lNs_Rd stay at zero and are reported as zero.
        If lnOv < lov Then
            Call Table_9_30(lNs_Rd, lCs)

            ' Horizontal components use cosines. Forces of opposite sign cancel in the sum below;
            ' for example 70.7 and -70.7 give a ratio of 0.
            Dim lNi As Double = mN_Ed(i) * Math.Cos(mTheta(i))
            Dim lNj As Double = mN_Ed(j) * Math.Cos(mTheta(j))
            mIR(4, 4) = Math.Abs(lNi + lNj) / lNs_Rd

        End If

        LcvMsg = "K overlap "
        AddCalcDetails(LcvMsg)


        LcvMsg = "Table 29 values "
        AddCalcDetails(LcvMsg)

        LcvMsg = "be.ov = " & mBe_ov.ToString("0.0") & "   beff = " & lbeff.ToString("0.0") & "   lb.eff = " & llbeff.ToString("0.0")
        AddCalcDetails(LcvMsg)

        LcvMsg = "Table 30 values "
        AddCalcDetails(LcvMsg)

        If mOverlapIsWelded Then
            LcvMsg = "The hidden toe of the overlapped brace is welded"
            AddCalcDetails(LcvMsg)
        Else
            LcvMsg = "The hidden toe of the overlapped brace is not welded"
            AddCalcDetails(LcvMsg)
        End If

        LcvMsg = "Cui =  Cuj = 1.4  Cs = " & lCs.ToString("0.0") & "   Ns.Rd = " & (lNs_Rd * mcvP).ToString("0.0")
        AddCalcDetails(LcvMsg)

        LcvMsg = "N1(i).Rd = " & Format(mN_Rd(1) * mcvP, "0.00")
        AddCalcDetails(LcvMsg)

        LcvMsg = "N2(j).Rd = " & Format(mN_Rd(2) * mcvP, "0.00")
        AddCalcDetails(LcvMsg)

        LcvMsg = "Brace failures"
        AddCalcDetails(LcvMsg)

        ' These brace ratios are only reported and are not stored in mIR.
        LcvMsg = "N1(i).Ed / N1.Rd = " & Format(Math.Abs(mN_Ed(1)) / mN_Rd(1), "0.00")
        AddCalcDetails(LcvMsg)

        LcvMsg = "N2(i).Ed / N2.Rd = " & Format(Math.Abs(mN_Ed(2)) / mN_Rd(2), "0.00")
        AddCalcDetails(LcvMsg)

        LcvMsg = " Chord member failure check"
        AddCalcDetails(LcvMsg)

        LcvMsg = "N0.Rd = " & Format(lN0_Rd * mcvP, "0.00")
        AddCalcDetails(LcvMsg)

        LcvMsg = "Mip.0.Rd = " & Format(Math.Abs(lM0_Rd) * mcvM, "0.00")
        AddCalcDetails(LcvMsg)

        LcvMsg = "N0.Ed / N0.Rd = " & Format(Math.Abs(mN_Ed(0)) / lN0_Rd, "0.00")
        AddCalcDetails(LcvMsg)

        LcvMsg = "Mip.0.Ed / Mip.Rd = " & Format(Math.Abs(mMip_Ed(0)) / lM0_Rd, "0.00")
        AddCalcDetails(LcvMsg)

        LcvMsg = "Mip.0.Ed / Mip.Rd = " & Format(Math.Abs(mMip_Ed(0)) / lM0_Rd, "0.00")
        AddCalcDetails(LcvMsg)


        ' Uses the same test as the calculation above, so the message matches whether mIR(4, 4)
        ' was set.
        If lnOv < lov Then

            LcvMsg = "lovlim < lo. Check required"
            AddCalcDetails(LcvMsg)

            LcvMsg = "(Ni.Ed cos(thetai) + Nj.Ed cos(thetaj) ) /Ns.Rd = " & mIR(4, 4).ToString("0.00")
            AddCalcDetails(LcvMsg)
        Else
            LcvMsg = "lovlim >= lo. Check not required"
            AddCalcDetails(LcvMsg)

        End If


    End Sub

    ''' <summary>
    ''' Builds chord and brace section properties from mH, mB and mt. The chord is always treated as
    ''' RHS, and mNeta gets each brace depth over the chord width.
    ''' </summary>
    Private Sub CalcSectionProperties()

        Dim lSect As cSectionProps
        Dim i As Short

        lSect = New cSectionProps
        lSect.Depth = mH(0)
        lSect.Breadth = mB(0)
        lSect.Thickness = mt(0)
        ' The chord is always passed to GetProperties as "RHS", whatever mIsRHSchord holds.
        lSect.GetProperties("RHS", 0.0)  'Get (A, lx,ly, Ix,Iy, Wel...)
        mSect(0) = lSect
        mArea(0) = lSect.Area

        ' Braces run from 1 to mNumBraces, so every per-brace array must hold that many entries.
        For i = 1 To mNumBraces
            lSect = New cSectionProps
            If mIsRHSbrace Then
                lSect.Depth = mH(i)
                lSect.Breadth = mB(i)
                lSect.Thickness = mt(i)
                lSect.GetProperties("RHS", 0.0)  'Get (A, lx,ly, Ix,Iy, Wel...)
            Else
                'Circular section
                lSect.Depth = mH(i)
                lSect.Thickness = mt(i)
                lSect.GetProperties("O", 0.0)  'Get (A, ...)
            End If
            mSect(i) = lSect
            mArea(i) = lSect.Area

            ' Example: hi = 100 and b0 = 200 give 0.5.
            mNeta(i) = mH(i) / mB(0)
        Next i

    End Sub

    ''' <summary>
    ''' Derives beta, gamma, the chord stress ratio n0 and the factor Qf, then the chord shear area
    ''' and the brace effective widths. It reports gamma, n0 and Qf only for non-overlap joints.
    ''' </summary>
    Private Sub CalcNonDimensionalAndOtherParameters()
        '7.3.2 Gamma
        'Calculates the non dimensional factors beta and gamma
        'Calculates beam and chord effective widths for RHS hollow sections with a constant thickness
        'and a yield stress
        'Page 164


        Dim lSectionFactor As Single
        Dim lna As Double
        Dim lnb As Double

        mBeta = fncBeta()
        ' Example: b0 = 200 and t0 = 10 give γ = 10.
        mGamma = mB(0) / (2 * mt(0))

        ' n0 is the negated sum of the axial and in-plane bending utilisations. Example: 0.3 and
        ' 0.1 give n0 = -0.4.
        lna = -1 * mN_Ed(0) / (mSect(0).Area * mFy(0))
        lnb = -1 * mMip_Ed(0) / (mSect(0).Wpl_1 * mFy(0))
        mn0 = lna + lnb

        mn0 = -1 * mN_Ed(0) / (mSect(0).Area * mFy(0)) + -1 * mMip_Ed(0) / (mSect(0).Wpl_1 * mFy(0))

        If mIsRHSchord Then
            mQfmin = 0.4
            If mIs_TY Or mIs_X Or mIs_KT Then
                If mn0 <= 0 Then
                    ' Example: β = 0.6 gives C1 = 0.3.
                    mC1 = 0.6 - 0.5 * mBeta
                Else
                    mC1 = 0.1
                End If
            Else
                ' A compressed chord (n0 <= 0) takes C1 from beta; a chord in tension takes 0.1
                If mn0 <= 0 Then
                    ' Example: β = 0.6 gives 0.12; β = 0.9 gives 0.045, raised to 0.1.
                    mC1 = Math.Max((0.5 - 0.5 * mBeta) * mBeta, 0.1)
                Else
                    mC1 = 0.1
                End If

            End If

        Else
            'A circular chord
            mQfmin = 0.4
            ' For a circular chord, C1 is assigned only when brace 1 or brace 2 carries a moment;
            ' otherwise mC1 keeps whatever value it already had.
            If Math.Abs(mMip_Ed(1)) > 0 Or Math.Abs(mMop_Ed(1)) > 0 Or Math.Abs(mMip_Ed(2)) > 0 Or Math.Abs(mMop_Ed(2)) > 0 Then
                If mn0 <= 0 Then
                    mC1 = mQfmin
                Else
                    If mIs_TY Or mIs_X Then
                        If mn0 <= 0 Then
                            mC1 = 0.2
                        Else
                            mC1 = Math.Max(0.6 - 0.5 * mBeta, 0.1)
                        End If

                    Else
                        'If bending exists on the chord
                        If mn0 = 0 Then
                            mC1 = 0.1
                        Else
                            mC1 = Math.Max((0.5 - 0.5 * mBeta) * mBeta, 0.1)
                        End If
                    End If
                End If

            End If
        End If

        ' Example: n0 = -0.4 and C1 = 0.3 give 0.6^0.3 ≈ 0.858.
        mQf = (1 - Math.Abs(mn0)) ^ mC1      'Eq. 7.2

        ' Both chord branches set the floor to 0.4.
        mQf = Math.Max(mQf, mQfmin)


        Dim listMsg As String
        Dim i As Integer

        If mIsRHSbrace Then
            If mJointType = mtype_Kgap Or mJointType = mtype_KT Then
                'Kgap and KT Joints

                Dim lGapRatio As Double = 4 * mGap ^ 2 / (3 * mt(0) ^ 2)
                ' Example: g = 10 and t0 = 10 give a ratio of 4/3, so the factor is √(1/2.333) ≈
                ' 0.655.
                lSectionFactor = Math.Sqrt(1 / (1 + lGapRatio))      'SectionFactor
            ElseIf mJointType = "X" Or mJointType = "X" Then
                'T joint or X joint
                lSectionFactor = 0
            End If
        Else
            ' With a circular brace the factor is 0, so the shear area counts only the two chord
            ' webs.
            lSectionFactor = 0

        End If


        ' A web plate thickness adds to t0. Example: h0 = b0 = 200, t0 = 10 and a factor of 0.655
        ' give (400 + 131)·10 = 5310.
        If mTpWeb > 0 Then
            'Effective area as per (g) of Table 9.17
            mAreaV0_gap = (2 * mH(0) + lSectionFactor * mB(0)) * (mt(0) + mTpWeb)
        Else
            'Other effective area
            mAreaV0_gap = (2 * mH(0) + lSectionFactor * mB(0)) * mt(0)
        End If

        Dim lEndDistance As Double
        Dim lEndDistance2 As Double

        ' Example: γ = 10 and h0 = 200 give 400 for an open chord; with β = 0.6 the closed-chord
        ' value is 40.
        lEndDistance = (2 * mGamma / 10 * mH(0))
        lEndDistance2 = 0.5 * mH(0) * (1 - mBeta)

        ' Overlap joints skip this block, because Calc_K_Olap reports its own values.
        If Not mIs_Kolap Then

            listMsg = "Functions"
            AddCalcDetails(listMsg)

            listMsg = "Gamma   = " & mGamma.ToString("0.000")
            AddCalcDetails(listMsg)

            listMsg = "n0   = " & mn0.ToString("0.000")
            AddCalcDetails(listMsg)

            listMsg = "Qf   = " & mQf.ToString("0.000")
            AddCalcDetails(listMsg)

        End If


        listMsg = "The minimum end distance for an open chord is " & lEndDistance.ToString("0")
        AddCalcDetails(listMsg)

        listMsg = "The minimum end distance for a closed chord is " & lEndDistance2.ToString("0")
        AddCalcDetails(listMsg)

        listMsg = ""
        AddCalcDetails(listMsg)

        'Calculate, with respect to the brace number
        For i = 1 To mNumBraces
            'Table 9.17
            mBeff(i) = fnc_Beff(i)
            'Embedded chord (for circular brace members)
            mBep(i) = fnc_Bep(i)
        Next i

    End Sub

    ''' <summary>
    ''' The reduction factor steps down with yield: up to 355 gives 1, up to 460 gives 0.9, up to
    ''' 550 gives 0.86, and anything higher gives 0.8.
    ''' </summary>
    Private Function fncTable_9_1_Cf(ByVal Fy As Double) As Double
        '2009 updated
        Dim lFy As Double


        'If wall thicknesses are not 'much lower' than those given in the code
        'then
        'if Wall thicknesses are less than 8mm then use the f'y (note 3)
        'else use fy
        'Otherwise use fyb


        lFy = Fy     'Conservative if the thickness is greater than that in the code

        If lFy <= 355 Then
            fncTable_9_1_Cf = 1
        ElseIf lFy <= 460 Then
            fncTable_9_1_Cf = 0.9
        ElseIf lFy <= 550 Then
            fncTable_9_1_Cf = 0.86
        ElseIf lFy <= 700 Then
            fncTable_9_1_Cf = 0.8
        Else
            fncTable_9_1_Cf = 0.8
        End If


    End Function

    ''' <summary>
    ''' be.ov is the overlapped brace slenderness scaled by the yield-thickness ratio and capped at
    ''' bi. Example: bj = 100, tj = ti = 5, bi = 100 and equal yields give 10/20·100 = 50.
    ''' </summary>
    Private Function fnc_Be_ov(ByVal i As Short, ByVal j As Short) As Double
        'Eq. 9.4 page 160, 171
        'Important must be correct
        fnc_Be_ov = 10 / (mB(j) / mt(j)) * mFy(j) * mt(j) * mB(i) / (mFy(i) * mt(i))
        fnc_Be_ov = Math.Min(fnc_Be_ov, mB(i))
    End Function

    ''' <summary>
    ''' Same form against the chord. Example: b0 = 200, t0 = 10, ti = 5, bi = 100 and equal yields
    ''' give 10/20·2·100 = 100, which is exactly the cap.
    ''' </summary>
    Private Function fnc_Beff(ByVal i As Short) As Double
        'Eq. 9.4 page 160, 171
        fnc_Beff = 10 / (mB(0) / mt(0)) * mFy(0) * mt(0) / (mFy(i) * mt(i)) * mB(i)
        fnc_Beff = Math.Min(fnc_Beff, mB(i))

    End Function

    ''' <summary>
    ''' No yield or thickness ratio is applied here. Example: b0/t0 = 20 and bi = 100 give 50.
    ''' </summary>
    Private Function fnc_Bep(ByVal i As Short) As Double

        fnc_Bep = 10 / (mB(0) / mt(0)) * mB(i)
        fnc_Bep = Math.Min(fnc_Bep, mB(i))
    End Function

    ''' <summary>
    ''' Replaces mcMessages with a new collection on every call, then checks T/Y first, K gap next
    ''' and K overlap last. Any other joint type leaves IsValid as passed in.
    ''' </summary>
    Private Sub CheckTable_9_14_nu(ByRef IsValid As Boolean)
        'Initialise the messages list
        mcMessages = New Collection

        'Note the maximum value of mu or nu (n) is n = 0.3 - which is set in fnc_n()
        If mIs_TY Then
            'T or Y joint
            CheckTable_9_14_RHSchord(IsValid)
        ElseIf mIs_Kgap Then
            'K or Y gap joint
            CheckTable_9_14_RHSchord(IsValid)
        ElseIf mIs_Kolap Then
            'K o'lap joint
            CheckTable7_8_Olap_nu(IsValid)
        End If
    End Sub

#End Region


End Class
