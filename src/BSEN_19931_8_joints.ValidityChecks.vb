' Checks the entered chord and brace data for tubular welded joints against the limits of Tables
' 9.14, 9.27 and 7.8, sets member cross-section classes, and drives a few input-panel display
' details. The shared arrays mB, mH, mt, mFy, mTheta and mClass all use index 0 for the chord and
' 1 to mNumBraces for the braces. The check routines report problems as cMessageJoint entries in
' mcMessages and clear the caller's ByRef flag; none of them ever sets a flag back to True, so the
' caller must initialise it. CheckTable_9_27_Overlapping and CheckTable_9_14_RHSchord replace
' mcMessages, while AddMsg and the Table 7.8 routines append to whatever collection already
' exists. The Table 7.8 routines read mClass, so GetCompactness has to run first for them to see
' current classes.
Partial Public Class BSEN_19931_8_joints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Label over the first brace's input column; TurnOn1 sets its caption for the joint type.
    ''' </summary>
    Public WithEvents lblBrace1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Validates an overlapped K joint against Table 9.27 and, for RHS braces, a few Table 9.30
    ''' conditions. Every failed rule adds a message and sets IsValid to False. Checking does not
    ''' stop at the first failure, so all violations are listed in one pass.
    ''' </summary>
    Private Sub CheckTable_9_27_Overlapping(ByRef IsValid As Boolean)

        ' Starts a fresh message list, so messages from any earlier check are discarded.
        mcMessages = New Collection
        Dim cMsg As New cMessageJoint
        Dim I As Integer
        cMsg.Message = "Checking validity To Table 9.27 "
        mcMessages.Add(cMsg)
        ' Indices of the two braces of the overlap: 1 is brace i and 2 is brace j in the ratio
        ' messages below.
        Dim I_B1 As Integer = 1
        Dim I_B2 As Integer = 2

        ' Width ratios apply only to RHS braces. For example, b0 = 200 gives a minimum of 50 for
        ' both b1 and b2, and b1/b2 must be at least 0.75.
        If mIsRHSbrace Then
            'bi /b0 >= 0.25
            If mB(I_B1) / mB(0) >= 0.25 Then
            Else
                cMsg = New cMessageJoint
                cMsg.Message = " bi / b0 < 0.25"
                mcMessages.Add(cMsg)
                IsValid = False
            End If
            If mB(I_B2) / mB(0) >= 0.25 Then
            Else
                cMsg = New cMessageJoint
                cMsg.Message = " bj / b0 < 0.25"
                mcMessages.Add(cMsg)
                IsValid = False
            End If
            'bi / bj >= 0.75
            If mB(I_B1) / mB(I_B2) >= 0.75 Then
            Else
                cMsg = New cMessageJoint
                cMsg.Message = " bi / bj < 0.75"
                mcMessages.Add(cMsg)
                IsValid = False
            End If

        End If
        'theta<30 degrees
        For I = 1 To mNumBraces
            ' mTheta is in radians. The tolerance below 30 lets an angle of exactly 30 degrees
            ' pass even when the π/6 round trip gives a value a hair under 30.
            If mTheta(I) * 180 / Math.PI < 29.9999 Then
                cMsg = New cMessageJoint
                cMsg.Message = " Ɵ " & I & " < 30 degrees"
                mcMessages.Add(cMsg)
                IsValid = False
            End If

        Next

        'overlap ratio > 0.25
        If mOverlapRatio / 100 < 0.25 Then
            cMsg = New cMessageJoint
            cMsg.Message = " Overlap ratio < 0.25"
            mcMessages.Add(cMsg)
            IsValid = False
        End If
        ' An RHS chord is limited by width and depth slenderness and aspect ratio. Otherwise the
        ' chord is CHS, and mH(0) serves as its diameter d0 for the d0/t0 ≤ 50 rule.
        If mIsRHSchord Then
            'bo/to <= 35;  h0/t0 <= 35
            If mB(0) / mt(0) <= 35 And mH(0) / mt(0) <= 35 Then
            Else
                cMsg = New cMessageJoint
                cMsg.Message = " Chord b0/t0 Or h0/t0 > 35"
                mcMessages.Add(cMsg)
                IsValid = False
            End If
            'rhs chord   0.5 <= h0/b0 <= 2
            If 0.5 <= mH(0) / mB(0) And mH(0) / mB(0) <= 2 Then
            Else
                cMsg = New cMessageJoint
                cMsg.Message = "RHS chord  fails  0.5 <= hi/bi <= 2.0"
                mcMessages.Add(cMsg)
                IsValid = False
            End If

        Else
            If mH(0) / mt(0) <= 50 Then
            Else
                cMsg = New cMessageJoint
                cMsg.Message = "CHS chord  d0/t0 >50"
                mcMessages.Add(cMsg)
                IsValid = False
            End If
        End If

        'test  t>1.5
        For I = 0 To mNumBraces
            If mt(I) >= 1.5 Then

            Else
                cMsg = New cMessageJoint
                cMsg.Message = " t For member " & I & " < 1.5mm"
                mcMessages.Add(cMsg)
                IsValid = False
            End If
        Next
        If mIsRHSbrace Then
            ' Tests braces 1 and 2 directly rather than looping, which matches the two braces of
            ' an overlap joint.
            If mB(1) / mt(1) <= 35 And mH(1) / mt(1) <= 35 And mB(2) / mt(2) <= 35 And _
            mH(2) / mt(2) <= 35 Then
            Else
                cMsg = New cMessageJoint
                cMsg.Message = " check ratios Of bi/ti etc <= 35"
                mcMessages.Add(cMsg)
                IsValid = False
            End If

            'braces RHS    0.5 <= hi/bi <= 2
            For I = 0 To mNumBraces
                If 0.5 <= mH(I) / mB(I) And mH(I) / mB(I) <= 2 Then
                Else
                    cMsg = New cMessageJoint
                    cMsg.Message = "Brace " & I & "fails  0.5 <= hi,j / bi,j <= 2.0"
                    mcMessages.Add(cMsg)
                    IsValid = False
                End If
            Next

            Dim RatioOv As Double
            ' Converts the percentage to a ratio, so 70 becomes 0.7. The limit λov.lim (0.6, or 0.8
            ' welded) only decides whether Calc_K_Olap adds the brace shear check (Table 9.30 note c).
            RatioOv = mOverlapRatio / 100
            If RatioOv <= 1 Then
            Else
                cMsg = New cMessageJoint
                cMsg.Message = "Overlap ratio λov > 1"
                mcMessages.Add(cMsg)
                IsValid = False
            End If

            ' Adds an informational line without changing IsValid, and only when both braces have
            ' h/b ≥ 1.
            If mH(1) / mB(1) < 1 Or mH(2) / mB(2) < 1 Then
            Else
                AddMsg("Table 9.30  hi/bi Or hj/bj >= 1 ")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Validates an RHS-chord joint against Table 9.14. It covers β, brace angles, the K-gap
    ''' limits, wall thickness and slenderness, plus the KT separation rule. Each failure adds a
    ''' message and clears IsValid, and a closing OK line is added only if nothing has failed.
    ''' </summary>
    Private Sub CheckTable_9_14_RHSchord(ByRef IsValid As Boolean)
        'this sub checks table 9.14 and prepares the list of messages

        mcMessages = New Collection
        Dim cMsg As New cMessageJoint
        Dim aMsg As Double

        cMsg.Message = " Checking validity To Table 9.14 "
        mcMessages.Add(cMsg)

        ' Empties the on-form message box before this check's results are produced.
        txtMessages.Text = ""
        'beta >= 0.1 + 0.01 * b0/t0
        If mBeta >= 0.1 + 0.01 * mB(0) / mt(0) Then
        Else
            cMsg = New cMessageJoint
            cMsg.Message = "Width ratio.  β = " & mBeta.ToString("0.000") & "   <0.1 + 0.01 * b0/t0"
            mcMessages.Add(cMsg)
            IsValid = False
        End If

        'theta<30 degrees
        Dim iBrace As Int16

        For iBrace = 1 To mNumBraces
            If mTheta(iBrace) * 180 / Math.PI < 29.9999 Then
                cMsg = New cMessageJoint
                cMsg.Message = " Ɵ " & iBrace & " < 30 degrees"
                mcMessages.Add(cMsg)
                IsValid = False
            End If
        Next
        '9.13b gap size
        If mIs_Kgap Then
            ' The gap must lie between 0.5(1−β)·b0 and 1.5(1−β)·b0. For example, β = 0.6 and b0 =
            ' 200 give 40 ≤ g ≤ 120 mm. It must also be at least t1 + t2.
            If 0.5 * (1 - mBeta) > mGap / mB(0) Then
                cMsg = New cMessageJoint
                aMsg = 0.5 * (1 - mBeta)
                cMsg.Message = " Gap size.  0.5 ( 1 - β) = " & aMsg.ToString("0.000") & " > g/b0 = " & (mGap / mB(0)).ToString("0.000")
                mcMessages.Add(cMsg)
                IsValid = False
            End If

            If 1.5 * (1 - mBeta) < mGap / mB(0) Then
                cMsg = New cMessageJoint
                cMsg.Message = " Gap size. 1.5 (1 - β ) = " & (1.5 * (1 - mBeta)).ToString("0.000") & "  < g / b0 = " & (mGap / mB(0)).ToString("0.000")
                mcMessages.Add(cMsg)
                IsValid = False
            End If

            If mGap < mt(1) + mt(2) Then
                cMsg = New cMessageJoint
                cMsg.Message = " Gap size. Gap < t1 + t2 "
                mcMessages.Add(cMsg)
                IsValid = False
            End If

        End If

        'test  t>1.5
        For iBrace = 0 To mNumBraces
            If mt(iBrace) >= 1.5 Then

            Else
                cMsg = New cMessageJoint
                cMsg.Message = " t For member " & iBrace & " < 1.5mm"
                mcMessages.Add(cMsg)
                IsValid = False
            End If
        Next

        'test chord   b0/t0 <= 35    h0/t0 <= 35

        If mB(0) / mt(0) <= 35 And mH(0) / mt(0) <= 35 Then
        Else
            cMsg = New cMessageJoint
            cMsg.Message = " Chord b0/t0 Or h0/t0 > 35"
            mcMessages.Add(cMsg)
            IsValid = False
        End If


        'test braces
        If Not mIsRHSbrace Then
            For iBrace = 0 To mNumBraces
                'd/t
                If mH(iBrace) / mt(iBrace) <= 50 Then
                Else
                    cMsg = New cMessageJoint
                    cMsg.Message = "d/t For member " & iBrace & " > 50"
                    mcMessages.Add(cMsg)
                    IsValid = False
                End If

            Next
        Else
            ' RHS braces start at index 1 because the chord was already checked against 35 above.
            For iBrace = 1 To mNumBraces 'b/t    h/t
                If mB(iBrace) / mt(iBrace) <= 35 And mH(iBrace) / mt(iBrace) <= 35 Then
                Else
                    cMsg = New cMessageJoint
                    cMsg.Message = "b/t Or h/t For member " & iBrace & " > 35"
                    mcMessages.Add(cMsg)
                    IsValid = False
                End If

            Next

            For iBrace = 1 To mNumBraces 'bracesRHS    0.5 <= hi/bi <= 2
                If 0.5 <= mH(iBrace) / mB(iBrace) And mH(iBrace) / mB(iBrace) <= 2 Then
                Else
                    cMsg = New cMessageJoint
                    cMsg.Message = "Brace " & iBrace & " fails  0.5 <= hi/bi <= 2.0"
                    mcMessages.Add(cMsg)
                    IsValid = False
                End If
            Next

        End If
        ' A KT joint whose gap exceeds the upper K-gap limit and is at least t1 + t2 must be
        ' designed as two separate T/Y joints.
        If mIs_KT Then '7.7.1(4) check KT
            Dim FirstGap As Double
            Dim SecondGap As Double
            FirstGap = 1.5 * (1 - mBeta) * mB(0)
            SecondGap = mt(1) + mt(2)
            'Gap must be > 1.5(1-β)b0 and > t1+t2
            If mGap > FirstGap And mGap >= SecondGap Then
                AddMsg("Clause 9.7.1 (5) requires 2 separate T,Y joints.")
                AddMsg("gap > 1.5(1-beta)b0 and gap >= t1+t2")
                ' Inside this branch the condition just tested is True, so the expression always
                ' evaluates to False.
                IsValid = Not (mGap > FirstGap And mGap >= SecondGap) 'reset to false
            End If
        End If

        ' IsValid is never set to True in this routine. A False from an earlier check therefore
        ' also suppresses the OK line.
        If IsValid Then
            cMsg = New cMessageJoint
            cMsg.Message = "Table 9.14 checked. OK"
            mcMessages.Add(cMsg)
        End If

    End Sub
    ''' <summary>
    ''' Appends a plain text line to the current mcMessages, which must already have been created by
    ''' one of the table checks.
    ''' </summary>
    Private Sub AddMsg(ByVal msg As String)
        Dim cMsg As New cMessageJoint
        cMsg = New cMessageJoint
        cMsg.Message = msg

        mcMessages.Add(cMsg)
    End Sub
    ''' <summary>
    ''' Checks T, Y and X joints against the Table 7.8 limits. It appends to the existing mcMessages
    ''' rather than starting a new list, so it is expected to run after a routine that creates the
    ''' collection.
    ''' </summary>
    Private Sub CheckTable7_8_TXY_nu(ByRef IsValid As Boolean)
        Dim iBrace As Int16
        Dim cMsg As cMessageJoint

        For iBrace = 1 To mNumBraces
            ' RHS braces need b/b0 ≥ 0.25, while CHS braces need the ratio between 0.4 and 0.8.
            ' For example, b0 = 200 requires 80 to 160 for a CHS brace.
            If mIsRHSbrace Then
                If mB(iBrace) / mB(0) < 0.25 Then
                    cMsg = New cMessageJoint
                    cMsg.Message = "Table 7.8, b" & iBrace & "/bo < 0.25"
                    mcMessages.Add(cMsg)
                    IsValid = False
                End If
            Else
                If mB(iBrace) / mB(0) < 0.4 Or mB(iBrace) / mB(0) > 0.8 Then
                    cMsg = New cMessageJoint
                    cMsg.Message = "Table 7.8, CHS d" & iBrace & "/bo < 0.4 Or > 0.8"
                    mcMessages.Add(cMsg)
                    IsValid = False
                End If
            End If
        Next

        For iBrace = 1 To mNumBraces
            If mIsRHSbrace Then
                If mH(iBrace) / mt(iBrace) > 35 Then
                    cMsg = New cMessageJoint
                    cMsg.Message = "Table 7.8, h" & iBrace & "/t" & iBrace & " >35"
                    mcMessages.Add(cMsg)
                    IsValid = False
                End If
                If mB(iBrace) / mt(iBrace) > 35 Then
                    cMsg = New cMessageJoint
                    cMsg.Message = "Table 7.8, b" & iBrace & "/t" & iBrace & " >35"
                    mcMessages.Add(cMsg)
                    IsValid = False
                End If

                ' The class limit depends on the sign of mN_Ed. A positive force requires Class 1
                ' or 2 for RHS, or Class 1 for CHS. For a CHS brace with a non-positive force,
                ' only the d/t ≤ 50 limit is applied instead.
                If mN_Ed(iBrace) > 0 Then
                    If mClass(iBrace) > 2 Then
                        cMsg = New cMessageJoint
                        cMsg.Message = "Table 7.8, brace" & iBrace & " Is Not Class 1 Or 2"
                        mcMessages.Add(cMsg)
                        IsValid = False
                    End If
                End If

            Else
                If mN_Ed(iBrace) > 0 Then
                    If mClass(iBrace) > 1 Then
                        cMsg = New cMessageJoint
                        cMsg.Message = "Table 7.8, CHS brace" & iBrace & " Is Not Class 1"
                        mcMessages.Add(cMsg)
                        IsValid = False
                    End If

                Else
                    If mB(iBrace) / mt(iBrace) > 50 Then
                        cMsg = New cMessageJoint
                        cMsg.Message = "Table 7.8, CHS d" & iBrace & "/t" & iBrace & " > 50"
                        mcMessages.Add(cMsg)
                        IsValid = False
                    End If
                End If
            End If
        Next

        ' Both bounds are inclusive. For example, h0 = 100 and b0 = 200 gives 0.5 and passes.
        If Not (mH(0) / mB(0) >= 0.5 And mH(0) / mB(0) <= 2) Then
            cMsg = New cMessageJoint
            cMsg.Message = "Table 7.8, ho / bo Is <0.5 Or > 2.0"
            mcMessages.Add(cMsg)
            IsValid = False
        End If

        For iBrace = 1 To mNumBraces
            If Not (mH(iBrace) / mB(iBrace) >= 0.5 And mH(iBrace) / mB(iBrace) <= 2) Then
                cMsg = New cMessageJoint
                cMsg.Message = "Table 7.8, h" & iBrace & "/b" & iBrace & " Is <0.5 Or > 2.0"
                mcMessages.Add(cMsg)
                IsValid = False
            End If

        Next

        ' The chord's class is tested only when b0/t0 is within 35, so one message at most is
        ' produced for the chord here.
        If mB(0) / mt(0) > 35 Then
            cMsg = New cMessageJoint
            cMsg.Message = "Table 7.8, ho/bo  Is > 35 "
            mcMessages.Add(cMsg)
            IsValid = False
        Else
            If mClass(0) > 2 Then
                cMsg = New cMessageJoint
                cMsg.Message = "Table 7.8, Brace " & iBrace & " Is Not Class 1 Or 2"
                mcMessages.Add(cMsg)
                IsValid = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Applies the Table 7.8 limits to a gapped K joint and decides whether it should be treated as
    ''' two separate Y joints. It appends to mcMessages and resets mTreatAsTwoY on every call.
    ''' </summary>
    Private Sub CheckTable7_8_Kgap_nu(ByRef IsValid As Boolean)

        Dim iBrace As Short

        Dim cMsg As cMessageJoint

        For iBrace = 1 To mNumBraces

            If mIsRHSbrace Then
                'brace/b0
                If mB(iBrace) / mB(0) < 0.35 Then
                    cMsg = New cMessageJoint
                    cMsg.Message = "Table 7.8, b" & iBrace & "/bo < 0.35"
                    mcMessages.Add(cMsg)
                    IsValid = False
                End If
                'K gap
                If mB(iBrace) / mB(0) < 0.1 + 0.01 * mB(0) / mt(0) Then
                    cMsg = New cMessageJoint
                    cMsg.Message = "Table 7.8, b" & iBrace & "/bo < 0.1 + bo/To"
                    mcMessages.Add(cMsg)
                    IsValid = False
                End If

            Else
                If mB(iBrace) / mB(0) < 0.4 Or mB(iBrace) / mB(0) > 0.8 Then
                    cMsg = New cMessageJoint
                    cMsg.Message = "Table 7.8, CHS d" & iBrace & "/bo < 0.4 Or > 0.8"
                    mcMessages.Add(cMsg)
                    IsValid = False
                End If
            End If
        Next

        For iBrace = 1 To mNumBraces
            If mIsRHSbrace Then
                If mH(iBrace) / mt(iBrace) > 35 Then
                    cMsg = New cMessageJoint
                    cMsg.Message = "Table 7.8, h" & iBrace & "/t" & iBrace & " >35"
                    mcMessages.Add(cMsg)
                    IsValid = False
                End If
                If mB(iBrace) / mt(iBrace) > 35 Then
                    cMsg = New cMessageJoint
                    cMsg.Message = "Table 7.8, b" & iBrace & "/t" & iBrace & " >35"
                    mcMessages.Add(cMsg)
                    IsValid = False
                End If

                If mN_Ed(iBrace) > 0 Then
                    If mClass(iBrace) > 2 Then
                        cMsg = New cMessageJoint
                        cMsg.Message = "Table 7.8, brace" & iBrace & " Is Not Class 1 Or 2"
                        mcMessages.Add(cMsg)
                        IsValid = False
                    End If
                End If
            Else
                If mN_Ed(iBrace) > 0 Then
                    If mClass(iBrace) > 1 Then
                        cMsg = New cMessageJoint
                        cMsg.Message = "Table 7.8, CHS brace" & iBrace & " Is Not Class 1"
                        mcMessages.Add(cMsg)
                        IsValid = False
                    End If

                Else
                    If mB(iBrace) / mt(iBrace) > 50 Then
                        cMsg = New cMessageJoint
                        cMsg.Message = "Table 7.8, CHS d" & iBrace & "/t" & iBrace & " > 50"
                        mcMessages.Add(cMsg)
                        IsValid = False
                    End If
                End If
            End If
        Next

        If Not (mH(0) / mB(0) >= 0.5 And mH(0) / mB(0) <= 2) Then
            cMsg = New cMessageJoint
            cMsg.Message = "Table 7.8, ho/bo Is <0.5 Or > 2.0"
            mcMessages.Add(cMsg)
            IsValid = False
        End If

        For iBrace = 1 To mNumBraces
            If Not (mH(iBrace) / mB(iBrace) >= 0.5 And mH(iBrace) / mB(iBrace) <= 2) Then
                cMsg = New cMessageJoint
                cMsg.Message = "Table 7.8, h" & iBrace & "/b" & iBrace & " Is <0.5 Or > 2.0"
                mcMessages.Add(cMsg)
                IsValid = False
            End If

        Next

        If mB(0) / mt(0) > 35 Then
            cMsg = New cMessageJoint
            cMsg.Message = "Table 7.8, ho/bo  Is > 35 "
            mcMessages.Add(cMsg)
            IsValid = False
        Else
            If mClass(0) > 2 Then
                cMsg = New cMessageJoint
                cMsg.Message = "Table 7.8, Brace " & iBrace & " Is Not Class 1 Or 2"
                mcMessages.Add(cMsg)
                IsValid = False
            End If
        End If

        'gap size
        mTreatAsTwoY = False
        ' ElseIf means the g < t1 + t2 message is reported only when the gap/b0 lower limit
        ' passes.
        If mGap / mB(0) < 0.5 * (1 - mBeta) Then
            cMsg = New cMessageJoint
            cMsg.Message = "Table 7.8, gap/bo < 0.5 ( 1 - β ) = " & (mGap / mB(0)).ToString("0.00") & " < " & (0.5 * (1 - mBeta)).ToString("0.00")
            mcMessages.Add(cMsg)
            IsValid = False
        ElseIf mGap < mt(1) + mt(2) Then
            cMsg = New cMessageJoint
            cMsg.Message = "Table 7.8, g < t1 + t2"
            mcMessages.Add(cMsg)
            IsValid = False
        End If
        ' This does not fail the check; it only flags the joint. For example, β = 0.6, b0 = 200
        ' and t1 = t2 = 8 need g > 120 and g > 16 to set mTreatAsTwoY.
        If mGap / mB(0) > 1.5 * (1 - mBeta) And mGap > mt(1) + mt(2) Then
            cMsg = New cMessageJoint
            cMsg.Message = "Table 7.8, note 1. Treat As 2 separate Y"
            mcMessages.Add(cMsg)
            mTreatAsTwoY = True
        End If

    End Sub
    ''' <summary>
    ''' Applies the Table 7.8 limits to an overlapped K joint: brace width ratio, h/t slenderness,
    ''' brace and chord class, aspect ratios and the overlap percentage. It appends to the existing
    ''' mcMessages.
    ''' </summary>
    Private Sub CheckTable7_8_Olap_nu(ByRef IsValid As Boolean)
        Dim iBrace As Short
        Dim cMsg As cMessageJoint
        For iBrace = 1 To mNumBraces
            If mB(iBrace) / mB(0) < 0.25 Then
                cMsg = New cMessageJoint
                cMsg.Message = "Table 7.8, b" & iBrace & "/bo < 0.25"
                mcMessages.Add(cMsg)
                IsValid = False
            End If
            If mH(iBrace) / mt(iBrace) > 35 Then
                cMsg = New cMessageJoint
                cMsg.Message = "Table 7.8, h" & iBrace & "/t" & iBrace & " >35"
                mcMessages.Add(cMsg)
                IsValid = False
            End If
            ' Braces with a positive mN_Ed must be Class 1. Other braces get no class check here.
            If mN_Ed(iBrace) > 0 Then
                If mClass(iBrace) > 1 Then
                    cMsg = New cMessageJoint
                    cMsg.Message = "Table 7.8, brace" & iBrace & " Is Not Class 1"
                    mcMessages.Add(cMsg)
                    IsValid = False
                End If
            End If

        Next

        If Not (mH(0) / mB(0) >= 0.5 And mH(0) / mB(0) <= 2) Then
            cMsg = New cMessageJoint
            cMsg.Message = "Table 7.8, ho/bo Is <0.5 Or > 2.0"
            mcMessages.Add(cMsg)
            IsValid = False
        End If

        For iBrace = 1 To mNumBraces
            If Not (mH(iBrace) / mB(iBrace) >= 0.5 And mH(iBrace) / mB(iBrace) <= 2) Then
                cMsg = New cMessageJoint
                cMsg.Message = "Table 7.8, h" & iBrace & "/b" & iBrace & " Is <0.5 Or > 2.0"
                mcMessages.Add(cMsg)
                IsValid = False
            End If

        Next

        If mClass(0) > 2 Then
            cMsg = New cMessageJoint
            cMsg.Message = "Table 7.8, Brace " & iBrace & " Is Not Class 1 Or 2"
            mcMessages.Add(cMsg)
            IsValid = False
        End If

        ' mOverlapRatio is a percentage. It must be greater than 25 and at most 80, so 25 fails
        ' and 80 passes.
        If mOverlapRatio <= 25 Or mOverlapRatio > 80 Then
            cMsg = New cMessageJoint
            cMsg.Message = "Table 7.8, overlap ratio fails criteria"
            mcMessages.Add(cMsg)
            IsValid = False
        End If


    End Sub

    ''' <summary>
    ''' Validates the raw input before any calculation. Each test stops the routine at the first
    ''' failure, so exactly one error is shown per call and HaveError is only ever set to True.
    ''' Later ratio checks divide by these values, so the zero tests here keep them from seeing zero
    ''' chord or brace sizes.
    ''' </summary>
    Private Sub CheckInputData(ByRef HaveError As Boolean)
        ' The CLEAR string is sent to DisplayError before any test runs.
        Dim aMsg As String = "CLEAR"
        DisplayError(aMsg)

        ' An empty joint type stops validation before any member data is read.
        If mJointType = "" Then
            aMsg = "Joint type Not selected"
            DisplayError(aMsg)
            HaveError = True
            Exit Sub
        End If

        If mB(0) = 0.0 Or mt(0) = 0.0 Or mH(0) = 0.0 Or mFy(0) <= 0 Then
            aMsg = "Chord data incomplete"
            DisplayError(aMsg)
            HaveError = True
            Exit Sub
        End If

        If mB(1) = 0.0 Or mt(1) = 0.0 Or mH(1) = 0.0 Then
            aMsg = "Brace 1 data incomplete"
            DisplayError(aMsg)
            HaveError = True
            Exit Sub
        End If
        ' Angles are in radians, and π/6 is 30 degrees. A zero angle is reported as not entered
        ' rather than as too small.
        If mTheta(1) = 0.0 Then
            aMsg = "Brace 1 angle Not entered"
            DisplayError(aMsg)
            HaveError = True
            Exit Sub
        ElseIf mTheta(1) < Math.PI / 6 Then '30 degrees
            aMsg = "Brace 1 angle <30 deg"
            DisplayError(aMsg)
            HaveError = True
            Exit Sub
        End If
        If mFy(0) <= 0 Or mFy(1) <= 0 Then
            aMsg = "Chord Or brace 1 Fy Not Set"
            DisplayError(aMsg)
            HaveError = True
            Exit Sub
        End If

        ' A second brace is required for gapped, overlapped and KT joints.
        If mIs_Kgap Or mIs_Kolap Or mIs_KT Then
            If mB(2) = 0.0 Or mt(2) = 0.0 Or mH(2) = 0.0 Then
                aMsg = "Brace 2 data incomplete"
                DisplayError(aMsg)
                HaveError = True
                Exit Sub
            End If
            If mFy(2) <= 0 Then
                aMsg = "Brace 2 Fy Not Set"
                DisplayError(aMsg)
                HaveError = True
                Exit Sub
            End If
            If mTheta(2) = 0.0 Then
                aMsg = "Brace 2 angle Not entered"
                DisplayError(aMsg)
                HaveError = True
                Exit Sub
            ElseIf mTheta(2) < Math.PI / 6 Then '30 degrees
                aMsg = "Brace 2 angle <30 deg"
                DisplayError(aMsg)
                HaveError = True
                Exit Sub
            End If

        End If

        ' Only KT joints have a third brace. The gap-sign test is also made only for this joint
        ' type.
        If mIs_KT Then
            If mB(3) = 0 Or mt(3) = 0.0 Or mH(3) = 0.0 Then
                aMsg = "Brace 3 data incomplete"
                DisplayError(aMsg)
                HaveError = True
                Exit Sub
            End If

            If mFy(3) <= 0 Then
                aMsg = "Brace 3 Fy Not Set"
                DisplayError(aMsg)
                HaveError = True
                Exit Sub
            End If

            If mTheta(3) <= 0 Then
                aMsg = "Brace 3 angle Not entered"
                DisplayError(aMsg)
                HaveError = True
                Exit Sub
            ElseIf mTheta(3) < Math.PI / 6 Then '30 degrees
                aMsg = "Brace 3 angle <30 deg"
                DisplayError(aMsg)
                HaveError = True
                Exit Sub
            End If


            If mGap < 0 Then
                aMsg = "Gap < zero"
                DisplayError(aMsg)
                HaveError = True
                Exit Sub
            End If

        End If
        ' An overlapped joint must have a positive overlap percentage.
        If mIs_Kolap Then
            If mOverlapRatio <= 0 Then
                aMsg = "Overlap < zero"
                DisplayError(aMsg)
                HaveError = True
                Exit Sub
            End If
        End If


        ' Compares against brace 2 for every joint type. When brace 2 was left at zero it cannot
        ' trigger this test.
        If mB(1) > mB(0) Or mB(2) > mB(0) Then
            aMsg = "Chord b < Brace b"
            DisplayError(aMsg)
            HaveError = True
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Assigns section class 1, 2 or 3 to the chord and each brace from wall slenderness, using ε =
    ''' √(235/fy). The results in mClass are read by the Table 7.8 checks.
    ''' </summary>
    Private Sub GetCompactness()
        Dim I As Short
        Dim bmax As Single
        Dim ep As Single

        ep = Math.Sqrt(235 / mFy(I))

        ' For RHS, the flat width is the larger of b − 2t and h − 2t. For example, fy = 355 gives
        ' ε ≈ 0.814, so the limits are ≈ 26.9 and ≈ 30.9. A 200 × 200 × 8 section gives 184/8 =
        ' 23, which is Class 1.
        bmax = Math.Max(mB(0) - 2 * mt(0), mH(0) - 2 * mt(0))
        If bmax / mt(0) <= 33 * ep Then
            mClass(0) = 1
        ElseIf bmax / mt(0) <= 38 * ep Then
            mClass(0) = 2
        Else : mClass(0) = 3
        End If

        For I = 1 To mNumBraces
            ep = Math.Sqrt(235 / mFy(I))
            If mIsRHSbrace Then
                bmax = Math.Max(mB(I) - 2 * mt(I), mH(I) - 2 * mt(I))

                If bmax / mt(I) <= 33 * ep Then
                    mClass(I) = 1
                ElseIf bmax / mt(I) <= 38 * ep Then
                    mClass(I) = 2
                Else : mClass(I) = 3
                End If
            Else
                ' For a CHS brace, mB is taken as the diameter. The limit is 50ε², so fy = 355
                ' allows d/t up to about 33.1 for Class 1. There is no Class 2 outcome, and
                ' anything above the limit is Class 3.
                bmax = mB(I)
                If bmax / mt(I) <= 50 * (ep ^ 2) Then
                    mClass(I) = 1
                Else : mClass(I) = 3
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Returns the mean brace-to-chord width ratio. T, Y and X joints use b1/b0 directly. Other
    ''' joints average over mNumBraces: RHS braces contribute b + h and divide by 2·n·b0, while CHS
    ''' braces contribute their diameter and divide by n·b0. For example, two CHS braces of 100 on
    ''' b0 = 200 give 200/400 = 0.5.
    ''' </summary>
    Private Function fncBeta() As Double
        'used in the case of  rectangular sections for  0.1 + 0.01 * b0 / t0
        Dim I As Int16
        Dim Sum As Single

        If mIs_TY Or mIs_X Then
            fncBeta = mB(1) / mB(0) 'special case, I've used 1 rather than 0 because of the
        Else ' need to  arrray  in datainput
            For I = 1 To mNumBraces
                If mIsRHSbrace Then
                    Sum = Sum + mB(I) + mH(I)
                Else
                    Sum = Sum + mH(I)  ' hi and di   diameters are the same
                End If
            Next
            If mIsRHSbrace Then
                fncBeta = Sum / (2 * mNumBraces * mB(0)) 'rectangular brace
            Else : fncBeta = Sum / (1 * mNumBraces * mB(0)) 'CHS
            End If

        End If
    End Function

    ''' <summary>
    ''' Computes β from the brace count alone, always adding b and h for each brace. For example, b1
    ''' = b2 = h1 = h2 = 100 on b0 = 200 gives 400/800 = 0.5. Any other count leaves the result at
    ''' 0.
    ''' </summary>
    Private Function Beta() As Double

        Select Case mNumBraces
            Case 1
                Beta = mB(1) / mB(0)
            Case 2
                'beta is (b1+b2+h1+h2)/4b0
                Beta = (mB(1) + mB(2) + mH(1) + mH(2)) / (4 * mB(0))

            Case 3
                Beta = (mB(1) + mB(2) + mB(3) + mH(1) + mH(2) + mH(3)) / (6 * mB(0))
        End Select

    End Function
    ''' <summary>
    ''' Maps the joint-type flags to a brace count: 1 for T, Y and X, 2 for K gap or overlap, and 3
    ''' for KT. When no flag is set it shows a message box and returns 0.
    ''' </summary>
    Private Function fncNumBraces() As Int16
        If mIs_TY Or mIs_X Then
            fncNumBraces = 1
        ElseIf mIs_Kgap Or mIs_Kolap Then
            fncNumBraces = 2
        ElseIf mIs_KT Then
            fncNumBraces = 3
        Else
            MsgBox("Fall through In fncNumBraces", MsgBoxStyle.Critical)
        End If

    End Function
    ''' <summary>
    ''' Shows the result label in lime with no text when the interaction ratio IR is at most 1.0,
    ''' and in red with an X above 1.0. For example, 1.0 passes and 1.001 fails.
    ''' </summary>
    Private Sub PassFail(ByRef lbl As Label, ByRef IR As Double)
        lbl.Visible = True
        If IR <= 1.0 Then
            lbl.BackColor = System.Drawing.Color.Lime
            lbl.Text = ""
        Else

            lbl.BackColor = System.Drawing.Color.Red
            lbl.Text = "X"
        End If

    End Sub

    ''' <summary>
    ''' Configures the brace 1 input column for the current joint. It renames the column header for
    ''' overlapped joints and shows the depth box only for RHS braces.
    ''' </summary>
    Private Sub TurnOn1()
        If mIs_Kolap Then
            lblBrace1.Text = "Brace i (1)"
        Else
            lblBrace1.Text = "Brace 1"
        End If

        txtIn_11.Visible = True
        If mIsRHSbrace Then
            txtIn_12.Visible = True
        Else
            txtIn_12.Visible = False
        End If
        txtIn_13.Visible = True
        txtIn_14.Visible = True
        txtIn_15.Visible = True
        txtIn_16.Visible = True
        ' The two extra input boxes are shown only for T, Y or X joints that have RHS braces. They
        ' are hidden in every other case.
        If (mIs_TY Or mIs_X) And mIsRHSbrace Then
            txtIn_17.Visible = True
            txtIn_18.Visible = True
        Else
            txtIn_17.Visible = False
            txtIn_18.Visible = False
        End If

    End Sub
End Class
