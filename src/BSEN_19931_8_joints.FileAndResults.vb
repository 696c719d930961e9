' Saves and reloads the joint input form as a plain text file, and runs the whole hollow-section
' joint check, writing each step's results to the form. SaveDataFile writes one value per line in
' a fixed order, and OpenDataFile reads that same order back into the controls and joint-type
' options. Recalculate_All validates the input and builds the calculation log through
' AddCalcDetails. It then runs the geometry validity table for the chosen joint type, the
' resistance routine and CalcIR, and finally DisplayResults. The interaction ratio array mIR, the
' message collection mcMessages and the mIs_* joint flags are form state shared along that chain.
#Region "Imports"

Imports System.IO
Imports System.Math
Imports UserData_NET

#End Region 'Imports

Partial Public Class BSEN_19931_8_joints
    Inherits System.Windows.Forms.Form

    Private Sub SaveDataFile(ByRef fname As String)

        ' FreeFile gives an unused file number, so this handle cannot clash with another file
        ' already open through the VB file functions.
        Dim fnum As Short
        fnum = FreeFile()

        FileOpen(fnum, fname, OpenMode.Output)

        ' The file name and title lines are read back and discarded by OpenDataFile, which skips
        ' exactly two lines. Adding or removing a header line here shifts every value after it.
        PrintLine(fnum, fname)
        PrintLine(fnum, "BS EN 1993-1-8 joint input")
        PrintLine(fnum, mJointType)
        ' PrintLine writes a Boolean as text, which OpenDataFile checks case-insensitively against
        ' "TRUE".
        PrintLine(fnum, mIsRHSbrace)
        PrintLine(fnum, txtIn_01.Text)
        PrintLine(fnum, txtIn_02.Text)
        PrintLine(fnum, txtIn_03.Text)
        PrintLine(fnum, txtIn_04.Text)
        PrintLine(fnum, txtIn_06.Text)
        PrintLine(fnum, txtIn_07.Text)

        ' 11,12,13,14,15,16,17,18,21,22,23
        PrintLine(fnum, txtIn_11.Text)
        PrintLine(fnum, txtIn_12.Text)
        PrintLine(fnum, txtIn_13.Text)
        PrintLine(fnum, txtIn_14.Text)
        PrintLine(fnum, txtIn_15.Text)
        PrintLine(fnum, txtIn_16.Text)
        PrintLine(fnum, txtIn_17.Text)
        PrintLine(fnum, txtIn_18.Text)
        PrintLine(fnum, txtIn_21.Text)
        PrintLine(fnum, txtIn_22.Text)
        PrintLine(fnum, txtIn_23.Text)

        ' 24,25...33
        PrintLine(fnum, txtIn_24.Text)
        PrintLine(fnum, txtIn_25.Text)
        PrintLine(fnum, txtIn_26.Text)
        PrintLine(fnum, txtIn_27.Text)
        PrintLine(fnum, txtIn_28.Text)
        PrintLine(fnum, txtIn_31.Text)
        PrintLine(fnum, txtIn_32.Text)
        PrintLine(fnum, txtIn_33.Text)
        PrintLine(fnum, txtIn_34.Text)
        PrintLine(fnum, txtIn_35.Text)
        PrintLine(fnum, txtIn_36.Text)
        PrintLine(fnum, txtIn_37.Text)
        PrintLine(fnum, txtIn_38.Text)
        PrintLine(fnum, txtIn_gap.Text)
        PrintLine(fnum, txtIn_olap.Text)
        ' The last two lines are read back by OpenDataFile into txtReinforcement_0 and
        ' txtReinforcement_2, in that order.
        PrintLine(fnum, mTpFlange)
        PrintLine(fnum, mTpWeb)

        FileClose(fnum)

    End Sub

    Private Sub OpenDataFile(ByRef fname As String)

        '   The saved date from SaveDataFile

        Dim fnum As Short
        fnum = FreeFile()

        ' The file is opened before the Try block, so Finally only runs once a handle exists. If
        ' the file is short, LineInput throws at end of file, and Finally still closes the handle
        ' before the exception leaves the method.
        FileOpen(fnum, fname, OpenMode.Input)
        Try

        Dim line As String
        line = LineInput(fnum)   '   fname
        line = LineInput(fnum)   '   title
        line = LineInput(fnum)   '   joint type

        mJointType = line
        ' Each recognised code checks its option button and calls optJoint_Changed with the
        ' matching index. There is no Case Else, so an unrecognised code is stored in mJointType
        ' but leaves the option buttons as they were.
        Select Case mJointType

            Case Is = "Y"
                optJoint_0.Checked = True
                optJoint_Changed(0)

            Case Is = "X"
                optJoint_1.Checked = True
                optJoint_Changed(1)

            Case Is = mtype_Kgap
                optJoint_2.Checked = True
                optJoint_Changed(2)

            Case Is = mtype_Kolap
                optJoint_3.Checked = True
                optJoint_Changed(3)

            Case Is = mtype_KT
                optJoint_4.Checked = True
                optJoint_Changed(4)

        End Select

        line = LineInput(fnum)
        ' Any text other than "true" in some letter case, including an empty line, selects option
        ' 1 and clears mIsRHSbrace.
        If line.ToUpper = "TRUE" Then
            mIsRHSbrace = True
            optBraceType_0.Checked = True
        Else
            mIsRHSbrace = False
            optBraceType_1.Checked = True
        End If

        ' 1,2,3,4,6,7
        line = LineInput(fnum)
        txtIn_01.Text = line
        line = LineInput(fnum)
        txtIn_02.Text = line
        line = LineInput(fnum)
        txtIn_03.Text = line
        line = LineInput(fnum)
        txtIn_04.Text = line
        line = LineInput(fnum)
        txtIn_06.Text = line
        line = LineInput(fnum)
        txtIn_07.Text = line

        '   11,12,13,14,15,16,17,18,21,22,23
        line = LineInput(fnum)
        txtIn_11.Text = line
        line = LineInput(fnum)
        txtIn_12.Text = line
        line = LineInput(fnum)
        txtIn_13.Text = line
        line = LineInput(fnum)
        txtIn_14.Text = line
        line = LineInput(fnum)
        txtIn_15.Text = line
        line = LineInput(fnum)
        txtIn_16.Text = line
        line = LineInput(fnum)
        txtIn_17.Text = line
        line = LineInput(fnum)
        txtIn_18.Text = line
        line = LineInput(fnum)
        txtIn_21.Text = line
        line = LineInput(fnum)
        txtIn_22.Text = line
        line = LineInput(fnum)
        txtIn_23.Text = line

        '   24,25,...33
        line = LineInput(fnum)
        txtIn_24.Text = line
        line = LineInput(fnum)
        txtIn_25.Text = line
        line = LineInput(fnum)
        txtIn_26.Text = line
        line = LineInput(fnum)
        txtIn_27.Text = line
        line = LineInput(fnum)
        txtIn_28.Text = line
        line = LineInput(fnum)
        txtIn_31.Text = line
        line = LineInput(fnum)
        txtIn_32.Text = line
        line = LineInput(fnum)
        txtIn_33.Text = line
        line = LineInput(fnum)
        txtIn_34.Text = line
        line = LineInput(fnum)
        txtIn_35.Text = line
        line = LineInput(fnum)
        txtIn_36.Text = line
        line = LineInput(fnum)
        txtIn_37.Text = line
        line = LineInput(fnum)
        txtIn_38.Text = line
        line = LineInput(fnum)
        txtIn_gap.Text = line
        line = LineInput(fnum)
        txtIn_olap.Text = line

        line = LineInput(fnum)
        txtReinforcement_0.Text = line

        line = LineInput(fnum)
        txtReinforcement_2.Text = line

        Finally
            FileClose(fnum)
        End Try

    End Sub

    ''' <summary>
    ''' Appends one line, ending in CR/LF, to the running calculation log in mCalcDetails. Callers
    ''' pass a multi-line string when they want blank lines.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails += s + vbCrLf
    End Sub


    ' #########################################################################
    Private Sub Recalculate_All()

        ' Returns early while the form is initialising, so control events fired during setup do
        ' not start a calculation on partly loaded input.
        If mIsInitialising = True Then Return

        Dim braceNo As Short
        Dim inputError As Boolean
        Dim validBraces As Boolean = True
        Dim cmessage As cMessageJoint
        Dim msg As String = ""
        ' The chord is always treated as RHS here, so the CHS chord text below is never written
        ' from this method.
        mIsRHSchord = True

        ' For CHS braces only the diameter is entered in mH. Copying it into mB for braces 1 to 3
        ' lets later code read a width for every brace whatever the section type.
        If mIsRHSbrace = False Then
            For braceNo = 1 To 3
                mB(braceNo) = mH(braceNo)
            Next braceNo
        End If

        ' Printing stays disabled until the validity checks below pass; every early Return leaves
        ' it False.
        mIsPrintAllowed = False

        CheckInputData(inputError)

        ' This return comes before mCalcDetails is reset, so the previous log remains when the
        ' input is rejected.
        If inputError Then Return

        mCalcDetails = ""

        Dim ed0 As Double
        Dim e1_ As Double

        AddCalcDetails("BS EN 1993-1-8:2024 Section 9 Hollow section joints")

        AddCalcDetails("ƔM5 = " & mGammaM5)

        If mIsRHSbrace Then
            AddCalcDetails("Braces are RHS")
        Else
            AddCalcDetails("Braces are CHS")
        End If

        If mIsRHSchord Then
            AddCalcDetails("Chord is  RHS")
        Else
            AddCalcDetails("Chord is CHS")
        End If

        If General1.FileExists(mFileOpened) Then
            If mFileOpened.Length > 0 Then AddCalcDetails("File :" & mFileOpened & vbCrLf)
        End If

        If mIs_TY Or mIs_X Then
            AddCalcDetails("Joint type is " & mJointType & "   Table 9.15")

        ElseIf mIs_Kgap Then
            AddCalcDetails("Joint type is " & mJointType & "   Table 9.16")

        ElseIf mIs_Kolap Then
            AddCalcDetails("Joint type is " & mJointType & "   Table 9.28")

        ElseIf mIs_KT Then
            AddCalcDetails("Joint type is " & mJointType & "   Table 9.19, Table 9.16")

        End If

        AddCalcDetails("Units are: mm, kN, kNm ")

        ' ReDim without Preserve clears all interaction ratios, with indices 0 to 5 in each
        ' dimension, so no ratio from an earlier joint type survives.
        ReDim mIR(5, 5)
        mNumBraces = fncNumBraces()


        ' Section properties must be calculated before the mSect lines below read Area and the
        ' plastic moduli from them.
        CalcSectionProperties()

        AddCalcDetails("Chord   h(0) = " & mH(0) & "     b0 = " & mB(0) & "     t(0) = " & mt(0) & "     Fy(0) = " & mFy(0))

        For braceNo = 1 To mNumBraces
            If mIsRHSbrace Then

                msg = " i = " & braceNo & "  h(i) = " &
                    mH(braceNo) & "  b(i) = " &
                    mB(braceNo) & "  t(i) = " &
                    mt(braceNo) & "  Fy(i) = " & mFy(braceNo) & "  "

                msg = msg & "  ƞ =" & mNeta(braceNo) & "   beff(i) = " & mBeff(braceNo).ToString("0.0") &
                    "   be.p(i) = " & mBep(braceNo).ToString("0.0")

                AddCalcDetails(msg)

            Else

                AddCalcDetails(" i = " & braceNo & "  d(i) = " &
                    mH(braceNo) & "  t(i) = " &
                    mt(braceNo) & "  Fy(i) = " & mFy(braceNo))

            End If

        Next braceNo

        AddCalcDetails("Chord. Area = " & mSect(0).Area.ToString("0,0") &
            "   Wip.pl.1 = " & mSect(0).Wpl_1.ToString("0,0"))

        For braceNo = 1 To mNumBraces
            AddCalcDetails("Brace(" & braceNo & "). Area = " & mSect(braceNo).Area.ToString("0,0") &
                "   Wip.pl.1 = " & mSect(braceNo).Wpl_1.ToString("0,0") &
                "   Wip.pl.2 = " & mSect(braceNo).Wpl_2.ToString("0,0"))
        Next

        CalcNonDimensionalAndOtherParameters()

        ed0 = Abs(mn0)

        ' With |n0| of 1 or more, Qf cannot be calculated, so the warning label is shown. The
        ' calculation still carries on through the remaining steps.
        If ed0 >= 1 Then
            msg = "The value Of | n0 | (9.7) Is >= 1.0 which prevents the calculation Of Qf." & vbCrLf
            msg = msg & "Resize the chord To reduce n0." & vbCrLf
            lblStressError.Visible = True
            lblStressError.Text = msg
        Else
            lblStressError.Visible = False
        End If

        ' Select Case True runs the first Case whose expression is True. T/Y, X, K-gap and KT
        ' joints use the RHS-chord validity table, while overlapped K joints use the overlap
        ' table.
        Select Case True
            Case mIs_TY, mIs_X, mIs_Kgap, mIs_KT
                CheckTable_9_14_RHSchord(validBraces)

            Case mIs_Kolap
                CheckTable_9_27_Overlapping(validBraces)

            Case Else
                MsgBox("Fall through In joint validity checks. " &
                    "Joint type Not specified",
                    MsgBoxStyle.Critical, "Error")
        End Select

        ' When a validity check fails, the messages gathered in mcMessages are shown, an error is
        ' displayed and the method stops before any resistance is calculated, so mIR keeps the
        ' zeros set by ReDim.
        If validBraces = False Then
            msg = ""
            For Each cmessage In mcMessages
                msg += cmessage.Message + vbCrLf + vbCrLf
            Next cmessage
            txtMessages.Text = msg

            DisplayError(("Validity checks failed"))

            Return
        End If

        mIsPrintAllowed = True

        Dim Ro As Single

        Select Case True

            Case mIs_TY Or mIs_X
                Calc_T_X()

            Case mIs_Kgap
                CheckValidEccentricity()
                Calc_K_gap()

            Case mIs_Kolap
                ' Ro and e1_ express the overlap as a negative gap, with angles in radians. For
                ' example, an overlap ratio of 50 with h(1) = 100 and both angles at π/4 gives
                ' Cos(0) = 1 and Ro = 50. Then e1_ = -50 × (0.707 + 0.707 / 1) ≈ -71, which is
                ' displayed as "-71".
                Ro = mOverlapRatio / 100 * (mH(1) / Cos(mTheta(1) + mTheta(2) - PI / 2))
                e1_ = -Ro * (Cos(mTheta(2)) + Sin(mTheta(2)) / Tan(mTheta(1)))

                ' The overlap figure goes both into the message list shown to the user and into
                ' the calculation log.
                cmessage = New cMessageJoint()
                cmessage.Message = "overlap As -ve gap = " & (e1_).ToString("0")
                mcMessages.Add(cmessage)

                AddCalcDetails("overlap As -ve gap = " & (e1_).ToString("0"))

                CheckValidEccentricity()
                Calc_K_Olap()

            Case mIs_KT
                Calc_KT()

            Case Else
                MsgBox("fall through In RecalculateAll", vbOKOnly)
        End Select


        ' CalcIR runs after the joint-specific routine has filled the resistances; DisplayResults
        ' then reads the ratios it leaves in mIR.
        CalcIR()

        picPlot.Image = Draw_geometryBMP(picPlot.Width, picPlot.Height)
        DisplayResults()

    End Sub

    ''' <summary>
    ''' Blanks the result grid and hides the pass/fail labels, so values from a different joint type
    ''' do not remain on screen. Only lblOut_5 to lblOut_10 are cleared; lblOut_0 to lblOut_4 are
    ''' written directly by DisplayResults.
    ''' </summary>
    Private Sub ClearDisplay()

        lblOut_5.Text = ""
        lblOut_6.Text = ""
        lblOut_7.Text = ""
        lblOut_8.Text = ""
        lblOut_9.Text = ""
        lblOut_10.Text = ""

        lblRes_10.Text = ""
        lblRes_11.Text = ""
        lblRes_12.Text = ""
        lblRes_13.Text = ""
        lblRes_14.Text = ""

        lblRes_20.Text = ""
        lblRes_21.Text = ""
        lblRes_22.Text = ""
        lblRes_23.Text = ""
        lblRes_24.Text = ""

        lblRes_30.Text = ""
        lblRes_31.Text = ""
        lblRes_32.Text = ""
        lblRes_33.Text = ""
        lblRes_34.Text = ""

        lblRes_40.Text = ""
        lblRes_41.Text = ""
        lblRes_42.Text = ""
        lblRes_43.Text = ""
        lblRes_44.Text = ""
        lblRes_45.Text = ""

        lblPassFail_0.Visible = False
        lblPassFail_1.Visible = False
        lblPassFail_2.Visible = False
        lblPassFail_3.Visible = False
        lblPassFail_4.Visible = False

    End Sub

    Private Sub DisplayResults()

        Dim i As Double
        Dim br2 As Double
        Dim cd As Double
        Dim braceNo As Short
        Dim cMsg As cMessageJoint

        Dim msg As String = ""

        ClearDisplay()

        Select Case True

            ' For K joints, i is the net vertical force from braces 1 and 2, and cd is the larger
            ' single vertical component. Because i can be non-zero only when at least one
            ' component is non-zero, cd is positive whenever the ratio is taken. For example, N1 =
            ' 100 and N2 = -60, both at 45°, give components 70.7 and -42.4. That makes i = 28.3
            ' and cd = 70.7, so the ratio is 0.4 and the 20% warning is added.
            Case mIs_Kgap Or mIs_Kolap
                i = mN_Ed(1) * Sin(mTheta(1)) + mN_Ed(2) * Sin(mTheta(2))
                cd = Max(Abs(mN_Ed(1) * Sin(mTheta(1))), Abs(mN_Ed(2) * Sin(mTheta(2))))
                If i <> 0 Then
                    cMsg = New cMessageJoint()
                    ' Forces are multiplied by mcvP before display and moments by mcvM further
                    ' down.
                    cMsg.Message = "Sum Of N(i)Ed * Sin(theta(i)) Is " & Format(i * mcvP, "0.00") + "  kN"
                    mcMessages.Add(cMsg)

                    If Abs(i) / cd > 0.2 Then
                        cMsg = New cMessageJoint()
                        cMsg.Message = "The out-Of-balance vertical load Is > 20% Of greatest brace vertical component"
                        mcMessages.Add(cMsg)
                    End If
                End If
            ' For KT joints, all three braces are summed and only the net value is reported, with
            ' no percentage check.
            Case mIs_KT
                i = mN_Ed(1) * Sin(mTheta(1)) +
                    mN_Ed(2) * Sin(mTheta(2)) +
                    mN_Ed(3) * Sin(mTheta(3))
                If (i <> 0) Then
                    cMsg = New cMessageJoint()
                    cMsg.Message = "Sum Of N(i)Ed.Sin(theta(i)) Is " & Format(i * mcvP, "0.00") + "  kN"
                    mcMessages.Add(cMsg)
                End If
        End Select

        ' braceNo is reused here only as a running message number, starting at 1.
        braceNo = 1
        For Each cMsg In mcMessages
            msg += braceNo & " " & cMsg.Message + vbCrLf + vbCrLf
            braceNo += 1
        Next cMsg

        txtMessages.Text = msg

        lblOut_0.Text = "Joint type Is     " & mJointType

        ' For overlapped joints, n0 and Qf are shown as not applicable.
        If mIs_Kolap Then
            lblOut_1.Text = "Chord stress n0 (9.7)  =  N.A."
            lblOut_2.Text = "Chord stress Function Qf (9.8) = N.A."
        Else
            lblOut_1.Text = "Chord stress n0 (9.7)  = " & Format(mn0, "0.00")
            lblOut_2.Text = "Chord stress Function Qf (9.8) = " & Format(mQf, "0.00")
            lblOut_3.Text = "β  = " & Format(mBeta, "0.00")
            lblOut_4.Text = "Ɣ  = " & Format(mGamma, "0.00")
        End If

        Select Case True
            Case mIs_TY Or mIs_X
                lblOut_5.Text = "N1.Rd    = " & Format(mN_Rd(1) * mcvP, "0.00") + "   (" + mN_Rd_case(1) + ")"
                lblOut_6.Text = "Mip.1.Rd  =  " & Format(mMip_Rd(1) * mcvM, "0.00") + "   (" + mMip_Rd_case(1) + ")"
                lblOut_7.Text = "Mop.1.Rd  =  " & Format(mMop_Rd(1) * mcvM, "0.00") + "   (" + mMop_Rd_case(1) + ")"
                ' For T, Y and X joints, the brace 1 total is the sum of three ratio parts from
                ' mIR(1, 1) to mIR(1, 3). The "+" and "=" inside the format strings are literal
                ' text that lays the row out as a sum.
                br2 = mIR(1, 1) + mIR(1, 2) + mIR(1, 3)
                lblRes_10.Text = "Brace 1"
                lblRes_11.Text = mIR(1, 1).ToString("0.00  +")
                lblRes_12.Text = mIR(1, 2).ToString("0.00  +")
                lblRes_13.Text = mIR(1, 3).ToString("0.00  =")
                lblRes_14.Text = br2.ToString("0.00")
                PassFail(lblPassFail_0, br2)

            Case mIs_Kgap
                lblOut_5.Text = "N1.Rd    = " & Format(mN_Rd(1) * mcvP, "0.00") + "   (" + mN_Rd_case(1) + ")"
                lblOut_6.Text = "N2.Rd    = " & Format(mN_Rd(2) * mcvP, "0.00") + "   (" + mN_Rd_case(2) + ")"
                lblOut_7.Text = "Chord shear, T9.16. N0.v.Rd =  " & Format(mN_Rd(0) * mcvP, "0.00")

                ' For the K-gap joint, brace 1 uses only its first ratio. Brace 2 still sums three
                ' columns, though only the first is displayed.
                br2 = mIR(1, 1)
                lblRes_10.Text = "Brace 1"
                lblRes_11.Text = mIR(1, 1).ToString("0.00  +")
                lblRes_12.Text = "n.a"
                lblRes_13.Text = "n.a    ="
                lblRes_14.Text = br2.ToString("0.00")

                PassFail(lblPassFail_0, br2)

                br2 = mIR(2, 1) + mIR(2, 2) + mIR(2, 3)
                lblRes_20.Text = "Brace 2"
                lblRes_21.Text = mIR(2, 1).ToString("0.00  +")
                lblRes_22.Text = "n.a"
                lblRes_23.Text = "n.a    ="
                lblRes_24.Text = br2.ToString("0.00")
                PassFail(lblPassFail_1, br2)

                ' Row 0 of mIR holds the chord shear ratio for the gap joint.
                lblRes_30.Text = "Chord shear"
                lblRes_31.Text = mIR(0, 1).ToString("0.00")
                lblRes_32.Text = " n.a. "
                lblRes_33.Text = " n.a.   ="
                lblRes_34.Text = mIR(0, 1).ToString("0.00")
                PassFail(lblPassFail_2, mIR(0, 1))

            Case mIs_Kolap
                lblOut_5.Text = "Ni.Rd    = " & Format(mN_Rd(1) * mcvP, "0.00") + "   (" + mN_Rd_case(1) + ")"
                lblOut_6.Text = "Nj.Rd    = " & Format(mN_Rd(2) * mcvP, "0.00") + "   (" + mN_Rd_case(2) + ")"

                lblRes_10.Text = "Brace i"

                br2 = mIR(1, 1)
                lblRes_11.Text = mIR(1, 1).ToString("0.00 ")
                lblRes_12.Text = "n.a"
                lblRes_13.Text = "n.a    ="
                lblRes_14.Text = br2.ToString("0.00")
                PassFail(lblPassFail_0, br2)

                cd = mIR(2, 1)
                lblRes_20.Text = "Brace j"
                lblRes_21.Text = mIR(2, 1).ToString("0.00 ")
                lblRes_22.Text = "n.a"
                lblRes_23.Text = "n.a   ="
                lblRes_24.Text = cd.ToString("0.00")
                PassFail(lblPassFail_1, cd)

                ' For overlapped joints, row 5 of mIR holds the chord ratio as two parts that are
                ' added together.
                br2 = mIR(5, 1) + mIR(5, 2)
                lblRes_30.Text = "Chord"
                lblRes_31.Text = mIR(5, 1).ToString("0.00")
                lblRes_32.Text = mIR(5, 2).ToString("0.00")
                lblRes_33.Text = "n.a   ="
                lblRes_34.Text = br2.ToString("0.00")
                PassFail(lblPassFail_2, br2)

                ' The brace shear row is only filled and checked when mIR(4, 4) is positive, so a
                ' zero ratio leaves that row blank.
                br2 = mIR(4, 4)
                If br2 > 0 Then
                    lblRes_42.Text = "Brace shear failure"
                    lblRes_43.Text = br2.ToString("0.00")
                    PassFail(lblPassFail_3, br2)
                End If

            Case mIs_KT
                lblOut_5.Text = "N1.Rd    = " & Format(mN_Rd(1) * mcvP, "0.00") + "   (" + mN_Rd_case(1) + ")"

                br2 = mIR(1, 1)
                lblRes_10.Text = "Brace 1"
                lblRes_11.Text = mIR(1, 1).ToString("0.00 ")
                lblRes_12.Text = "n.a"
                lblRes_13.Text = "n.a   ="
                lblRes_14.Text = br2.ToString("0.00")
                PassFail(lblPassFail_0, br2)

                cd = mIR(2, 1)
                lblRes_20.Text = "Brace 2"
                lblRes_21.Text = mIR(2, 1).ToString("0.00 ")
                lblRes_22.Text = "n.a"
                lblRes_23.Text = "n.a   ="
                lblRes_24.Text = cd.ToString("0.00")
                PassFail(lblPassFail_1, cd)

                br2 = mIR(3, 1)
                lblRes_30.Text = "Brace 3"
                lblRes_31.Text = mIR(3, 1).ToString("0.00")
                lblRes_32.Text = "n.a"
                lblRes_33.Text = "n.a   ="
                lblRes_34.Text = br2.ToString("0.00")
                PassFail(lblPassFail_2, br2)

                br2 = mIR(4, 4)
                If br2 > 0 Then
                    lblRes_42.Text = "Brace shear failure"
                    lblRes_43.Text = br2.ToString("0.00")
                    PassFail(lblPassFail_3, br2)
                End If

                ' These lines write the Table 9.19 summation checks for KT joints from mIR(1, 4)
                ' and mIR(1, 5), using lblRes_42, lblRes_43 and lblPassFail_3 just as the brace
                ' shear block above does.
                lblRes_40.Text = "Table 9.19 Vertical components summation checks"
                lblRes_41.Text = "N = N(i) * Sin(Ɵ (i) )"
                lblRes_42.Text = "(N1.Ed + N3.Ed) / N1.Rd ="
                lblRes_43.Text = mIR(1, 4).ToString("#0.00")
                PassFail(lblPassFail_3, mIR(1, 4))

                lblRes_44.Text = "N2.Ed / N1.Rd ="
                lblRes_45.Text = mIR(1, 5).ToString("#0.00")
                PassFail(lblPassFail_4, mIR(1, 5))

            ' This branch is reached only when no joint flag is set.
            Case Else
                MsgBox("Fall through In DisplayResults", vbOKOnly)
        End Select


    End Sub


End Class
