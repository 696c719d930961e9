' Declares the form's designer controls (print, file and recent-file menus, dialogs, overlap-weld
' and shear checkboxes, a message box) together with the state its calculations work on: arrays
' indexed per member, section properties, joint-type flags, design loads, resistances and an
' interaction-ratio matrix. Everything is held as private fields of one partial form class, so any
' routine in the class reads and writes the same values, and the order in which they are filled
' matters. Units and constants such as the Young's modulus of 210000 sit alongside display text
' for the about screen.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports SecureOnCloudClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BSEN_19931_8_joints
	Inherits System.Windows.Forms.Form

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' Print dialog and preview fields are paired with their own menu items, so printing can be
	''' reached directly or via a preview.
	''' </summary>
	Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
	Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
	Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents chkOverlapWeld As System.Windows.Forms.CheckBox
	Friend WithEvents txtMessages As System.Windows.Forms.TextBox
	Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
	''' <summary>
	''' Separators only split menu groups and hold no state.
	''' </summary>
	Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuRecentfiles As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
	Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
	Friend WithEvents cmdHelpChordStress As System.Windows.Forms.Button
	Friend WithEvents lblStressError As System.Windows.Forms.Label
	Friend WithEvents ChkTYchChordShear As System.Windows.Forms.CheckBox
	Friend WithEvents lblCheckShearTY As System.Windows.Forms.Label

	''' <summary>
	''' Flag raised while controls are being loaded, so change handlers can tell setup apart from
	''' user edits.
	''' </summary>
	Private mIsInitialising As Boolean
	''' <summary>
	''' Parallel arrays: the same index refers to the same member in each of them, so they must be
	''' sized together.
	''' </summary>
	Private mt() As Double
	Private mH() As Double
	Private mB() As Double
	Private mFy() As Double
	Private mClass() As Short
	Private mSect() As cSectionProps
	Private mSectChord As cSectionProps
	Private mArea() As Double
	Private mRolled As Boolean
	Private mOverlapIsWelded As Boolean
	Private a As Double
	''' <summary>
	''' Declared as Single while most other geometry is Double, so assignments between them can lose
	''' precision.
	''' </summary>
	Private mTpFlangeB As Single
	Private mTpFlange As Single
	Private mTpWeb As Single
	Private mTheta() As Double
	Private mGap As Double
	Private mOverlapRatio As Double
	''' <summary>
	''' Joint-type labels held as fixed strings; a text comparison against them needs the exact
	''' spelling, for example "K gap" with its space.
	''' </summary>
	Private Const mtype_Y As String = "Y"
	Private Const mtype_X As String = "X"
	Private Const mtype_Kgap As String = "K gap"
	Private Const mtype_Kolap As String = "K overlap"
	Private Const mtype_KT As String = "KT"
	''' <summary>
	''' One Boolean per joint-type label above, with mTreatAsTwoY alongside as a further option.
	''' </summary>
	Private mIs_TY As Boolean
	Private mIs_X As Boolean
	Private mIs_Kgap As Boolean
	Private mIs_Kolap As Boolean
	Private mIs_KT As Boolean
	Private mSectionFactor As Single
	Private mIsRHSbrace As Boolean
	Private mTreatAsTwoY As Boolean
	Private mNumBraces As Short
	Private mBeta As Single
	Private mGamma As Single
	Private mfbtemp As Double
	Private mBeff() As Single
	Private mBep() As Single
	Private mNeta() As Double
	Private mBe_ov As Single
	Private mAreaV0_gap As Double
	Private mQfmin As Double
	Private mQf As Double
	Private mC1 As Double
	Private mIsRHSchord As Boolean
	Private mn0 As Double
	Private mV0gap_Ed As Double
	Private mV0gap_Rd As Double
	Private mFileOpened As String


	'TYC shear properties ===========================================================

	Private mN_Rd() As Double
	''' <summary>
	''' Each resistance array has a matching string array holding the text label for that entry.
	''' </summary>
	Private mN_Rd_case() As String
	Private mMip_Rd() As Double
	Private mMop_Rd() As Double
	Private mMip_Rd_case() As String
	Private mMop_Rd_case() As String
	Private mNp_Ed As Double
	''' <summary>
	''' Design loads per member are arrays, while mNp_Ed and mV0_Ed hold a single value each.
	''' </summary>
	Private mN_Ed() As Double
	Private mMip_Ed() As Double
	Private mMop_Ed() As Double
	Private mV0_Ed As Double

	'Matrix to calculate interaction ratios  -----------------------------------
	Private mIR(,) As Double

	'program control variables =========================================================================
	'---------------------------------------------------------------------------------------------------
	Private mDoNotRecalculate As Boolean


	'values to stick on about screen==============================================
	Private mVersion As String
	Private mVersionDate As String
	Private mAppName As String
	Private mAppLegalCopyright As String
	Private mHelpFile As String
	Private mTitle As String

	Private mAppAboutMessage As String

	''' <summary>
	''' A VB Collection, so its items are indexed from 1, not 0.
	''' </summary>
	Private mcMessages As Collection

	'constants
	Private Const mEsteel As Integer = 210000 'Young's modulus

	'Greek symbols
	Private Const mchrGamma As String = "Ɣ"
	Private Const mchrBeta As String = "β"
	Private Const mchrTheta As String = "Ɵ"
	Private Const mchrLambda As String = "λ"
	Private Const mchrNeta As String = "ƞ"

	'program control variables =========================================================================
	'---------------------------------------------------------------------------------------------------

End Class
