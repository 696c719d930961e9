' Saves and loads the member design as plain text files with one value per line, and handles the
' form's side buttons and its closing. FileRead takes the current layouts and FileRead_old the
' legacy layout written by FileSave_old. Each reader fills the section object mS, the material
' strength mFy and the input text boxes, then calls PassInputData, records the file in the
' most-recent list and shows its name in the title bar. The header line's markers choose the
' layout: "BSEN_1993" marks a compatible file, "***" a stored Fy and "v2" the layout that begins
' with list indices. On closing, the chosen sections file is saved to settings and the licence
' held by this machine is given back.
Option Strict Off
Option Explicit On
Imports SecureOnCloudClient
Imports System.IO

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the header, the section's twenty fields, Fy, the twelve design inputs, then the load
    ''' units and thickness code. FileRead_old reads them back in exactly this order, so a field
    ''' added here must be added there at the same position.
    ''' </summary>
    Private Sub FileSave_old(ByVal fname As String)
        Dim iFnum As Short
        Dim strLabel As String

        'Create output file
        iFnum = FreeFile()
        FileOpen(iFnum, fname, OpenMode.Output)

        'Check code
        PrintLine(iFnum, "BSEN_1993")

        If mIsUserFy Then
            strLabel = "BS 1993 torsion *** v1"
        Else
            strLabel = "BS 1993 torsion v1"
        End If

        'Section
        With mS
            PrintLine(iFnum, (.UserDescription))
            PrintLine(iFnum, (.ID))
            PrintLine(iFnum, .Shape)
            PrintLine(iFnum, .Depth)
            PrintLine(iFnum, .Bflange1)
            PrintLine(iFnum, .Bflange2)
            PrintLine(iFnum, .Tflange1)
            PrintLine(iFnum, .Tflange2)
            PrintLine(iFnum, .tweb)
            PrintLine(iFnum, .Area)
            PrintLine(iFnum, .Ixx)
            PrintLine(iFnum, .Iyy)
            PrintLine(iFnum, .Zmajor)
            PrintLine(iFnum, .Zminor)
            PrintLine(iFnum, .Smajor)
            PrintLine(iFnum, .Sminor)
            PrintLine(iFnum, .Jtorsion)
            PrintLine(iFnum, .Iwarping)
            PrintLine(iFnum, .WebStiffenerCentres)
            PrintLine(iFnum, .Fabricated)
        End With

        'Material
        PrintLine(iFnum, mFy)

        'Input
        PrintLine(iFnum, mCmLT)
        PrintLine(iFnum, mCmy)
        PrintLine(iFnum, mCmz)
        PrintLine(iFnum, mC1LTB)
        PrintLine(iFnum, mC2LTB)
        PrintLine(iFnum, mLb)
        PrintLine(iFnum, mLcolMajor)
        PrintLine(iFnum, mLcolMinor)
        PrintLine(iFnum, mNsd)
        PrintLine(iFnum, mMySd)
        PrintLine(iFnum, mMzSd)
        PrintLine(iFnum, mVsd)

        PrintLine(iFnum, mLoadUnits)
        PrintLine(iFnum, mSteelThicknesscode)


        ' The file is closed before it is listed in the MRU and named in the title, so both
        ' reflect a completed save.
        FileClose(iFnum)

        m_MruList.Add(fname)

        Me.Text = mTitle & "   File: " & Path.GetFileName(fname)

    End Sub

    ''' <summary>
    ''' A file picked from the most-recent list goes to FileRead, not to FileRead_old.
    ''' </summary>
    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        FileRead(file_name)
    End Sub

    ''' <summary>
    ''' Reads the header, picks a layout from its markers, and fills the lists and boxes in the
    ''' order the file holds them. An exception from CInt or CDbl leaves the method before the MRU
    ''' and title are updated.
    ''' </summary>
    Private Sub FileRead(ByVal fname As String)
        Dim ErrType As String
        Dim strMsg As String
        Dim iHuntBS5950 As Boolean = False
        Dim iReadversion2 As Boolean = False
        Dim s As New cSectionProperties

        ' The Using block disposes the reader on every exit, including the Exit Sub when the user
        ' declines and any parse exception.
        Using sr As StreamReader = New StreamReader(fname)
            'Open File
            ErrType = sr.ReadLine()
            ' InStr returns 0 when the text is absent, and also for an empty file, so both cases
            ' bring up the prompt.
            If InStr(ErrType, "BSEN_1993") <= 0 Then
                strMsg = "This file is not compatible with BS EN 1993-1." & vbNewLine
                strMsg &= "Do you wish to continue?" & vbNewLine
                Dim result As DialogResult = MessageBox.Show(strMsg, "DATA WARNING", MessageBoxButtons.YesNo)
                If result = System.Windows.Forms.DialogResult.No Then Exit Sub
            End If
            'File is compatible - read it
            If InStr(ErrType, "***") > 0 Then
                ' This flag makes each Fy line read below also fill txt_Fy.
                iHuntBS5950 = True
            End If
            If InStr(ErrType, "v2") > 0 Then
                iReadversion2 = True
            End If

            ' Version 2 files follow the header with a sections-file index and a grade index.
            ' ReadAllLines reads the file a second time and its index 5 is the sixth line, so a
            ' file shorter than six lines throws here.
            If iReadversion2 Then
                ' The file tells its kind: a user section file holds the shape where a catalogue
                ' file holds Cmy.
                mIsUserSection = Not IsNumeric(File.ReadAllLines(fname)(5))
                ' Cleared so that the file's grade index below raises SelectedIndexChanged even
                ' when highlighted already: its grade, not a typed Fy, decides unless the file
                ' holds its own Fy ("***").
                lstSteelGrade.SelectedIndex = -1
                'Input
                If mIsUserSection = False Then
                    ' An index outside the combo's range throws ArgumentOutOfRangeException.
                    cboSectionsFile.SelectedIndex = CInt(sr.ReadLine().Trim())
                    lstSteelGrade.SelectedIndex = CInt(sr.ReadLine())
                    'Update combo lists and load data
                    Dim [iS] As String = sr.ReadLine().Trim()
                    ' Cleared first: setting the index the list already has raises no
                    ' SelectedIndexChanged, and mS may be a user section. IndexOf gives -1 when
                    ' the saved name is not in the reloaded list, and that leaves none selected.
                    lstSections.SelectedIndex = -1
                    Dim index As Integer = lstSections.Items.IndexOf([iS])
                    lstSections.SelectedIndex = index

                    ' Each value goes through CDbl and back through CStr, so text is normalised,
                    ' for example " 1.50 " becomes "1.5". A line that is not numeric throws
                    ' InvalidCastException.
                    txtInput_0.Text = CStr(CDbl(sr.ReadLine().Trim()))
                    txtInput_1.Text = CStr(CDbl(sr.ReadLine().Trim()))
                    txtInput_2.Text = CStr(CDbl(sr.ReadLine().Trim()))
                    txtInput_11.Text = CStr(CDbl(sr.ReadLine().Trim()))
                    txtInput_12.Text = CStr(CDbl(sr.ReadLine().Trim()))
                    txtInput_3.Text = CStr(CDbl(sr.ReadLine().Trim()))
                    txtInput_4.Text = CStr(CDbl(sr.ReadLine().Trim()))
                    txtInput_5.Text = CStr(CDbl(sr.ReadLine().Trim()))
                    ' In both layouts the torsional length sits between the minor buckling length
                    ' and the axial load.
                    txtLcrT.Text = CStr(CDbl(sr.ReadLine().Trim()))
                    txtInput_7.Text = CStr(CDbl(sr.ReadLine().Trim()))
                    txtInput_8.Text = CStr(CDbl(sr.ReadLine().Trim()))
                    txtInput_9.Text = CStr(CDbl(sr.ReadLine().Trim()))
                    txtInput_10.Text = CStr(CDbl(sr.ReadLine().Trim()))
                    ' In the catalogue layout the shear is the fourteenth value and comes before
                    ' Fy.
                    txtShearVy.Text = CStr(CDbl(sr.ReadLine().Trim()))

                    ' Here Fy follows the inputs. In the layout below, it follows the section
                    ' instead.
                    mFy = CDbl(sr.ReadLine().Trim()) 'Material
                    If iHuntBS5950 Then
                        txt_Fy.Text = CStr(mFy)
                    End If
                Else
                    ' A user section file starts with the same two index lines: the catalogue
                    ' index does not apply to it, the grade does.
                    sr.ReadLine()
                    ' The grade index applies to user sections too, so it is set even though the
                    ' catalogue index was skipped.
                    lstSteelGrade.SelectedIndex = CInt(sr.ReadLine())
                End If
            End If

            ' This block runs for every file without "v2" and for v2 user-section files. For v2
            ' catalogue files it is skipped, so this method neither replaces mS nor calls
            ' PassInputData for them.
            If iReadversion2 = False Or mIsUserSection Then
                'Section
                With s
                    .UserDescription = sr.ReadLine().Trim()
                    .ID = sr.ReadLine().Trim()
                    .Shape = sr.ReadLine().Trim()
                    .Depth = CDbl(sr.ReadLine().Trim())
                    .Bflange1 = CDbl(sr.ReadLine().Trim())
                    .Bflange2 = CDbl(sr.ReadLine().Trim())
                    .Tflange1 = CDbl(sr.ReadLine().Trim())
                    .Tflange2 = CDbl(sr.ReadLine().Trim())
                    .tweb = CDbl(sr.ReadLine().Trim())
                    ' It runs after the seven dimension lines and before the stored properties are
                    ' assigned, so the file's values are the ones left on s for those properties.
                    s.SetDimensionsByShape(s.Shape, s.Depth, s.Bflange1, s.Tflange1, s.Bflange2, s.Tflange2, s.tweb)

                    .Area = CDbl(sr.ReadLine().Trim())
                    .Ixx = CDbl(sr.ReadLine().Trim())
                    .Iyy = CDbl(sr.ReadLine().Trim())
                    .Zmajor = CDbl(sr.ReadLine().Trim())
                    .Zminor = CDbl(sr.ReadLine().Trim())
                    .Smajor = CDbl(sr.ReadLine().Trim())
                    .Sminor = CDbl(sr.ReadLine().Trim())
                    .Jtorsion = CDbl(sr.ReadLine().Trim())
                    .Iwarping = CDbl(sr.ReadLine().Trim())
                    'Web stiffener spacing
                    s.WebStiffenerCentres = CDbl(sr.ReadLine().Trim())
                    ' This layout holds AISCtorsion_Eo between the stiffener spacing and the
                    ' fabricated flag. The legacy layout has no such line.
                    s.AISCtorsion_Eo = CDbl(sr.ReadLine().Trim())
                    ' CBool accepts "True" or "False" text, and the flag picks which manufacture
                    ' option is checked.
                    s.Fabricated = CBool(sr.ReadLine().Trim)
                    If .Fabricated Then optManufacture_1.Checked = True Else optManufacture_0.Checked = True
                End With

                'Material
                mFy = CDbl(sr.ReadLine().Trim())
                If iHuntBS5950 Then
                    txt_Fy.Text = CStr(mFy)
                End If

                'Input
                txtInput_0.Text = CStr(CDbl(sr.ReadLine().Trim()))
                txtInput_1.Text = CStr(CDbl(sr.ReadLine().Trim()))
                txtInput_2.Text = CStr(CDbl(sr.ReadLine().Trim()))
                txtInput_11.Text = CStr(CDbl(sr.ReadLine().Trim()))
                txtInput_12.Text = CStr(CDbl(sr.ReadLine().Trim()))
                txtInput_3.Text = CStr(CDbl(sr.ReadLine().Trim()))
                txtInput_4.Text = CStr(CDbl(sr.ReadLine().Trim()))
                txtInput_5.Text = CStr(CDbl(sr.ReadLine().Trim()))
                txtLcrT.Text = CStr(CDbl(sr.ReadLine().Trim()))
                txtInput_7.Text = CStr(CDbl(sr.ReadLine().Trim()))
                txtInput_8.Text = CStr(CDbl(sr.ReadLine().Trim()))
                txtInput_9.Text = CStr(CDbl(sr.ReadLine().Trim()))
                txtInput_10.Text = CStr(CDbl(sr.ReadLine().Trim()))

                ' Only the exact text "US" selects inches below; any other value gives mm.
                mLoadUnits = sr.ReadLine().Trim()
                mSteelThicknesscode = sr.ReadLine().Trim()
                ' Older files end here: Val gives 0 for the missing mVyEd line.
                txtShearVy.Text = CStr(Val(sr.ReadLine()))

                s.rxx = Math.Sqrt(s.Ixx / s.Area)
                s.ryy = Math.Sqrt(s.Iyy / s.Area)

                If mLoadUnits = "US" Then
                    s.Units = "inch"
                Else
                    s.Units = "mm"
                End If

                ' mS is replaced only after every line has parsed, so a failure earlier leaves the
                ' previous section in place, although some boxes may already hold new values.
                mS = s.CopySection
                PassInputData()

            End If

        End Using

        ' This is reached only when reading finished without an exception and the user did not
        ' decline.
        m_MruList.Add(fname)

        Me.Text = mTitle & "   File: " & Path.GetFileName(fname)

    End Sub

    'Old format file read
    Private Sub FileRead_old(ByVal fname As String)

        ' Reads the exact layout FileSave_old writes, with the legacy file functions. All values
        ' go to the member fields first and are copied to the boxes at the end.
        Dim ErrType As String
        Dim s As New cSectionProperties

        Dim iFnum As Short = FreeFile()

        'Open File
        FileOpen(iFnum, fname, OpenMode.Input)

        ErrType = LineInput(iFnum)

        If InStr(ErrType, "BSEN_1993") <= 0 Then
            ErrType = "This file is not compatible with BS EN 1993-1." & vbNewLine
            ErrType &= "Do you wish to continue?" & vbNewLine
            Dim result As DialogResult = MessageBox.Show(ErrType, "DATA WARNING", MessageBoxButtons.YesNo)
            If result = System.Windows.Forms.DialogResult.No Then
                ' This path has no Using block, so the file must be closed here before leaving.
                FileClose(iFnum) 'Close file
                Exit Sub
            End If
        End If

        ' Finally closes the file even when a CDbl fails. The exception still propagates, so the
        ' MRU, the title and mS are left unchanged.
        Try
        'Section
        With s
            .UserDescription = LineInput(iFnum).Trim()
            .ID = LineInput(iFnum).Trim()
            .Shape = LineInput(iFnum).Trim()
            .Depth = CDbl(LineInput(iFnum).Trim())
            .Bflange1 = CDbl(LineInput(iFnum).Trim())
            .Bflange2 = CDbl(LineInput(iFnum).Trim())
            .Tflange1 = CDbl(LineInput(iFnum).Trim())
            .Tflange2 = CDbl(LineInput(iFnum).Trim())
            .tweb = CDbl(LineInput(iFnum).Trim())
            s.SetDimensionsByShape(s.Shape, s.Depth, s.Bflange1, s.Tflange1, s.Bflange2, s.Tflange2, s.tweb)

            .Area = CDbl(LineInput(iFnum).Trim())
            .Ixx = CDbl(LineInput(iFnum).Trim())
            .Iyy = CDbl(LineInput(iFnum).Trim())
            .Zmajor = CDbl(LineInput(iFnum).Trim())
            .Zminor = CDbl(LineInput(iFnum).Trim())
            .Smajor = CDbl(LineInput(iFnum).Trim())
            .Sminor = CDbl(LineInput(iFnum).Trim())
            .Jtorsion = CDbl(LineInput(iFnum).Trim())
            .Iwarping = CDbl(LineInput(iFnum).Trim())
            'Web stiffener spacing
            .WebStiffenerCentres = CDbl(LineInput(iFnum).Trim())

            .Fabricated = CBool(LineInput(iFnum).Trim)
        End With

        'Material
        mFy = CDbl(LineInput(iFnum).Trim())

        'Input
        mCmLT = CDbl(LineInput(iFnum).Trim())
        mCmy = CDbl(LineInput(iFnum).Trim())
        mCmz = CDbl(LineInput(iFnum).Trim())
        mC1LTB = CDbl(LineInput(iFnum).Trim())
        mC2LTB = CDbl(LineInput(iFnum).Trim())
        mLb = CDbl(LineInput(iFnum).Trim())
        mLcolMajor = CDbl(LineInput(iFnum).Trim())
        mLcolMinor = CDbl(LineInput(iFnum).Trim())
        mNsd = CDbl(LineInput(iFnum).Trim())
        mMySd = CDbl(LineInput(iFnum).Trim())
        mMzSd = CDbl(LineInput(iFnum).Trim())
        mVsd = CDbl(LineInput(iFnum).Trim())

        mLoadUnits = LineInput(iFnum).Trim()
        mSteelThicknesscode = LineInput(iFnum).Trim()

        Finally
            FileClose(iFnum) 'Close file
        End Try

        m_MruList.Add(fname)

        Me.Text = mTitle & "   File: " & Path.GetFileName(fname)

        ' These are the same I/A radii as in FileRead, for example 100 mm from Ixx 1.0e8 and Area
        ' 1.0e4.
        s.rxx = Math.Sqrt(s.Ixx / s.Area)
        s.ryy = Math.Sqrt(s.Iyy / s.Area)

        If mLoadUnits = "US" Then
            s.Units = "inch"
        Else
            s.Units = "mm"
        End If

        mS = s.CopySection

        ' A legacy read always marks Fy as user-given, whatever the header says.
        mIsUserFy = True
        If mS.Fabricated Then optManufacture_1.Checked = True Else optManufacture_0.Checked = True

        'Input
        txtInput_0.Text = CStr(mCmLT)
        txtInput_1.Text = CStr(mCmy)
        txtInput_2.Text = CStr(mCmz)
        txtInput_11.Text = CStr(mC1LTB)
        txtInput_12.Text = CStr(mC2LTB)
        txtInput_3.Text = CStr(mLb)
        txtInput_4.Text = CStr(mLcolMajor)
        txtInput_5.Text = CStr(mLcolMinor)
        txtInput_7.Text = CStr(mNsd)
        txtInput_8.Text = CStr(mMySd)
        txtInput_9.Text = CStr(mMzSd)
        txtInput_10.Text = CStr(mVsd)

        PassInputData()

    End Sub

    ''' <summary>
    ''' Opens the beam analysis form for the current section, with area and second moments converted
    ''' to metres.
    ''' </summary>
    Private Sub cmdBeamAnalysis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBeamAnalysis.Click
        Dim A As New cEurocode3_2005
        Dim f As New frmBeamAnalysisUnits

        With f
            .CallingObject = mCrun
            .RegisteredUser = mCrun.RegisteredUser
            .BeamSection = mS
            .Units = "UK"
            .AllowSummaryPrintout = False
            ' The modulus is passed scaled by 1000.
            .YoungsModulus = A.YoungsModulus * 1000
            ' The exponent binds tighter than division, so mm^2 is divided by 1e6 and mm^4 by
            ' 1e12: Ixx 1.0e8 mm^4 becomes 1.0e-4 m^4. For inches, 10 in^2 times 0.0254^2 gives
            ' 0.0064516 m^2.
            Select Case mS.Units
                Case "inch"
                    .SectionArea = mS.Area * (25.4 / 1000) ^ 2
                    .SectionIxx = mS.Ixx * (25.4 / 1000) ^ 4
                    .SectionIyy = mS.Iyy * (25.4 / 1000) ^ 4
                Case "mm"
                    .SectionArea = mS.Area / 1000 ^ 2
                    .SectionIxx = mS.Ixx / 1000 ^ 4
                    .SectionIyy = mS.Iyy / 1000 ^ 4
                ' Values already in metres pass unchanged. Any other units text leaves these three
                ' properties unset.
                Case "m"
                    .SectionArea = mS.Area
                    .SectionIxx = mS.Ixx
                    .SectionIyy = mS.Iyy
            End Select
            ' Show is modeless, so the main form stays usable while the analysis is open.
            .Show()
        End With

    End Sub

    Private Sub cmd_test_sec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_test_sec.Click

    End Sub

    Private Sub cmdBetaFactors_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBetaFactors.Click
        ' The default instance is shown modally, with the main form's icon.
        frmCm_EC3_2005.Icon = Me.Icon
        frmCm_EC3_2005.ShowDialog()

    End Sub

    ''' <summary>
    ''' Clears only the buckling lengths and the load combination. The moment factors and the
    ''' section are kept.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.Click

        'Reset buckling length data
        txtInput_3.Text = "" 'Lb
        txtInput_4.Text = "" 'Lcr-major
        txtInput_5.Text = "" 'Lcr-minor

        'Reset combination of loads
        txtInput_7.Text = "" 'Axial
        txtInput_8.Text = "" 'Moment-y
        txtInput_9.Text = "" 'Moment-z
        txtInput_10.Text = "" 'Shear

        'Set focus
        txtInput_3.Focus()

    End Sub

    Private Sub cmdSN003_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSN003.Click
        'C1 & C2 Factors for LTB calcs as per SN003
        frmC1C2.Show()
    End Sub

    ''' <summary>
    ''' Opens the user section dialog modally and passes the input on unless the cancel flag is set
    ''' when it closes.
    ''' </summary>
    Private Sub cmdUserSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUserSection.Click

        With frmUserSection
            .CallingObject = Me
            ' The units frame is disabled, so units cannot be changed in the dialog.
            .fraUnits.Enabled = False 'already loaded earlier
            .ShowDialog()
        End With

        If mUserSectionCancelled Then Exit Sub

        PassInputData()

    End Sub

    Private Sub Combo_sect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSectionsFile.SelectedIndexChanged
        ' The guard stops list loading while the form is still being set up.
        If IsInitialising Then Exit Sub

        Dim sString As String = ""

        ' The shape filter and sort order are reset before the list is refilled, so the new
        ' sections file shows all shapes in normal order.
        mSelectedShape = "ALL"
        mReverseOrder = False

        With mSectData
            ' The name of the chosen sections file is resolved to a path, that file is read, and
            ' lstSections is refilled.
            sString = .SectionsListBoxSelected(cboSectionsFile.Text, dlgOpen)
            .Read_Input_File(sString, dlgOpen, False)
            'Update according to shape
            Dim jj As Integer = .LoadSectionsListBoxByShape(mSelectedShape, lstSections, mReverseOrder)
        End With
    End Sub
    Private Sub frmMain_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' SaveSetting stores the name in the current user's settings under "EC3_2005", where it
        ' can be restored on the next start.
        SaveSetting("EC3_2005", "Sectionfile", "datafile", cboSectionsFile.Text)
    End Sub

    ''' <summary>
    ''' Gives back this machine's licence when the form closes; the close itself is never cancelled.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim iFile As String

        ''return Registered users' licenses by freeing the used ones
        'for Registered users with Licence server
        If IO.File.Exists("LicenceDB.txt") Then 'use new Licence library
            ' "LicenceDB.txt" is a relative path, resolved against the current working directory.
            iFile = GetEncrytedFilePath()
            ' With no encrypted file path, the form closes without dropping any licence.
            If IsNothing(iFile) Then Exit Sub

            Dim iRunDecrypt As New LicenceVB_DLL.cRunEncryption
            iRunDecrypt.FilePath = iFile

            ' The decrypted contents, together with the file path and machine name, tell the
            ' licence server which licence to release.
            Dim iss As String = CStr(iRunDecrypt.RunDecrypt())

            Dim iLic As New LicenceVB_DLL.cLicenceServer
            iLic.PathToEncryptedFile = iFile
            iLic.ComputerName = System.Environment.MachineName.ToString
            iLic.FileString = iss

            iLic.DropLicence()

            'Use old Secure on Cloud system
        ElseIf IO.File.Exists(mLicenceDataFileName) Then
            Try
                ' With no client object there is nothing to unregister, so closing proceeds.
                If Not (mClient Is Nothing) Then mClient.Unregister() Else Exit Sub
            Catch ex As Exception
                ' After this message, End stops the whole process at once, so no further closing
                ' code runs.
                System.Windows.Forms.MessageBox.Show("FormClosing event. Exception: " & ex.Message, "Licence Client", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand)
                End
            End Try

        End If

    End Sub

End Class
