' Event handlers for the main steel member check form. Load fills the working fields with
' defaults, reads the national partial factors from the registry, and fills the steel grade and
' section lists. After that, each edit of a text box, list or option button writes one form-level
' field and then calls PassInputData, which takes the new value into the check. Most handlers
' return at once while IsInitialising is true, so that setting controls in code does not start a
' recalculation. The menu and command handlers open other calculation forms, print, read and save
' data files, and refill the section list by shape.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Windows.Forms
Imports General_1
Imports DesignCalcs_Render
Imports BsStability_DataEu

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

	Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' ----------------------------------------------
		' Sub Main placed here for 2019 compatibility
		' ----------------------------------------------
        Dim Debug As Boolean = True ' set false to use existing code
        ' Debug is forced to False here, so Main always runs before LoadAfterMain. Setting it back
        ' to True skips Main and with it the licence check described below.
        Debug = False
        If Debug = False Then
            Call Main()
        End If
        ' Runs in both branches. The field defaults and list set-up below therefore happen whether
        ' or not Main ran.
        Call LoadAfterMain()
    End Sub

    ''' <summary>
    ''' The rest of Load, after Main's licence check. Tests, which the check refuses, create frmMain
    ''' without showing it and call this in place of Load.
    ''' </summary>
    Friend Sub LoadAfterMain()
        ' The same string becomes the window caption and stays in mTitle for other code to read.
        mTitle = "BS EN 1993-1-1:2005  (Eurocode 3)"

        Me.Text = mTitle
        ' modifyed for code samples program
        RecordUse("BS_EN_1993-1_2005", mRegisteredUser)
		' Loads the partial factors and imperfection factors before anything below can call
		' PassInputData, so the first calculation already uses the registry values.
		Call GetNADsettings()

        mAppName = My.Application.Info.ProductName
        mAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        mAppVersionDate = My.Application.Info.Description
        ' The help file is looked up next to the executable. mnuHelp_Click passes this path to
        ' ShowHelpFile.
        mAppHelpFileName = My.Application.Info.DirectoryPath & "\bsen1993-2005.chm"
        mAppHomeDirectory = My.Application.Info.DirectoryPath

        ' Holds the recent-files entries under the "EC3_2005" settings key and shows them under
        ' mnuFileM. mnuSave_Click adds to it after each save.
        m_MruList = New cMruList("EC3_2005", "frmMainMRU", mnuFileM, 5)

        ' ------------------------
        '   Initialise variables
        ' ------------------------

        mLoadingForm = True
        ' ------------------------------
        '   Initialise variables here
        ' ------------------------------
        mCmLT = 1.0
        ' These defaults set the starting equivalent moment factors, the lateral-torsional
        ' buckling coefficients and the manufacture type. The text box assignments below copy them
        ' to the screen.
        mCmy = 0.9
        mCmz = 0.9
        mC1LTB = 1.132
        mC2LTB = 0.45
        mkcLTB = 1
        mkLTB = 1
        ' mRolled and mWelded are kept as opposites here and in both optManufacture handlers.
        mRolled = True
        mWelded = False

		' Format rounds to two places for display. mC1LTB = 1.132 shows as "1.13", so the field
		' keeps more precision than the box until InputData(11) reads the box again.
		txtInput_0.Text = Format(mCmLT, "0.00")
		txtInput_1.Text = Format(mCmy, "0.00")
		txtInput_2.Text = Format(mCmz, "0.00")
		txtInput_11.Text = Format(mC1LTB, "0.00")
		txtInput_12.Text = Format(mC2LTB, "0.00")
		txtInput_13.Text = Format(mkcLTB, "0.00")

        ' ----------------------------
        '   load combo box with grade
        '   values from param class
        ' ----------------------------

		mNsd = 0
		' All design actions start at zero, so the first calculation runs with no load until the
		' user types values.
		mMySd = 0
		mMzSd = 0
		mVsd = 0

        ' Zero lengths until the user types them. InputData cases 3 to 5 replace these.
        mLb = 0
        mLcolMajor = 0
        mLcolMinor = 0
        ' S 275 is the starting grade, selected in lstSteelGrade, until the user picks another one
        ' or types a yield strength.
        mGrade = "S 275"
        ' These two codes are stored as plain strings for other code to read. Nothing in this file
        ' changes them afterwards.
        mLoadUnits = "UK"
        mSteelThicknesscode = "EN"

        Dim ys As New cSteelYield
        ' Fills the grade list from the steel yield class. The next line selects mGrade, which
        ' must match one of the loaded item strings exactly, or the list keeps no selection.
        ys.LoadListBoxEN10025(lstSteelGrade)
        ' Selecting the grade raises lstSteelGrade_SelectedIndexChanged. Unless IsInitialising is
        ' set, that handler clears txt_Fy, sets lblGrade and recalculates.
        lstSteelGrade.SelectedItem = mGrade

        ' NOW Set up section file list and load last used
        Dim LastUsedDataFileName As String

        ' Fills the sections-file combo with the available section data files before the saved
        ' choice is applied to its text.
        mSectData.LoadSectionFiles(cboSectionsFile)

        ' --------------------------------------------------------
        ' Now load user data file selection - starting with last
        ' used datafile, if it exsists
        ' --------------------------------------------------------
        LastUsedDataFileName = GetSetting("EC3_2005", "Sectionfile", "datafile", "British")
        ' A stored value of "Your data file" is replaced with the default, so startup always
        ' begins on the built-in file. For example, a saved "Your data file" becomes "British",
        ' and the combo then shows "British".
        If LastUsedDataFileName = "Your data file" Then
            ' No users file, but settings key created so need to revert to BSparamFile
            LastUsedDataFileName = "British"
        End If
        ' Runs while mLoadingForm is still True. The steps after it clear that flag and then
        ' select the first section, so the first section is loaded only once the file choice is in
        ' place.
        cboSectionsFile.Text = LastUsedDataFileName

        ' ---------------------------------------------------
        ' Need to now load section data and view for default
        ' section selected in sections listbox
        ' ---------------------------------------------------

        mLoadingForm = False

        ' Now load section data by selecting first section in list by default
        lstSections.SelectedIndex = 0

	End Sub

	''' <summary>
	''' For each factor, reads the registry value under "EC3_2005\NAD". If it is missing or reads as
	''' zero, the code uses the default and writes that default back, so every key exists after the
	''' first run. Val("") is 0, so a missing key takes the default branch. Text such as "abc" or a
	''' stored "0" also reads as 0 and is overwritten with the default. For example, with no "Neta"
	''' key, mNeta becomes 1.2 and "1.2" is saved.
	''' </summary>
	Private Sub GetNADsettings()

		' Get BS NAD data from registry (set in Admin program)


		Dim dVal As Double
        ' if return value = 0 then key not found, a default value is then saved in the registry
        dVal = Val(GetSetting("EC3_2005", "NAD", "GammaM0", ""))
        ' A zero result covers both "not found" and "not numeric". A real factor of zero therefore
        ' can never be kept.
        If dVal = 0 Then
            mGammaM0 = 1
            SaveSetting("EC3_2005", "NAD", "GammaM0", mGammaM0)
        Else
            mGammaM0 = dVal
        End If
        dVal = Val(GetSetting("EC3_2005", "NAD", "GammaM1", ""))
        If dVal = 0 Then
            mGammaM1 = 1
            SaveSetting("EC3_2005", "NAD", "GammaM1", mGammaM1)
        Else
            mGammaM1 = dVal
        End If
        dVal = Val(GetSetting("EC3_2005", "NAD", "GammaM5", ""))
        If dVal = 0 Then
            mGammaM5 = 1
            SaveSetting("EC3_2005", "NAD", "GammaM5", mGammaM5)
        Else
            mGammaM5 = dVal
        End If
        ' Neta has a default of 1.2. The other defaults here are 1 for each gamma and the four
        ' alpha LT values in order a to d.
        dVal = Val(GetSetting("EC3_2005", "NAD", "Neta", ""))
        If dVal = 0 Then
            mNeta = 1.2
            SaveSetting("EC3_2005", "NAD", "Neta", mNeta)
        Else
            mNeta = dVal
        End If
        ' The four alpha LT entries are read in the same way, each with its own key and default.
        dVal = Val(GetSetting("EC3_2005", "NAD", "aLT_a", ""))
        If dVal = 0 Then
            mAlphaLT_a = 0.21
            SaveSetting("EC3_2005", "NAD", "aLT_a", mAlphaLT_a)
        Else
            mAlphaLT_a = dVal
        End If
        dVal = Val(GetSetting("EC3_2005", "NAD", "aLT_b", ""))
        If dVal = 0 Then
            mAlphaLT_b = 0.34
            SaveSetting("EC3_2005", "NAD", "aLT_b", mAlphaLT_b)
        Else
            mAlphaLT_b = dVal
        End If
        dVal = Val(GetSetting("EC3_2005", "NAD", "aLT_c", ""))
        If dVal = 0 Then
            mAlphaLT_c = 0.49
            SaveSetting("EC3_2005", "NAD", "aLT_c", mAlphaLT_c)
        Else
            mAlphaLT_c = dVal
        End If
        dVal = Val(GetSetting("EC3_2005", "NAD", "aLT_d", ""))
        If dVal = 0 Then
            mAlphaLT_d = 0.76
            SaveSetting("EC3_2005", "NAD", "aLT_d", mAlphaLT_d)
        Else
            mAlphaLT_d = dVal
        End If

	End Sub

    ''' <summary>
    ''' Loads the selected section's properties into mS and then recalculates. This runs when the
    ''' user picks a section and when LoadAfterMain or a shape refill changes the selection.
    ''' </summary>
    Private Sub lstSections_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSections.SelectedIndexChanged
        If IsInitialising Then Exit Sub
        ' An empty selected item means nothing to look up, so the handler stops before touching
        ' mS.
        If lstSections.SelectedItem = "" Then Exit Sub

        ' mS is first set to a new empty object. If SectionByID throws, mS stays that empty object
        ' rather than the previous section.
        mS = New cSectionProperties
        Try
            mS = mSectData.SectionByID(Trim(lstSections.SelectedItem.ToString))
        Catch ex As Exception
            ' The error is only shown. The handler then carries on and calls PassInputData with
            ' whatever mS holds.
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try

        ' Marks mS as coming from the section file rather than a user-entered section. Other code
        ' in the form reads this flag.
        mIsUserSection = False   ' set flag for all other functions to work with
        PassInputData()
    End Sub

    ''' <summary>
    ''' Switches from a typed yield strength back to a listed grade and then recalculates.
    ''' </summary>
    Private Sub lstSteelGrade_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSteelGrade.SelectedIndexChanged

        '--------------------
        '   New grade - update earlier user selected grade
        '   set flag
        '--------------------
        If IsInitialising Then Exit Sub

        ' User selected grade exists - clear
        txt_Fy.Text = ""
        ' Update flag
        mIsUserFy = False
        ' Greys out the typed-strength label and enables the grade label, the reverse of
        ' txt_Fy_Enter.
        lbl_Fy_set.Enabled = False
        lblGeneral_0.Enabled = True

        ' Clearing txt_Fy just above fires txt_Fy_TextChanged, which sets mGrade to "n.a.", sets
        ' mIsUserFy to True, sets mFy to 0 and recalculates. The flag reset and this grade
        ' assignment come after it, so they undo those changes. Moving them before the clear would
        ' leave mGrade as "n.a." and the flag True.
        mGrade = lstSteelGrade.Text
        lblGrade.Text = mGrade

        ' Second recalculation in this handler, now with the listed grade and mIsUserFy False.
        PassInputData()

    End Sub

	Sub mnu_calc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_calc.Click
		Call GetCalculator()
	End Sub
    ''' <summary>
    ''' Has no Handles clause. It runs only when called and forwards to the File Exit handler, which
    ''' closes the form.
    ''' </summary>
    Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Call mnuFileExit_Click(mnufileExit, New System.EventArgs())
    End Sub

	Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnufileExit.Click
		Me.Close()
	End Sub
    ''' <summary>
    ''' mCrun shows the settings form. This form does no work of its own here.
    ''' </summary>
    Private Sub mnuSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSettings.Click
        mCrun.ShowfrmSettings()

    End Sub

    ''' <summary>
    ''' Opens the web transverse-load and shear check form with the current section, factors and
    ''' actions. Circular hollow sections are refused first.
    ''' </summary>
    Private Sub mnuWebTransverse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWebTransverse.Click
        Dim sTemp As String
        ' Shape code "O" is the circular hollow shape, the same code cmdShape_CHS_Click uses to
        ' filter the list.
        If mS.Shape = "O" Then
            sTemp = "Current section is CHS." & vbCrLf
            sTemp = sTemp & "Web check is not considered." & vbCrLf
            MsgBox(sTemp, MsgBoxStyle.Critical, "ERROR")
            Exit Sub

        End If

        ' --------------------
        '   Load modeless form.
        ' --------------------
        With frmShear1993_1_5
            .Section = mS
            .GammaM0 = mGammaM0
            .GammaM1 = mGammaM1
            .Neta = mNeta
            ' Both the transverse force and the shear force take mVsd, so the two checks on that
            ' form start from the same value.
            .Fed = mVsd
            .Ved = mVsd
            .Med = mMySd
            .Ned = mNsd

            ' set flange and web fy
            .fyweb = Val(lbl_Fy.Text)
            .fyflange = Val(lbl_Fy.Text)

            .Show()

        End With

    End Sub

    '--------------------
    '   User Typed value
    '--------------------
    Private Sub txt_Fy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.TextChanged
        If IsInitialising Then Exit Sub

        ' Any edit of the box, including clearing it, marks the yield strength as user typed. The
        ' grade name is set to "n.a." because no listed grade applies.
        mGrade = "n.a."
        mIsUserFy = True

        ' Val takes the leading numeric part, so "355" gives 355, "355 N/mm2" gives 355, and an
        ' empty box gives 0.
        mFy = Val(txt_Fy.Text)
        PassInputData()
    End Sub
    Private Sub txt_Fy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.Enter
        Call Got_focus_txt(txt_Fy)
        ' Entering the box enables the typed-strength label and greys out the grade label.
        ' lstSteelGrade_SelectedIndexChanged reverses this.
        lbl_Fy_set.Enabled = True
        lblGeneral_0.Enabled = False

    End Sub
    Private Sub txt_Fy_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt_Fy.KeyPress
        ' Shared helper that handles the key press. Every input box hooked to a KeyPress handler
        ' here calls it with its own event args.
        Call KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txt_Fy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Fy.Leave
        Call Lost_focus_txt(txt_Fy)
    End Sub

    ' ----------------------------
    '   User input data changes
    ' ----------------------------

	Private Sub InputData(ByVal Index As Short)
		' Stops programmatic text changes during set-up, such as the Format calls in
		' LoadAfterMain, from writing fields or recalculating.
		If IsInitialising = True Then Exit Sub  ' check flag for form set up final sub

		Select Case Index
			Case 0
                mCmLT = Val(txtInput_0.Text)
			Case 1
                mCmy = Val(txtInput_1.Text)
			Case 2
                mCmz = Val(txtInput_2.Text)

            ' section 6.3.2.3

            Case 3
                mLb = Val(txtInput_3.Text)  ' only used for buckling resistance not lateral torsional buckling

            Case 4
                mLcolMajor = Val(txtInput_4.Text)
            Case 5
                mLcolMinor = Val(txtInput_5.Text)
            Case 6
                ' Index 6 reads txtLcrT, not a txtInput_6 box. txtLcrT_TextChanged passes 6.
                mLcolTorFlex = Val(txtLcrT.Text)

			Case 7
				' The axial force keeps its sign. The moments and shears below are stored as
				' absolute values.
				mNsd = Val(txtInput_7.Text)
			Case 8
                '  include input sign change
                mMySd = System.Math.Abs(Val(txtInput_8.Text))
			Case 9
                mMzSd = System.Math.Abs(Val(txtInput_9.Text))
			Case 10
                ' Vsd
                mVsd = System.Math.Abs(Val(txtInput_10.Text))


            Case 11
                ' LTB
                mC1LTB = Val(txtInput_11.Text)
            Case 12
                mC2LTB = Val(txtInput_12.Text)
            Case 13
                mkcLTB = Val(txtInput_13.Text)

            Case 17
                ' shear
                mVyEd = System.Math.Abs(Val(txtShearVy.Text))


		End Select

		' Runs after every case, so each keystroke in a watched box recalculates straight away.
		PassInputData()
	End Sub

	''' <summary>
	''' Blanks every result, section-data, additional-data and resistance label, and hides the
	''' pass/fail labels, including the minor-axis shear pair.
	''' </summary>
	Private Sub DisplayClear()

        lblPass_Fail_0.Visible = False
        lblPass_Fail_Vy.Visible = False
        lblPass_Fail_1.Visible = False
        lblPass_Fail_2.Visible = False
        lblPass_Fail_3.Visible = False
        lblPass_Fail_4.Visible = False
        lbl_res_0.Text = ""
        lbl_res_1.Text = ""
        lbl_res_2.Text = ""
        lbl_res_3.Text = ""
        lblVy_IR.Text = ""
        lbl_res_4.Text = ""
        lbl_res_5.Text = ""
        lbl_res_6.Text = ""
        lbl_res_7.Text = ""
        lbl_res_8.Text = ""
        lbl_res_9.Text = ""
        lbl_res_10.Text = ""
        lbl_res_11.Text = ""
        lbl_res_12.Text = ""
        lbl_res_13.Text = ""
        lbl_res_14.Text = ""
        lbl_res_15.Text = ""
        lbl_res_16.Text = ""
        lbl_res_17.Text = ""
        lbl_res_18.Text = ""
        lbl_res_19.Text = ""
        lbl_res_20.Text = ""
        lbl_res_21.Text = ""
        lbl_res_22.Text = ""
        lbl_res_23.Text = ""
        lbl_res_24.Text = ""
        lbl_res_25.Text = ""

        lbl_sec_data_0.Text = ""
        lbl_sec_data_1.Text = ""
        lbl_sec_data_2.Text = ""
        lbl_sec_data_3.Text = ""
        lbl_sec_data_4.Text = ""
        lbl_sec_data_5.Text = ""
        lbl_sec_data_6.Text = ""
        lbl_sec_data_7.Text = ""
        lbl_sec_data_8.Text = ""
        lbl_sec_data_9.Text = ""
        lbl_sec_data_10.Text = ""
        lbl_sec_data_11.Text = ""
        lbl_sec_data_12.Text = ""
        lbl_sec_data_13.Text = ""
        lbl_sec_data_14.Text = ""
        lbl_sec_data_15.Text = ""
        lbl_sec_data_16.Text = ""
        lbl_sec_data_17.Text = ""

        lbl_add_data_0.Text = ""
        lbl_add_data_1.Text = ""
        lbl_add_data_2.Text = ""
        lbl_add_data_3.Text = ""
        lbl_add_data_4.Text = ""
        lbl_add_data_5.Text = ""
        lbl_add_data_6.Text = ""
        lbl_add_data_7.Text = ""
        lbl_add_data_8.Text = ""
        lbl_add_data_9.Text = ""
        lblSecRd_0.Text = ""
        lblSecRd_1.Text = ""
        lblSecRd_2.Text = ""
        lblSecRd_3.Text = ""
        lblSecRd_4.Text = ""
        lblSecRd_5.Text = ""
        lblSecRd_6.Text = ""
        lblSecRd_7.Text = ""
        lblSecRd_8.Text = ""
        lblSecRd_9.Text = ""

    End Sub

    ''' <summary>
    ''' Each input box has the same four handlers. KeyPress goes to KeyPress_TAB, GotFocus and
    ''' LostFocus go to the shared focus helpers, and TextChanged goes to InputData with that box's
    ''' index.
    ''' </summary>
    Private Sub txtInput_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_0.KeyPress
        Call KeyPress_TAB(e)
    End Sub


    Private Sub txtInput_0_GotFocus() Handles txtInput_0.GotFocus
        Call Got_focus_txt(txtInput_0)
    End Sub


    Private Sub txtInput_0_LostFocus() Handles txtInput_0.LostFocus
        Call Lost_focus_txt(txtInput_0)
    End Sub


    ''' <summary>
    ''' TextChanged calls InputData(0) for every change, including changes made in code. InputData's
    ''' IsInitialising check decides whether the change counts.
    ''' </summary>
    Private Sub txtInput_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_0.TextChanged
        Call InputData(0)
    End Sub

    Private Sub txtInput_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_1.KeyPress
        Call KeyPress_TAB(e)
    End Sub


    Private Sub txtInput_1_GotFocus() Handles txtInput_1.GotFocus
        Call Got_focus_txt(txtInput_1)
    End Sub


    Private Sub txtInput_1_LostFocus() Handles txtInput_1.LostFocus
        Call Lost_focus_txt(txtInput_1)
    End Sub


    Private Sub txtInput_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_1.TextChanged
        Call InputData(1)
    End Sub


    Private Sub txtInput_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_2.KeyPress
        Call KeyPress_TAB(e)
    End Sub


    Private Sub txtInput_2_GotFocus() Handles txtInput_2.GotFocus
        Call Got_focus_txt(txtInput_2)
    End Sub


    Private Sub txtInput_2_LostFocus() Handles txtInput_2.LostFocus
        Call Lost_focus_txt(txtInput_2)
    End Sub


    Private Sub txtInput_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_2.TextChanged
        Call InputData(2)
    End Sub

    ''' <summary>
    ''' Declared without parameters. VB's relaxed delegate conversion still lets it handle
    ''' TextChanged, and it works the same as the handlers with sender and args.
    ''' </summary>
    Private Sub txtInput_3_TextChanged() Handles txtInput_3.TextChanged
        Call InputData(3)
    End Sub



    Private Sub txtInput_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_3.KeyPress
        Call KeyPress_TAB(e)
    End Sub


    Private Sub txtInput_3_GotFocus() Handles txtInput_3.GotFocus
        Call Got_focus_txt(txtInput_3)
    End Sub


    Private Sub txtInput_3_LostFocus() Handles txtInput_3.LostFocus
        Call Lost_focus_txt(txtInput_3)
    End Sub


    ''' <summary>
    ''' Index 4 is the major-axis buckling length, mLcolMajor.
    ''' </summary>
    Private Sub txtInput_4_TextChanged() Handles txtInput_4.TextChanged
        Call InputData(4)
    End Sub

    Private Sub txtInput_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_4.KeyPress
        Call KeyPress_TAB(e)
    End Sub


    Private Sub txtInput_4_GotFocus() Handles txtInput_4.GotFocus
        Call Got_focus_txt(txtInput_4)
    End Sub


    Private Sub txtInput_4_LostFocus() Handles txtInput_4.LostFocus
        Call Lost_focus_txt(txtInput_4)
    End Sub
    ''' <summary>
    ''' Index 5 is the minor-axis buckling length, mLcolMinor.
    ''' </summary>
    Private Sub txtInput_5_TextChanged() Handles txtInput_5.TextChanged
        Call InputData(5)
    End Sub

    Private Sub txtInput_5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_5.KeyPress
        Call KeyPress_TAB(e)
    End Sub


    Private Sub txtInput_5_GotFocus() Handles txtInput_5.GotFocus
        Call Got_focus_txt(txtInput_5)
    End Sub


    Private Sub txtInput_5_LostFocus() Handles txtInput_5.LostFocus
        Call Lost_focus_txt(txtInput_5)
    End Sub


    ''' <summary>
    ''' Index 7 is the axial force. It is the only action InputData keeps with its sign.
    ''' </summary>
    Private Sub txtInput_7_TextChanged() Handles txtInput_7.TextChanged
        Call InputData(7)
    End Sub

    Private Sub txtInput_7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_7.KeyPress
        Call KeyPress_TAB(e)
    End Sub


    Private Sub txtInput_7_GotFocus() Handles txtInput_7.GotFocus
        Call Got_focus_txt(txtInput_7)
    End Sub


    Private Sub txtInput_7_LostFocus() Handles txtInput_7.LostFocus
        Call Lost_focus_txt(txtInput_7)
    End Sub


    ''' <summary>
    ''' Indexes 8 and 9 are the major and minor moments. InputData stores both as magnitudes.
    ''' </summary>
    Private Sub txtInput_8_TextChanged() Handles txtInput_8.TextChanged
        Call InputData(8)
    End Sub

    Private Sub txtInput_8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_8.KeyPress
        Call KeyPress_TAB(e)
    End Sub


    Private Sub txtInput_8_GotFocus() Handles txtInput_8.GotFocus
        Call Got_focus_txt(txtInput_8)
    End Sub


    Private Sub txtInput_8_LostFocus() Handles txtInput_8.LostFocus
        Call Lost_focus_txt(txtInput_8)
    End Sub


    Private Sub txtInput_9_TextChanged() Handles txtInput_9.TextChanged
        Call InputData(9)
    End Sub

    Private Sub txtInput_9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_9.KeyPress
        Call KeyPress_TAB(e)
    End Sub


    Private Sub txtInput_9_GotFocus() Handles txtInput_9.GotFocus
        Call Got_focus_txt(txtInput_9)
    End Sub


    Private Sub txtInput_9_LostFocus() Handles txtInput_9.LostFocus
        Call Lost_focus_txt(txtInput_9)
    End Sub


    ''' <summary>
    ''' Index 10 feeds mVsd, which mnuWebTransverse_Click also passes to the web check form.
    ''' </summary>
    Private Sub txtInput_10_TextChanged() Handles txtInput_10.TextChanged
        Call InputData(10)
    End Sub

    Private Sub txtInput_10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_10.KeyPress
        Call KeyPress_TAB(e)
    End Sub


    Private Sub txtInput_10_GotFocus() Handles txtInput_10.GotFocus
        Call Got_focus_txt(txtInput_10)
    End Sub


    Private Sub txtInput_10_LostFocus() Handles txtInput_10.LostFocus
        Call Lost_focus_txt(txtInput_10)
    End Sub

    Private Sub txtInput_11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_11.KeyPress
        Call KeyPress_TAB(e)
    End Sub


    Private Sub txtInput_11_GotFocus() Handles txtInput_11.GotFocus
        Call Got_focus_txt(txtInput_11)
    End Sub

    Private Sub txtInput_11_LostFocus() Handles txtInput_11.LostFocus
        Call Lost_focus_txt(txtInput_11)
    End Sub

    ''' <summary>
    ''' Indexes 11 to 13 are the lateral-torsional buckling coefficients whose defaults
    ''' LoadAfterMain writes into these boxes.
    ''' </summary>
    Private Sub txtInput_11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_11.TextChanged
        Call InputData(11)
    End Sub


    Private Sub txtInput_12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_12.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_12_GotFocus() Handles txtInput_12.GotFocus
        Call Got_focus_txt(txtInput_12)
    End Sub


    Private Sub txtInput_12_LostFocus() Handles txtInput_12.LostFocus
        Call Lost_focus_txt(txtInput_12)
    End Sub


    Private Sub txtInput_12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_12.TextChanged
        Call InputData(12)
    End Sub

    Private Sub txtInput_13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_13.KeyPress
        Call KeyPress_TAB(e)
    End Sub


    Private Sub txtInput_13_GotFocus() Handles txtInput_13.GotFocus
        Call Got_focus_txt(txtInput_13)
    End Sub

    Private Sub txtInput_13_LostFocus() Handles txtInput_13.LostFocus
        Call Lost_focus_txt(txtInput_13)
    End Sub

    Private Sub txtInput_13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_13.TextChanged
        Call InputData(13)
    End Sub

    Private Sub txtLcrT_GotFocus() Handles txtLcrT.GotFocus
        Call Got_focus_txt(txtLcrT)
    End Sub

    Private Sub txtLcrT_LostFocus() Handles txtLcrT.LostFocus
        Call Lost_focus_txt(txtLcrT)
    End Sub
    ''' <summary>
    ''' Passes 6 so that InputData writes mLcolTorFlex from this box.
    ''' </summary>
    Private Sub txtLcrT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLcrT.TextChanged
        Call InputData(6)
    End Sub
    Private Sub txtShearVy_GotFocus() Handles txtShearVy.GotFocus
        Call Got_focus_txt(txtShearVy)
    End Sub

    Private Sub txtShearVy_LostFocus() Handles txtShearVy.LostFocus
        Call Lost_focus_txt(txtShearVy)
    End Sub
    ''' <summary>
    ''' Passes 17, the minor-axis shear case in InputData.
    ''' </summary>
    Private Sub txtShearVy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtShearVy.TextChanged
        Call InputData(17)
    End Sub
    Private Sub cmdMoreData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoreData.Click
        ' Sets the display mode on mCrun to "codedata". This handler does no other work.
        mCrun.DataDisplayContents = "codedata"
    End Sub

    ''' <summary>
    ''' Changing a radio button fires CheckedChanged on both the newly checked and the unchecked
    ''' button. Acting only when Checked is True means one recalculation per change, with mRolled
    ''' and mWelded always opposite.
    ''' </summary>
    Private Sub optManufacture_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optManufacture_0.CheckedChanged
        If IsInitialising Then
            Exit Sub
        End If
        If optManufacture_0.Checked = True Then
            mRolled = True
            mWelded = False
            PassInputData()
        End If
    End Sub
    Private Sub optManufacture_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optManufacture_1.CheckedChanged
        If IsInitialising Then
            Exit Sub
        End If
        If optManufacture_1.Checked = True Then
            mRolled = False
            mWelded = True
            PassInputData()
        End If
    End Sub

    ' -----------------------------
    '   Printing Routine
    ' -----------------------------
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click

        ' The last argument chooses preview (True) or direct print (False). mnuPrintPreview_Click
        ' passes True.
        mCrun.PrintOutput(PrintDialog1, PrintPreviewDialog1, False)
    End Sub


    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        mCrun.PrintOutput(PrintDialog1, PrintPreviewDialog1, True)
    End Sub


    Private Sub mnuPrintWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintWord.Click
        ' Print output in Word format is handled by mCrun. No dialogs are passed in this case.
        mCrun.PrintOutputWord()
    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        Call ShowHelpFile(Me, mAppHelpFileName)
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        ' Passes the name, version and description read in LoadAfterMain, plus mAppAboutMessage
        ' and mRegisteredUser, to the about box.
        Call DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mAppAboutMessage, mRegisteredUser)
    End Sub

    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        ' -----------------------------------------------------------
        '   Show DLG open and read selected .data file using function 
        ' -----------------------------------------------------------
        With dlgOpen
            .Title = "Open existing data file"
            ' The filter allows any file. FileRead receives whatever path the user picks.
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then FileRead(.FileName)
        End With
    End Sub

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        ' -----------------------------------------------------------
        '   Show DLG save and write data to selected file using function 
        ' -----------------------------------------------------------
        With dlgSave
            .Title = "Save code check data"
            ' Only a confirmed dialog saves. The path goes into the recent-files list after
            ' FileSave returns.
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                FileSave(.FileName)
                m_MruList.Add(.FileName)
            End If

        End With

    End Sub


    ''' <summary>
    ''' Refills lstSections with sections whose shape code is "I", in the order given by
    ''' mReverseOrder. The returned count decides between a message and recording the shape.
    ''' </summary>
    Private Sub cmdShape_I_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_I.Click
        Dim errCount As Integer
        errCount = mSectData.LoadSectionsListBoxByShape("I", lstSections, mReverseOrder)
        ' When nothing matches, mSelectedShape keeps its old value, so a later reverse click
        ' reloads the previous shape.
        If errCount = 0 Then
            ' Message box
            MsgBox("No I shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "I"
        End If


    End Sub

    Private Sub cmdShape_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_C.Click
        Dim errCount As Integer
        ' "[" is the channel shape code passed to the section data filter.
        errCount = mSectData.LoadSectionsListBoxByShape("[", lstSections, mReverseOrder)
        If errCount = 0 Then
            ' Message box
            MsgBox("No Channel shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "["
        End If


    End Sub
    Private Sub cmdShape_RHS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_RHS.Click
        Dim errCount As Integer
        ' "[]" is the rectangular hollow shape code.
        errCount = mSectData.LoadSectionsListBoxByShape("[]", lstSections, mReverseOrder)
        If errCount = 0 Then
            ' Message box
            MsgBox("No RHS/HSS shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "[]"
        End If


    End Sub
    Private Sub cmdShape_CHS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_CHS.Click
        Dim errCount As Integer
        ' "O" is the circular hollow shape code, the same one mnuWebTransverse_Click refuses.
        errCount = mSectData.LoadSectionsListBoxByShape("O", lstSections, mReverseOrder)
        If errCount = 0 Then
            ' Message box
            MsgBox("No CHS/Pipe shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "O"
        End If


    End Sub
    Private Sub cmdShape_All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_All.Click
        Dim errCount As Integer
        ' "ALL" asks the loader for every section, whatever its shape.
        errCount = mSectData.LoadSectionsListBoxByShape("ALL", lstSections, mReverseOrder)
        If errCount = 0 Then
            ' Message box
            MsgBox("No sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "ALL"
        End If


    End Sub
    Private Sub cmdShape_reverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_reverse.Click
        Dim errCount As Integer
        ' Flips the sort order and reloads the last successful shape filter. The returned count is
        ' not checked here.
        mReverseOrder = Not mReverseOrder
        errCount = mSectData.LoadSectionsListBoxByShape(mSelectedShape, lstSections, mReverseOrder)
    End Sub
    Private Sub mnu_Part_8_joints_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_Part_8_joints.Click
        ' A new joints form is created on each click. It gets the registered user name before it
        ' is shown.
        Dim f As New BSEN_19931_8_joints
        f.RegisteredUser = mRegisteredUser
        f.Show()


    End Sub

    Private Sub cmdContinuousBeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinuousBeam.Click
        Dim f As New frmSpanAnalysis
        With f
            ' The form is shown first and then set up. It is called from this form, units are
            ' fixed to SI and the unit selector is hidden, and the buttons that pass moment and
            ' shear back are made visible.
            .Show()
            ' 2020 change request: Hide unit selector
            ' changing to SI units as spans analysis only works in SI
            .CallingForm = Me
            .IsCalledFromExe = True
            .Units = "SI"
            .fraUnits.Visible = False
            .cmdUseMomentValue.Visible = True
            .cmdUseShearValue.Visible = True
        End With
    End Sub

    Private Sub mnuTorsionToSCIP385_Click(sender As Object, e As EventArgs) Handles mnuTorsionToSCIP385.Click
        ' Uses the default instance, so repeated clicks show the same torsion form.
        frmTorsionDev.Show()
    End Sub
    Private Sub txtInput_5_LostFocus(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtInput_5_GotFocus(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtInput_5_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmdPlotSection_Click(sender As Object, e As EventArgs) Handles cmdPlotSection.Click
        Dim f As New frmPlotSection
        With f
            ' The plot form gets a reference to the current mS. Its caption is set from the
            ' section's user description.
            .SectionObject = mS
            .Text = mS.UserDescription  ' label doesn't refresh as used to.  Need to pass some form.Text as kludge
            .Show()
            .BringToFront()
        End With
    End Sub

    Private Sub txtInput_10_LostFocus(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtInput_10_GotFocus(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtInput_10_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub opt6312_4_on_CheckedChanged(sender As Object, e As EventArgs) Handles opt6312_4_on.CheckedChanged
        ' Sets the flag to match the option and recalculates. Unlike the manufacture options, this
        ' handler has no IsInitialising check and recalculates when either state changes.
        If opt6312_4_on.Checked Then
            mIs_Use_6312_4 = True
        Else
            mIs_Use_6312_4 = False
        End If
        PassInputData()
    End Sub

    Private Sub opt6322_4on_CheckedChanged(sender As Object, e As EventArgs) Handles opt6322_4_on.CheckedChanged
        If opt6322_4_on.Checked Then
            mIs_Use_6322_4 = True
        Else
            mIs_Use_6322_4 = False
        End If
        PassInputData()
    End Sub

    Private Sub _Frame1_3_DoubleClick(sender As Object, e As EventArgs) Handles _Frame1_3.DoubleClick
        ' double click hides/unhides frames containing connection options - fra_6312_4 and fra_6322_4 - not otherwise implemented - it is possible to
        ' interpret EC3 6.3.1.2(4) in a way that 6.3.1.(2)(a) and (b) don't have to be satisfied.  From 6.3.1.(2):
        'Within any laterally or rotationally restrained segment between lateral supports, the unrestrained segment length, its bending moment distribution, deflected shape and the properties of its compression flange should be such that, according to EN 1993-1-5, Section 10:
        '(a) uniform compression of its compression flange can occur from the application of the relevant loading; 
        '(b) the effect from possible second order interaction between L-T bending and plate buckling in the compression flange is negligible.'
        ' There are no limits on section shape with which to categorise flange compression effect
        ' 6.3.1.(4) gives section slendernesses b/tf < 30 epssilon, d/tw < 51 epsilon (?), kc = L/(zg sqrt(Iz/Iw)) < 70
        ' then section 6.3.2.2(2) gives formula for kc (modification factor for slenderness to account for moment distribtuion shape) with lower limit of 0.35

        ' 6.3.1.(4) of the UK National Annex gives
        ' a lower kc of 0.3 but does not include this in the NA to 6.3.1.(2) so generally concluded that the NA alters the text presented in 6.3.1.(2)
        fra_6312_4.Visible = Not fra_6312_4.Visible
        ' Each frame flips on its own. The two stay in step only while they start with the same
        ' visibility.
        fra_6322_4.Visible = Not fra_6322_4.Visible
    End Sub

    ''' <summary>
    ''' A new single-angle form is created and shown on each click, with no data passed from this
    ''' form.
    ''' </summary>
    Private Sub SingleAngleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SingleAngleToolStripMenuItem.Click
        Dim f As New frmAngleMain
        f.Show()
    End Sub

End Class
