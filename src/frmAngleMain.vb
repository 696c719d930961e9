Option Explicit On

Imports SecureOnCloudClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmAngleMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdMomentsHelp As Button
    Friend WithEvents lblMvvVal As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents lblMuutxt As Label
    Friend WithEvents lblMuuVal As Label
    Friend WithEvents mnuHelpProgram As ToolStripMenuItem
    Friend WithEvents mnuHelpAbout As ToolStripMenuItem

    Private IsInitializing As Boolean
    Private mS As cSectionAngle               'the design section
    Private mAcheck As cBSEN_1993_AngleCheck      'the Codecheck class
    Private mFy As Double                         'Design strength
    Private mFu As Double                         'Ultimate strength
    Private mGrade As String                      'The steel grade as a string, i.e. "S355"
    Private mN_Ed As Double                       'Applied action effect, axial loading, compression positive
    Private mMyy_Ed As Double                     'Applied action effect, moment about principal axis, tension on "u" face is positive
    Private mMzz_Ed As Double                     'Applied action effect, moment about principal axis, tension on "v" face is positive
    ''' <summary>
    ''' The two moment fields above are described about the principal axes, but these two shears are
    ''' about the geometric axes. Keep the two sets apart rather than combining them directly.
    ''' </summary>
    Private mFv_Y_Ed As Double                    'Shear force about geometric y-y axis
    Private mFv_Z_Ed As Double                    'Shear force about geometric z-z axis
    Private mLc_YY As Double                      'Effective length
    Private mLc_ZZ As Double                      'Effective length
    Private mLc_VV As Double                      'Effective length
    Private mJointIsWelded As Boolean             'User selected option
    Private mJointIsBolted As Boolean             'User selected option
    ''' <summary>
    ''' The bolt number is a whole number; the joint dimensions keep fractional millimetres.
    ''' </summary>
    Private mJoint_Bolt_number As Integer         'n2
    Private mJoint_e2 As Double                   'e2
    Private mJoint_d0 As Double                   'd0
    Private mJoint_pitch As Double                'p1
    Private mIR_N_txt As String                   'useful to show users which values are candidates at each step
    Private mIR_Muu_txt As String                 'useful to show users which values are candidates at each step
    Private mIR_Mvv_txt As String                 'useful to show users which values are candidates at each step
    Private mIRsum As Double                      'the interaction ratio sum
    Private mSectionID As String                  '610 x 305 UB 179  or similar
    Private mIsUserSection As Boolean             'True when a user defined section
    ''' <summary>
    ''' A Visual Basic Collection is indexed from 1, not 0, so loops over these messages run from 1
    ''' to Count.
    ''' </summary>
    Private mcMessages As Collection              'Holds messages for users at various evaluation stages
    Private mAppVersionDate As String
    Private mAppVersion As String
    Private mAppName As String
    Private mAppAboutMessage As String
    Private mLoadingTheForm As Boolean
    Private mSectionsFileName As String
    Private mRegisteredUser As String

    'Static unicode characters for writing eurocode greek symbols

    Private mcboSectionsIndex As Integer          'keeps the Catalogue tab page active even when items are selected in other tab pages
    Private mlstSectionsSelectedIndex As Integer  'initial active item in section listbox

End Class
