Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Threading.Thread
Imports BS_EN_1993_2005.modCommon

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

    Public WithEvents txtLcrT As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_Vy As System.Windows.Forms.Label
    Public WithEvents lblVy_IR As System.Windows.Forms.Label
    Public WithEvents txtShearVy As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblSecRd_9 As System.Windows.Forms.Label

    ''' <summary>
    ''' WithEvents lets this form handle events raised by the recent-files list.
    ''' </summary>
    Private WithEvents m_MruList As cMruList

    'Declare member variable for the Secure On Cloud object variables:
#Region "SOC Integration__________________________________________________________"
    'This code is common to most applications
    Public WriteOnly Property Client As SecureOnCloudClient.SOCClient
        Set(ByVal value As SecureOnCloudClient.SOCClient)
            '------------------------------------------------------------------------------------------------
            'Purpose: Implements the setting of the Client property within the SecureOnCloudClient Class
            'Inputs:  value The calling class instance
            'Outputs: Initialises the Client property within SecureOnCloudClient Class
            '------------------------------------------------------------------------------------------------
            mClient = value
        End Set
    End Property

    Public WriteOnly Property LicenceDataFile As String
        Set(ByVal value As String)
            mLicenceDataFileName = value
        End Set
    End Property

    ''' <summary>
    ''' This is the entry point for the external caller. It does the same work as assigning
    ''' SectionObject but keeps the current section.
    ''' </summary>
    Public Sub RunCodeCheck()

        'This routine is called from the SecureOncloud DLL
        Call PassInputData()

    End Sub
    '--------- TO BE USED IF MOMENTS ARE INPUT EXTERNALLY ---------
    Public WriteOnly Property MomentMajor As Double

        Set(value As Double)

            ' The value is rounded to two decimals and its sign is dropped before it is shown. For
            ' example, -123.456 is formatted as "-123.46", parsed back as -123.46, and shown as
            ' 123.46. Format and CDbl both use the current culture, so the round trip keeps the
            ' same decimal separator.
            txtInput_8.Text = Math.Abs(CDbl(Format(value, "#0.00")))

        End Set

    End Property

    Public WriteOnly Property MomentMinor As Double

        Set(value As Double)

            ' Same rounding and sign removal as MomentMajor, for the minor-axis moment box.
            txtInput_9.Text = Math.Abs(CDbl(Format(value, "#0.00")))

        End Set

    End Property
    '-------------------------------------------------------------

    '-------------------------------------------------------------
    Public Property GammaM0 As Double
        Get
            ' The partial factors below only store their value. They do not start a check;
            ' PassInputData reads them on its next call.
            GammaM0 = mGammaM0
        End Get
        Set(value As Double)
            mGammaM0 = value
        End Set
    End Property

    Public Property GammaM1 As Double
        Get
            GammaM1 = mGammaM1
        End Get
        Set(value As Double)
            mGammaM1 = value
        End Set
    End Property


    Public WriteOnly Property GammaM5 As Double

        Set(value As Double)

            mGammaM5 = value

        End Set

    End Property


    Public Property Neta As Double
        Get
            Neta = mNeta
        End Get
        Set(value As Double)
            mNeta = value
        End Set
    End Property

    ''' <summary>
    ''' The four alpha LT values are stored as given and passed to the run in the order a, b, c, d.
    ''' </summary>
    Public WriteOnly Property aLT_a As Double
        Set(value As Double)
            mAlphaLT_a = value
        End Set
    End Property

    Public WriteOnly Property aLT_b As Double
        Set(value As Double)
            mAlphaLT_b = value
        End Set
    End Property

    Public WriteOnly Property aLT_c As Double
        Set(value As Double)
            mAlphaLT_c = value
        End Set
    End Property

    Public WriteOnly Property aLT_d As Double
        Set(value As Double)
            mAlphaLT_d = value
        End Set
    End Property

    Public Property SectionObject() As cSectionProperties

        Get

            'This section property is for User sections only
            Return mS

        End Get

        Set(ByVal value As cSectionProperties)

            'Pass in the developed section property
            mIsUserSection = True
            ' The flag is set before the section is stored. The run that follows then treats mS as
            ' a user section and not a catalogue one.
            mS = value
            ' Assigning a section starts a full check straight away, unless the form is still
            ' loading.
            Call PassInputData()

        End Set

    End Property

    Public WriteOnly Property UserSectionCancelled As Boolean

        Set(value As Boolean)
            mUserSectionCancelled = Value
        End Set

    End Property

    Public WriteOnly Property DataDisplayContents() As String

        'Purpose: Sets the contents being passed back for display in a Window form
        'Inputs: none
        'Outputs: The text to be displayed in the passed text box

        Set(ByVal value As String)

            ' The match ignores letter case, so "codedata" and "CODEDATA" choose the same branch.
            Select Case UCase(value)

                Case "REVISIONRECORD"

                Case "CODEDATA"


            End Select

        End Set

    End Property

    Public Property Version() As String

        'Purpose: Return the application version description, including edition and code details
        'Inputs:  None  - may be updated to input the application major minor and compile numbers
        'Outputs: The application version descriptor

        Get
            Version = mAppVersion
        End Get

        Set(ByVal value As String)
            mAppVersion = value
        End Set

    End Property

    Public WriteOnly Property VersionDate As String

        Set(Value As String)

            mAppVersionDate = value

        End Set

    End Property

    Public WriteOnly Property AppAboutMessage As String

        Set(Value As String)

            mAppAboutMessage = Value

        End Set

    End Property

    Public Property RegisteredUser() As String
        Get
            RegisteredUser = mRegisteredUser
        End Get
        Set(value As String)
            mRegisteredUser = value
        End Set
    End Property

    ''' <summary>
    ''' This only records the error flag sent back by the run class; it does not change the display.
    ''' </summary>
    Public WriteOnly Property CodeCheckClassError As Boolean

        Set(Value As Boolean)

            'Return  true if an error has occurred
            'within the Code Check class
            mHaveClassInputError = Value

        End Set

    End Property

    Public WriteOnly Property cMlt As Double

        Set(Value As Double)

            ' This writes only the text box, turning the Double into text with the current
            ' culture. The stored factor is not changed here.
            txtInput_0.Text = Value

        End Set

    End Property
    Public WriteOnly Property Cmy As Double

        Set(Value As Double)

            txtInput_1.Text = Value

        End Set

    End Property
    Public WriteOnly Property Cmz As Double

        Set(Value As Double)

            txtInput_2.Text = Value

        End Set

    End Property

    ''' <summary>
    ''' Like the Cm setters, this fills the input box only.
    ''' </summary>
    Public WriteOnly Property C1LTB As Double
        Set(value As Double)
            txtInput_11.Text = Value
        End Set
    End Property

    Public WriteOnly Property C2LTB As Double
        Set(value As Double)
            txtInput_12.Text = Value
        End Set
    End Property

    Public ReadOnly Property CodeCheckObject() As Object

        Get
            'Return the active instance of the code check class
            Return mCrun

        End Get

    End Property

    Public ReadOnly Property BeamLb As Single

        Get
            ' The length is narrowed to Single, so a caller gets about seven significant digits.
            Return CSng(mLb)
        End Get

    End Property

    Public ReadOnly Property BeamLcolMajor As Single

        Get
            Return CSng(mLcolMajor)
        End Get

    End Property

    Public ReadOnly Property BeamLcolMinor As Single

        Get
            Return CSng(mLcolMinor)
        End Get

    End Property

    Public Property Fyield As Double

        Get
            Fyield = mFy
        End Get

        Set(value As Double)

            mFy = value

        End Set

    End Property
#End Region

    ''' <summary>
    ''' While the form is loading this returns at once, so setting properties during load never
    ''' starts a check. Otherwise each call clears the display and replaces mCrun with a new run
    ''' object. Because of that, CodeCheckObject always returns the instance from the latest call.
    ''' </summary>
    Private Sub PassInputData()
        '------------------------------------------------------------------------------------------------
        'Purpose: Create a new code check instance and pass in data
        '------------------------------------------------------------------------------------------------
        If mLoadingForm Then Exit Sub
        'Going to run new code check
        Call DisplayClear()
        'Create new code check run object
        mCrun = New cEurocode3_2005_Run
        'Pass in the registered users name
        mCrun.RegisteredUser = mRegisteredUser
        'Pass the class input data and run
        mCrun.InputData(mS, mIsUserFy, mFy, mGrade, mCmLT, mCmy, mCmz, mRolled, mWelded, _
                        mLb, mLcolMajor, mLcolMinor, mLcolTorFlex, mNsd, mMySd, mMzSd, mVsd, mVyEd, mC1LTB, mC2LTB, _
                        mkcLTB, mkLTB, mGammaM0, mGammaM1, mNeta, _
                        mAlphaLT_a, mAlphaLT_b, mAlphaLT_c, mAlphaLT_d, mSteelThicknesscode, mIs_Use_6312_4, mIs_Use_6322_4)

    End Sub

    Private Sub FileSave(ByVal fname As String)
        'Purpose: save details of the code check to file with name fname
        'Called from: mnuSave_Click
        Dim hedr As String = ""

        'Create or open file
        Using writer As IO.StreamWriter = New StreamWriter(fname)

            If mIsUserFy = True Then
                ' The header records whether a user yield stress was set: the "***" marks user Fy,
                ' and a reader can tell the two file kinds apart by this first line alone.
                hedr = "BSEN_1993 *** v2"
            Else
                hedr = "BSEN_1993 v2"
            End If

            '1 - write header to file
            writer.WriteLine(hedr)

            '2 - Save the selected section catalogue file name
            writer.WriteLine(cboSectionsFile.SelectedIndex)

            '3 - Save the selected grade index
            writer.WriteLine(lstSteelGrade.SelectedIndex)

            ' The line order below is the file layout, and a loader must read the same lines in
            ' the same order. The two branches differ: catalogue files store the section ID,
            ' factors, lengths, loads, both shears and then Fy. User section files store the full
            ' section dimensions, then Fy before the factors, and end with the load units, steel
            ' thickness code and mVyEd.
            If mIsUserSection = False Then

                '4 - Write out the following to the save file for Catalogue sections ***
                '   id               - the section ID number
                '   mCmLT            - the global member LTB capacity factor
                '   mCmy             - the global member capacity factor for Major Axis flexure
                '   mCmz             - the global member capacity factor for Minor Axis flexure
                '   mC1LTB           - the moment distribution factor
                '   mC2LTB           - the Zgj distance from load point to the shear centre factor
                '   mLb              - the unbraced length of member
                '   mLcolMajor       - the buckling length of the column for major axis flexure
                '   mLcolMinor       - the buckling length of the column for minor axis flexure
                '   mLcolTorFlex     - the torsional/flexural buckling length of the column
                '   mNsd             - the applied axial load
                '   mMySd            - the major axis applied bending moment
                '   mMzSd            - the minor axis applied bending moment
                '   mVsd             - the applied major axis direction shear
                '   mVyEd            - the applied minor axis direction shear
                '   mfy              - the yield stress                
                'Catalogue section data
                writer.WriteLine(mS.ID)
                'Global factors with input values
                writer.WriteLine(mCmLT)
                ' Each value is written on a line of its own by WriteLine, so reordering or adding
                ' a line here moves every later value by one line.
                writer.WriteLine(mCmy)
                writer.WriteLine(mCmz)
                writer.WriteLine(mC1LTB)
                writer.WriteLine(mC2LTB)
                'Input loads and dimensions
                writer.WriteLine(mLb)
                writer.WriteLine(mLcolMajor)
                writer.WriteLine(mLcolMinor)
                writer.WriteLine(mLcolTorFlex)
                writer.WriteLine(mNsd)
                writer.WriteLine(mMySd)
                writer.WriteLine(mMzSd)
                writer.WriteLine(mVsd)
                writer.WriteLine(mVyEd)
                writer.WriteLine(mFy)
            Else
                '4 - Write out the following to the save file for User sections ***
                'this data is in a "#" file
                '   mS               - Write the dimensions from the user section property class
                '   mFy
                '   mCmLT            - the global member capacity factor
                '   mCmy             - the global member capacity factor
                '   mCmz             - the global member capacity factor
                '   mC1LTB           - the moment distribution factor
                '   mC2LTB           - the Zgj distance from load point to the shear centre factor
                '   mLb              - the unbraced length of member
                '   mLcolMajor       - the buckling length of the column for major axis flexure
                '   mLcolMinor       - the buckling length of the column for minor axis flexure
                '   mLcolTorFlex     - the torisional/flexural buckling length of the column
                '   mNsd             - the applied axial load
                '   mMySd            - the major axis applied bending moment
                '   mMzSd            - the minor axis applied bending moment
                '   mVsd             - the applied major axis direction shear
                '   mLoadUnits       - the load units
                '   mSteelThicknesscode - the steel thickness code
                '   mVyEd            - the applied minor axis direction shear
                With mS
                    'Write out the user-input section data from the cUserSectionProperty class
                    writer.WriteLine(.UserDescription)
                    writer.WriteLine(.ID)
                    writer.WriteLine(.Shape)
                    writer.WriteLine(.Depth)
                    writer.WriteLine(.Bflange1)
                    writer.WriteLine(.Bflange2)
                    writer.WriteLine(.Tflange1)
                    writer.WriteLine(.Tflange2)
                    writer.WriteLine(.tweb)
                    writer.WriteLine(.Area)
                    writer.WriteLine(.Ixx)
                    writer.WriteLine(.Iyy)
                    writer.WriteLine(.Zmajor)
                    writer.WriteLine(.Zminor)
                    writer.WriteLine(.Smajor)
                    writer.WriteLine(.Sminor)
                    writer.WriteLine(.Jtorsion)
                    writer.WriteLine(.Iwarping)
                    writer.WriteLine(.WebStiffenerCentres)
                    writer.WriteLine(.AISCtorsion_Eo)
                    writer.WriteLine(.Fabricated)
                End With
                ' Here Fy comes straight after the section data, unlike in the catalogue branch
                ' where it is the last line.
                writer.WriteLine(mFy)
                writer.WriteLine(mCmLT)
                writer.WriteLine(mCmy)
                writer.WriteLine(mCmz)
                writer.WriteLine(mC1LTB)
                writer.WriteLine(mC2LTB)
                writer.WriteLine(mLb)
                writer.WriteLine(mLcolMajor)
                writer.WriteLine(mLcolMinor)
                writer.WriteLine(mLcolTorFlex)
                writer.WriteLine(mNsd)
                writer.WriteLine(mMySd)
                writer.WriteLine(mMzSd)
                writer.WriteLine(mVsd)
                writer.WriteLine(mLoadUnits)
                writer.WriteLine(mSteelThicknesscode)
                writer.WriteLine(mVyEd)
            End If

        End Using

        ' This runs only after the Using block has closed the file, so if the writer throws, the
        ' name is never added to the recent-files list.
        m_MruList.Add(fname)

        ' Only the file name is shown in the title bar, not the folder, so two files with the same
        ' name in different folders look the same.
        Me.Text = mTitle & "   File: " & System.IO.Path.GetFileName(fname)

    End Sub

End Class
