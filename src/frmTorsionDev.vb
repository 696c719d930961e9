Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents _mnuHelp_2 As System.Windows.Forms.ToolStripSeparator
    Public dlgOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSave As System.Windows.Forms.SaveFileDialog
    Private WithEvents _lblLine_5 As System.Windows.Forms.Label
    Private WithEvents _lblLine_4 As System.Windows.Forms.Label
    Public WithEvents dlgPrint As System.Windows.Forms.PrintDialog
    Public WithEvents dlgPrintPreview As System.Windows.Forms.PrintPreviewDialog
    Private WithEvents _lblGeneral_6 As Label
    Private WithEvents _lblGeneral_5 As Label
    Private WithEvents _lblGeneral_16 As Label
    Private WithEvents _lblGeneral_17 As Label
    Friend WithEvents txtInput_13 As TextBox
    Friend WithEvents Label1 As Label
    Private WithEvents _lblGeneral_8 As Label
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents RedGreen As DataGridViewTextBoxColumn
    Friend WithEvents btnViewCalcDetails As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents lblChannelSections As Label

    Private IsInitialising As Boolean

    'Define variables
    Private mS As cSectionProperties 'Section Properties Class
    Private mCC As cEurocode3_2005
    ''' <summary>
    ''' Declared As Object under Option Strict Off, so every member call on it binds late. A
    ''' misspelt member or a wrong argument type fails only at run time, never at compile time.
    ''' </summary>
    Private mCrun As Object 'Runs BS5950 Calculations
    Private mTitle As String 'Used either for job name or section number

    Private mSectionDataFile As String
    Private mUserSectionCancelled As Boolean
    Private mLoadingForm As Boolean
    ''' <summary>
    ''' Single keeps about seven significant digits, unlike the Double design values below. Widening
    ''' it to Double in a calculation does not restore precision already lost.
    ''' </summary>
    Private mFy As Single
    Private mGrade As String
    Private mIsUserFy As Boolean

    Private mCmLT As Double 'EC3: Uniform Bending Equivalent Factor (Lateral Torsional)
    Private mCmy As Double 'EC3: Uniform Bending Equivalent Factor (Minor)
    Private mCmz As Double 'EC3: Uniform Bending Equivalent Factor (Major)
    Private mC1LTB As Double 'EC3: Uniform Bending Factor for LTB (C1)
    Private mC2LTB As Double 'EC3: Uniform Bending Factor for LTB (C2)
    Private mkcLTB As Double

    'Reduction Factors
    Private mkLTB As Double 'EN1993-1-1: 6.3.2.2 - to be carried out if "General Method" for LTB is adopted

    Private mSteelThicknesscode As String 'set code used for steel thickness ("rolled" or "welded") in order to get the correct buckling parameter for LTB
    ''' <summary>
    ''' These two flags are separate fields. Nothing in the declarations keeps them mutually
    ''' exclusive or in step with mSteelThicknesscode.
    ''' </summary>
    Private mRolled As Boolean
    Private mWelded As Boolean

    'Member lengths
    Private mLb As Double 'Length of member for Major Axis along the span
    Private mLcolMajor As Double 'Effective column length for major-axis buckling
    Private mLcolMinor As Double 'Effective column length for minor-axis buckling

    'Member design actions
    Private mNed As Double 'Design value of the compression force
    Private mMyed As Double 'Design value for Moment (Minor)
    Private mMzed As Double 'Design value of the bending moment
    Private mVed As Double 'Design value of the shear force

    'Capacity values
    Private mMbRd As Double 'Design buckling resistance moment
    Private mMcr As Double 'Elastic critical moment for lateral torsional buckling

    Private mLoadUnits As String

    ''' <summary>
    ''' VB.NET applies the trailing As Single to every name in this list, so all five are Single,
    ''' not only mcvM.
    ''' </summary>
    Private mcvL, mcvA, mcvP, mcvF, mcvM As Single


    ''' <summary>
    ''' Because this is WithEvents, assigning a new cMruList moves the Handles-bound handlers from
    ''' the old instance to the new one. Setting it to Nothing detaches them.
    ''' </summary>
    Private WithEvents m_MruList As cMruList

    'Generic Code for title bar, help file load and saving list of section names

    Private mAppName As String
    Private mAppVersion As String
    Private mAppVersionDate As String
    Private mAppAboutMessage As String
    Private mAppHelpFileName As String
    Private mRegisteredUser As String
    Private mDaysRemaining As Integer
    Private mAppHomeDirectory As String
    Private mDLLdetails As String 'Text that is returned when the dll is checked is returned into this variable

    '2D Frame Check Parameters
    Private mAtorsionConst As Double
    Private mSpanTorsion As Double
    Private mLoadCase As Integer
    Private mLoadCaseDesc As String
    Private mTorque As Double
    Private mZtorque As Double


    'Local collection of points and capacities
    Private mcolCheckPoints As Collection
    ''' <summary>
    ''' Microsoft.VisualBasic.Collection indexes from 1, so loops over this collection and
    ''' mcolCheckPoints run from 1 to Count, not from 0 to Count - 1.
    ''' </summary>
    Private mcolIRTopTen As Collection
    ''' <summary>
    ''' Two-dimensional, and Nothing until a ReDim or an assignment gives it bounds. Read each
    ''' dimension's size with GetUpperBound(0) and GetUpperBound(1) rather than Length, which counts
    ''' every element.
    ''' </summary>
    Private mAnalysisArray(,) As Double
    Private mE_Young As Double
    Private mG_shear As Double


    Private mCalcDetails As String

    ''' <summary>
    ''' All three names take the Bitmap type. A Bitmap holds an unmanaged GDI+ handle, so code that
    ''' replaces one of these images is responsible for disposing the one it replaces.
    ''' </summary>
    Private mImageLoading, mImageSF, mImageBM As Bitmap

    'Code to display correct font characters
End Class
