' Runs a steel single-angle member check from a form. Input events copy text box values into
' shared fields, and each change calls RecalculateAll. RecalculateAll builds the section, takes Fy
' and Fu from the grade unless the user typed Fy, validates the data, then passes every field to a
' cBSEN_1993_AngleCheck object and paints its ratios. IsInitializing makes recalculation wait
' until loading has finished. The same fields are written to and read from a text file with one
' value per line, and the recent-file list records each opened or saved path. Printing reads the
' last check object and fields, so it is allowed only once mIsCodeChecked is set.
Option Strict Off
Option Explicit On

Imports BaseCodeVB

Partial Public Class frmAngleMain
    Inherits System.Windows.Forms.Form

    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label

    ''' <summary>
    ''' Raises OpenFile when a recent-file menu entry is clicked, which is handled by
    ''' m_MruList_OpenFile; Add is called after each successful open and save.
    ''' </summary>
    Private WithEvents m_MruList As cMruList
    ''' <summary>
    ''' IsInitializing is set first, so the handlers that run while controls are being filled
    ''' (grade, Fy and RecalculateAll) return early; it is cleared after the Try block even if setup
    ''' threw.
    ''' </summary>
    Private Sub frmAngleMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        IsInitializing = True

        Try
            'get the application version and date
            mAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
            mAppAboutMessage = ""
            mAppVersionDate = "5 May 2023"

            mLoadingTheForm = True

            'form title
            Me.Text = mTitle

            'initialise the error label
            lblError.BackColor = System.Drawing.SystemColors.Control

            'retrieve the menu
            m_MruList = New cMruList("BSEN1993Angle_MRU", "frmAngleMain", Me.mnuFileM, 5)

            ' The panel for bolt data starts visible to match the bolted default.
            mJointIsBolted = True
            pnlBolted.Visible = True

            ' These defaults match the default grade "S 275". RecalculateAll replaces them with
            ' the cSteelYield values for the section thickness unless the user has typed Fy.
            mFy = 275
            mFu = 410
            mGrade = "S 275"

            lstGrade.Items.Add("S 235")
            lstGrade.Items.Add("S 275")
            lstGrade.Items.Add("S 355")
            lstGrade.Items.Add("S 450")

            ' Setting the combo text can select a catalogue entry, which runs
            ' cboSection_SelectedIndexChanged. That handler is not gated by IsInitializing, so it
            ' loads the section list; RecalculateAll still returns early.
            Call LoadSectionFiles(cboSection)
            cboSection.Text = "British"

            'default actions
            TabControl1.SelectedIndex = 0 'input tab

        Catch ex As Exception
            ' A failure during setup is only reported, and loading carries on so the form still
            ' opens.
            MsgBox(ex.ToString)
        End Try

        ' From here on, selection and text events trigger a full recalculation.
        IsInitializing = False

        'need to reselect at least one section for user data to be switched off
        lstSections.SelectedIndex = 1

    End Sub

    ''' <summary>
    ''' The index is remembered for FileSave. The catalogue file named by the combo text is read
    ''' into the shared section data, the list is refilled from it, and the first section is
    ''' selected, which triggers a recalculation.
    ''' </summary>
    Private Sub cboSection_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSection.SelectedIndexChanged

        mcboSectionsIndex = cboSection.SelectedIndex

        'reads sections data from file
        Call Read_Input_File(SectionsListBoxSelected(cboSection.Text, dlgOpen), dlgOpen, False)

        'loads the sections listbox
        Call LoadSectionListBoxByShape(lstSections)

        'default first section
        lstSections.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Picking a grade leaves user-Fy mode, so RecalculateAll takes Fy and Fu from the grade and
    ''' section thickness again.
    ''' </summary>
    Private Sub lstGrade_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstGrade.SelectedIndexChanged
        If IsInitializing Then Exit Sub

        'Grade has been selected
        lblSetFy.Enabled = False
        ' While this is False, RecalculateAll overwrites mFy on every run.
        mIsUserFy = False
        mGrade = lstGrade.Text
        lblGrade.Text = mGrade
        Call RecalculateAll()
    End Sub

    ''' <summary>
    ''' Typing Fy switches to user mode. Val reads the leading number, so "355" gives 355, while ""
    ''' or text gives 0, which DataCheckOK then rejects as "Fy &lt;= zero". Fu is not changed here
    ''' and keeps the last grade value.
    ''' </summary>
    Private Sub txtFy_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtFy.TextChanged

        If IsInitializing Then Exit Sub

        'user has overriden the program selected Fy
        mIsUserFy = True
        mFy = Val(txtFy.Text)
        ' No grade applies once Fy is typed by the user.
        lblGrade.Text = "n.a."
        lblShowFy.Text = CStr(mFy)
        RecalculateAll()

    End Sub


    ''' <summary>
    ''' This is the pipeline every input change runs through, and the order matters. The input
    ''' fields must already be parsed. CreateSection must come before the yield lookup because that
    ''' needs mS.thickness. DataCheckOK must pass before PerformCodeCheck, and DisplayResults reads
    ''' the mAcheck that PerformCodeCheck creates.
    ''' </summary>
    Private Sub RecalculateAll()

        'must be called before mCheck.CodeCheck()

        If IsInitializing Then Exit Sub

        'enable the tab recalculate button
        cmdViewCalcs.Enabled = True

        'create new message string for rechecking
        mcMessages = New Collection

        Dim Err_Renamed As Boolean
        Dim tempStr As String

        'update error status box
        tempStr = "CLEAR"
        ' The error label is reset before any rule is tested, so a stale message disappears once
        ' its cause is removed.
        Call DisplayError(tempStr)

        ' The user dimension rules only apply when the user section is active; catalogue sections
        ' skip them.
        If mIsUserSection = True Then

            ' Any blank or non-numeric leg or thickness reads as 0 and stops the run, e.g. D=100,
            ' B=75, t="" gives "Dimensions missing". mIsCodeChecked and the results shown are left
            ' as they were.
            If Val(txtUserData_D.Text) = 0 Or _
            Val(txtUserData_B.Text) = 0 Or _
            Val(txtUserData_t.Text) = 0 Then
                tempStr = "Dimensions missing"
                Call DisplayError(tempStr)
                Err_Renamed = True
                Call Beep()
                Exit Sub
            End If

            ' The longer leg must be D: 75 x 100 is rejected, while equal legs such as 100 x 100
            ' pass.
            If Val(txtUserData_D.Text) < Val(txtUserData_B.Text) Then
                tempStr = "D < B"
                Call DisplayError(tempStr)
                Err_Renamed = True
                Call Beep()
                Exit Sub
            End If
        End If

        'show the axial load if tension is input
        If mN_Ed < 0 Then
            ' A negative axial load means tension, so the tension frame is shown only for values
            ' below zero.
            fraTensionLoad.Visible = True
        Else
            fraTensionLoad.Visible = False
        End If

        'steel section
        Call CreateSection()

        'get Fy
        If mIsUserFy = False Then
            ' With the grade in use, Fy and Fu come from the grade and the thickness of the
            ' section just built, since thicker plate can give different values.
            Dim mSteel As New cSteelYield
            mSteel.Grade = mGrade
            mSteel.thickness = mS.thickness
            mFy = mSteel.FyEN10025
            mFu = mSteel.FuEN10025
        End If
        ' Shown to one decimal place, e.g. 275 becomes "275.0".
        lblShowFy.Text = mFy.ToString("0.0")

        'data check
        If DataCheckOK() = True Then
            'undertake code checks
            Call PerformCodeCheck()

            'display the results
            Call DisplayResults()

            'notify that the code has been checked
            mIsCodeChecked = True

        Else
            'data error

        End If


    End Sub


    ''' <summary>
    ''' mS is replaced on every call. A user section gets its dimensions and then SetProperties to
    ''' derive the remaining properties; a catalogue section is looked up by the text of the
    ''' selected list item.
    ''' </summary>
    Private Sub CreateSection()

        'define the member
        mS = New cSectionAngle

        If mIsUserSection Then
            mS.Depth = Val(txtUserData_D.Text)
            mS.Breadth = Val(txtUserData_B.Text)
            mS.thickness = Val(txtUserData_t.Text)
            mS.SetProperties()
            ' The label is built from D as typed but B and t through Val, e.g. D "100", B "75.0",
            ' t "8" gives "100x75x8 RSA".
            Dim usid As String = txtUserData_D.Text & "x" & Val(txtUserData_B.Text) & "x" & Val(txtUserData_t.Text) & " RSA"
            mS.ID = usid
            lblSection.Text = usid
        Else
            Try
                ' If the lookup throws, mS stays as the empty cSectionAngle created above and the
                ' run continues with it after the message.
                mS = SectionByID(lstSections.SelectedItem.ToString)
            Catch ex As Exception
                MsgBox(lstSections.SelectedItem.ToString.Trim & vbCrLf & ex.ToString)
            End Try
            ' Shows the ID of whatever object mS holds after the lookup.
            lblSection.Text = mS.ID
        End If

    End Sub

    ''' <summary>
    ''' Reads the results of the last mAcheck.CodeCheck. A ratio above 1 is coloured red and any
    ''' other value light green, so exactly 1.00 passes.
    ''' </summary>
    Private Sub DisplayResults()

        ' These are the moments resolved onto the principal axes, not the inputs My and Mz.
        lblMuuVal.Text = mAcheck.Muu_Ed.ToString("0.00")
        lblMvvVal.Text = mAcheck.Mvv_Ed.ToString("0.00")

        'solution
        lblResults_FvY.Text = mAcheck.IR_6_17_Y.ToString("0.00")
        If mAcheck.IR_6_17_Y > 1 Then
            lblPassFail_FvY.BackColor = Drawing.Color.Red
        Else
            lblPassFail_FvY.BackColor = Drawing.Color.LightGreen
        End If
        lblResults_FvZ.Text = mAcheck.IR_6_17_Z.ToString("0.00")
        If mAcheck.IR_6_17_Z > 1 Then
            lblPassFail_FvZ.BackColor = Drawing.Color.Red
        Else
            lblPassFail_FvZ.BackColor = Drawing.Color.LightGreen
        End If

        ' The combined check adds three unrounded terms. The texts keep two decimals for
        ' PrintCodeCheck, so e.g. 0.404 + 0.354 + 0.204 prints as 0.40 + 0.35 + 0.20 = 0.96.
        Dim tempdbl As Double
        'group 6.17'6.3.3 equations 6.61 and 6.62
        mIR_N_txt = mAcheck.IRtermN.ToString("0.00")
        tempdbl = mAcheck.IRtermN
        mIR_Muu_txt = mAcheck.IRtermMu.ToString("0.00")
        tempdbl += mAcheck.IRtermMu
        mIR_Mvv_txt = mAcheck.IRtermMv.ToString("0.00")
        tempdbl += mAcheck.IRtermMv
        ' Kept so PrintCodeCheck can print the same sum and the same OK/FAILS verdict.
        mIRsum = tempdbl
        lbl62_N.Text = mIR_N_txt
        lbl62_Muu.Text = mIR_Muu_txt
        lbl62_Mvv.Text = mIR_Mvv_txt
        lbl62_sum.Text = tempdbl.ToString("0.00")
        'Equ 6.82
        If tempdbl <= 1 Then
            lblPassFail_62.BackColor = Drawing.Color.LightGreen
        Else
            lblPassFail_62.BackColor = Drawing.Color.Red
        End If

    End Sub


    ''' <summary>
    ''' Tests the rules in order and stops at the first failure, showing its message. True means
    ''' PerformCodeCheck may run.
    ''' </summary>
    Private Function DataCheckOK() As Boolean

        'checks data validity. Returns true if data is OK else false
        Dim tempStr As String
        ' A lowercase "clear" still resets the label because DisplayError compares it in upper
        ' case.
        tempStr = "clear"
        Call DisplayError(tempStr)

        'Fy must not be zero
        If mFy <= 0 Then
            tempStr = "Fy <= zero"
            Call DisplayError(tempStr)
            Return False
        End If

        'joint check is Tension and bolted
        If optLegFixingBolted.Checked And mN_Ed < 0 Then
            ' Bolted joint data is only required when the load is tension. Every one of the four
            ' values must be positive, so a blank bolt count (read as 0) fails.
            If mJoint_Bolt_number <= 0 Or mJoint_d0 <= 0 Or mJoint_e2 <= 0 Or mJoint_pitch <= 0 Then
                tempStr = "Bolted joint data is missing"
                Call DisplayError(tempStr)
                Return False
            End If
        End If

        'column check
        If mIsAnnexBB And (mLc_YY <= 0 Or mLc_ZZ <= 0) Then
            ' Both buckling lengths are needed only when the annex option is on; otherwise zero
            ' lengths are accepted.
            tempStr = "Column Lc.y or Lc.x <= 0"
            Call DisplayError(tempStr)
            Return False
        End If

        Return True

    End Function

    Private Sub PerformCodeCheck()

        ' A new check object each run, so no result from an earlier input survives into this one.
        mAcheck = New cBSEN_1993_AngleCheck

        ' mJointIsBolted is refreshed from the option button here. DataCheckOK runs earlier in
        ' RecalculateAll, so it reads the option button directly.
        If optLegFixingBolted.Checked = True Then
            ' The bolted flag is taken from the option button again here, so the flag matches what
            ' DataCheckOK tested.
            mJointIsBolted = True
        Else
            mJointIsBolted = False
        End If


        'pass variable to mAcheck
        With mAcheck

            ' Every input the check needs is set before CodeCheck is called; the loads are in kN
            ' and kNm and the lengths in mm, as parsed by txtInput_TextChanged.
            .AngleSection = mS

            .Fy = mFy
            .Fu = mFu

            .N_Ed = mN_Ed

            .Myy_Ed = mMyy_Ed
            .Mzz_Ed = mMzz_Ed

            .Fv_Y_Ed = mFv_Y_Ed
            .Fv_Z_Ed = mFv_Z_Ed

            .lcVV = mLc_VV
            .lcYY = mLc_YY
            .lcZZ = mLc_ZZ

            .IsAnnexBB = mIsAnnexBB

            .IsBolted = mJointIsBolted
            .Joint_Bolt_number = mJoint_Bolt_number
            .Joint_d0 = mJoint_d0
            .Joint_e2 = mJoint_e2
            .Joint_pitch = mJoint_pitch

            ' Runs the check; DisplayResults, Print_Output and cmdViewCalcs_Click read its results
            ' afterwards.
            .CodeCheck()

        End With

    End Sub

    ''' <summary>
    ''' A recent-file click goes through the same path as File Open.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        'opens file sent from File menu click event
        OpenFile(file_name)
    End Sub
    ''' <summary>
    ''' FileRead runs before Add, so a path whose read throws is not added to the recent list.
    ''' </summary>
    Private Sub OpenFile(ByVal file_name As String)
        'calls the file read routine and passes the file_name
        FileRead(file_name)
        'adds or updates the MRU
        m_MruList.Add(file_name)
    End Sub
    ''' <summary>
    ''' Writes a header line, the user-section flag, the section ID, D, B and t, the combo and list
    ''' indices, then the twelve input texts. FileRead expects exactly this order, so any new line
    ''' has to be added at the same position in both.
    ''' </summary>
    Private Sub FileSave(ByVal fname As String)

        'Write data to a text file.
        Using sw As New System.IO.StreamWriter(fname)
            sw.WriteLine("BS EN 1993-1-1 angle code check")
            ' FileRead treats any nonzero value on this line as a user section.
            sw.WriteLine(Val(mIsUserSection))
            sw.WriteLine(mS.ID)
            ' The dimensions come from mS, so for a catalogue section the catalogue dimensions are
            ' saved and later appear in the user-dimension boxes.
            sw.WriteLine(mS.Depth)
            sw.WriteLine(mS.Breadth)
            sw.WriteLine(mS.thickness)
            sw.WriteLine(mcboSectionsIndex)
            sw.WriteLine(mlstSectionsSelectedIndex)

            sw.WriteLine(txtLcYY.Text)
            sw.WriteLine(txtLcZZ.Text)
            sw.WriteLine(txtLcVV.Text)

            sw.WriteLine(txtPax.Text)

            sw.WriteLine(txtMyy.Text)
            sw.WriteLine(txtMzz.Text)

            sw.WriteLine(txtFvv_Y.Text)
            sw.WriteLine(txtFvv_Z.Text)

            sw.WriteLine(txtJointBolts.Text)
            sw.WriteLine(txtJointPitch.Text)
            sw.WriteLine(txtJointE2.Text)
            sw.WriteLine(txtJointD0.Text)

        End Using


    End Sub

    ''' <summary>
    ''' Reads lines in FileSave's order and ignores the header. Setting the combo index reloads the
    ''' section list and selects item 0, and then the saved list index is applied. Each text
    ''' assignment fires txtInput_TextChanged, so intermediate recalculations run with half-loaded
    ''' values until the final call below.
    ''' </summary>
    Private Sub FileRead(ByVal fname As String)
        'Read data from a text file.
        Using sr As System.IO.StreamReader = New System.IO.StreamReader(fname)
            Dim tempStr As String = sr.ReadLine()
            ' CShort throws on a flag line that is not numeric, and the exception leaves this
            ' method.
            Dim IsUserSectionNo As Short = CShort(sr.ReadLine())

            ' The saved section ID only goes into mSectionID; the selection itself is restored
            ' from the indices below.
            mSectionID = sr.ReadLine

            txtUserData_D.Text = sr.ReadLine()
            txtUserData_B.Text = sr.ReadLine()
            txtUserData_t.Text = sr.ReadLine()

            ' Setting the index raises cboSection_SelectedIndexChanged, which rereads the
            ' catalogue, so the list index below must be applied after it.
            cboSection.SelectedIndex = CInt(sr.ReadLine())
            lstSections.SelectedIndex = CInt(sr.ReadLine())
            ' The flag is applied after the list selection, because
            ' lstSections_SelectedIndexChanged forces mIsUserSection to False; the value from the
            ' file therefore wins.
            mIsUserSection = Not (Val(IsUserSectionNo) = 0)

            txtLcYY.Text = sr.ReadLine()
            txtLcZZ.Text = sr.ReadLine()
            txtLcVV.Text = sr.ReadLine()

            txtPax.Text = sr.ReadLine()

            txtMyy.Text = sr.ReadLine()
            txtMzz.Text = sr.ReadLine()

            txtFvv_Y.Text = sr.ReadLine()
            txtFvv_Z.Text = sr.ReadLine()

            txtJointBolts.Text = sr.ReadLine()
            txtJointPitch.Text = sr.ReadLine()
            txtJointE2.Text = sr.ReadLine()
            txtJointD0.Text = sr.ReadLine()

        End Using
        ' One recalculation with every loaded value in place, which overwrites any errors from the
        ' intermediate runs.
        RecalculateAll()

        Me.Text = mTitle & " File = " & fname

    End Sub

    ''' <summary>
    ''' Any casing of "clear" resets the label to the normal colour with no text. Any other text is
    ''' shown bold, white on red. The argument is passed ByRef but never changed.
    ''' </summary>
    Private Sub DisplayError(ByRef t As String)
        If UCase(t) = "CLEAR" Then
            lblError.BackColor = System.Drawing.SystemColors.Control
            lblError.Text = ""
        Else
            lblError.Visible = True
            lblError.Font = New Drawing.Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Bold)
            lblError.BackColor = Drawing.Color.Red
            lblError.ForeColor = Color.White
            lblError.Text = t
        End If
    End Sub

    ''' <summary>
    ''' Cancelling the printer dialog returns without printing. The margins are in hundredths of an
    ''' inch: 40 on the left and 10 on the other sides.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)
        Dim pd As New System.Drawing.Printing.PrintDocument
        pd.PrintController = New System.Drawing.Printing.StandardPrintController

        ' Allow the user to choose the page range he or she
        ' would like to print.
        If PrintDialog1.ShowDialog = DialogResult.OK Then

            ' Set the printer name in the PrintDocument.
            pd.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName

            pd.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 10, 10)

            ' If the user clicked OK, allow the user to specify
            ' the part of the document to print, and print it.
            pd.OriginAtMargins = True
        Else
            pd = Nothing
            Exit Sub
        End If

        ' The page handler is attached only for this print or preview and removed afterwards, so
        ' repeated calls do not draw the page twice.
        AddHandler pd.PrintPage, AddressOf Print_Output
        ' The preview raises PrintPage through the same handler, so preview and print produce the
        ' same single page.
        If IsPrintPreview = True Then

            PrintPreviewDialog1.Document = pd
            PrintPreviewDialog1.UseAntiAlias = True 'make it look nice
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            pd.Print()
        End If
        RemoveHandler pd.PrintPage, AddressOf Print_Output

    End Sub

    ''' <summary>
    ''' Draws one page. X is the running vertical position, starting at 180 below the shared header;
    ''' if the header routine returns False, nothing else is drawn.
    ''' </summary>
    Private Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        'call a general method to print the calculation sheet
        Dim X As Single
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) = True Then
            X = 180
        Else
            Exit Sub
        End If

        Dim colWidth, c1 As Integer
        Dim tempF As Single
        Dim tempY As Single

        'set column spacing
        colWidth = CInt((e.MarginBounds.Width / 10))
        c1 = e.MarginBounds.X
        ' The columns are tenths of the margin width, e.g. with a width of 750, colWidth is 75 and
        ' c3 is c1 + 150.
        Dim c2 As Single = c1 + colWidth
        Dim c3 As Single = c1 + 2 * colWidth
        Dim c4 As Single = c1 + 3 * colWidth
        Dim c5 As Single = c1 + 4 * colWidth
        Dim c6 As Single = c1 + 5 * colWidth
        Dim c7 As Single = c1 + 6 * colWidth
        Dim c8 As Single = c1 + 7 * colWidth
        Dim c9 As Single = c1 + 8 * colWidth
        Dim c10 As Single = c1 + 9 * colWidth

        'Print the output using Courier New fonts.
        Dim InputVariableFont As New Font("Courier New", 10, FontStyle.Regular)
        Dim InputVariableFontB As New Font("Courier New", 10, FontStyle.Bold)
        Dim TitleFont As New Font("Courier New", 12, FontStyle.Regular)

        tempY = TitleFont.GetHeight(e.Graphics)
        tempF = InputVariableFont.GetHeight(e.Graphics)

        e.Graphics.DrawString("Code check single angle to BS EN 1993-1-1 and BS5950", _
                              InputVariableFontB, Brushes.Black, CInt(c1), X)
        ' Rows advance by one line height; a step of two lines leaves a blank line between blocks.
        X = X + 2 * tempF

        e.Graphics.DrawString("Design loads", InputVariableFontB, Brushes.Black, CInt(c1), X)
        e.Graphics.DrawString("kN", InputVariableFont, Brushes.Black, c3, X)
        e.Graphics.DrawString("kN-m", InputVariableFont, Brushes.Black, c7, X)
        X = X + tempF
        e.Graphics.DrawString("Axial load  (N.Ed) = " & Format(mN_Ed, "##,##0.00"), InputVariableFont, Brushes.Black, CInt(c1), X)
        e.Graphics.DrawString("Moment y-y  (My.Ed) = " & Format(mMyy_Ed, "##,##0.00"), InputVariableFont, Brushes.Black, c6, X)
        X = X + tempF
        e.Graphics.DrawString("Shear Y     (Vy.Ed) = " & Format(mFv_Y_Ed, "##,##0.00"), InputVariableFont, Brushes.Black, CInt(c1), X)
        e.Graphics.DrawString("Moment z-z  (Mz.Ed) = " & Format(mMzz_Ed, "##,##0.00"), InputVariableFont, Brushes.Black, c6, X)
        X = X + tempF
        e.Graphics.DrawString("Shear Z     (Vz.Ed) = " & Format(mFv_Z_Ed, "##,##0.00"), InputVariableFont, Brushes.Black, CInt(c1), X)

        X = X + 2 * tempF
        ' The principal-axis angle is stored in radians and printed in degrees, e.g. π/4 prints as
        ' "45.00 deg.".
        Dim sx As String = "Moments resolved about principal axes  (kNm).   " & mchrAlpha & " = " & Format(mS.theta * 180 / Math.PI, "0.00 deg.")
        e.Graphics.DrawString(sx, InputVariableFont, Brushes.Black, CInt(c1), X)
        tempY = X - 0.15 * tempY
        X = X + tempF
        e.Graphics.DrawString("Mu.Ed = " & Format(mAcheck.Muu_Ed, "##,##0.00"), InputVariableFont, Brushes.Black, CInt(c1), X)
        e.Graphics.DrawString("Mv.Ed = " & Format(mAcheck.Mvv_Ed, "##,##0.00"), InputVariableFont, Brushes.Black, c3, X)

        X = X + 2 * tempF
        e.Graphics.DrawString("Member input", InputVariableFontB, Brushes.Black, CInt(c1), X)
        X = X + tempF
        e.Graphics.DrawString("Lc vv = " & CStr(mLc_VV), InputVariableFont, Brushes.Black, CInt(c1), X)
        ' The y-y and z-z lengths are printed only when the annex option is on, which is also the
        ' only time DataCheckOK requires them.
        If mIsAnnexBB Then
            e.Graphics.DrawString("Lc yy = " & CStr(mLc_YY), InputVariableFont, Brushes.Black, c3, X)
            e.Graphics.DrawString("Lc_zz = " & CStr(mLc_ZZ), InputVariableFont, Brushes.Black, c5, X)
        End If

        X = X + 2 * tempF
        e.Graphics.DrawString("Section data", InputVariableFontB, Brushes.Black, CInt(c1), X)
        X = X + tempF
        ' With a typed Fy no grade applies, so only Fy is printed, in column 5; otherwise the
        ' grade takes column 5 and Fy moves to column 7.
        If mIsUserFy = True Then
            e.Graphics.DrawString(mS.ID, InputVariableFont, Brushes.Black, CInt(c1), X)
            e.Graphics.DrawString("Fy =" & mFy.ToString("0.0") & " MPa", InputVariableFont, Brushes.Black, c5, X)
        Else
            e.Graphics.DrawString(mS.ID, InputVariableFont, Brushes.Black, CInt(c1), X)
            e.Graphics.DrawString("Grade " & mGrade, InputVariableFont, Brushes.Black, c5, X)
            e.Graphics.DrawString("Fy =" & mFy.ToString("0.0") & " MPa", InputVariableFont, Brushes.Black, c7, X)
        End If


        X = X + tempF

        ' The joint block appears only for bolted tension, matching the condition under which
        ' DataCheckOK requires the bolt data.
        If mJointIsBolted And mN_Ed < 0 Then

            X = X + tempF
            e.Graphics.DrawString("Load is tension and the joint is bolted", InputVariableFont, Brushes.Black, CInt(c1), X)

            X = X + tempF
            e.Graphics.DrawString("Number of bolts   = " & CStr(mJoint_Bolt_number), InputVariableFont, Brushes.Black, CInt(c1), X)
            e.Graphics.DrawString("Pitch             = " & CStr(mJoint_pitch), InputVariableFont, Brushes.Black, c5, X)

            X = X + tempF
            e.Graphics.DrawString("Edge distance e2  = " & CStr(mJoint_e2), InputVariableFont, Brushes.Black, CInt(c1), X)
            e.Graphics.DrawString("Hole diameter d0  = " & CStr(mJoint_d0), InputVariableFont, Brushes.Black, c5, X)

            X = X + 2 * tempF
        Else
            X = X + 2 * tempF
        End If

        ' Set by the check object when the section is class 4 for the chosen Fy; the reduced Fy it
        ' used in compression is printed.
        If mAcheck.FyIsChangedClass4 Then
            e.Graphics.DrawString("The section is class 4 for the designated Fy.", InputVariableFont, Brushes.Black, CInt(c1), X)
            X = X + tempF
            e.Graphics.DrawString("To design as a class 3 section the Fy to be used in compression has been reduced.", InputVariableFont, Brushes.Black, CInt(c1), X)
            X = X + tempF
            e.Graphics.DrawString("Fy for class 3 = " & mAcheck.Fy_reduced.ToString("0.00"), InputVariableFont, Brushes.Black, CInt(c1), X)
            X = X + tempF
        End If


        X = X + tempF
        e.Graphics.DrawString("D  = " & Format(mS.Depth, "0.00"), InputVariableFont, Brushes.Black, CInt(c1), X)
        e.Graphics.DrawString("B  = " & Format(mS.Breadth, "0.00"), InputVariableFont, Brushes.Black, c3, X)
        e.Graphics.DrawString("tw = " & Format(mS.thickness, "0.00"), InputVariableFont, Brushes.Black, c5, X)
        e.Graphics.DrawString("Area = " & Format(mS.Area, "#,0.00") & "  mm2 ", InputVariableFont, Brushes.Black, c7, X)
        X = X + tempF
        'axis directions change - copy of misprint
        e.Graphics.DrawString("Iu-u = " & mS.EC_Iuu.ToString("#,0.0"), InputVariableFont, Brushes.Black, CInt(c1), X)
        e.Graphics.DrawString("Iv-v = " & mS.EC_Ivv.ToString("#,0.0"), InputVariableFont, Brushes.Black, c5, X)
        X = X + tempF
        e.Graphics.DrawString("W.el u-u point 1 = " & mS.EC_Wel_uu1.ToString("#,0.0"), InputVariableFont, Brushes.Black, CInt(c1), X)
        e.Graphics.DrawString("W.el u-u point 2 = " & mS.EC_Wel_uu2.ToString("#,0.0"), InputVariableFont, Brushes.Black, c5, X)
        X = X + tempF
        e.Graphics.DrawString("W.el v-v point 1 = " & mS.EC_Wel_vv1.ToString("#,0.0"), InputVariableFont, Brushes.Black, CInt(c1), X)
        e.Graphics.DrawString("W.el v-v point 2 = " & mS.EC_Wel_vv2.ToString("#,0.0"), InputVariableFont, Brushes.Black, c5, X)
        X = X + tempF
        e.Graphics.DrawString("W.el v-v point 3 = " & mS.EC_Wel_vv3.ToString("#,0.0"), InputVariableFont, Brushes.Black, CInt(c1), X)

        X = X + 2 * tempF
        e.Graphics.DrawString("Design resistances (kN, kNm)", InputVariableFont, Brushes.Black, CInt(c1), X)
        X = X + tempF
        ' A negative load prints the tension resistance; otherwise the compression and buckling
        ' resistances are printed.
        If mN_Ed < 0 Then 'hack to add tension resistance
            e.Graphics.DrawString("Nt.Rd = " & Format(mAcheck.NtRd_kN, "#,0.0"), InputVariableFont, Brushes.Black, CInt(c1), X)
        Else
            e.Graphics.DrawString("Nc.Rd = " & Format(mAcheck.NcRd_kN, "#,0.0"), InputVariableFont, Brushes.Black, CInt(c1), X)
            e.Graphics.DrawString("Nb.Rd = " & Format(mAcheck.NbRd_kN, "#,0.0"), InputVariableFont, Brushes.Black, c4, X)
        End If
        X = X + tempF
        e.Graphics.DrawString("M.el.uu.Rd = " & Format(mAcheck.Mel_uu_Rd_kNm, "#,0.0"), InputVariableFont, Brushes.Black, CInt(c1), X)
        e.Graphics.DrawString("M.el.vv.Rd = " & Format(mAcheck.Mel_vv_Rd_kNm, "#,0.0"), InputVariableFont, Brushes.Black, c4, X)
        e.Graphics.DrawString("Mb.uu.Rd = " & Format(mAcheck.MbuuRd_kNm, "#,0.0"), InputVariableFont, Brushes.Black, c7, X)
        X = X + tempF

        'code check
        PrintCodeCheck(X, e)

        'Print picture
        X = X + 2 * tempF
        ' PrintCodeCheck has moved X below the ratio lines through its ByRef argument, so the
        ' picture is drawn in column 6 under them.
        e.Graphics.DrawImage(picSection.Image, c6, X)

        'print footer
        X = e.MarginBounds.Bottom - 4 * tempF
        ' The footer is anchored four lines above the bottom margin, whatever the height of the
        ' content above it.
        e.Graphics.DrawString(General1.Footer1, InputVariableFont, Brushes.Black, CInt(c1), X) : X = X + tempF
        e.Graphics.DrawString(General1.Footer2, InputVariableFont, Brushes.Black, CInt(c1), X) : X = X + tempF
        e.Graphics.DrawString(General1.Footer3, InputVariableFont, Brushes.Black, CInt(c1), X)

        ' The fonts are created per page, so they are disposed at its end.
        InputVariableFont.Dispose()
        InputVariableFontB.Dispose()
        TitleFont.Dispose()

    End Sub

    ''' <summary>
    ''' y is ByRef so the caller continues below these lines. c6 uses the same tenth-of-width grid
    ''' as Print_Output, so the right-hand column lines up.
    ''' </summary>
    Private Sub PrintCodeCheck(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        'the interaction ratios of the code check
        Dim c1 As Single = e.MarginBounds.X
        Dim c6 As Single = c1 + 5 * CInt(e.MarginBounds.Width / 10)
        Dim InputVariableFont As New Font("Courier New", 10, FontStyle.Regular)
        Dim InputVariableFontB As New Font("Courier New", 10, FontStyle.Bold)
        Dim tempF As Single = InputVariableFont.GetHeight(e.Graphics)

        y = y + tempF
        e.Graphics.DrawString("Code checks (interaction ratios)", InputVariableFontB, Brushes.Black, c1, y)
        y = y + tempF
        ' The same tension or compression split as the resistances block above.
        If mN_Ed < 0 Then
            e.Graphics.DrawString("6.2.3   Tension        (6.5)  = " & mAcheck.IR_6_5.ToString("0.00"), InputVariableFont, Brushes.Black, c1, y)
        Else
            e.Graphics.DrawString("6.2.4   Compression    (6.9)  = " & mAcheck.IR_6_9.ToString("0.00"), InputVariableFont, Brushes.Black, c1, y)
            e.Graphics.DrawString("6.3.1.1 Col buckle  (6.46) = " & mAcheck.IR_6_46.ToString("0.00"), InputVariableFont, Brushes.Black, c6, y)
        End If
        y = y + tempF
        e.Graphics.DrawString("6.2.5   Bending u-u    (6.12) = " & mAcheck.IR_6_12_uu.ToString("0.00"), InputVariableFont, Brushes.Black, c1, y)
        e.Graphics.DrawString("6.2.5   Bending v-v (6.12) = " & mAcheck.IR_6_12_vv.ToString("0.00"), InputVariableFont, Brushes.Black, c6, y)
        y = y + tempF
        e.Graphics.DrawString("6.2.6   Shear Y        (6.17) = " & mAcheck.IR_6_17_Y.ToString("0.00"), InputVariableFont, Brushes.Black, c1, y)
        e.Graphics.DrawString("6.2.6   Shear Z     (6.17) = " & mAcheck.IR_6_17_Z.ToString("0.00"), InputVariableFont, Brushes.Black, c6, y)
        y = y + tempF
        e.Graphics.DrawString("6.3.2.1 LTB u-u        (6.54) = " & mAcheck.IR_6_54.ToString("0.00"), InputVariableFont, Brushes.Black, c1, y)
        y = y + tempF
        ' The verdict uses the same rule as lblPassFail_62: OK at or below 1, FAILS above it.
        e.Graphics.DrawString("6.2.1 (7)  N.Ed/N.Rd + Mu.Ed/Mu.Rd + Mv.Ed/Mv.Rd = " & mIR_N_txt & " + " & mIR_Muu_txt & " + " & _
                              mIR_Mvv_txt & " = " & mIRsum.ToString("0.00") & IIf(mIRsum <= 1, "  OK", "  FAILS"), InputVariableFont, Brushes.Black, c1, y)
        y = y + tempF

        InputVariableFont.Dispose()
        InputVariableFontB.Dispose()

    End Sub

    ''' <summary>
    ''' A SelectedIndex of -1 (nothing selected) is ignored. The index is stored for FileSave, and
    ''' any catalogue pick turns off the user section.
    ''' </summary>
    Private Sub lstSections_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstSections.SelectedIndexChanged
        'a catalogue section is selected: user data is switched off
        If lstSections.SelectedIndex < 0 Then Exit Sub
        mIsUserSection = False
        mlstSectionsSelectedIndex = lstSections.SelectedIndex
        RecalculateAll()
    End Sub

    ''' <summary>
    ''' Switches to the typed dimensions; RecalculateAll checks that they are present and that D is
    ''' not less than B.
    ''' </summary>
    Private Sub cmdRunUserSection_Click(sender As System.Object, e As System.EventArgs) Handles cmdRunUserSection.Click
        mIsUserSection = True
        RecalculateAll()
    End Sub

    ''' <summary>
    ''' Only enables or disables the y-y and z-z inputs; their values stay in the fields and are
    ''' used only while the option is on.
    ''' </summary>
    Private Sub chkUseBB_1_2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkUseBB_1_2.CheckedChanged
        mIsAnnexBB = chkUseBB_1_2.Checked
        lblLc_YY.Enabled = mIsAnnexBB
        lblLc_ZZ.Enabled = mIsAnnexBB
        txtLcYY.Enabled = mIsAnnexBB
        txtLcZZ.Enabled = mIsAnnexBB
        RecalculateAll()
    End Sub

    ''' <summary>
    ''' Both option buttons share this handler. The bolt-data panel is shown only for a bolted leg.
    ''' </summary>
    Private Sub optLegFixing_Click(sender As System.Object, e As System.EventArgs) Handles optLegFixingBolted.Click, optLegFixingWelded.Click
        mJointIsBolted = optLegFixingBolted.Checked
        mJointIsWelded = optLegFixingWelded.Checked
        pnlBolted.Visible = mJointIsBolted
        RecalculateAll()
    End Sub

    Private Sub txtInput_Enter(sender As Object, e As System.EventArgs) Handles txtPax.Enter, txtMyy.Enter, txtMzz.Enter, txtFvv_Y.Enter, txtFvv_Z.Enter, _
        txtLcVV.Enter, txtLcYY.Enter, txtLcZZ.Enter, txtL_LTB.Enter, txtTorsion.Enter, txtFy.Enter
        ' Focus and key handling for these boxes is delegated to General1.
        General1.Got_focus_txt(sender)
    End Sub

    Private Sub txtInput_Leave(sender As Object, e As System.EventArgs) Handles txtPax.Leave, txtMyy.Leave, txtMzz.Leave, txtFvv_Y.Leave, txtFvv_Z.Leave, _
        txtLcVV.Leave, txtLcYY.Leave, txtLcZZ.Leave, txtL_LTB.Leave, txtTorsion.Leave, txtFy.Leave
        General1.Lost_focus_txt(sender)
    End Sub

    Private Sub txtInput_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPax.KeyPress, txtMyy.KeyPress, txtMzz.KeyPress, _
        txtFvv_Y.KeyPress, txtFvv_Z.KeyPress, txtLcVV.KeyPress, txtLcYY.KeyPress, txtLcZZ.KeyPress, txtL_LTB.KeyPress, txtTorsion.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    ''' <summary>
    ''' Every change re-parses all twelve fields rather than only the sender, so the fields always
    ''' match every box; a blank box reads as 0.
    ''' </summary>
    Private Sub txtInput_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtPax.TextChanged, txtMyy.TextChanged, txtMzz.TextChanged, _
        txtFvv_Y.TextChanged, txtFvv_Z.TextChanged, txtLcVV.TextChanged, txtLcYY.TextChanged, txtLcZZ.TextChanged, txtL_LTB.TextChanged, txtTorsion.TextChanged, _
        txtJointBolts.TextChanged, txtJointPitch.TextChanged, txtJointE2.TextChanged, txtJointD0.TextChanged
        'loads kN, kNm and lengths mm for PerformCodeCheck
        mN_Ed = Val(txtPax.Text)
        mMyy_Ed = Val(txtMyy.Text)
        mMzz_Ed = Val(txtMzz.Text)
        mFv_Y_Ed = Val(txtFvv_Y.Text)
        mFv_Z_Ed = Val(txtFvv_Z.Text)
        mLc_VV = Val(txtLcVV.Text)
        mLc_YY = Val(txtLcYY.Text)
        mLc_ZZ = Val(txtLcZZ.Text)
        mJoint_Bolt_number = Val(txtJointBolts.Text)
        mJoint_pitch = Val(txtJointPitch.Text)
        mJoint_e2 = Val(txtJointE2.Text)
        mJoint_d0 = Val(txtJointD0.Text)
        RecalculateAll()
    End Sub

    ''' <summary>
    ''' Opens a new window on each click, showing the calculation text of the last check object.
    ''' </summary>
    Private Sub cmdViewCalcs_Click(sender As System.Object, e As System.EventArgs) Handles cmdViewCalcs.Click
        Dim f As New frmCodeData
        f.Width = 700
        f.Show()
        f.txtData.Text = mAcheck.CalculationDetails
    End Sub

    ''' <summary>
    ''' Both help buttons share this text. It is shown in the default frmCodeData instance, so
    ''' repeated clicks reuse the same window.
    ''' </summary>
    Private Sub cmdMomentsHelp_Click(sender As System.Object, e As System.EventArgs) Handles cmdMomentsHelp.Click, cmdHelpMoments.Click
        Dim t As String
        t = vbCrLf & "My.Ed and Mz.Ed are the moments about the geometric axes y-y and z-z of the angle." & vbCrLf
        t = t & "A positive My.Ed and a positive Mz.Ed each put point 1 in tension." & vbCrLf
        t = t & "They are resolved about the principal axes u-u and v-v (angle " & mchrAlpha & ") to Mu.Ed and Mv.Ed." & vbCrLf
        t = t & "6.2.5: the elastic resistances use the smallest section modulus of the points 1, 2 and 3." & vbCrLf
        t = t & "6.3.2: lateral torsional buckling about u-u over the length Lc v-v, Mcr from BS5950 Annex B.2." & vbCrLf
        t = t & "6.2.1 (7): N.Ed/N.Rd + Mu.Ed/Mu.Rd + Mv.Ed/Mv.Rd <= 1." & vbCrLf
        ' The window is shown before its caption and text are set; the text box is filled on the
        ' already-open window.
        frmCodeData.Show()
        frmCodeData.Text = "Help on moments"
        frmCodeData.txtData.Text = t
    End Sub

    ''' <summary>
    ''' Help text on bolted leg connections in tension, shown in the same default frmCodeData
    ''' window.
    ''' </summary>
    Private Sub cmdJointHelp_Click(sender As System.Object, e As System.EventArgs) Handles cmdJointHelp.Click
        Dim t As String
        t = vbCrLf & "Tension in an angle connected by one leg, BS EN 1993-1-8 3.10.3." & vbCrLf
        t = t & "Bolts in one row along the member, pitch p1, edge distance e2, hole diameter d0." & vbCrLf
        t = t & "1 bolt:   Nu.Rd = 2.0 (e2 - 0.5 d0) t fu / " & mchrGamma & "M2" & vbCrLf
        t = t & "2 bolts:  Nu.Rd = " & mchrBeta & "2 A.net fu / " & mchrGamma & "M2" & vbCrLf
        t = t & "3 or more bolts:  Nu.Rd = " & mchrBeta & "3 A.net fu / " & mchrGamma & "M2" & vbCrLf
        t = t & mchrBeta & "2 and " & mchrBeta & "3 are interpolated on p1 between 2.5 d0 and 5 d0 (Table 3.8)." & vbCrLf
        t = t & "Nt.Rd is the lesser of Nu.Rd and Npl.Rd. A welded leg uses Npl.Rd = A fy / " & mchrGamma & "M0." & vbCrLf
        frmCodeData.Show()
        frmCodeData.Text = "Help on bolted joints"
        frmCodeData.txtData.Text = t
    End Sub

    ''' <summary>
    ''' Any file type can be chosen; FileRead throws if the lines do not match the saved layout.
    ''' </summary>
    Private Sub mnuFileOpen_Click(sender As System.Object, e As System.EventArgs) Handles mnuFileOpen.Click
        With dlgOpen
            .Title = "Open existing angle data file"
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                OpenFile(.FileName)
            End If
        End With
    End Sub

    ''' <summary>
    ''' The path is added to the recent list only after FileSave returns without throwing.
    ''' </summary>
    Private Sub mnuFileSave_Click(sender As System.Object, e As System.EventArgs) Handles mnuFileSave.Click
        With dlgSave
            .Title = "Save angle data"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                FileSave(.FileName)
                m_MruList.Add(.FileName)
            End If
        End With
    End Sub

    Private Sub mnuExit_Click(sender As System.Object, e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both print menu items share this handler, and the sender tells preview from print. Nothing
    ''' prints until one recalculation has passed DataCheckOK.
    ''' </summary>
    Private Sub mnuPrint_Click(sender As System.Object, e As System.EventArgs) Handles mnuPrint.Click, mnuPrintPreview.Click
        If mIsCodeChecked = True Then
            PrintOutput(sender Is mnuPrintPreview)
        Else
            MsgBox("Cannot print. Insufficient data. Have you any input errors?", MsgBoxStyle.Critical, "Printing error")
        End If
    End Sub

    ''' <summary>
    ''' The help file is expected in the application's own directory.
    ''' </summary>
    Private Sub mnuHelpProgram_Click(sender As System.Object, e As System.EventArgs) Handles mnuHelpProgram.Click
        General1.ShowHelpFile(Me, My.Application.Info.DirectoryPath & "\bsen1993-2005.chm")
    End Sub

    Private Sub mnuHelpAbout_Click(sender As System.Object, e As System.EventArgs) Handles mnuHelpAbout.Click
        General1.DisplayAboutForm(Me, mTitle, mAppVersion, mAppVersionDate, mAppAboutMessage, mRegisteredUser)
    End Sub
End Class
