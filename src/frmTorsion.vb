Imports UserData_NET
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTorsion
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    '   In this program steel grade is lowercase
    '   ie  S235 or s350
    '   Since VB does not distinguish between upper- and lowercase (Except in variable names)
    '   Steel grade is therefore referred to as Grade in variables

    Private IsInitialising As Boolean
    Dim mS As cSectionProperties
    Dim mCC As cEurocode3_2005
    ''' <summary>
    ''' Declared As Object, so every member call on it is late-bound. The compiler does not check
    ''' those calls. A misspelt member or a wrong argument count only fails at run time, raising
    ''' MissingMemberException.
    ''' </summary>
    Dim mCrun As Object
    Dim mTitle As String
    Dim mSectionDataFile As String
    ' whether user calculated section props
    Dim mUserSectionCancelled As Boolean


    Private mLoadingForm As Boolean
    ''' <summary>
    ''' Single carries about seven significant digits. Widening it later to Double does not bring
    ''' back the lost digits. For example, 0.1 stored as Single reads back as 0.100000001490116 once
    ''' it is a Double.
    ''' </summary>
    Dim mFy As Single
    Dim mGrade As String
    Dim mIsUserFy As Boolean  ' True if the UserFy text box has a value
    Dim mCmLT As Double 'M/C LTB
    Dim mCmy As Double 'M/C Flex.y
    Dim mCmz As Double 'M/C Flex.z
    Dim mC1LTB As Double
    Dim mC2LTB As Double
    Dim mkcLTB As Double
    Dim mkLTB As Double

    Dim mSteelThicknesscode As String
    Dim mRolled As Boolean
    Dim mWelded As Boolean

    Dim mLb As Double
    Dim mLcolMajor As Double
    Dim mLcolMinor As Double
    Dim mNed As Double
    Dim mMyed As Double
    Dim mMzed As Double
    Dim mVed As Double
    Dim mMbRd As Double 'For checking 
    Dim mMcr As Double
    Dim mLoadUnits As String
    ''' <summary>
    ''' The conversion factors are Single, like mFy. Any product with the Double lengths, loads and
    ''' moments inherits Single precision from this factor.
    ''' </summary>
    Dim mcvL As Single 'Design Length unit conversion factor (to metres)
    Dim mcvA As Single 'Design Area unit conversion factor (to m2)
    Dim mcvP As Single 'Design load (axial and transverse) unit conversion factor (to N or N/m)
    Dim mcvF As Single
    Dim mcvM As Single 'Design Moment unit conversion factor (to N.m)


    '   Beam Application name & version
    Dim mAppName As String
    Dim mAppVersion As String
    Dim mAppVersionDate As String
    Dim mAppAboutMessage As String
    Dim mAppHelpFileName As String
    Dim mRegisteredUser As String
    Dim mDaysRemaining As Integer
    Dim mAppHomeDirectory As String
    Dim mDLLdetails As String

    'Torsion lateral torsional buckling
    Dim mAtorsionConst As Double
    Dim mSpanTorsion As Double
    Dim mLoadCase As Integer
    Dim mLoadCaseDesc As String
    Dim mTorque As Double
    Dim mZtorque As Double
    ''' <summary>
    ''' Microsoft.VisualBasic.Collection is indexed from 1, so Item(0) throws. The field is Nothing
    ''' until a new Collection is assigned, and reading Count before then raises
    ''' NullReferenceException.
    ''' </summary>
    Dim mcolCheckPoints As Collection      'for the current set of checkpoint results
    ''' <summary>
    ''' Same rules as mcolCheckPoints: indexing starts at 1, and the field is Nothing until
    ''' assigned.
    ''' </summary>
    Private mcolIRTopTen As Collection      'for the best ten combinations 
    ''' <summary>
    ''' Declared without bounds, so it is Nothing until the first ReDim. ReDim Preserve can only
    ''' resize the last dimension. The first dimension's size is therefore fixed by whichever ReDim
    ''' first gives it bounds.
    ''' </summary>
    Dim mAnalysisArray(,) As Double
    Dim mE_Young As Double
    Dim mG_shear As Double
    Dim mCalcDetails As String

    ''' <summary>
    ''' Bitmap implements IDisposable and holds an unmanaged GDI+ image. Dispose the image a field
    ''' holds before assigning a new one, unless a control still displays it. Disposing an image
    ''' that a PictureBox is still showing makes its next repaint throw.
    ''' </summary>
    Dim mImageLoading As Bitmap
    Dim mImageSF As Bitmap
    Dim mImageBM As Bitmap

End Class
