' Turns flexural check points into Eurocode 3 torsion code checks, shows the results and saves the
' inputs. The check points come either from a 2D beam analysis array or from the user's
' dgvFlexPoints grid. Run2DAnalysisCheck and RunCheck both rebuild mcolCheckPoints, keyed by the
' text of a 1-based index. Each then calls DataCheck and then CalculateResults, which runs every
' point through cTorsionDerivatives and the point's own CalculateCodeCheck, writes the report text
' and fills dgvResults. Points hold values in working units, and each display step multiplies them
' back by factors chosen from mLoadUnits.
Option Explicit On

Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds check points from mAnalysisArray, whose rows 1 to UBound hold x, Vy and My in columns
    ''' 1 to 3. It runs the code check on them, ranks the points by IRmax and shows the ten highest.
    ''' A 2D analysis must already have filled the array.
    ''' </summary>
    Private Sub Run2DAnalysisCheck()

        Dim blnHaveError As Boolean = False
        Dim blnHaveWarning As Boolean = False
        Dim lngNumberOfElements As Integer



        Dim locCheckPoint As cTorsionCodeCheckPointEC3

        DisplayListError(lstErrors, "CLEAR")
        Try
            ' UBound throws when the array has never been assigned, so this Try doubles as the
            ' test for whether an analysis has been run. The row count bounds both the build loop
            ' and the top-ten loop.
            lngNumberOfElements = UBound(mAnalysisArray, 1)
        Catch ex As Exception
            DisplayListError(lstErrors, "CLEAR")
            DisplayListError(lstErrors, "No 2D analysis has been performed.")
            Exit Sub
        End Try


        ' DataCheck only ever sets the flag to True, so it starts False here. Returning before the
        ' cursor change leaves the default cursor showing.
        DataCheck(blnHaveError)
        If blnHaveError = True Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        'we have the mAnalysisArray filled with results.
        'each row is the mechanical layout is x,vy,my

        'This will populate mcolCheckPoints
        mcolCheckPoints = New Collection
        ' Keys are the strings "1" to "n". Points are looked up by these same strings after the
        ' ranking.
        For count As Integer = 1 To lngNumberOfElements
            locCheckPoint = New cTorsionCodeCheckPointEC3
            locCheckPoint.key = count
            locCheckPoint.Xdistance = mAnalysisArray(count, 1)
            locCheckPoint.Vyed = mAnalysisArray(count, 2)
            locCheckPoint.Myed = mAnalysisArray(count, 3)
            mcolCheckPoints.Add(locCheckPoint, CStr(count))
        Next

        ' Works on the collection just rebuilt and sets IRmax on each point. It also refills the
        ' full results grid, so both grids come from the same run.
        CalculateResults()

        Dim dubTempArray(,) As Double
        ' Row 0 and column 0 stay unused so rows line up with the 1-based collection. Column 1
        ' takes IRmax and column 2 the point's key.
        ReDim dubTempArray(UBound(mAnalysisArray, 1), 2)


        'put in the array the results
        Dim cnt As Integer = 1
        For Each locCheckPoint In mcolCheckPoints
            ' Collection index cnt follows insertion order, so row k is filled from the point with
            ' key k.
            locCheckPoint = mcolCheckPoints.Item(cnt)
            dubTempArray(cnt, 1) = locCheckPoint.IRmax
            dubTempArray(cnt, 2) = locCheckPoint.key
            cnt += 1
        Next


        Dim SortClass As New cArraySorting
        ' The top-ten loop reads from row 1 downward, so it relies on this call leaving the
        ' largest IRmax in row 1 with its key beside it.
        SortClass.MatrixSort(dubTempArray, UBound(dubTempArray), "descend", 2, 1)


        'we now have the table sorted.
        'Let's put the top ten on the collection.
        mcolIRTopTen = New Collection
        Dim count2 As Integer = 1
        ' This loop takes rows 1 to 10, or every row when mAnalysisArray holds fewer check
        ' points.
        Do
            locCheckPoint = New cTorsionCodeCheckPointEC3
            ' Column 2 is a Double, and CStr of a whole value such as 3.0 gives "3", which matches
            ' the string keys used when the points were added.
            locCheckPoint = mcolCheckPoints.Item(CStr(dubTempArray(count2, 2)))
            mcolIRTopTen.Add(locCheckPoint)
            count2 += 1
        Loop Until count2 > Math.Min(10, lngNumberOfElements)
        Dim dubM As Double
        Dim dubV As Double
        Dim dubL As Double
        ' The top ten follow mLoadUnits as in CalculateResults: UK lengths unchanged, N·mm to kNm,
        ' N to kN (250000000 N·mm shows as 250.00); US inches to feet, kip.in to kip.ft, kip.
        dubL = If(mLoadUnits = "UK", 1, 1 / 12)
        dubM = If(mLoadUnits = "UK", 0.000001, 1 / 12)
        dubV = If(mLoadUnits = "UK", 0.001, 1)
        ' The three factors scale length, moment and shear for display; IRmax is a ratio and is
        ' shown unscaled.
        LoaddgvTopTen(dubL, dubM, dubV)
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Fills dgvTop10 from mcolIRTopTen in ranked order. x is scaled by cvL, My, Mz and Mw by cvM,
    ''' and Vy by cvP. The status cell turns red when IRmax is above 1 and green otherwise, so
    ''' exactly 1.00 shows green.
    ''' </summary>
    Private Sub LoaddgvTopTen(ByVal cvL As Double, ByVal cvM As Double, ByVal cvP As Double)


        Dim locCPoint As cTorsionCodeCheckPointEC3
        ' The grid is cleared first, so each new row lands at index bytRow, starting from 0.
        Dim bytRow As Short = 0

        dgvTop10.Rows.Clear()
        For Each locCPoint In mcolIRTopTen
            dgvTop10.Rows.Add((locCPoint.Xdistance * cvL).ToString("0"), (locCPoint.Myed * cvM).ToString("0.00"), (locCPoint.MzEd * cvM).ToString("0.00"), (locCPoint.MwEd * cvM).ToString("0.00"), (locCPoint.Vyed * cvP).ToString("0.00"), locCPoint.IRmax.ToString("0.00"))

            If locCPoint.IRmax > 1 Then
                dgvTop10.Rows(bytRow).Cells(6).Style.BackColor = Color.Red
            Else
                dgvTop10.Rows(bytRow).Cells(6).Style.BackColor = Color.Green
            End If
            bytRow += 1

        Next


    End Sub
    ''' <summary>
    ''' Opens a non-modal information form and fills it with every point's CalculationDetails. Each
    ''' block is separated by a blank line and a rule. The form is shown before the text is set.
    ''' </summary>
    Private Sub DisplayCalcDetails()
        Dim locFrmInformation As New frmInformation
        Dim locCheckPoint As cTorsionCodeCheckPointEC3
        Dim txtCalcDetails As String = ""

        locFrmInformation.Width = 500
        locFrmInformation.Height = 700
        locFrmInformation.Show()

        For Each locCheckPoint In mcolCheckPoints
            txtCalcDetails = txtCalcDetails & locCheckPoint.CalculationDetails & vbNewLine & vbNewLine
            txtCalcDetails = txtCalcDetails & "===============================" & vbNewLine
        Next
        locFrmInformation.txtInformation.Text = txtCalcDetails

    End Sub
    ''' <summary>
    ''' Runs the check from the grid input. The points are rebuilt from dgvFlexPoints first so that
    ''' DataCheck's empty-table warning sees the current rows. The details button is enabled only
    ''' when validation passes.
    ''' </summary>
    Private Sub RunCheck()
        Dim blnHaveError As Boolean = False
        Dim blnHaveWarning As Boolean = False


        SaveCheckPointsCollection()
        DataCheck(blnHaveError)
        If blnHaveError = True Then
            btnViewCalcDetails.Enabled = False
            Exit Sub
        End If


        CalculateResults()
        btnViewCalcDetails.Enabled = True


    End Sub
    ''' <summary>
    ''' Sets the material constants, computes the torsion parameter, then checks every point in
    ''' mcolCheckPoints and writes the report and results grid.
    ''' </summary>
    Private Sub CalculateResults()
        Dim locCheckPoint As cTorsionCodeCheckPointEC3
        Dim blnHaveError As Boolean = False
        Dim dubMultiplierL As Double
        Dim dubMultiplierM As Double
        Dim dubMultiplierV As Double


        If mLoadUnits = "UK" Then
            ' E is 210000 N/mm² for UK units and 29000 for US units. G is E / 2.6, which equals E
            ' / (2(1 + 0.3)); for example, 210000 / 2.6 ≈ 80769.
            mE_Young = 210000
            dubMultiplierL = 1.0#
            dubMultiplierM = 0.000001 'to kNm
            dubMultiplierV = 0.001 'to kN
        Else
            mE_Young = 29000
            dubMultiplierL = 1 / 12
            dubMultiplierM = 1 / 12
            dubMultiplierV = 1
        End If
        mG_shear = mE_Young / 2.6

        ' sqrt(E·Iw / (G·It)) depends on mG_shear, which is set just above, so the order of these
        ' lines matters.
        mAtorsionConst = Math.Sqrt(mE_Young * mS.Iwarping / (mG_shear * mS.Jtorsion))

        ' Cleared so the report holds only this run's text.
        mCalcDetails = ""

        AddCalcDetails("Section = " & mS.UserDescription)
        AddCalcDetails("Units: Length mm, Moment kNm, Force kN, Stress MPa (N/mm2), " & mchrPhi & " rad, mm")
        AddCalcDetails("Fy = " & mFy & " MPa")
        AddCalcDetails("Lcr LTB = " & mLb & " mm")
        AddCalcDetails("Span L = " & mSpanTorsion & " mm")
        AddCalcDetails("Torsional loading is Case " & mLoadCase)
        AddCalcDetails("T = " & txtTorque.Text & " kNm   " & mchrAlpha & ".L = " & txtAlphaL.Text & " mm")
        AddCalcDetails("")


        ' A fresh cTorsionDerivatives is made for each point and given the beam, the load and the
        ' point's x. Its P0 to P3 values are copied onto the point before CalculateCodeCheck,
        ' which uses them. The report prints them as φ, φ', φ'' and φ'''.
        For Each locCheckPoint In mcolCheckPoints
            Dim locTorsionDerivatives As New cTorsionDerivatives
            locTorsionDerivatives.Youngs_modulus = mE_Young
            locTorsionDerivatives.Section = mS
            locTorsionDerivatives.LengthOfBeam = mSpanTorsion
            ' Passed as a fraction of the span: mZtorque of 3000 over a span of 6000 gives 0.5.
            ' Both callers run DataCheck first, which rejects a span of zero or less.
            locTorsionDerivatives.Alpha = mZtorque / mSpanTorsion
            locTorsionDerivatives.Z_distance = locCheckPoint.Xdistance
            locTorsionDerivatives.Torque = mTorque
            locTorsionDerivatives.LoadCase = mLoadCase
            locTorsionDerivatives.GetDerivatives()
            locCheckPoint.P0 = locTorsionDerivatives.P0
            locCheckPoint.P1 = locTorsionDerivatives.P1
            locCheckPoint.P2 = locTorsionDerivatives.P2
            locCheckPoint.P3 = locTorsionDerivatives.P3
            locCheckPoint.Section = mS
            locCheckPoint.Fy = mFy
            locCheckPoint.Lb_LTB = mLb
            locCheckPoint.C1_LTB = mC1LTB
            locCheckPoint.C2_LTB = mC2LTB
            locCheckPoint.Cmz = mCmz
            locCheckPoint.CalculateCodeCheck()
            ' These are overwritten on every pass, so after the loop they hold the last point's
            ' values.
            mMbRd = locCheckPoint.MbRd
            mMcr = locCheckPoint.Mcr
            ' A class 4 section ends the whole method after the message. The report text and grid
            ' assignments after the loop are then skipped for this run.
            If locCheckPoint.IsClass4 = True Then

                MsgBox("The section classification is class 4. Sections need to be class 1, 2 or 3 for use with this program", MsgBoxStyle.Critical, "Classification Error")
                Exit Sub
            End If

            ' Lengths, moments and forces are scaled back for display; the interaction ratios are
            ' printed as computed.
            AddCalcDetails("Point " & locCheckPoint.key & ".   x = " & (locCheckPoint.Xdistance * dubMultiplierL).ToString("0"))
            AddCalcDetails("My.Ed = " & (locCheckPoint.Myed * dubMultiplierM).ToString("0.00") & "      Mz.Ed = " & (locCheckPoint.MzEd * dubMultiplierM).ToString("0.00") & "      Mw.Ed = " & (locCheckPoint.MwEd * dubMultiplierM).ToString("0.00") & "     V.Ed =  " & (locCheckPoint.Vyed * dubMultiplierV).ToString("0.00"))
            AddCalcDetails("My.Rd = " & (locCheckPoint.MyRd * dubMultiplierM).ToString("0.00") & "      Mz.Rd = " & (locCheckPoint.MzRd * dubMultiplierM).ToString("0.00") & "      Mw.Rd = " & (locCheckPoint.MwRd * dubMultiplierM).ToString("0.00") & "     V.Rd =  " & (locCheckPoint.VRd * dubMultiplierV).ToString("0.00"))
            AddCalcDetails("Plastic verification 6.2.9 using (6.41)")
            AddCalcDetails("(My.Ed/My.Rd)^2 = " & locCheckPoint.IR_PI_y.ToString("0.00") & "      Mw.Ed/Mw.Rd = " & locCheckPoint.IR_PI_w.ToString("0.00"))
            AddCalcDetails("Mz.Ed//Mz.Rd = " & locCheckPoint.IR_PI_z.ToString("0.00") & "      " & mchrSigmaU & " IR =  " & locCheckPoint.IR_PI.ToString("0.00"))

            AddCalcDetails("LTB to BS EN 1993-1-6 Appendix A")
            AddCalcDetails("Mb= " & (locCheckPoint.MbRd * dubMultiplierM).ToString("0.00") & "   Mcr = " & (locCheckPoint.Mcr * dubMultiplierM).ToString("0.00") & ",     Cmz = " & mCmz & ",  kw = " & locCheckPoint.kw_LTB.ToString("0.00") & " ,  kzw = " & locCheckPoint.kzw_LTB.ToString("0.00") & ",  ka = " & locCheckPoint.ka_LTB.ToString("0.00"))

            AddCalcDetails("My.Ed/Mb.Rd = " & locCheckPoint.IR_LTB_y.ToString("0.00") & "     Cmz.Mz.Ed/Mz.Rd = " & locCheckPoint.IR_LTB_z.ToString("0.00"))
            AddCalcDetails("kw kzw ka Mw.Ed/Mw.Rd = " & locCheckPoint.IR_LTB_w.ToString("0.00") & "      " & mchrSigmaU & "  IR =  " & locCheckPoint.IR_LTB.ToString("0.00"))
            AddCalcDetails("Shear BS EN 1993-1-1 6.2.6")
            AddCalcDetails("V.pl.Rd = " & (locCheckPoint.VplRd * dubMultiplierV).ToString("0.00") & "   " & mchrtau & ".St Venant = " & locCheckPoint.StVenantStress.ToString("0.00") & "   V.Rd =  " & (locCheckPoint.VRd * dubMultiplierV).ToString("0.00"))


            AddCalcDetails("Shear IR =  " & locCheckPoint.IR_WebShear.ToString("0.00"))
            AddCalcDetails("Maximum IR =  " & locCheckPoint.IRmax.ToString("0.00"))
            AddCalcDetails("Torsion")
            AddCalcDetails(" " & mchrPhi & " = " & locCheckPoint.ThetaRad.ToString("0.000") & " rad = " & locCheckPoint.ThetaDeg.ToString("0.0") & " deg.  ")
            AddCalcDetails(" " & mchrPhi & "' = " & locCheckPoint.P1.ToString("0.00E00") & "    " & mchrPhi & "'' = " & locCheckPoint.P2.ToString("0.00E00") & "    " & mchrPhi & "''' = " & locCheckPoint.P3.ToString("0.00E00"))
            AddCalcDetails("=====================================================" & vbNewLine)
        Next

        ' Reached only when every point has been checked without a class 4 stop.
        txtCalcDetails.Text = mCalcDetails
        LoaddgvResults(dubMultiplierL, dubMultiplierM, dubMultiplierV)

    End Sub
    ''' <summary>
    ''' Uses the same pattern as LoaddgvTopTen but covers every point in collection order. The
    ''' colouring follows the same rule: red above 1, green otherwise.
    ''' </summary>
    Private Sub LoaddgvResults(ByVal cvL As Double, ByVal cvM As Double, ByVal cvP As Double)


        Dim locCPoint As cTorsionCodeCheckPointEC3
        Dim bytRow As Short = 0

        dgvResults.Rows.Clear()
        For Each locCPoint In mcolCheckPoints
            dgvResults.Rows.Add((locCPoint.Xdistance * cvL).ToString("0"), (locCPoint.Myed * cvM).ToString("0.00"), (locCPoint.MzEd * cvM).ToString("0.00"), (locCPoint.MwEd * cvM).ToString("0.00"), (locCPoint.Vyed * cvP).ToString("0.00"), locCPoint.IRmax.ToString("0.00"))

            If locCPoint.IRmax > 1 Then
                dgvResults.Rows(bytRow).Cells(6).Style.BackColor = Color.Red
            Else
                dgvResults.Rows(bytRow).Cells(6).Style.BackColor = Color.Green
            End If
            bytRow += 1

        Next


    End Sub
    ''' <summary>
    ''' Checks the load case and span, then opens the beam analysis form with the units, section,
    ''' modulus and span. The span is converted from mm to m (×0.001) or from inches to ft (÷12);
    ''' for example, 6000 mm shows as "6  m". CalculateResults sets mE_Young again on each run.
    ''' </summary>
    Private Sub Run2D()
        Dim strErrorMsg As String

        DisplayListError(lstErrors, "CLEAR")
        If mLoadCase = 0 Then
            strErrorMsg = "No torsion loadcase selected"
            DisplayListError(lstErrors, strErrorMsg)
        End If
        If mSpanTorsion = 0 Then
            strErrorMsg = "Span is zero length"
            DisplayListError(lstErrors, strErrorMsg)
        End If
        Dim locFrmAnalysis As frmBeamAnalysisTorsion
        ' strErrorMsg is assigned only when a check fails; Len of an unassigned string is 0, so
        ' with no failures the form opens.
        If Len(strErrorMsg) = 0 Then
            Dim dubMultMod As Double
            Dim strCode As String
            If mLoadUnits = "UK" Then
                mE_Young = 200.0#
                dubMultMod = 0.001
                strCode = "  m"
            Else
                mE_Young = 201.38888888888889
                dubMultMod = 1.0# / 12.0#
                strCode = "  ft"
            End If

            ' frmBeamAnalysisTorsion here is the form's default instance, so repeated calls reuse
            ' the same form. Clearing the local reference does not close it.
            locFrmAnalysis = frmBeamAnalysisTorsion
            locFrmAnalysis.Show()
            locFrmAnalysis.Units = mLoadUnits
            locFrmAnalysis.Section = mS
            locFrmAnalysis.YoungsModulus = mE_Young
            locFrmAnalysis.txt_span.Text = CStr(mSpanTorsion * dubMultMod)

            locFrmAnalysis.lblSpan.Text = "Span = " & CStr(mSpanTorsion * dubMultMod) & strCode
            locFrmAnalysis = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Reads the grid into mcolCheckPoints, converting the displayed units into working units. In
    ''' UK units x is unchanged, M is multiplied by 1000000 and V by 1000, so a moment of 250
    ''' becomes 250000000. In US units x and M are multiplied by 12. Val takes the leading number in
    ''' a cell's text and gives 0 when there is none.
    ''' </summary>
    Private Sub SaveCheckPointsCollection()
        Dim bytRow As Short
        Dim locCheckPoint As cTorsionCodeCheckPointEC3
        Dim dubMultiplierL As Double
        Dim dubMultiplierM As Double
        Dim dubMultiplierV As Double

        If mLoadUnits = "UK" Then
            dubMultiplierL = 1.0#
            dubMultiplierM = 1000000.0#
            dubMultiplierV = 1000.0#
        Else
            dubMultiplierL = 12.0#
            dubMultiplierM = 12.0#
            dubMultiplierV = 1.0
        End If

        mcolCheckPoints = New Collection

        bytRow = 0
        Dim locRow As DataGridViewRow
        For Each locRow In dgvFlexPoints.Rows
            If locRow.IsNewRow = False Then
                locCheckPoint = New cTorsionCodeCheckPointEC3
                locCheckPoint.Xdistance = Val(General1.DGV_GetCellContents(dgvFlexPoints, bytRow, 0)) * dubMultiplierL
                locCheckPoint.Myed = Val(General1.DGV_GetCellContents(dgvFlexPoints, bytRow, 1)) * dubMultiplierM
                locCheckPoint.Vyed = Val(General1.DGV_GetCellContents(dgvFlexPoints, bytRow, 2)) * dubMultiplierV
                ' The key counts every grid row, so it matches the row's position in the grid and
                ' not its x order. Check points are keyed by it, as the analysis points are, so two
                ' grid rows with the same x are both checked.
                locCheckPoint.key = bytRow + 1
                mcolCheckPoints.Add(locCheckPoint, CStr(locCheckPoint.key))
            End If
            bytRow += 1
        Next
    End Sub
    ''' <summary>
    ''' Checks the inputs, listing errors and warnings and showing their labels. HaveError is only
    ''' ever set to True, so the caller must start it False. Errors stop the calculation, while
    ''' warnings are only displayed.
    ''' </summary>
    Private Sub DataCheck(ByRef HaveError As Boolean)


        Dim strErrorMsg As String = ""
        Dim strWarningMsg As String = ""
        lbl_lstErrors.Visible = False
        lbl_LstWarnings.Visible = False

        DisplayListError(lstErrors, "CLEAR")
        DisplayListWarning(lstWarnings, "CLEAR")

        If mSpanTorsion <= 0 Then
            strErrorMsg = "Span L is zero"
            HaveError = True
            DisplayListError(lstErrors, strErrorMsg)
        End If
        If mLoadCase = 0 Then
            strErrorMsg = "No load case selected"
            HaveError = True
            DisplayListError(lstErrors, strErrorMsg)
        End If
        If mLb = 0 Then
            strWarningMsg = "Lb is zero"
            DisplayListWarning(lstWarnings, strWarningMsg)
        End If
        ' Only applies in table mode. It needs mcolCheckPoints to exist, which RunCheck ensures by
        ' rebuilding it beforehand.
        If mUseCheckPointsTable = True Then
            If mcolCheckPoints.Count = 0 Then
                strWarningMsg = "No flexure moments or shears applied"
                DisplayListWarning(lstWarnings, strWarningMsg)
            End If
        End If
        If mLoadUnits = "US" Then
            ' The accepted Fy ranges are above 15 up to 150 in US units and above 65 up to 1000
            ' otherwise; for example, a UK Fy of 355 passes and 60 fails.
            If mFy <= 15 Or mFy > 150 Then
                DisplayListError(lstErrors, "Fy is < 10   or > 150")
                HaveError = True
            End If
        Else
            If mFy <= 65 Or mFy > 1000 Then
                DisplayListError(lstErrors, "Fy is < 65  or > 1000")
                HaveError = True
            End If
        End If
        If HaveError = True Then
            lbl_lstErrors.Visible = True
        End If

        ' The warnings label depends on strWarningMsg, which holds the last warning set here.
        If strWarningMsg.Length > 0 Then
            lbl_LstWarnings.Visible = True
        End If


    End Sub
    ''' <summary>
    ''' Shows one of four shape pictures according to mS.Shape, then fills the dimension and
    ''' property labels. Nothing runs while the form is still loading.
    ''' </summary>
    Private Sub DisplaySectionData()
        'check if loading the form is going on
        'if so exit sub.
        If mLoadingForm = True Then
            Exit Sub
        End If
        Dim strData As String
        Dim FormatStr As String = "00.00E+00"

        imgShape_0.Visible = False
        imgShape_1.Visible = False
        imgShape_2.Visible = False
        imgShape_3.Visible = False

        'now display properies of section.
        Select Case mS.Shape
            Case "I"
                imgShape_0.Visible = True
            Case "["
                imgShape_1.Visible = True
            Case "[]" 'hollow 
                imgShape_2.Visible = True
            Case "O" 'tube 
                imgShape_3.Visible = True
        End Select

        lbl_sec_data_0.Text = "Moduli         y-y                  z-z"
        lbl_sec_data_16.Text = "Wel"
        lbl_sec_data_17.Text = "Wpl"
        ' Tubes show D, t and D/t. All other shapes show D, B, T and tw.
        If mS.Shape = "O" Then

            strData = "D = " & mS.Depth
            Lbl_sec_data_1.Text = strData
            strData = "t = " & mS.tweb
            Lbl_sec_data_2.Text = strData

            strData = "D / t  = " & Format(mS.Depth / mS.tweb, "##.#")
            Lbl_sec_data_3.Text = strData

        Else
            strData = "D = " & mS.Depth
            Lbl_sec_data_1.Text = strData
            strData = "B = " & mS.Bflange
            Lbl_sec_data_2.Text = strData
            strData = "T = " & mS.Tflange
            Lbl_sec_data_3.Text = strData
            strData = "tw = " & mS.tweb
            Lbl_sec_data_4.Text = strData
        End If
        strData = "Area = " & Format(mS.Area, FormatStr)
        lbl_sec_data_5.Text = strData
        strData = "Iy = " & Format(mS.Ixx, FormatStr)
        lbl_sec_data_6.Text = strData
        strData = "Iz = " & Format(mS.Iyy, FormatStr)
        lbl_sec_data_7.Text = strData
        If mS.Shape = "I" Or mS.Shape = "[" Then
            strData = "It = " & Format(mS.Jtorsion, FormatStr)
            lbl_sec_data_8.Text = strData
            strData = "Iw = " & Format(mS.Iwarping, FormatStr)
            lbl_sec_data_9.Text = strData
        Else
            strData = "ry = " & Format(mS.rxx, "####.## ")
            lbl_sec_data_8.Text = strData
            strData = "rz = " & Format(mS.ryy, "####.## ")
            lbl_sec_data_9.Text = strData
        End If

        ' Treats Area as mm²: Area × 7850 kg/m³ ÷ 1000000 gives kg/m, so 10000 mm² shows 78.5
        ' kg/m.
        strData = "section weight = " & Format(mS.Area * 7850.0# / 1000000, "######.0") & " kg/m"
        lbl_sec_data_13.Text = strData

        strData = Format(mS.Zxx, FormatStr)
        Lbl_sec_data_11.Text = strData
        strData = Format(mS.Zyy, FormatStr)
        lbl_sec_data_12.Text = strData
        strData = Format(mS.Sxx, FormatStr)
        lbl_sec_data_14.Text = strData
        strData = Format(mS.Syy, FormatStr)
        lbl_sec_data_15.Text = strData
    End Sub
    ''' <summary>
    ''' Chooses a .NET number format from the size of the value, ignoring its sign.
    ''' </summary>
    Private Function fncFormat(ByVal prop As Double) As String
        Dim strFormat As String
        Dim result As Double = Math.Abs(prop)
        If mLoadUnits = "UK" Then
            ' UK boundaries: values up to and including 100 get one decimal, values below 10000
            ' get whole numbers with a thousands separator, and 10000 or more get scientific
            ' notation. For example, 12345.6 is shown in scientific form.
            If result <= 100 Then
                strFormat = "#,0.0"
            ElseIf result < 10000 Then
                strFormat = "#,0"
            Else
                strFormat = "00.00E+00"
            End If
        Else
            ' US boundaries: up to 2 gives three decimals, up to 100 gives two, up to and
            ' including 10000 gives one, and anything larger uses scientific notation.
            If result <= 2 Then
                strFormat = "0.000"
            ElseIf result <= 10 Then
                strFormat = "0.00"
            ElseIf result <= 100 Then
                strFormat = "0.00"
            ElseIf result <= 10000 Then
                strFormat = "0.0"
            Else
                strFormat = "00.00E+00"
            End If
        End If
        fncFormat = strFormat
    End Function
    ''' <summary>
    ''' Writes the inputs as plain text, one value per line, in a fixed order. The order is the ID,
    ''' section file, section description and ID, grade index, C1, C2, Lb, Cmz, load case, torque,
    ''' αL and span, followed by an x, M, V triplet for each grid row. No row count is written, so
    ''' the triplets run to the end of the file.
    ''' </summary>
    Private Sub FileSave(ByVal fname As String)
        Dim FileNum As Short
        'save to file
        FileNum = FreeFile()
        Dim strID As String
        Const strVersion = "v1"
        FileOpen(FileNum, fname, OpenMode.Output)
        ' The ID line carries "***" when a user-set Fy is in force, which lets a saved file be
        ' told apart from one using the grade's Fy.
        If mIsUserFy = False Then
            strID = "BS 1993 torsion " & strVersion
        Else
            strID = "BS 1993 torsion *** " & strVersion
        End If
        '===== General data ======
        PrintLine(FileNum, strID)
        PrintLine(FileNum, Me.cboSectionFile.Text)

        With mS
            PrintLine(FileNum, .UserDescription)    'Section  UserDescription
            PrintLine(FileNum, .ID)    'Section  ID
        End With

        PrintLine(FileNum, lstSteelGrade.SelectedIndex)       'Steel Grade index
        PrintLine(FileNum, mC1LTB)  'C1 LTB
        PrintLine(FileNum, mC2LTB)  'C2 LTB
        PrintLine(FileNum, mLb)  'Lcr LTB
        PrintLine(FileNum, mCmz)      'Cmz
        PrintLine(FileNum, mLoadCase)
        ' Text boxes are stored through Val, so non-numeric text is saved as 0.
        PrintLine(FileNum, Val(txtTorque.Text))
        PrintLine(FileNum, Val(txtAlphaL.Text))

        PrintLine(FileNum, Val(txtSpan.Text))
        Dim bytRow As Short
        Dim locRow As DataGridViewRow
        '===== Flexure And Shear data ======
        bytRow = 0
        For Each locRow In dgvFlexPoints.Rows
            If locRow.IsNewRow = False Then

                ' Grid cells are written as their raw values in display units, not the working
                ' units stored on the points.
                PrintLine(FileNum, dgvFlexPoints.Rows(bytRow).Cells(0).Value)        'x
                PrintLine(FileNum, dgvFlexPoints.Rows(bytRow).Cells(1).Value)        'M
                PrintLine(FileNum, dgvFlexPoints.Rows(bytRow).Cells(2).Value)        'V

            End If
            bytRow += 1
        Next

        'close file
        FileClose(FileNum)


        ' The file is closed before the name is added to the recent-files list and the title is
        ' changed to show only the file name.
        m_MruList.Add(fname)
        Me.Text = mTitle & "   File: " & System.IO.Path.GetFileName(fname)
    End Sub
    ''' <summary>
    ''' Choosing an entry in the recent-files list loads that file through FileRead.
    ''' </summary>
    Private Sub m_MruList_OpenFile(file_name As String) Handles m_MruList.OpenFile
        FileRead(file_name)
    End Sub
End Class
