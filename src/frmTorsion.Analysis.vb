' Runs a combined bending and torsion check on a steel beam section and shows the results on this
' form. Check points come either from the flexure table, through RunCheck and
' SaveCheckPointsCollection, or from a 2D analysis array passed in through AnalysisArray, through
' Run2DAnalysisCheck. Both paths fill mcolCheckPoints and validate the inputs with DataCheck, then
' call CalculateResults. CalculateResults gets twist derivatives for each point from
' cTorsionDerivatives, runs that point's code check, and fills the calculation text and results
' grid. Point values are held in N and mm (UK) or kip and inch (US) and are scaled by mLoadUnits
' only for display. Section, units and loading live in shared form fields, which FileSave writes
' out as a fixed sequence of lines.
Option Strict Off
Option Explicit On

Imports System.Drawing.Imaging
Imports System.IO
Imports BS_EN_1993_2005.General1

Partial Public Class frmTorsion
    Inherits System.Windows.Forms.Form

    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Raises OpenFile when a recent file is chosen; FileSave adds each saved path to it.
    ''' </summary>
    Private WithEvents m_MruList As cMruList

    Public WriteOnly Property ImageLoading() As Image
        Set(ByVal Value As Image)
            mImageLoading = Value
        End Set
    End Property

    Public WriteOnly Property ImageSF() As Bitmap
        Set(ByVal Value As Bitmap)
            mImageSF = Value
        End Set
    End Property

    Public WriteOnly Property ImageBM() As Bitmap
        Set(ByVal Value As Bitmap)
            mImageBM = Value
        End Set
    End Property


    ''' <summary>
    ''' Rows 1 to N hold x, lateral shear and major-axis moment in columns 1 to 3; row 0 and column
    ''' 0 are never read by Run2DAnalysisCheck.
    ''' </summary>
    Public WriteOnly Property AnalysisArray() As Double(,)
        Set(ByVal Value As Double(,))
            mAnalysisArray = Value
        End Set
    End Property


    ''' <summary>
    ''' Setting a section refreshes the section labels at once, unless the form is still loading,
    ''' because DisplaySectionData returns early while mLoadingForm is True.
    ''' </summary>
    Public Property SectionObject() As cSectionProperties
        Get
            SectionObject = mS
        End Get
        Set(ByVal Value As cSectionProperties)
            mS = Value
            DisplaySectionData()
        End Set
    End Property

    Public ReadOnly Property HomeDirectory() As String
        Get
            HomeDirectory = mAppHomeDirectory
        End Get
    End Property

    Public ReadOnly Property AppVersionDate() As String
        Get
            AppVersionDate = mAppVersionDate
        End Get
    End Property

    Public ReadOnly Property AppVersion() As String
        Get
            AppVersion = mAppVersion
        End Get
    End Property

    Public ReadOnly Property AppName() As String
        Get
            AppName = mAppName
        End Get
    End Property

    Public Property RegisteredUser() As String
        Get
            RegisteredUser = mRegisteredUser
        End Get
        Set(ByVal Value As String)
            mRegisteredUser = Value
        End Set
    End Property

    Public ReadOnly Property AppHelpFile() As String
        Get
            AppHelpFile = mAppHelpFileName
        End Get
    End Property

    ''' <summary>
    ''' Printing is enabled only while the data is flagged valid: False enables the print menu and
    ''' True disables it.
    ''' </summary>
    Public WriteOnly Property HaveInvalidData() As Boolean
        Set(ByVal Value As Boolean)
            Select Case Value
                Case False
                    mnuprintM.Enabled = True
                Case True
                    mnuprintM.Enabled = False
            End Select
        End Set
    End Property


    Public WriteOnly Property UserSectionCancelled() As Boolean
        Set(ByVal Value As Boolean)
            mUserSectionCancelled = Value
        End Set
    End Property

    ''' <summary>
    ''' Appends one line to mCalcDetails; CalculateResults clears that buffer before building the
    ''' report, so calls only ever add to the current run.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails = mCalcDetails & s & vbNewLine
    End Sub

    ''' <summary>
    ''' Builds check points from the 2D analysis array, runs the code check on all of them, then
    ''' shows the ten points with the highest utilisation in dgvTop10.
    ''' </summary>
    Private Sub Run2DAnalysisCheck()
        Dim HaveErr As Boolean = False
        Dim HaveWrn As Boolean = False
        Dim i As Integer
        Dim CP As cTorsionCodeCheckPointEC3
        Dim Npoints As Integer
        Dim IRData(,) As Double
        Dim oSort As cArraySorting


        'Have we got 2D analysis results ...
        ' Give error warning if not
        'Yes ...
        '   use AnalysisArray() to create collection of data

        DisplayListError(lstErrors, "CLEAR")
        Try
            ' UBound throws when no array has been assigned, which is how a missing 2D analysis is
            ' detected; the catch reports it and leaves without touching the check points.
            Npoints = UBound(mAnalysisArray, 1)
        Catch Ex As Exception
            DisplayListError(lstErrors, "CLEAR")
            DisplayListError(lstErrors, "No 2D analysis has been performed.")
            Exit Sub
        End Try

        ' HaveErr starts False and DataCheck only ever sets it True, so this guard relies on the
        ' initialiser above.
        Call DataCheck(HaveErr)
        If HaveErr = True Then Exit Sub


        Me.Cursor = Cursors.WaitCursor

        mcolCheckPoints = New Collection

        For i = 1 To Npoints
            CP = New cTorsionCodeCheckPointEC3
            CP.key = i
            CP.Xdistance = mAnalysisArray(i, 1)
            CP.Vyed = mAnalysisArray(i, 2)
            CP.Myed = mAnalysisArray(i, 3)
            ' The Integer key is stored as text (Option Strict Off), so the lookup below finds a
            ' point by passing its key as a String.
            mcolCheckPoints.Add(CP, i)
        Next i
        '*************************************************

        Call CalculateResults()

        ' Row 0 stays unused so the row index matches the 1-based point keys; column 1 holds the
        ' maximum utilisation and column 2 the point key.
        ReDim IRData(Npoints, 2)
        'Get the data to sort
        i = 1
        For Each CP In mcolCheckPoints
            ' Collection indexing by Integer is 1-based by position, so i walks the points in
            ' insertion order alongside the For Each.
            CP = mcolCheckPoints(i)
            IRData(i, 1) = CP.IRmax
            IRData(i, 2) = CP.key
            i = i + 1
        Next CP

        oSort = New cArraySorting()

        'Sort by I/R
        oSort.MatrixSort(IRData, UBound(IRData, 1), "descend", 2, 1)  'column 1



        'Put top 10 into My collection ...
        mcolIRTopTen = New Collection

        ' Math.Min keeps the loop within the sorted rows when there are fewer than ten points; for
        ' example, 6 points give a top list of 6.
        For i = 1 To Math.Min(10, Npoints)
            CP = New cTorsionCodeCheckPointEC3
            ' The sorted key comes back as a Double such as 7.0, and CType turns it into "7" to
            ' match the key stored when the point was added.
            CP = mcolCheckPoints(CType(IRData(i, 2), String))
            mcolIRTopTen.Add(CP)
        Next i

        ' These factors follow mLoadUnits: UK moment 1/1000000 (Nmm to kNm) and force 1/1000 (N to kN);
        ' US length and moment 1/12 (in to ft, kip.in to kip.ft) and force 1.
        Dim udl_Span As Double = If(mLoadUnits = "UK", 1.0, 1 / 12)
        Dim udl_stress As Double = If(mLoadUnits = "UK", 0.001, 1.0)
        Dim udl_Moment As Double = If(mLoadUnits = "UK", 0.000001, 1 / 12)


        LoaddgvTopTen(udl_Span, udl_Moment, udl_stress)


        Me.Cursor = Cursors.Default

    End Sub


    '------------------------------------------------------------------------------------------
    Private Sub LoaddgvTopTen(ByVal cvL As Double, ByVal cvM As Double, ByVal cvP As Double)

        Dim P As cTorsionCodeCheckPointEC3

        Dim npt As Short = 0
        '0 x
        '1 Myed
        '2 Mzed
        '3 MwEd  'warping
        '4 Vyed
        '5 I/R

        dgvTop10.Rows.Clear()

        For Each P In mcolIRTopTen


            dgvTop10.Rows.Add( _
                (P.Xdistance * cvL).ToString("0"), _
                (P.Myed * cvM).ToString("0.00"), _
                (P.MzEd * cvM).ToString("0.00"), _
                (P.MwEd * cvM).ToString("0.00"), _
                (P.Vyed * cvP).ToString("0.00"), _
                (P.IRmax).ToString("0.00"))

            ' A utilisation above 1.0 fails and is shown red; exactly 1.0 still counts as a pass
            ' and is shown green.
            If P.IRmax > 1.0 Then
                dgvTop10.Rows(npt).Cells(6).Style.BackColor = Color.Red
            Else
                dgvTop10.Rows(npt).Cells(6).Style.BackColor = Color.Green
            End If

            ' npt tracks the row just added, because Rows.Add appends in the same order the
            ' collection is walked.
            npt = npt + 1

        Next

    End Sub
    '-----------------------------------------------------------------------------


    '----------------------------------------------------------------------------------------
    Private Sub DisplayCalcDetails()

        Dim CheckPoint As cTorsionCodeCheckPointEC3
        Dim s As String
        Dim FormInformation As frmInformation

        FormInformation = New frmInformation()


        FormInformation.Width = 500
        FormInformation.Height = 700
        FormInformation.Show()

        'Loop thro the collection of check points

        s = ""

        '*************************
        For Each CheckPoint In mcolCheckPoints
            s = s + CheckPoint.CalculationDetails + vbNewLine + vbNewLine
            s = s + "===============================" + vbNewLine
        Next CheckPoint
        '*************************

        FormInformation.txtInformation.Text = s

    End Sub

    ''' <summary>
    ''' Rebuilds the check points from the flexure table, validates them and runs the check; the
    ''' calc details button is enabled only when validation passes.
    ''' </summary>
    Private Sub RunCheck()
        Dim HaveErr As Boolean = False
        Dim HaveWrn As Boolean = False

        'SAVE TABLE to collection
        Call SaveCheckPointsCollection()

        DataCheck(HaveErr)
        If HaveErr = True Then
            btnViewCalcDetails.Enabled = False
            Exit Sub
        End If
        CalculateResults()
        btnViewCalcDetails.Enabled = True

    End Sub

    ''' <summary>
    ''' Runs the code check at every point in mcolCheckPoints and writes both the calculation report
    ''' and the results grid. It stops at the first class 4 section, leaving the report and grid
    ''' from the previous run in place.
    ''' </summary>
    Private Sub CalculateResults()
        Dim HaveError As Boolean = False
        Dim dcM As Double
        Dim dcV As Double
        Dim dcFL As Double

        ' UK uses E = 210000 N/mm2, and display factors convert N to kN (dcV) and Nmm to kNm
        ' (dcFL). US uses E = 29000 ksi, and dcM = dcFL = 1/12 converts inches to feet and kip.in
        ' to kip.ft.
        If mLoadUnits = "UK" Then
            mE_Young = 210000
            dcM = 1
            dcV = (1 / 1000)
            dcFL = (1 / 1000000)

        Else
            mE_Young = 29000
            dcV = 1
            dcM = (1 / 12)
            dcFL = dcM

        End If

        ' Dividing by 2.6 is E/(2(1+v)) with Poisson's ratio 0.3; for example, 210000/2.6 gives
        ' about 80769 N/mm2.
        mG_shear = mE_Young / 2.6
        ' Computes the torsional bending constant sqrt(E.Iw/(G.It)), which depends on the
        ' section's warping constant and St Venant torsion constant.
        mAtorsionConst = Math.Sqrt((mE_Young * mS.Iwarping) / (mG_shear * mS.Jtorsion))

        Dim CP As cTorsionCodeCheckPointEC3
        Dim TD As cTorsionDerivatives


        mCalcDetails = ""
        AddCalcDetails("Section = " & mS.UserDescription)
        AddCalcDetails("Units: Length mm, Moment kNm, Force kN, Stress MPa (N/mm2), " & mchrPhi & " rad, mm")
        AddCalcDetails("Fy = " & CStr(mFy) & " MPa")
        AddCalcDetails("Lcr LTB = " & CStr(mLb) & " mm")
        AddCalcDetails("Span L = " & CStr(mSpanTorsion) & " mm")

        AddCalcDetails("Torsional loading is Case " & CStr(mLoadCase))
        AddCalcDetails("T = " & txtTorque.Text & " kNm   " & mchrAlpha & ".L = " & txtAlphaL.Text & " mm")
        AddCalcDetails("")


        '*************************
        For Each CP In mcolCheckPoints

            'Get derivaties
            TD = New cTorsionDerivatives
            TD.Youngs_modulus = mE_Young
            TD.Section = mS
            TD.LengthOfBeam = mSpanTorsion
            ' Alpha is passed as the ratio of the torque position mZtorque to the span, not as a
            ' length.
            TD.Alpha = mZtorque / mSpanTorsion
            TD.Z_distance = CP.Xdistance
            TD.Torque = mTorque
            TD.LoadCase = mLoadCase

            ' P0 to P3 are the twist and its first three derivatives at this x. The code check
            ' uses them for the warping and torsion terms, and the report prints P1 to P3.
            TD.GetDerivatives()

            CP.P0 = TD.P0
            CP.P1 = TD.P1
            CP.P2 = TD.P2
            CP.P3 = TD.P3

            CP.Section = mS
            CP.Fy = mFy
            CP.Lb_LTB = mLb
            CP.C1_LTB = mC1LTB
            CP.C2_LTB = mC2LTB
            CP.Cmz = mCmz

            'Call subroutine to calculate
            CP.CalculateCodeCheck()

            ' These fields are overwritten at every point, so after the loop they hold the last
            ' point's values.
            mMbRd = CP.MbRd
            mMcr = CP.Mcr

            If CP.IsClass4 = True Then
                MsgBox("The section classification is class 4. Sections need to be class 1, 2 or 3 for use with this program", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Classification Error")
                Exit Sub
            End If

            ' x uses dcM rather than dcFL: UK lengths stay in mm while US inches become feet.
            AddCalcDetails("Point " & CP.key & ".   x = " & (CP.Xdistance * dcM).ToString("0"))
            AddCalcDetails("My.Ed = " & (CP.Myed * dcFL).ToString("0.00") & "      Mz.Ed = " & (CP.MzEd * dcFL).ToString("0.00") & "      Mw.Ed = " & (CP.MwEd * dcFL).ToString("0.00") & "     V.Ed =  " & (CP.Vyed * dcV).ToString("0.00"))
            AddCalcDetails("My.Rd = " & (CP.MyRd * dcFL).ToString("0.00") & "      Mz.Rd = " & (CP.MzRd * dcFL).ToString("0.00") & "      Mw.Rd = " & (CP.MwRd * dcFL).ToString("0.00") & "     V.Rd =  " & (CP.VRd * dcV).ToString("0.00"))
            AddCalcDetails("Plastic verification 6.2.9 using (6.41)")
            AddCalcDetails("(My.Ed/My.Rd)^2 = " & CP.IR_PI_y.ToString("0.00") & "      Mw.Ed/Mw.Rd = " & CP.IR_PI_w.ToString("0.00"))
            AddCalcDetails("Mz.Ed//Mz.Rd = " & CP.IR_PI_z.ToString("0.00") & "      " & mchrSigmaU & " IR =  " & CP.IR_PI.ToString("0.00"))
            AddCalcDetails("LTB to BS EN 1993-1-6 Appendix A")
            AddCalcDetails("Mb= " & (CP.MbRd * dcFL).ToString("0.00") & "   Mcr = " & (CP.Mcr * dcFL).ToString("0.00") & ",     Cmz = " & CStr(mCmz) & ",  kw = " & CP.kw_LTB.ToString("0.00") & " ,  kzw = " & CP.kzw_LTB.ToString("0.00") & ",  ka = " & CP.ka_LTB.ToString("0.00"))
            AddCalcDetails("My.Ed/Mb.Rd = " & CP.IR_LTB_y.ToString("0.00") & "     Cmz.Mz.Ed/Mz.Rd = " & CP.IR_LTB_z.ToString("0.00"))
            AddCalcDetails("kw kzw ka Mw.Ed/Mw.Rd = " & CP.IR_LTB_w.ToString("0.00") & "      " & mchrSigmaU & "  IR =  " & CP.IR_LTB.ToString("0.00"))

            AddCalcDetails("Shear BS EN 1993-1-1 6.2.6")
            AddCalcDetails("V.pl.Rd = " & (CP.VplRd * dcV).ToString("0.00") & "   " & mchrtau & ".St Venant = " & (CP.StVenantStress).ToString("0.00") & "   V.Rd =  " & (CP.VRd * dcV).ToString("0.00"))
            AddCalcDetails("Shear IR =  " & CP.IR_WebShear.ToString("0.00"))
            AddCalcDetails("Maximum IR =  " & CP.IRmax.ToString("0.00"))

            AddCalcDetails("Torsion")
            AddCalcDetails(" " & mchrPhi & " = " & CP.ThetaRad.ToString("0.000") & " rad = " & CP.ThetaDeg.ToString("0.0") & " deg.  ")
            AddCalcDetails(" " & mchrPhi & "' = " & CP.P1.ToString("0.00E00") & "    " & mchrPhi & "'' = " & CP.P2.ToString("0.00E00") & "    " & mchrPhi & "''' = " & CP.P3.ToString("0.00E00"))
            AddCalcDetails("=====================================================" & vbNewLine)

        Next CP
        '*************************

        txtCalcDetails.Text = mCalcDetails
        ' The display factors are passed in the order length, moment, shear to match
        ' LoaddgvResults' cvL, cvM and cvP.
        LoaddgvResults(dcM, dcFL, dcV)

    End Sub
    '-----------------------------------------------------------


    '------------------------------------------------------------------------------------------

    Private Sub LoaddgvResults(ByVal cvL As Double, ByVal cvM As Double, ByVal cvP As Double)

        Dim P As cTorsionCodeCheckPointEC3

        Dim npt As Short = 0
        '0 x
        '1 Myed
        '2 Mzed
        '3 MwEd  'warping
        '4 Vyed
        '5 I/R

        dgvResults.Rows.Clear()

        For Each P In mcolCheckPoints

            'full length of beam
            dgvResults.Rows.Add( _
                (P.Xdistance * cvL).ToString("0"), _
                (P.Myed * cvM).ToString("0.00"), _
                (P.MzEd * cvM).ToString("0.00"), _
                (P.MwEd * cvM).ToString("0.00"), _
                (P.Vyed * cvP).ToString("0.00"), _
                (P.IRmax).ToString("0.00"))


            If P.IRmax > 1.0 Then
                dgvResults.Rows(npt).Cells(6).Style.BackColor = Color.Red
            Else
                dgvResults.Rows(npt).Cells(6).Style.BackColor = Color.Green
            End If

            npt = npt + 1

        Next

    End Sub
    '------------------------------------------------------

    Private Sub Run2D()
        '*********************************************
        'Do a 2D analysis for more than 3 torsion loads
        'or if torque varies alot ...
        '*********************************************

        Dim strError As String
        Dim strText As String
        Dim udl_Span As Double
        Dim FormAnalysisTorsion As frmBeamAnalysisTorsion

        DisplayListError(lstErrors, "CLEAR")

        If mLoadCase = 0 Then
            strError = "No torsion loadcase selected"
            DisplayListError(lstErrors, strError)
        End If

        If mSpanTorsion = 0.0 Then
            strError = "Span is zero length"
            DisplayListError(lstErrors, strError)
        End If

        ' strError is only assigned when a check fails, so a zero length means both checks passed.
        If Len(strError) = 0 Then

            If mLoadUnits = "UK" Then
                ' This overwrites mE_Young with a value in analysis-form units; CalculateResults
                ' resets it before any code check uses it.
                mE_Young = 200 ' units in kN.m
                udl_Span = 1 / 1000     ' units in m
                strText = "  m"
            Else
                mE_Young = 201.38888888888889 ' kip/ft2
                udl_Span = (1 / 12)     ' units in ft
                strText = "  ft"
            End If

            ' My.Forms returns the default instance, so repeated runs reuse one analysis form;
            ' clearing the local reference below does not close it.
            FormAnalysisTorsion = My.Forms.frmBeamAnalysisTorsion

            FormAnalysisTorsion.Show()

            FormAnalysisTorsion.Units = mLoadUnits

            FormAnalysisTorsion.Section = mS
            FormAnalysisTorsion.YoungsModulus = mE_Young

            ' The span is held in mm or inches; for example, 6000 mm times 1/1000 shows as 6 m.
            FormAnalysisTorsion.txt_span.Text = CStr(mSpanTorsion * udl_Span)
            FormAnalysisTorsion.lblSpan.Text = "Span = " & CStr(mSpanTorsion * udl_Span) & strText

            FormAnalysisTorsion = Nothing

        Else


        End If

    End Sub

    ''' <summary>
    ''' Reads every completed row of dgvFlexPoints into new check points, converting display units
    ''' to internal ones. For example, a UK moment of 2.5 kNm is stored as 2,500,000 Nmm and 40 kN
    ''' of shear as 40,000 N.
    ''' </summary>
    Private Sub SaveCheckPointsCollection()

        Dim npts As Short
        Dim CP As cTorsionCodeCheckPointEC3
        Dim udl_Length As Double
        Dim udl_Stress As Double
        Dim udl_Moment As Double


        If mLoadUnits = "UK" Then
            udl_Length = 1
            udl_Stress = 1000   'meters to mm, kN/m -> N/mm
            udl_Moment = 1000 ^ 2   'MyEd
        Else
            ' US input is in feet and kip.ft, so both length and moment are multiplied by 12;
            ' shear in kips is stored unchanged.
            udl_Length = 12     ' ft to inches
            udl_Stress = 1
            udl_Moment = udl_Length
        End If


        mcolCheckPoints = New Collection

        npts = 0
        '*************************
        For Each dgvRow As DataGridViewRow In dgvFlexPoints.Rows
            If dgvRow.IsNewRow = False Then
                CP = New cTorsionCodeCheckPointEC3
                ' Val returns 0 for a blank or non-numeric cell, so incomplete rows become zero
                ' values instead of errors.
                CP.Xdistance = Val(DGV_GetCellContents(dgvFlexPoints, npts, 0)) * udl_Length
                CP.Myed = Val(DGV_GetCellContents(dgvFlexPoints, npts, 1)) * udl_Moment
                CP.Vyed = Val(DGV_GetCellContents(dgvFlexPoints, npts, 2)) * udl_Stress  'laterial shear load at x
                CP.key = npts + 1
                ' The key is the row number as text, so two rows with the same x are both checked.
                mcolCheckPoints.Add(CP, CStr(CP.key))
            End If
            ' npts advances for every row, including the new-row placeholder, so it always matches
            ' the grid row index passed to DGV_GetCellContents.
            npts = npts + 1

        Next
        '*************************

    End Sub

    ''' <summary>
    ''' Reports input errors and warnings in the two list boxes. HaveError is only ever set True
    ''' here, so the caller must pass False in, and warnings never block the check.
    ''' </summary>
    Private Sub DataCheck(ByRef HaveError As Boolean)
        Dim strError As String = ""
        Dim strWarning As String = ""

        'This would check for valid data send back to calling sub

        lbl_lstErrors.Visible = False
        lbl_LstWarnings.Visible = False

        'Clear listbox
        DisplayListError(lstErrors, "CLEAR")
        DisplayListWarning(lstWarnings, "CLEAR")


        If mSpanTorsion <= 0.0 Then
            strError = "Span L is zero"
            HaveError = True
            DisplayListError(lstErrors, strError)
        End If

        If mLoadCase = 0 Then
            strError = "No load case selected"
            HaveError = True
            DisplayListError(lstErrors, strError)
        End If


        If mLb = 0.0 Then
            strWarning = "Lb is zero"
            DisplayListWarning(lstWarnings, strWarning)
        End If

        ' The empty-table warning applies only when check points come from the flexure table.
        If mUseCheckPointsTable Then
            If mcolCheckPoints.Count = 0 Then
                strWarning = "No flexure moments or shears applied"
                DisplayListWarning(lstWarnings, strWarning)
            End If
        End If

        If mLoadUnits = "US" Then
            ' US yield stress is accepted only if above 15 and at most 150 (ksi); for UK the range
            ' is above 65 and at most 1000 MPa.
            If mFy <= 15.0F Or mFy > 150.0F Then
                DisplayListError(lstErrors, "Fy is < 10   or > 150")
                HaveError = True
            Else
                ' valid value ...
            End If
        Else
            If mFy <= 65.0F Or mFy > 1000.0F Then
                DisplayListError(lstErrors, "Fy is < 65  or > 1000")
                HaveError = True
            Else
                ' valid value ...
            End If
        End If


        '*******************************************
        'Now for some toggling of lstError and lstwarning Visible

        If HaveError Then
            lbl_lstErrors.Visible = True
        End If

        ' strWarning keeps the last warning raised, so any warning makes the label visible.
        If strWarning.Length > 0 Then
            lbl_LstWarnings.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Shows the outline image matching mS.Shape and fills the section property labels. Ixx and Iyy
    ''' appear as Iy and Iz, and the Z and S moduli go in the Wel and Wpl columns.
    ''' </summary>
    Private Sub DisplaySectionData()

        Dim s As String

        If mLoadingForm = True Then Exit Sub

        Dim udl_form As String = "00.00E+00"

        ' All four outline images are hidden first, so a shape code that matches none of the cases
        ' shows no outline.
        imgShape_0.Visible = False
        imgShape_1.Visible = False
        imgShape_2.Visible = False
        imgShape_3.Visible = False

        Select Case mS.Shape

            Case Is = "I" ' rolled i/h
                imgShape_0.Visible = True
            Case Is = "["
                imgShape_1.Visible = True
            Case Is = "[]"
                imgShape_2.Visible = True
            Case Is = "O" ' rhs
                imgShape_3.Visible = True

        End Select


        lbl_sec_data_0.Text = "Moduli         y-y                  z-z"
        lbl_sec_data_16.Text = "Wel"
        lbl_sec_data_17.Text = "Wpl"

        ' Check if 'O' - use t and D
        If mS.Shape = "O" Then

            ' Hollow sections show only depth, thickness and D/t, using tweb as the wall
            ' thickness.
            s = "D = " & CStr(mS.Depth)
            Lbl_sec_data_1.Text = s

            s = "t = " & CStr(mS.tweb)
            Lbl_sec_data_2.Text = s

            s = "D / t  = " & Format$((mS.Depth / mS.tweb), "##.#")
            Lbl_sec_data_3.Text = s

        Else
            'H; TF; BF; tw
            s = "D = " & CStr(mS.Depth)
            Lbl_sec_data_1.Text = s

            s = "B = " & CStr(mS.Bflange)
            Lbl_sec_data_2.Text = s

            s = "T = " & CStr(mS.Tflange)
            Lbl_sec_data_3.Text = s

            s = "tw = " & CStr(mS.tweb)
            Lbl_sec_data_4.Text = s

        End If

        ' A; Ixx; Iyy
        s = "Area = " & Format$(mS.Area, udl_form)
        lbl_sec_data_5.Text = s

        s = "Iy = " & Format$(mS.Ixx, udl_form)
        lbl_sec_data_6.Text = s

        s = "Iz = " & Format$(mS.Iyy, udl_form)
        lbl_sec_data_7.Text = s

        If mS.Shape = "I" Or mS.Shape = "[" Then
            s = "It = " & Format$(mS.Jtorsion, udl_form)
            lbl_sec_data_8.Text = s

            s = "Iw = " & Format$(mS.Iwarping, udl_form)
            lbl_sec_data_9.Text = s
        Else
            s = "ry = " & Format$(mS.rxx, "####.## ")
            lbl_sec_data_8.Text = s

            s = "rz = " & Format$(mS.ryy, "####.## ")
            lbl_sec_data_9.Text = s
        End If

        ' weight per m of section
        s = "section weight = " & Format$((mS.Area * 7850) / (1000 * 1000), "######.0") & " kg/m"
        lbl_sec_data_13.Text = s

        'Zpl
        s = Format$(mS.Zxx, udl_form)
        Lbl_sec_data_11.Text = s

        s = Format$(mS.Zyy, udl_form)
        lbl_sec_data_12.Text = s

        'Sx
        s = Format$(mS.Sxx, udl_form)
        lbl_sec_data_14.Text = s
        'Sy
        s = Format$(mS.Syy, udl_form)
        lbl_sec_data_15.Text = s

    End Sub

    ''' <summary>
    ''' Returns a format string rather than formatted text, chosen from the size of the value's
    ''' magnitude. In UK units, 50 gives "#,0.0", 5000 gives "#,0" and 20000 gives "00.00E+00".
    ''' </summary>
    Private Function fncFormat(ByVal prop As Double) As String
        'Set to correct number of dp depending on units selected and magnitude of value

        Dim dblProp As Double

        ' The absolute value lets negative values get the same precision as positive ones.
        dblProp = Math.Abs(prop)
        If mLoadUnits = "UK" Then
            If dblProp <= 100 Then
                fncFormat = "#,0.0"
            ElseIf dblProp < 10000 Then
                fncFormat = "#,0"
            Else
                fncFormat = "00.00E+00"
            End If
        Else    ' US
            If dblProp <= 2 Then
                fncFormat = "0.000"
            ElseIf dblProp <= 10 Then
                fncFormat = "0.00"
            ElseIf dblProp <= 100 Then
                fncFormat = "0.00"
            ElseIf dblProp <= 10000 Then
                fncFormat = "0.0"
            Else
                fncFormat = "00.00E+00"
            End If
        End If

    End Function      'fncFormat

    ''' <summary>
    ''' Writes the current inputs to a text file, one value per line, in a fixed order that reading
    ''' the file back depends on. It then adds the file to the recent list and shows its name in the
    ''' title.
    ''' </summary>
    Private Sub FileSave(ByVal fname As String)
        Dim fileindex As Short
        Dim header As String

        Dim dcM As Double
        Dim dcV As Double
        Dim dcFL As Double

        fileindex = FreeFile()
        FileOpen(fileindex, fname, OpenMode.Output, , )

        If mLoadUnits = "UK" Then
            dcM = 1
            dcV = (1 / 1000)
            dcFL = (1 / 1000000)

        Else
            dcV = 1
            dcM = (1 / 12)
            dcFL = dcM

        End If

        ' The header marks with "***" whether the steel grade's Fy was entered by the user.
        If mIsUserFy Then
            header = "BS 1993 torsion *** v1"
        Else
            header = "BS 1993 torsion v1"
        End If

        PrintLine(fileindex, header)      'Print header to identify file type and version
        PrintLine(fileindex, Me.cboSectionFile.Text)       'BS4.dbs etc

        With mS

            PrintLine(fileindex, .UserDescription) 'User section identifier 457x191x9Nat
            PrintLine(fileindex, .ID)              'Database section ID '457x191/98'
        End With

        PrintLine(fileindex, Me.lstSteelGrade.SelectedIndex)
        PrintLine(fileindex, mC1LTB)
        PrintLine(fileindex, mC2LTB)
        PrintLine(fileindex, mLb)
        PrintLine(fileindex, mCmz)


        'Save common properties
        PrintLine(fileindex, mLoadCase)   'combo selectedIndex
        PrintLine(fileindex, Val(Me.txtTorque.Text))
        PrintLine(fileindex, Val(Me.txtAlphaL.Text))
        PrintLine(fileindex, Val(Me.txtSpan.Text))


        Dim npt As Short = 0
        ' Each completed table row writes exactly three lines, as the raw cell values in display
        ' units. The row count is therefore implied by the number of lines after the fixed fields.
        For Each dgvRow As DataGridViewRow In dgvFlexPoints.Rows
            If dgvRow.IsNewRow = False Then
                PrintLine(fileindex, dgvFlexPoints.Rows(npt).Cells(0).Value)
                PrintLine(fileindex, dgvFlexPoints.Rows(npt).Cells(1).Value)
                PrintLine(fileindex, dgvFlexPoints.Rows(npt).Cells(2).Value)
            End If
            npt = npt + 1
        Next


        FileClose(fileindex)
        m_MruList.Add(fname)
        Me.Text = mTitle + "   File: " + Path.GetFileName(fname)

    End Sub
    '-----------------------------------------------------------------------------

    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        ' Open this file.
        FileRead(file_name)
    End Sub

End Class
