' Prints the section, buckling and check-point results onto a page, sets defaults and restores
' saved choices when the form opens, and routes control events to shared helpers. A section is
' chosen in two steps: a change in cboSectionFile reads that data file and fills cboSections, and
' a change in cboSections builds mS, refreshes mFy through GetFy and redisplays the section.
' Form-level fields such as mS, mFy, mGrade, mIsUserFy, mLoadUnits and mLoadingForm are shared by
' these handlers and by the print routine. mLoadingForm stays True while defaults are set, so the
' steel-grade handler ignores the list being filled.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VBA = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.IO
Imports end1
Imports Microsoft.Win32

Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws section data, effective length, buckling results and a table of check points into the
    ''' page graphics, starting at the y passed in. y is ByRef and grows by one line height per row,
    ''' so the caller can keep drawing below the last row printed.
    ''' </summary>
    Private Sub PrintSectionData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        ' Assigning the Double quotient to an Integer rounds it, so column steps are whole units.
        ' For example, a margin width of 650 gives 65, putting x4 at MarginBounds.X + 260.
        Dim x_offset_interval As Integer = e.MarginBounds.Width / 10
        Dim x1 As Integer = e.MarginBounds.X
        Dim x As Single
        Dim x2 As Single
        Dim x3 As Single
        Dim x4 As Single
        Dim x5 As Single
        Dim x6 As Single
        Dim x7 As Single
        Dim x8 As Single
        Dim x9 As Single

        x = x1 + x_offset_interval
        x2 = x1 + 2 * (x_offset_interval)
        x3 = x1 + 3 * (x_offset_interval)
        x4 = x1 + 4 * (x_offset_interval)
        x5 = x1 + 5 * (x_offset_interval)
        x6 = x1 + 6 * (x_offset_interval)
        x7 = x1 + 7 * (x_offset_interval)
        x8 = x1 + 8 * (x_offset_interval)
        x9 = x1 + 9 * (x_offset_interval)

        Dim x0Bm As Integer = e.MarginBounds.Width / 7
        Dim x0L As Integer = e.MarginBounds.X
        Dim xBm As Single
        Dim xBt As Single
        Dim xBw As Single
        Dim xBv As Single
        Dim xB5 As Single
        Dim xBph As Single
        Dim xBirm As Single
        Dim xBfail As Single

        ' The table columns use the same tenth-of-width step, so xBm to xBfail land on the same
        ' positions as x to x8, with the X column at the left margin.
        xBm = x0L + x_offset_interval
        xBt = x0L + 2 * (x_offset_interval)
        xBw = x0L + 3 * (x_offset_interval)
        xBv = x0L + 4 * (x_offset_interval)
        xB5 = x0L + 5 * (x_offset_interval)
        xBph = x0L + 6 * (x_offset_interval)
        xBirm = x0L + 7 * (x_offset_interval)
        xBfail = x0L + 8 * (x_offset_interval)

        Dim ft As New Font("Courier New", 10, FontStyle.Regular)
        Dim HFont As New Font("Courier New", 10, FontStyle.Bold)
        Dim lineheight As Single = ft.GetHeight(e.Graphics)
        Dim xYHead As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim word As String
        Dim word1 As String
        Dim units As String
        Dim units_area As String
        Dim units_I As String
        Dim units_J As String
        Dim units_W As String
        Dim units_Fy As String
        Dim torsion_factor As Single
        Dim distance_factor As Single
        Dim force_factor As Single

        ' For "UK", moments are multiplied by 1/1000^2, so 150,000,000 prints as 150.00, and
        ' forces by 1/1000, while distances stay unscaled. For any other setting, moments and
        ' distances are divided by 12 and forces are unchanged.
        If mLoadUnits = "UK" Then 'convert to kN.m units
            units = "mm"
            units_area = " mm2"
            units_I = " mm3"
            units_J = " mm4"
            units_W = " mm6"
            units_Fy = " MPa"
            torsion_factor = 1 / 1000 ^ 2
            distance_factor = 1.0
            force_factor = 1 / 1000
        Else
            units = "in"
            units_area = " in2"
            units_I = " in3"
            units_J = " in4"
            units_W = " in6"
            units_Fy = " ksi"
            torsion_factor = 1.0 / 12.0  'convert to kft units
            distance_factor = 1.0 / 12.0  'convert to kft units
            force_factor = 1.0
        End If

        ' Leaves two blank lines above the Section heading.
        y = y + 2 * lineheight

        e.Graphics.DrawString("Section", HFont, Brushes.Black, x1, y)
        word = mS.UserDescription & "  "

        e.Graphics.DrawString(word, ft, Brushes.Black, x, y)
        ' A user-entered Fy prints alone at x4. Otherwise the grade goes at x4 and Fy moves to x6.
        If mIsUserFy = True Then
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & units_Fy, ft, Brushes.Black, x4, y)
        Else
            e.Graphics.DrawString("Grade : " & mGrade, ft, Brushes.Black, x4, y)
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & units_Fy, ft, Brushes.Black, x6, y)
        End If
        y = y + lineheight

        ' The "O" shape gets its own layout of diameter, wall thickness, D/t, area, moduli and the
        ' C torsion constant. Every other shape falls through to the flanged-section layout.
        If mS.Shape = "O" Then
            e.Graphics.DrawString("Dia  = " & Format(mS.Depth, "0.0"), ft, Brushes.Black, x1, y)
            e.Graphics.DrawString("t.wall = " & mS.tweb.ToString("0.00"), ft, Brushes.Black, x4, y)
            ' D/t is mS.Depth divided by mS.tweb. For example, 168.3 / 7.1 prints as 23.7.
            e.Graphics.DrawString("D/t = " & VB.Format(mS.Depth / mS.tweb, "####.#"), ft, Brushes.Black, x7, y)
            y = y + lineheight
            e.Graphics.DrawString("Area = " & VB.Format(mS.Area, "###,###.0 ") & units_area, ft, Brushes.Black, x1, y)
            e.Graphics.DrawString(word1, ft, Brushes.Black, x4, y)
            y = y + lineheight
            e.Graphics.DrawString("Elastic Mod = " & VB.Format(mS.Zxx, "###,###,###"), ft, Brushes.Black, x1, y)
            e.Graphics.DrawString("Plastic Mod = " & VB.Format(mS.Sxx, "###,###,###") & units_I, ft, Brushes.Black, x4, y)
            y = y + lineheight
            e.Graphics.DrawString("C torsion = " & VB.Format(mS.C_AISCtorsion, "###,###,###.0") & units_I, ft, Brushes.Black, x1, y)
            y = y + lineheight
        Else
            If mS.IsSingleSymmetricI = True Then
                e.Graphics.DrawString("D = " & Format(mS.Depth, "0.0"), ft, Brushes.Black, x1, y)
                e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), ft, Brushes.Black, x2, y)
                e.Graphics.DrawString("Bf top = " & Format(mS.Bflange1, "0.0"), ft, Brushes.Black, x4, y)
                e.Graphics.DrawString("Tf top = " & Format(mS.Tflange1, "0.0"), ft, Brushes.Black, x6, y)
                y = y + lineheight
                If mS.CompressionFlangeIs = MIRILIO_SectProps.cSectionProperties.CompSide._top Then
                    e.Graphics.DrawString("flex compression flange is top", ft, Brushes.Black, x1, y)
                Else
                    e.Graphics.DrawString("flex compression flange is bottom", ft, Brushes.Black, x1, y)
                End If
                e.Graphics.DrawString("Bf bot = " & Format(mS.Bflange2, "0.0"), ft, Brushes.Black, x4, y)
                e.Graphics.DrawString("Tf bot = " & Format(mS.Tflange2, "0.0"), ft, Brushes.Black, x6, y)
                y = y + lineheight
            Else
                e.Graphics.DrawString("D = " & Format(mS.Depth, "0.0"), ft, Brushes.Black, x1, y)
                e.Graphics.DrawString("Bf = " & Format(mS.Bflange, "0.0"), ft, Brushes.Black, x2, y)
                e.Graphics.DrawString("Tf = " & Format(mS.Tflange, "0.0"), ft, Brushes.Black, x4, y)
                e.Graphics.DrawString("tw = " & Format(mS.tweb, "0.0"), ft, Brushes.Black, x6, y)

                y = y + lineheight
                If mS.Shape = "[]" Then
                End If
            End If
            ' Area, Iy, It and Iw use the format string that fncFormat returns for each value,
            ' while Iz uses the named "scientific" format.
            e.Graphics.DrawString("Area = " & VB.Format(mS.Area, fncFormat(mS.Area)) & units_area, ft, Brushes.Black, x1, y)
            y = y + lineheight
            e.Graphics.DrawString("Iy = " & VB.Format(mS.Imajor, fncFormat(mS.Imajor)) & units_J, ft, Brushes.Black, x1, y)
            e.Graphics.DrawString("Iz = " & VB.Format(mS.Iminor, "scientific") & units_J, ft, Brushes.Black, x4, y)
            y = y + lineheight
            e.Graphics.DrawString("Plastic Mod y-y = " & VB.Format(mS.Wply, "###,###,###") & units_I, ft, Brushes.Black, x1, y)
            e.Graphics.DrawString("Plastic mod z-z = " & VB.Format(mS.Wplz, "##,###,###") & units_I, ft, Brushes.Black, x4, y)
            y = y + lineheight
            e.Graphics.DrawString("It = " & VB.Format(mS.Jtorsion, fncFormat(mS.Jtorsion)) & units_J, ft, Brushes.Black, x1, y)
            e.Graphics.DrawString("Iw = " & VB.Format(mS.Iwarping, fncFormat(mS.Iwarping)) & units_W, ft, Brushes.Black, x4, y)
            y = y + lineheight
        End If

        y = y + lineheight
        e.Graphics.DrawString("Effective lengths ", HFont, Brushes.Black, x1, y)
        y = y + lineheight

        ' Lcr.LTB is mLb scaled by distance_factor, so it prints in mm for "UK" and as mLb / 12
        ' otherwise.
        e.Graphics.DrawString("Lcr.LTB = " & (mLb * distance_factor).ToString("0.00"), ft, Brushes.Black, x1, y)

        y = y + 2 * lineheight
        e.Graphics.DrawString("Lateral torsional buckling", HFont, Brushes.Black, x1, y)
        y = y + lineheight

        ' C1 is formatted to two decimals. C2 is concatenated with its default text conversion.
        e.Graphics.DrawString("C1 = " & mC1LTB.ToString("0.00") & "   C2 = " & mC2LTB, ft, Brushes.Black, x1, y)
        ' Mb.Rd and Mcr are both moments, so they share torsion_factor with the table columns
        ' below.
        e.Graphics.DrawString("Mb.Rd = " & (mMbRd * torsion_factor).ToString("0.00"), ft, Brushes.Black, x4, y)
        e.Graphics.DrawString("Mcr = " & (mMcr * torsion_factor).ToString("0.00"), ft, Brushes.Black, x6, y)
        y = y + lineheight

        ' The torsion bending constant is printed with the length unit label only and is not
        ' scaled by distance_factor.
        e.Graphics.DrawString("a (torsion bending constant) = (E.Iw/G.It)^0.5 = " & VB.Format(mAtorsionConst, "###0.0 ") & units, ft, Brushes.Black, x1, y)
        y = y + 2 * lineheight

        Dim line2 As String
        Dim line3 As String
        Dim line4 As String

        ' mchrPhi supplies the twist-angle symbol in the printed formulas and in the table
        ' heading.
        word = "Values of Mz.Ed and Mw.Ed at point x along the beam " & vbCrLf & "are derived from the torsion derivatives."
        line2 = "are derived from the torsion derivatives."
        line3 = "Mz.Ed(x) = " & mchrPhi & "(x)(rad) * My.Ed(x)"
        line4 = "Mw.Ed(x) = E.Iflange." & mchrPhi & "''(x).(h-tf)/2    where Iflange approx = Iz/2 "

        e.Graphics.DrawString(word, ft, Brushes.Black, x1, y)
        y = y + lineheight
        e.Graphics.DrawString(line2, ft, Brushes.Black, x1, y)
        y = y + lineheight
        e.Graphics.DrawString(line3, ft, Brushes.Black, x1, y)
        y = y + lineheight
        e.Graphics.DrawString(line4, ft, Brushes.Black, x1, y)
        y = y + 2 * lineheight
        ' mUseCheckPointsTable picks both this caption and which collection the loop below prints:
        ' mcolCheckPoints or mcolIRTopTen.
        If mUseCheckPointsTable = True Then
            e.Graphics.DrawString("Code check results at significant points on the beam.", ft, Brushes.Black, x1, y)
        Else
            e.Graphics.DrawString("Code check results from 2D analysis. The highest 10 IRs", ft, Brushes.Black, x1, y)
        End If
        y = y + lineheight

        ' Headings line up with the row values below. V.Ed sits at xBv and the twist at xBph,
        ' while xBfail is left free for the FAIL marker.
        e.Graphics.DrawString("  X", ft, Brushes.Black, x0L, y)
        e.Graphics.DrawString("My.Ed", ft, Brushes.Black, xBm, y)
        e.Graphics.DrawString("Mz.Ed", ft, Brushes.Black, xBt, y)
        e.Graphics.DrawString("Mw.Ed", ft, Brushes.Black, xBw, y)
        e.Graphics.DrawString("V.Ed", ft, Brushes.Black, xBv, y)
        e.Graphics.DrawString(mchrPhi & " deg", ft, Brushes.Black, xBph, y)
        e.Graphics.DrawString("IRmax", ft, Brushes.Black, xBirm, y)
        y = y + lineheight

        Dim myObj As cTorsionCodeCheckPointEC3
        ' Each row scales X by distance_factor, the three moments by torsion_factor and the shear
        ' by force_factor. The twist and IRmax are printed as stored. Any exception inside the
        ' loop ends it quietly, keeping the rows already drawn and the y reached so far.
        If mUseCheckPointsTable = True Then
            Try
                For Each myObj In mcolCheckPoints
                    e.Graphics.DrawString((myObj.Xdistance * distance_factor).ToString("0.0"), ft, Brushes.Black, x0L, y)
                    e.Graphics.DrawString((myObj.Myed * torsion_factor).ToString("0.00"), ft, Brushes.Black, xBm, y)
                    e.Graphics.DrawString((myObj.MzEd * torsion_factor).ToString("0.00"), ft, Brushes.Black, xBt, y)
                    e.Graphics.DrawString((myObj.MwEd * torsion_factor).ToString("0.00"), ft, Brushes.Black, xBw, y)
                    e.Graphics.DrawString((myObj.Vyed * force_factor).ToString("0.00"), ft, Brushes.Black, xBv, y)
                    e.Graphics.DrawString(myObj.ThetaDeg.ToString("0.0"), ft, Brushes.Black, xBph, y)
                    e.Graphics.DrawString(myObj.IRmax.ToString("0.00"), ft, Brushes.Black, xBirm, y)
                    ' An IRmax above 1.0 adds FAIL in the last column. A value of exactly 1.00
                    ' does not.
                    If myObj.IRmax > 1.0# Then
                        e.Graphics.DrawString("FAIL", ft, Brushes.Black, xBfail, y)
                    End If
                    y = y + lineheight
                Next
            Catch ex As Exception
            End Try
        Else
            Try
                ' Same row layout and scaling as the check-points branch, applied to the top-ten
                ' list.
                For Each myObj In mcolIRTopTen
                    e.Graphics.DrawString((myObj.Xdistance * distance_factor).ToString("0.0"), ft, Brushes.Black, x0L, y)
                    e.Graphics.DrawString((myObj.Myed * torsion_factor).ToString("0.00"), ft, Brushes.Black, xBm, y)
                    e.Graphics.DrawString((myObj.MzEd * torsion_factor).ToString("0.00"), ft, Brushes.Black, xBt, y)
                    e.Graphics.DrawString((myObj.MwEd * torsion_factor).ToString("0.00"), ft, Brushes.Black, xBw, y)
                    e.Graphics.DrawString((myObj.Vyed * force_factor).ToString("0.00"), ft, Brushes.Black, xBv, y)
                    e.Graphics.DrawString(myObj.ThetaDeg.ToString("0.0"), ft, Brushes.Black, xBph, y)
                    e.Graphics.DrawString(myObj.IRmax.ToString("0.00"), ft, Brushes.Black, xBirm, y)
                    If myObj.IRmax > 1.0# Then
                        e.Graphics.DrawString("FAIL", ft, Brushes.Black, xBfail, y)
                    End If
                    y = y + lineheight
                Next
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Sets the design defaults first and then fills the controls. Several of those control updates
    ''' fire change handlers that read the defaults, so this order matters.
    ''' </summary>
    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim word As String = ""
        Dim Yes As Boolean
        Dim lIdx As Short

        ' While this flag is True, lstSteelGrade_SelectedIndexChanged exits early, so filling the
        ' grade list cannot reset Fy before the defaults exist.
        mLoadingForm = True

        Yes = True      ' Assume success.

        Yes = False

        mAppName = My.Application.Info.ProductName
        ' The version is built as Major.Minor.Build.Revision, giving text such as 2.1.0.5.
        mAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        mAppVersionDate = My.Application.Info.Description
        mAppHomeDirectory = My.Application.Info.DirectoryPath
        mAppHelpFileName = My.Application.Info.DirectoryPath & "\Aisc360.chm"
        ' ---------------------------------------------------------------
        mTitle = "Torsion: BS 1993 and SCI P385"
        Me.Text = mTitle
        ' The MRU list is keyed under the same registry application name used by GetSetting and
        ' SaveSetting in this file.
        m_MruList = New cMruList("BS1993Torsion", "frmMainMRU", mnuFileM, 5)
        lblChannelSections.Text = "Channel section " & mchrLambda & ".bar.LT"
        ' Default moment and buckling coefficients. C1, C2 and kc are echoed into their text boxes
        ' below, so the form shows these starting values.
        mCmLT = 1.0#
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
        ' Design actions and buckling lengths start at zero until the user enters them.
        mNed = 0.0#
        mMyed = 0.0#
        mMzed = 0.0#
        mVed = 0.0#

        mLb = 0.0#
        mLcolMajor = 0.0#
        mLcolMinor = 0.0#

        mGrade = "S 275"
        ' "UK" selects the metric labels and scale factors used by PrintSectionData.
        mLoadUnits = "UK"
        mSteelThicknesscode = "EN"

        Dim myY As New cSteelYield
        Dim dataFile As String
        myY.LoadListBoxEN10025(lstSteelGrade)
        ' The saved index is parsed with Val, with "0" as the fallback when the key is absent. A
        ' negative value is clamped to 0.
        lIdx = Val(GetSetting("BS1993Torsion", "SteelCode", "idx", "0"))
        If lIdx < 0 Then
            lIdx = 0
        End If  ' In case it is not in Registry yet.
        ' The flag is cleared before the grade list is selected, so the selection below runs the
        ' grade handler, unless IsInitialising is still set.
        mLoadingForm = False

        Try
            ' Selecting index 0 throws if the list is empty. The exception is swallowed so loading
            ' continues.
            lstSteelGrade.SelectedIndex = 0                    'S 275
        Catch ex As Exception
        End Try
        ' The saved section file is restored, but the user-file entry is replaced by the built-in
        ' list. Setting Text to a listed item changes the selection, which runs
        ' cboSectionFile_SelectedIndexChanged and refills cboSections.
        LoadSectionFiles(cboSectionFile)
        dataFile = GetSetting("BS1993Torsion", "Sectionfile", "datafile", "British")
        If dataFile = "Your data file" Then
            dataFile = "British"
        End If

        cboSectionFile.Text = dataFile
        ' Selecting the first section runs cboSections_SelectedIndexChanged, which builds mS
        ' before it is displayed.
        cboSections.SelectedIndex = 0

        ' Re-reads the grade and Fy directly, so mGrade and mFy hold the selected grade even if
        ' the handler returned early.
        mGrade = lstSteelGrade.Text
        GetFy()
        lblGrade.Text = mGrade

        SetUp_lsvLoadCases()
        SetUp_dgv_output(dgvResults)
        SetUp_dgv_output(dgvTop10)

        ' The labels are fixed to metric units because mLoadUnits was set to "UK" above.
        lbl_Fy_set.Text = "Specify Fy yourself   (MPa)"
        lblLb_LTB.Text = "Effective lengths  (mm)"
        lblAlphaL.Text = mchrAlpha & ".L  mm"
        lbl_L.Text = "L  mm"
        lblTorque.Text = "T  kNm"

        dgvFlexPoints.Columns(0).HeaderText = "x   mm"
        dgvFlexPoints.Columns(1).HeaderText = "My.Ed  kNm"
        dgvFlexPoints.Columns(2).HeaderText = "V.Ed   kN"

        dgvResults.Columns(0).HeaderText = "x mm"
        dgvTop10.Columns(0).HeaderText = "x mm"

    End Sub
    ''' <summary>
    ''' Stores the section file under the same key the load handler reads, so the next session
    ''' reopens it.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveSetting("BS1993Torsion", "Sectionfile", "datafile", cboSectionFile.Text)

    End Sub
    ''' <summary>
    ''' Reuses the single default instance of frmCodeData and overwrites its text with the
    ''' properties of the current mS.
    ''' </summary>
    Private Sub cmdDisplaySectProps_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDisplaySectProps.Click
        With frmCodeData
            .txtData.Text = ReturnSectionProperties(mS)
            .Text = "Section properties"
            .Show()
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' A new plot form is created on each click, so several can be open at once, each holding the
    ''' mS current when it opened.
    ''' </summary>
    Private Sub cmdViewSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewSection.Click
        Dim frmNew As New frmPlotSection

        With frmNew
            .SectionObject = mS 'pass the section object to the form.
            .Text = mS.UserDescription

            .Show()

            .BringToFront()
        End With
    End Sub
    ''' <summary>
    ''' Needs a grid with at least seven columns. Column 0's header is left to the caller, which
    ''' sets it to "x mm" after this call.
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
    ''' Each item's image index equals its position, so imgListLoadCases must hold at least 11
    ''' images in the same order. Trailing spaces pad the captions to similar widths.
    ''' </summary>
    Private Sub SetUp_lsvLoadCases()

        Try

            lsvLoadCases.View = View.SmallIcon

            ' Assign the ImageList to the ListView.
            lsvLoadCases.LargeImageList = imgListLoadCases
            lsvLoadCases.SmallImageList = imgListLoadCases

            lsvLoadCases.Items.Add("Support conditions.        Span = L ", 0)
            lsvLoadCases.Items.Add("Case 1. Point torque applied at the free end              ", 1)
            lsvLoadCases.Items.Add("Case 2. T applied to member end, which can rotate about X.", 2)
            lsvLoadCases.Items.Add("Case 3.                                                   ", 3)
            lsvLoadCases.Items.Add("Case 4. T as a UDL.                                       ", 4)
            lsvLoadCases.Items.Add("Case 5.                                                   ", 5)
            lsvLoadCases.Items.Add("Case 6.                                                   ", 6)
            lsvLoadCases.Items.Add("Case 7. As for 1 but fixed support.                       ", 7)
            lsvLoadCases.Items.Add("Case 8.                                                   ", 8)
            lsvLoadCases.Items.Add("Case 9.                                                   ", 9)
            lsvLoadCases.Items.Add("Case 10. T as linearly varying distributed load.         ", 10)

        Catch ex As System.Exception
            ' An error while filling the list is reported, and the list is left with whatever
            ' items were already added.
            MessageBox.Show("error : " & ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' An empty selection exits before anything is built. mS must be set before GetFy and
    ''' DisplaySectionData run, since the display reads mS.
    ''' </summary>
    Private Sub cboSections_SelectedIndexChanged() Handles cboSections.SelectedIndexChanged
        If cboSections.SelectedItem = "" Then Exit Sub              'not yet set up
        SetSections()                                               'assign selected section to the mS
        GetFy()                                                     'get user or code fy and set member variable
        DisplaySectionData()                                        'display the section on the form
    End Sub
    ''' <summary>
    ''' Builds mS from the trimmed name in cboSections.
    ''' </summary>
    Private Sub SetSections()

        ' mS is replaced before the lookup, so if SectionByID throws, mS holds a new empty section
        ' rather than the previous one.
        mS = New cSectionProperties
        Try
            mS = SectionByID(VB.Trim(cboSections.SelectedItem.ToString))

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Switches back to grade-based Fy. Clearing txt_Fy can fire txt_Fy_TextChanged, which marks Fy
    ''' as user-set and blanks the grade, so the lines after it must restore mIsUserFy, mGrade and
    ''' lblGrade and then call GetFy.
    ''' </summary>
    Private Sub lstSteelGrade_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSteelGrade.SelectedIndexChanged
        If IsInitialising Then Exit Sub
        If mLoadingForm = True Then Exit Sub
        txt_Fy.Text = ""
        mIsUserFy = False
        lbl_Fy_set.Enabled = False

        lblGeneral_0.Enabled = True
        mGrade = lstSteelGrade.Text
        lblGrade.Text = mGrade
        GetFy()
    End Sub
    Private Sub mnu_calc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_calc.Click
        GetCalculator()
    End Sub
    Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnufileExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any edit switches to a user-set Fy. Val reads the leading number, so "355" gives 355, "355x"
    ''' gives 355, and an empty box gives 0.
    ''' </summary>
    Private Sub txt_Fy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.TextChanged
        If IsInitialising Then Exit Sub
        mGrade = "n.a."
        lblGrade.Text = ""
        mIsUserFy = True
        mFy = Val(txt_Fy.Text)
        ' With Option Strict Off, the Single mFy is converted to label text implicitly.
        lbl_Fy.Text = mFy

    End Sub
    ''' <summary>
    ''' Focus, blur and key handling are delegated to shared helpers. Entering the box also enables
    ''' the user-Fy label.
    ''' </summary>
    Private Sub txt_Fy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.Enter
        Got_focus_txt(txt_Fy)
        lbl_Fy_set.Enabled = True
    End Sub
    Private Sub txt_Fy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.Leave
        Lost_focus_txt(txt_Fy)
    End Sub
    Private Sub txt_Fy_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_Fy.KeyPress
        KeyPress_TAB(eventArgs)
    End Sub

    ''' <summary>
    ''' Passing False sends the page straight to the printer, while True in the next handler shows a
    ''' preview.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        PrintOutput(False)
    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        PrintOutput(True)
    End Sub

    Private Sub mnuPrintWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Only sets the display mode on mCrun to "codedata". Nothing is shown from here.
    ''' </summary>
    Private Sub cmdMoreData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        mCrun.DataDisplayContents = "codedata"
    End Sub

    ''' <summary>
    ''' Each input box passes its own index to InputTextChanged. This one uses 12, txtTorque uses 1
    ''' and txtAlphaL uses 2.
    ''' </summary>
    Private Sub txtMz_Torsion_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        InputTextChanged(12)
    End Sub


    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        frmTorsionHelp.Show()

    End Sub
    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        ' Passes the application name, version and description gathered in the load handler.
        DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mAppAboutMessage, mRegisteredUser)
    End Sub
    ''' <summary>
    ''' FileRead runs only when the dialog returns OK. Cancelling leaves the current data unchanged.
    ''' </summary>
    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        With dlgOpen
            .Title = "Open existing data file"
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                FileRead(.FileName)
            End If
        End With
    End Sub
    ''' <summary>
    ''' The file is added to the MRU list only after FileSave returns, and only when the dialog
    ''' returned OK.
    ''' </summary>
    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        With dlgSave
            .Title = "Save code check data"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                FileSave(.FileName)
                m_MruList.Add(.FileName)
            End If
        End With
    End Sub

    ''' <summary>
    ''' The helper returns the number of sections loaded. mSelectedShape changes only when that
    ''' count is non-zero, so the reverse button reuses the last shape that actually filled the
    ''' list.
    ''' </summary>
    Private Sub cmdShape_I_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_I.Click
        Dim ans As Integer = LoadSectionsComboBoxByShape("I", cboSections, mReverseOrder)
        If ans = 0 Then
            MsgBox("No I shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "I"
        End If
    End Sub

    ''' <summary>
    ''' Channels are filtered with the "[" shape code, in the current mReverseOrder.
    ''' </summary>
    Private Sub cmdShape_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_C.Click
        Dim ans As Integer = LoadSectionsComboBoxByShape("[", cboSections, mReverseOrder)
        If ans = 0 Then
            MsgBox("No Channel shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "["
        End If

    End Sub

    ''' <summary>
    ''' Flips the sort order and reloads the list with the same shape filter. The returned count is
    ''' not checked here.
    ''' </summary>
    Private Sub cmdShape_reverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_reverse.Click
        mReverseOrder = Not (mReverseOrder)
        Dim ans As Integer = LoadSectionsComboBoxByShape(mSelectedShape, cboSections, mReverseOrder)
    End Sub

    ''' <summary>
    ''' Resolves the chosen entry to a file path, with dlgOpen available to the helper, and reads
    ''' that file. The filter is then reset to all shapes in normal order and the choice is saved at
    ''' once.
    ''' </summary>
    Private Sub cboSectionFile_SelectedIndexChanged() Handles cboSectionFile.SelectedIndexChanged
        mSectionDataFile = SectionsListBoxSelected(cboSectionFile.Text, dlgOpen)
        Dim ans As Integer
        Read_Input_File(mSectionDataFile, dlgOpen, False)
        mSelectedShape = "ALL"
        mReverseOrder = False
        ans = LoadSectionsComboBoxByShape(mSelectedShape, cboSections, mReverseOrder) 'Load the sections combo box.

        ' Selecting the first section runs cboSections_SelectedIndexChanged, so mS and the display
        ' follow the newly loaded file.
        cboSections.SelectedIndex = 0

        SaveSetting("BS1993Torsion", "Sectionfile", "datafile", cboSectionFile.Text)

    End Sub


    ''' <summary>
    ''' Same focus pattern as txt_Fy. Entering the torque box also enables lbl_Fy_set.
    ''' </summary>
    Private Sub txtTorque_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTorque.Enter
        Got_focus_txt(txtTorque)
        lbl_Fy_set.Enabled = True
    End Sub
    Private Sub txtTorque_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTorque.Leave
        Lost_focus_txt(txtTorque)
    End Sub
    Private Sub txtTorque_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTorque.KeyPress
        KeyPress_TAB(eventArgs)
    End Sub

    ''' <summary>
    ''' Any torque edit is reported to InputTextChanged as input 1.
    ''' </summary>
    Private Sub txtTorque_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTorque.TextChanged
        InputTextChanged(1)
    End Sub
    ''' <summary>
    ''' These txtZ handlers are wired to txtAlphaL. Its edits are reported as input 2.
    ''' </summary>
    Private Sub txtZ_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAlphaL.Enter
        Got_focus_txt(txtAlphaL)
        lbl_Fy_set.Enabled = True
    End Sub
    Private Sub txtZ_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAlphaL.Leave
        Lost_focus_txt(txtAlphaL)
    End Sub
    Private Sub txtZ_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAlphaL.KeyPress
        KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtZ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAlphaL.TextChanged
        InputTextChanged(2)
    End Sub
    ''' <summary>
    ''' Span box focus and blur use the same shared helpers as the other inputs.
    ''' </summary>
    Private Sub txtSpan_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpan.Enter
        Got_focus_txt(txtSpan)
        lbl_Fy_set.Enabled = True
    End Sub
    Private Sub txtSpan_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpan.Leave
        Lost_focus_txt(txtSpan)
    End Sub

End Class
