' Part of a form class that exposes the form's state through properties backed by private fields.
' Write-only setters store images, an analysis array, a cancellation flag and a validity flag for
' other form code to read. Read-only getters return the home directory, help file and application
' details. Assigning a section object re-runs GetFy and DisplaySectionData, and AddCalcDetails
' builds up a multi-line text buffer one line at a time.
Imports LicenceVB_DLL.LICENCE
Imports UserData_NET.userdata

Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that handlers using Handles clauses stay attached when the control
    ''' reference is reassigned. Being Public, these controls can be reached from outside the form.
    ''' </summary>
    Public WithEvents txt_Fy As System.Windows.Forms.TextBox
    Public WithEvents lstSteelGrade As System.Windows.Forms.ListBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtInput_Cmz As System.Windows.Forms.TextBox
    Public WithEvents txtInput_1 As System.Windows.Forms.TextBox
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents cmdBetaFactors As System.Windows.Forms.Button
    Public WithEvents txtInput_11 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_12 As System.Windows.Forms.TextBox
    Public WithEvents cmdSN003 As System.Windows.Forms.Button
    Public WithEvents imgShape_0 As System.Windows.Forms.PictureBox
    Public WithEvents lblLb_LTB As System.Windows.Forms.Label
    Public WithEvents imgShape_1 As System.Windows.Forms.PictureBox
    Public WithEvents imgShape_3 As System.Windows.Forms.PictureBox
    Public WithEvents imgShape_2 As System.Windows.Forms.PictureBox
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents txtLb_LTB As System.Windows.Forms.TextBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents lbl_sec_data_17 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_16 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_9 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_8 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_7 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_6 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_0 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_15 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_14 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_13 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_5 As System.Windows.Forms.Label
    Public WithEvents lbl_sec_data_12 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cmdHelpB3 As System.Windows.Forms.Button
    Public WithEvents cmdHelpChannels As System.Windows.Forms.Button

    ''' <summary>
    ''' The setter only keeps the reference in mImageLoading. With no getter, other code in the
    ''' class reads the field directly.
    ''' </summary>
    Public WriteOnly Property ImageLoading() As Image
        Set(ByVal value As Image)
            mImageLoading = value
        End Set
    End Property

    Public WriteOnly Property ImageSF() As Bitmap
        Set(ByVal value As Bitmap)
            mImageSF = value
        End Set
    End Property

    Public WriteOnly Property ImageBM() As Bitmap
        Set(ByVal value As Bitmap)
            mImageBM = value
        End Set
    End Property

    ''' <summary>
    ''' Arrays are reference types, so later changes the caller makes to this array are also seen
    ''' through mAnalysisArray.
    ''' </summary>
    Public WriteOnly Property AnalysisArray() As Double(,)
        Set(ByVal value As Double(,))
            mAnalysisArray = value
        End Set
    End Property

    ' Section Properties communications
    Public Property SectionObject() As cSectionProperties
        Get
            ' Returns whatever was last assigned, which is Nothing until the setter has run.
            SectionObject = mS
        End Get
        Set(ByVal value As cSectionProperties)
            mS = value
            ' mS is assigned before GetFy and the display refresh so both see the new
            ' section. The refresh runs on every assignment, even when the same object is set
            ' again.
            GetFy()
            DisplaySectionData()
        End Set
    End Property
    ''' <summary>
    ''' Only mAppHomeDirectory is read here, so its value is whatever the class last stored in that
    ''' field.
    ''' </summary>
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
    ''' <summary>
    ''' A plain read/write pair with no side effects on the form, unlike SectionObject.
    ''' </summary>
    Public Property RegisteredUser() As String
        Get
            RegisteredUser = mRegisteredUser
        End Get
        Set(ByVal value As String)
            mRegisteredUser = value
        End Set
    End Property

    Public ReadOnly Property AppHelpFile() As String
        Get
            AppHelpFile = mAppHelpFileName
        End Get
    End Property
    ''' <summary>
    ''' The print menu item's Enabled state is the only record of this flag. True disables printing
    ''' and False enables it again, so the last value set decides.
    ''' </summary>
    Public WriteOnly Property HaveInvalidData As Boolean
        Set(ByVal value As Boolean)
            Select Case value
                Case True
                    Me.mnuprintM.Enabled = False
                Case False
                    Me.mnuprintM.Enabled = True
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Stores the flag only; nothing in this setter changes the form.
    ''' </summary>
    Public WriteOnly Property UserSectionCancelled As Boolean
        Set(ByVal value As Boolean)
            mUserSectionCancelled = value
        End Set

    End Property
    ''' <summary>
    ''' Appends s and then a line break, so every call adds exactly one line. For example, "A"
    ''' followed by "B" gives "A", newline, "B", newline. An empty s adds a blank line. s is passed
    ''' ByRef but is left unchanged.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)

        mCalcDetails = mCalcDetails & s & vbNewLine

    End Sub

End Class
