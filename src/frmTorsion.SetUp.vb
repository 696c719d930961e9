' Builds and drives the torsion check form: it prints the section, buckling and check-point
' results onto a page, and it handles loading, section and grade selection, text-box input,
' printing and menu events. PrintSectionData works on the member fields that the other handlers
' fill: mS, mFy, mGrade, mLoadUnits, the buckling values and the check-point collections. Form
' load sets default factors and units, loads the grade list and section files, and restores the
' last data file. It then selects the first section, so the section handler can load mS before the
' grade's Fy is read. The checked-point table printed later depends on mUseCheckPointsTable, which
' btnRunCheck sets before running the check.
Imports System.Drawing.Printing
Imports System.Math
Partial Public Class frmTorsion
    Inherits System.Windows.Forms.Form

#Region "Printing"

    ''' <summary>
    ''' Draws the section data, effective length, lateral torsional buckling values, torsion
    ''' formulas and a table of check results onto one printed page. y is passed ByRef and is
    ''' advanced one font height per printed line, so the caller can keep drawing below where this
    ''' method stops.
    ''' </summary>
    Private Sub PrintSectionData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, _
                            ByRef y As Single)

        ' The page width inside the margins is split into ten equal columns, and each x position
        ' is the left margin plus a whole number of columns. For example, a width of 650 and X =
        ' 100 give oneColWidth 65, so xd = 165, xtw = 360 and xtf2 = 490. Assigning Width/10 to an
        ' Integer rounds it, so a width of 655 gives 66.
        Dim oneColWidth As Integer = e.MarginBounds.Width / 10
        Dim xmargin As Integer = e.MarginBounds.X

        Dim xd As Single = xmargin + oneColWidth
        Dim xb As Single = xmargin + 2 * oneColWidth
        Dim xtf As Single = xmargin + 3 * oneColWidth
        Dim xtw As Single = xmargin + 4 * oneColWidth
        Dim xtf1 As Single = xmargin + 5 * oneColWidth
        Dim xtf2 As Single = xmargin + 6 * oneColWidth
        Dim xr1 As Single = xmargin + 7 * oneColWidth
        Dim xr2 As Single = xmargin + 8 * oneColWidth
        Dim xy As Single = xmargin + 9 * oneColWidth


        Dim onethirdColWidth As Integer = e.MarginBounds.Width / 7
        Dim xxmargin As Integer = e.MarginBounds.X

        ' The results table positions also step by oneColWidth from the same margin. Its columns
        ' therefore line up with the grid above, for example xKy falls at the same x as xtw.
        Dim xLb As Single = xxmargin + oneColWidth
        Dim xLcry As Single = xxmargin + 2 * oneColWidth
        Dim xLcrz As Single = xxmargin + 3 * oneColWidth
        Dim xKy As Single = xxmargin + 4 * oneColWidth
        Dim xKz As Single = xxmargin + 5 * oneColWidth
        Dim xKw As Single = xxmargin + 6 * oneColWidth
        Dim xgamma As Single = xxmargin + 7 * oneColWidth
        Dim xmu As Single = xxmargin + 8 * oneColWidth


        ' Both fonts are created on each call and disposed at the end. plotHeight is the line
        ' spacing on this page's Graphics, and every row below moves y by it.
        Dim bmpFont As New Font("Courier New", 10, FontStyle.Regular)
        Dim bmpFontBold As New Font("Courier New", 10, FontStyle.Bold)
        Dim plotHeight As Single = bmpFont.GetHeight(e.Graphics)


        Dim my_measure As SizeF = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim strUnit3 As String
        Dim strunit1 As String
        Dim strunit2 As String
        Dim strunit4 As String
        Dim strunit6 As String
        Dim strStress As String
        Dim convToKNm As Single
        Dim convtoKN As Single
        Dim convToM As Single
        Dim num_decs2 As String

        ' The unit labels and output scale factors are chosen once here. With "UK", moments are
        ' multiplied by 0.000001 and shears by 0.001, and lengths are left unscaled. With any
        ' other value, moments and lengths are multiplied by 0.083333333 (about 1/12), so 120
        ' prints as 10.00, and shears are left as they are.
        If mLoadUnits = "UK" Then
            strUnit3 = "mm"
            strunit1 = " mm2"
            strunit2 = " mm3"
            strunit4 = " mm4"
            strunit6 = " mm6"
            strStress = " MPa"
            convToKNm = 0.000001
            convtoKN = 1
            convToM = 0.001
        Else
            strUnit3 = "in"
            strunit1 = " in2"
            strunit2 = " in3"
            strunit4 = " in4"
            strunit6 = " in6"
            strStress = " ksi"
            convToKNm = 0.083333333
            convtoKN = 0.083333333
            convToM = 1
        End If


        ' Two blank lines are left before the section heading. The grade is printed only when Fy
        ' comes from a listed grade, and a user-typed Fy is printed on its own.
        y = y + 2 * plotHeight
        e.Graphics.DrawString("Section", bmpFontBold, Brushes.Black, xmargin, y)
        Dim strout As String = mS.UserDescription & "  "
        e.Graphics.DrawString(strout, bmpFont, Brushes.Black, xd, y)
        If mIsUserFy Then
            e.Graphics.DrawString("Fy =" + Format(mFy, "0.0") + strStress, bmpFont, _
                                       Brushes.Black, xtw, y)
        Else
            e.Graphics.DrawString("Grade : " + mGrade, bmpFont, Brushes.Black, xtw, y)
            e.Graphics.DrawString("Fy =" + Format(mFy, "0.0") + strStress, bmpFont, _
                                       Brushes.Black, xtf2, y)
        End If
        y = y + plotHeight

        Dim strout1 As String
        Dim strout2 As String

        If mS.Shape = "O" Then
            e.Graphics.DrawString("Dia  = " + Format(mS.Depth, "0.0"), bmpFont, Brushes.Black, xmargin, y)
            e.Graphics.DrawString("t.wall = " + mS.tweb.ToString("0.00"), bmpFont, Brushes.Black, xtw, y)
            e.Graphics.DrawString("D/t = " + Format(mS.Depth / mS.tweb, "####.#"), bmpFont, Brushes.Black, xr1, y)

            y = y + plotHeight
            e.Graphics.DrawString("Area = " + Format(mS.Area, "###,###.0 ") + strunit1, _
                                  bmpFont, Brushes.Black, xmargin, y)
            e.Graphics.DrawString(num_decs2, bmpFont, Brushes.Black, xtw, y)
            y = y + plotHeight
            e.Graphics.DrawString("Elastic Mod = " + Format(mS.Zxx, "###,###,###"), _
                                    bmpFont, Brushes.Black, xmargin, y)
            e.Graphics.DrawString("Plastic Mod = " + Format(mS.Sxx, "###,###,###") + strunit2, _
                                   bmpFont, Brushes.Black, xtw, y)
            y = y + plotHeight
            e.Graphics.DrawString("C torsion = " + Format(mS.C_AISCtorsion, "###,###,###.0") + strunit2, _
                                  bmpFont, Brushes.Black, xmargin, y)
            y = y + plotHeight
        Else

            If mS.IsSingleSymmetricI Then
                e.Graphics.DrawString("D = " + Format(mS.Depth, "0.0"), bmpFont, Brushes.Black, xmargin, y)
                e.Graphics.DrawString("tw = " + Format(mS.tweb, "0.0"), bmpFont, Brushes.Black, xb, y)

                e.Graphics.DrawString("Bf top = " + Format(mS.Bflange1, "0.0"), bmpFont, Brushes.Black, xtw, y)
                e.Graphics.DrawString("Tf top = " + Format(mS.Tflange1, "0.0"), bmpFont, Brushes.Black, xtf2, y)
                y = y + plotHeight
                If mS.CompressionFlangeIs = 1 Then
                    e.Graphics.DrawString("flex compression flange is top", bmpFont, Brushes.Black, xmargin, y)
                Else
                    e.Graphics.DrawString("flex compression flange is bottom", bmpFont, Brushes.Black, xmargin, y)
                End If
                e.Graphics.DrawString("Bf bot = " + Format(mS.Bflange2, "0.0"), bmpFont, Brushes.Black, xtw, y)
                e.Graphics.DrawString("Tf bot = " + Format(mS.Tflange2, "0.0"), bmpFont, Brushes.Black, xtf2, y)
                y = y + plotHeight
            Else
                e.Graphics.DrawString("D = " + Format(mS.Depth, "0.0"), bmpFont, Brushes.Black, xmargin, y)
                e.Graphics.DrawString("Bf = " + Format(mS.Bflange, "0.0"), bmpFont, Brushes.Black, xb, y)
                e.Graphics.DrawString("Tf = " + Format(mS.Tflange, "0.0"), bmpFont, Brushes.Black, xtw, y)
                e.Graphics.DrawString("tw = " + Format(mS.tweb, "0.0"), bmpFont, Brushes.Black, xtf2, y)
                y = y + plotHeight
                If mS.Shape = "[]" Then

                End If
            End If
            ' fncFormat picks a format string from the size of each value, so large and small
            ' properties both print readably. After each pair of properties, y moves down one
            ' line.
            e.Graphics.DrawString("Area = " + Format(mS.Area, fncFormat(mS.Area)) + strunit1, _
                                   bmpFont, Brushes.Black, xmargin, y)
            y = y + plotHeight
            e.Graphics.DrawString("Iy = " + Format(mS.Imajor, fncFormat(mS.Imajor)) + strunit4, _
                                    bmpFont, Brushes.Black, xmargin, y)
            e.Graphics.DrawString("Iz = " + Format(mS.Iminor, "scientific") + strunit4, _
                                   bmpFont, Brushes.Black, xtw, y)
            y = y + plotHeight
            e.Graphics.DrawString("Plastic Mod y-y = " + Format(mS.Wply, "###,###,###") + strunit2, _
                                   bmpFont, Brushes.Black, xmargin, y)
            e.Graphics.DrawString("Plastic mod z-z = " + Format(mS.Wplz, "##,###,###") + strunit2, _
                                   bmpFont, Brushes.Black, xtw, y)
            y = y + plotHeight
            e.Graphics.DrawString("It = " + Format(mS.Jtorsion, fncFormat(mS.Jtorsion)) + strunit4, _
                                    bmpFont, Brushes.Black, xmargin, y)
            e.Graphics.DrawString("Iw = " + Format(mS.Iwarping, fncFormat(mS.Iwarping)) + strunit6, _
                                   bmpFont, Brushes.Black, xtw, y)
            y = y + plotHeight

        End If

        y = y + plotHeight
        e.Graphics.DrawString("Effective lengths ", bmpFontBold, Brushes.Black, xmargin, y)

        y = y + plotHeight
        ' The lateral torsional buckling length is mLb scaled by convtoKN, which is 1 for UK units
        ' and about 1/12 otherwise.
        e.Graphics.DrawString("Lcr.LTB = " + (mLb * convtoKN).ToString("0.00"), bmpFont, Brushes.Black, xmargin, y)

        y = y + 2 * plotHeight
        e.Graphics.DrawString("Lateral torsional buckling", bmpFontBold, Brushes.Black, xmargin, y)
        y = y + plotHeight
        ' C1 prints to two decimals, while C2 prints through CStr with no fixed number of
        ' decimals. Mb.Rd and Mcr share the moment factor used for the table.
        e.Graphics.DrawString("C1 = " + mC1LTB.ToString("0.00") + "   C2 = " + CStr(mC2LTB), _
        bmpFont, Brushes.Black, xmargin, y)
        e.Graphics.DrawString("Mb.Rd = " + (mMbRd * convToKNm).ToString("0.00"), _
        bmpFont, Brushes.Black, xtw, y)
        e.Graphics.DrawString("Mcr = " + (mMcr * convToKNm).ToString("0.00"), _
        bmpFont, Brushes.Black, xtf2, y)
        y = y + plotHeight
        ' Prints the torsion bending constant a, computed elsewhere as mAtorsionConst, in the
        ' length unit chosen above.
        e.Graphics.DrawString("a (torsion bending constant) = (E.Iw/G.It)^0.5 = " + _
                              Format(mAtorsionConst, "###0.0 ") + strUnit3, _
                              bmpFont, Brushes.Black, xmargin, y)

        y = y + 2 * plotHeight
        ' These lines explain on the printout how the minor-axis and warping moments in the table
        ' come from the twist angle and its second derivative.
        strout = "Values of Mz.Ed and Mw.Ed at point x along the beam " + vbNewLine + _
              "are derived from the torsion derivatives."
        strout1 = "are derived from the torsion derivatives."
        strout2 = "Mz.Ed(x) = " + mchrPhi + "(x)(rad) * My.Ed(x)"
        Dim strout3 As String = "Mw.Ed(x) = E.Iflange." + mchrPhi + "''(x).(h-tf)/2    where Iflange approx = Iz/2 "
        e.Graphics.DrawString(strout, bmpFont, Brushes.Black, xmargin, y)
        y = y + plotHeight
        e.Graphics.DrawString(strout1, bmpFont, Brushes.Black, xmargin, y)
        y = y + plotHeight
        e.Graphics.DrawString(strout2, bmpFont, Brushes.Black, xmargin, y)
        y = y + plotHeight
        e.Graphics.DrawString(strout3, bmpFont, Brushes.Black, xmargin, y)

        y = y + 2 * plotHeight
        ' The table source follows mUseCheckPointsTable. When it is True, every point in
        ' mcolCheckPoints is printed. When it is False, the points in mcolIRTopTen, the highest
        ' ratios from the 2D analysis, are printed.
        If mUseCheckPointsTable Then
            e.Graphics.DrawString("Code check results at significant points on the beam.", bmpFont, Brushes.Black, xmargin, y)
        Else
            e.Graphics.DrawString("Code check results from 2D analysis. The highest 10 IRs", bmpFont, Brushes.Black, xmargin, y)
        End If

        y = y + plotHeight
        ' Header row of the table. The angle column sits at xKw, the ratio at xgamma and the FAIL
        ' flag at xmu.
        e.Graphics.DrawString("  X", bmpFont, Brushes.Black, xxmargin, y)
        e.Graphics.DrawString("My.Ed", bmpFont, Brushes.Black, xLb, y)
        e.Graphics.DrawString("Mz.Ed", bmpFont, Brushes.Black, xLcry, y)
        e.Graphics.DrawString("Mw.Ed", bmpFont, Brushes.Black, xLcrz, y)
        e.Graphics.DrawString("V.Ed", bmpFont, Brushes.Black, xKy, y)
        e.Graphics.DrawString(mchrPhi + " deg", bmpFont, Brushes.Black, xKw, y)
        e.Graphics.DrawString("IRmax", bmpFont, Brushes.Black, xgamma, y)
        y = y + plotHeight

        If mUseCheckPointsTable Then
            Try
                ' One row is printed per check point. FAIL is added only when IRmax is strictly
                ' above 1, so 1.00 passes and 1.05 fails.
                For Each chk As cTorsionCodeCheckPointEC3 In mcolCheckPoints
                    e.Graphics.DrawString((chk.Xdistance * convtoKN).ToString("0.0"), bmpFont, Brushes.Black, xxmargin, y)
                    e.Graphics.DrawString((chk.Myed * convToKNm).ToString("0.00"), bmpFont, Brushes.Black, xLb, y)
                    e.Graphics.DrawString((chk.MzEd * convToKNm).ToString("0.00"), bmpFont, Brushes.Black, xLcry, y)
                    e.Graphics.DrawString((chk.MwEd * convToKNm).ToString("0.00"), bmpFont, Brushes.Black, xLcrz, y)
                    ' Shear is scaled by convToM, which is 0.001 for UK units and 1 otherwise.
                    e.Graphics.DrawString((chk.Vyed * convToM).ToString("0.00"), bmpFont, Brushes.Black, xKy, y)
                    e.Graphics.DrawString(chk.ThetaDeg.ToString("0.0"), bmpFont, Brushes.Black, xKw, y)
                    e.Graphics.DrawString(chk.IRmax.ToString("0.00"), bmpFont, Brushes.Black, xgamma, y)
                    If chk.IRmax > 1 Then e.Graphics.DrawString("FAIL", bmpFont, Brushes.Black, xmu, y)
                    y = y + plotHeight
                Next chk
            Catch ex As Exception

            End Try
        Else
            Try
                ' Same row layout as the check-point loop. If an exception occurs part way
                ' through, the loop stops, and the rows already drawn stay on the page with y
                ' below them.
                For Each chk As cTorsionCodeCheckPointEC3 In mcolIRTopTen
                    e.Graphics.DrawString((chk.Xdistance * convtoKN).ToString("0.0"), bmpFont, Brushes.Black, xxmargin, y)
                    e.Graphics.DrawString((chk.Myed * convToKNm).ToString("0.00"), bmpFont, Brushes.Black, xLb, y)
                    e.Graphics.DrawString((chk.MzEd * convToKNm).ToString("0.00"), bmpFont, Brushes.Black, xLcry, y)
                    e.Graphics.DrawString((chk.MwEd * convToKNm).ToString("0.00"), bmpFont, Brushes.Black, xLcrz, y)
                    e.Graphics.DrawString((chk.Vyed * convToM).ToString("0.00"), bmpFont, Brushes.Black, xKy, y)
                    e.Graphics.DrawString(chk.ThetaDeg.ToString("0.0"), bmpFont, Brushes.Black, xKw, y)
                    e.Graphics.DrawString(chk.IRmax.ToString("0.00"), bmpFont, Brushes.Black, xgamma, y)
                    If chk.IRmax > 1 Then e.Graphics.DrawString("FAIL", bmpFont, Brushes.Black, xmu, y)
                    y = y + plotHeight
                Next chk
            Catch ex As Exception

            End Try
        End If

        ' The two fonts made at the start of this method are released here.
        bmpFont.Dispose()
        bmpFontBold.Dispose()

    End Sub

#End Region


#Region "Form events"
    ''' <summary>
    ''' Sets the defaults before any user input. It then fills the grade list and section file
    ''' combo, restores the saved data file, selects the first section, reads Fy, and sets up the
    ''' load case list, the result grids and the unit labels.
    ''' </summary>
    Private Sub frmTorsion_Load(ByVal sender As Object, _
                           ByVal e As System.EventArgs) _
                                Handles MyBase.Load
        ' Happens when the form is loaded

        Dim dum1 As Short
        Dim blnOK As Boolean
        Dim str_data_file_name As String = ""


        'Set flag so that events on the form do not fire whilst initialising.
        'Normal practice is to exit Sub immediately if mLoadingForm = True

        mLoadingForm = True

        blnOK = True

        blnOK = False

        ' These application details are passed to the About box by mnuHelpAbout_Click.
        mAppName = My.Application.Info.ProductName
        ' The version is joined as Major.Minor.Build.Revision, for example 2.1.0.5.
        mAppVersion = My.Application.Info.Version.Major & "." & _
                      My.Application.Info.Version.Minor & "." & _
                      My.Application.Info.Version.Build & "." & _
                      My.Application.Info.Version.Revision
        mAppVersionDate = My.Application.Info.Description
        mAppHomeDirectory = My.Application.Info.DirectoryPath
        mAppHelpFileName = My.Application.Info.DirectoryPath & "\Aisc360.chm"

        mTitle = "Torsion: BS 1993 and SCI P385"
        Me.Text = mTitle

        '''Set up MRU for files

        m_MruList = New cMruList("BS1993Torsion", "frmMainMRU", mnuFileM, 5)

        'Default data
        lblChannelSections.Text = "Channel section " + mchrLambda + ".bar.LT"
        ' Default moment and buckling factors. C1, C2, kc and Cmz are echoed to their text boxes
        ' with two decimals.
        mCmLT = 1.0
        mCmy = 0.9
        mCmz = 0.9
        mC1LTB = 1.132
        mC2LTB = 0.45
        mkcLTB = 1.0
        mkLTB = 1.0
        mRolled = True
        mWelded = False
        txtInput_11.Text = Format(mC1LTB, "0.00")
        txtInput_12.Text = Format(mC2LTB, "0.00")
        txtInput_13.Text = Format(mkcLTB, "0.00")
        txtInput_Cmz.Text = Format(mCmz, "0.00")

        ' Loads and lengths start at zero until the user enters values.
        mNed = 0.0
        mMyed = 0.0
        mMzed = 0.0
        mVed = 0.0
        mLb = 0.0

        mLcolMajor = 0.0
        mLcolMinor = 0.0

        'EC3 version specific code
        mGrade = "S 275"
        ' "UK" makes PrintSectionData use millimetre labels and its UK scale factors.
        mLoadUnits = "UK"
        mSteelThicknesscode = "EN"

        'Fill the Steel Yield dropdown list with EN values
        Dim oSY As New cSteelYield()
        oSY.LoadListBoxEN10025(lstSteelGrade)

        ' Val reads the saved text, and a negative result is clamped to 0.
        dum1 = Val(GetSetting("BS1993Torsion", "SteelCode", "idx", "0"))
        If dum1 < 0 Then dum1 = 0

        ' The loading flag is cleared before the grade and section selections below, so code that
        ' checks mLoadingForm does not skip them.
        mLoadingForm = False

        ' An empty grade list makes SelectedIndex = 0 throw, and that exception is ignored here.
        Try
            lstSteelGrade.SelectedIndex = 0
        Catch ex As Exception

        End Try

        ' The data file name saved in the registry is restored, defaulting to "British". The
        ' stored value "Your data file" is also replaced by "British".
        LoadSectionFiles(Me.cboSectionFile)
        str_data_file_name = GetSetting("BS1993Torsion", "Sectionfile", "datafile", "British")

        If str_data_file_name = "Your data file" Then
            str_data_file_name = "British"
        End If

        Me.cboSectionFile.Text = str_data_file_name
        ' If this changes the selection, cboSections_SelectedIndexChanged loads mS, reads Fy and
        ' shows the section data.
        Me.cboSections.SelectedIndex = 0

        ' The grade is taken from the list's current text before GetFy, so Fy matches the grade
        ' label shown.
        mGrade = lstSteelGrade.Text
        GetFy()

        lblGrade.Text = mGrade

        SetUp_lsvLoadCases()

        ' Both result grids share one column layout. Their column 0 headers are set further below,
        ' after this setup.
        SetUp_dgv_output(dgvResults)
        SetUp_dgv_output(dgvTop10)


        'Labels


        lbl_Fy_set.Text = "Specify Fy yourself   (MPa)"


        lblLb_LTB.Text = "Effective lengths  (mm)"
        lblAlphaL.Text = mchrAlpha & ".L" & "  mm"
        lbl_L.Text = "L" & "  mm"
        lblTorque.Text = "T" & "  kNm"

        ' The headers state the input units: x in mm, moment in kNm and shear in kN.
        dgvFlexPoints.Columns(0).HeaderText = "x" & "   mm"
        dgvFlexPoints.Columns(1).HeaderText = "My.Ed  kNm"
        dgvFlexPoints.Columns(2).HeaderText = "V.Ed   kN"
        dgvResults.Columns(0).HeaderText = "x mm"
        dgvTop10.Columns(0).HeaderText = "x mm"


    End Sub

    ''' <summary>
    ''' Saves the chosen section data file name under the same key that form load reads back.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, _
                                    ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs)

        ' Happens when the form is closed

        SaveSetting("BS1993Torsion", "Sectionfile", "datafile", Me.cboSectionFile.Text)

    End Sub

#End Region
#Region "Properties Menu"
    ''' <summary>
    ''' Shows the property text for the current section in the shared frmCodeData form, reusing it
    ''' and bringing it to the front.
    ''' </summary>
    Private Sub cmdDisplaySectProps_Click(ByVal eventSender As System.Object, _
                           ByVal eventArgs As System.EventArgs)


        With frmCodeData
            .txtData.Text = ReturnSectionProperties(mS)
            .Text = "Section properties"
            .Show()
            .BringToFront()
        End With

    End Sub
    Private Sub cmdViewSection_Click(ByVal eventSender As System.Object, _
                          ByVal eventArgs As System.EventArgs)

        ' A new plot form is created on each click, so several sections can be open at once.
        Dim FormPlot As New frmPlotSection

        With FormPlot
            .SectionObject = mS
            .Text = mS.UserDescription
            .Show()
            .BringToFront()
        End With

    End Sub
#End Region


#Region "Setting up the application"

    ''' <summary>
    ''' Expects a grid with at least seven columns. Column 0 keeps whatever header the caller sets,
    ''' and column 6 has an empty header and a narrow width.
    ''' </summary>
    Private Sub SetUp_dgv_output(ByRef dgv As DataGridView)

        With dgv
            .AllowUserToResizeColumns = True
            .RowHeadersVisible = False
            .Columns(1).HeaderText = "My.Ed"
            .Columns(2).HeaderText = "Mz.Ed"
            .Columns(3).HeaderText = "Mw.Ed"
            .Columns(4).HeaderText = "V.Ed"
            .Columns(5).HeaderText = "IR max"
            .Columns(6).HeaderText = ""

            .Columns(0).Width = 40

            .Columns(1).Width = 75
            .Columns(2).Width = 75
            .Columns(3).Width = 75
            .Columns(4).Width = 75
            .Columns(5).Width = 40
            .Columns(6).Width = 25

        End With

    End Sub
    ''' <summary>
    ''' Items are added in order, and each one uses the image of the same index. This makes item
    ''' index 0 the support conditions and items 1 to 10 the case numbers.
    ''' </summary>
    Private Sub SetUp_lsvLoadCases()

        Try
            Me.lsvLoadCases.View = View.SmallIcon

            Me.lsvLoadCases.LargeImageList = Me.imgListLoadCases
            Me.lsvLoadCases.SmallImageList = Me.imgListLoadCases
            Me.lsvLoadCases.Items.Add("Support conditions.        Span = L ", 0)                  '0
            Me.lsvLoadCases.Items.Add("Case 1. Point torque applied at the free end              ", 1) '1
            Me.lsvLoadCases.Items.Add("Case 2. T applied to member end, which can rotate about X.", 2) '2
            Me.lsvLoadCases.Items.Add("Case 3.                                                   ", 3) '3
            Me.lsvLoadCases.Items.Add("Case 4. T as a UDL.                                       ", 4) '4
            Me.lsvLoadCases.Items.Add("Case 5.                                                   ", 5) '5
            Me.lsvLoadCases.Items.Add("Case 6.                                                   ", 6) '6
            Me.lsvLoadCases.Items.Add("Case 7. As for 1 but fixed support.                       ", 7) '7
            Me.lsvLoadCases.Items.Add("Case 8.                                                   ", 8) '8
            Me.lsvLoadCases.Items.Add("Case 9.                                                   ", 9) '9
            Me.lsvLoadCases.Items.Add("Case 10. T as linearly varying distributed load.         ", 10) '10

        Catch ex As Exception

            MessageBox.Show("error : " & ex.Message)

        End Try


    End Sub
    ''' <summary>
    ''' An empty selection returns at once. Otherwise the order matters: the section is loaded
    ''' first, then Fy for it, then the display.
    ''' </summary>
    Private Sub cboSections_SelectedIndexChanged() _
                                     Handles cboSections.SelectedIndexChanged

        If Me.cboSections.SelectedItem = "" Then Exit Sub

        SetSections()

        GetFy()

        DisplaySectionData()

    End Sub
    ''' <summary>
    ''' mS is set to a blank section first. If the lookup throws, mS stays blank and the exception
    ''' text is shown.
    ''' </summary>
    Private Sub SetSections()

        mS = New cSectionProperties
        Try
            mS = SectionByID(Trim(Me.cboSections.SelectedItem.ToString))
        Catch ex As Exception
            ' No section in the table.
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Picking a grade leaves user-Fy mode. It clears the typed Fy, stores the grade and recomputes
    ''' Fy from it.
    ''' </summary>
    Private Sub lstSteelGrade_SelectedIndexChanged(ByVal eventSender As System.Object, _
                                    ByVal eventArgs As System.EventArgs)

        'This catches the click event which arises from a change in the
        'steel grade in the listbox.

        If IsInitialising Then Exit Sub
        If mLoadingForm Then Exit Sub

        'User has selected a steel grade from the list.

        Me.txt_Fy.Text = ""
        mIsUserFy = False

        Me.lbl_Fy_set.Enabled = False
        Me.lblGeneral_0.Enabled = True

        mGrade = Me.lstSteelGrade.Text

        Me.lblGrade.Text = mGrade

        GetFy()


    End Sub
    Private Sub mnu_calc_Click(ByVal eventSender As System.Object, _
                          ByVal eventArgs As System.EventArgs) _
                                Handles mnu_calc.Click

        GetCalculator()

    End Sub
    Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, _
                             ByVal eventArgs As System.EventArgs) _
                                Handles mnufileExit.Click

        ' Happens when Exit is chosen from the File menu
        Me.Close()

    End Sub

#End Region

#Region "Text boxes"

    ''' <summary>
    ''' Typing an Fy switches to user mode and marks the grade "n.a.". Val takes the leading number,
    ''' so "355abc" gives 355 and an empty box gives 0.
    ''' </summary>
    Private Sub txt_Fy_TextChanged(ByVal eventSender As System.Object, _
                                  ByVal eventArgs As System.EventArgs)

        If IsInitialising Then Exit Sub

        mGrade = "n.a."
        Me.lblGrade.Text = ""
        mIsUserFy = True

        mFy = Val(Me.txt_Fy.Text)
        Me.lbl_Fy.Text = mFy

    End Sub
    ''' <summary>
    ''' Shared focus helpers handle the text box on entry and exit, and the Fy label is enabled
    ''' while editing.
    ''' </summary>
    Private Sub txt_Fy_Enter(ByVal eventSender As System.Object, _
                            ByVal eventArgs As System.EventArgs)

        Got_focus_txt(Me.txt_Fy)
        Me.lbl_Fy_set.Enabled = True

    End Sub
    Private Sub txt_Fy_Leave(ByVal eventSender As System.Object, _
                            ByVal eventArgs As System.EventArgs)

        Lost_focus_txt(Me.txt_Fy)

    End Sub

    ''' <summary>
    ''' Passes the key to KeyPress_TAB, a shared keyboard helper.
    ''' </summary>
    Private Sub txt_Fy_KeyPress(ByVal eventSender As System.Object, _
                               ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        KeyPress_TAB(eventArgs)
    End Sub

#End Region

#Region "Output"
    ''' <summary>
    ''' PrintOutput(False) prints directly, and PrintOutput(True) opens a preview instead.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                       Handles mnuPrint.Click

        PrintOutput(False)

    End Sub
    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                      Handles mnuPrintPreview.Click

        PrintOutput(True)

    End Sub
    Private Sub mnuPrintWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Only sets which content the data display shows. It does not display anything itself.
    ''' </summary>
    Private Sub cmdMoreData_Click(ByVal eventSender As System.Object, _
                       ByVal eventArgs As System.EventArgs)

        mCrun.DataDisplayContents = "codedata"

    End Sub

#End Region

#Region "Input handling"
    ''' <summary>
    ''' Each input box passes its own index to InputTextChanged: 12 here, and 1, 2 and 4 for torque,
    ''' alpha L and span.
    ''' </summary>
    Private Sub txtMz_Torsion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputTextChanged(12)
    End Sub
#End Region
#Region "Help"


    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        frmTorsionHelp.Show()
    End Sub

#End Region

#Region "About"

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, e As System.EventArgs) Handles mnuHelpAbout.Click
        General1.DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mAppAboutMessage, mRegisteredUser)
    End Sub

#End Region

#Region "files"
    Private Sub mnuOpen_Click(ByVal sender As System.Object, e As System.EventArgs) Handles mnuOpen.Click

    End Sub
    Private Sub mnuSave_Click(ByVal sender As System.Object, e As System.EventArgs) Handles mnuSave.Click

    End Sub
#End Region

#Region "Select section by shape"

    Private Sub cmdShape_I_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim howMany As Integer

        howMany = LoadSectionsComboBoxByShape("I", cboSections, mReverseOrder)

        If howMany = 0 Then
            MsgBox("No I shape sections found.", MsgBoxStyle.Information, "Shape not found")
            Exit Sub
        End If

        mSelectedShape = "I"

    End Sub
    ''' <summary>
    ''' Same as the I-shape filter, using "[" for channels.
    ''' </summary>
    Private Sub cmdShape_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim howMany As Integer

        howMany = LoadSectionsComboBoxByShape("[", cboSections, mReverseOrder)

        If howMany = 0 Then
            MsgBox("No Channel shape sections found.", MsgBoxStyle.Information, "Shape not found")
            Exit Sub
        End If

        mSelectedShape = "["

    End Sub
    ''' <summary>
    ''' Flips the sort order and reloads the currently selected shape filter with it.
    ''' </summary>
    Private Sub cmdShape_reverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim howMany As Integer

        mReverseOrder = Not mReverseOrder
        howMany = LoadSectionsComboBoxByShape(mSelectedShape, cboSections, mReverseOrder)

    End Sub
    ''' <summary>
    ''' Resolves the chosen file, reads it, and resets the filter to all shapes in normal order. It
    ''' then selects the first section, which triggers its handler when the index changes, and saves
    ''' the file name.
    ''' </summary>
    Private Sub cboSectionFile_SelectedIndexChanged() Handles cboSectionFile.SelectedIndexChanged
        Dim howMany As Integer

        mSectionDataFile = SectionsListBoxSelected(Me.cboSectionFile.Text, dlgOpen)

        Read_Input_File(mSectionDataFile, dlgOpen, False)

        mSelectedShape = "ALL"
        mReverseOrder = False
        howMany = LoadSectionsComboBoxByShape(mSelectedShape, cboSections, mReverseOrder)
        Me.cboSections.SelectedIndex = 0
        SaveSetting("BS1993Torsion", "Sectionfile", "datafile", Me.cboSectionFile.Text)
    End Sub
#End Region


    ''' <summary>
    ''' Torque box focus and key handling use the same shared helpers as the Fy box.
    ''' </summary>
    Private Sub txtTorque_Enter(ByVal eventSender As System.Object, _
                                ByVal eventArgs As System.EventArgs)

        General1.Got_focus_txt(txtTorque)
        lbl_Fy_set.Enabled = True

    End Sub
    Private Sub txtTorque_Leave(ByVal eventSender As System.Object, _
                                ByVal eventArgs As System.EventArgs)

        General1.Lost_focus_txt(txtTorque)

    End Sub
    Private Sub txtTorque_KeyPress(ByVal eventSender As System.Object, _
                                   ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        General1.KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtTorque_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputTextChanged(1)
    End Sub

    ''' <summary>
    ''' These txtZ handlers apply the focus helpers to txtAlphaL.
    ''' </summary>
    Private Sub txtZ_Enter(ByVal eventSender As System.Object, _
                                ByVal eventArgs As System.EventArgs)

        General1.Got_focus_txt(txtAlphaL)
        lbl_Fy_set.Enabled = True

    End Sub
    Private Sub txtZ_Leave(ByVal eventSender As System.Object, _
                                ByVal eventArgs As System.EventArgs)

        General1.Lost_focus_txt(txtAlphaL)

    End Sub
    Private Sub txtZ_KeyPress(ByVal eventSender As System.Object, _
                                   ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        General1.KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtZ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputTextChanged(2)
    End Sub

    ''' <summary>
    ''' The span box uses the same pattern, with index 4 passed to InputTextChanged.
    ''' </summary>
    Private Sub txtSpan_Enter(ByVal eventSender As System.Object, _
                              ByVal eventArgs As System.EventArgs)

        General1.Got_focus_txt(txtSpan)
        lbl_Fy_set.Enabled = True

    End Sub
    Private Sub txtSpan_Leave(ByVal eventSender As System.Object, _
                              ByVal eventArgs As System.EventArgs)

        General1.Lost_focus_txt(txtSpan)

    End Sub
    Private Sub txtSpan_KeyPress(ByVal eventSender As System.Object, _
                                 ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        General1.KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtSpan_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputTextChanged(4)
    End Sub

    ''' <summary>
    ''' Setting the flag first makes the printout list every check point rather than the top ten.
    ''' RunCheck then computes the results.
    ''' </summary>
    Private Sub btnRunCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mUseCheckPointsTable = True
        RunCheck()
    End Sub

End Class
