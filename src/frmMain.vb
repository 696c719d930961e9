Option Strict Off
Option Explicit On

Imports Microsoft.Win32
Imports System.IO
Imports SecureOnCloudClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form


	'-------------------------------------------------------------------------------------
	'Private variables
	Private components As System.ComponentModel.IContainer

	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public dlgOpen As System.Windows.Forms.OpenFileDialog
	Public dlgSave As System.Windows.Forms.SaveFileDialog
	Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
	Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
	Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuMRU As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents cmdShape_reverse As System.Windows.Forms.Button
	Friend WithEvents cmdShape_All As System.Windows.Forms.Button
	Friend WithEvents cmdShape_CHS As System.Windows.Forms.Button
	Friend WithEvents cmdShape_RHS As System.Windows.Forms.Button
	Friend WithEvents cmdShape_C As System.Windows.Forms.Button
	Friend WithEvents cmdShape_I As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents txtInput_13 As System.Windows.Forms.TextBox
	Friend WithEvents cmdContinuousBeam As System.Windows.Forms.Button
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents mnuTorsionToSCIP385 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents cmdPlotSection As System.Windows.Forms.Button
	Friend WithEvents fra_6322_4 As System.Windows.Forms.GroupBox
	Friend WithEvents opt6322_4_off As System.Windows.Forms.RadioButton
	Friend WithEvents opt6322_4_on As System.Windows.Forms.RadioButton
	Friend WithEvents fra_6312_4 As System.Windows.Forms.GroupBox
	Friend WithEvents opt6312_4_off As System.Windows.Forms.RadioButton
	Friend WithEvents opt6312_4_on As System.Windows.Forms.RadioButton
	Friend WithEvents SingleAngleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	'*******************************************************
	'*******************************************************
	'**********Form variables and initializations***********
	'*******************************************************
	'*******************************************************

	''' <summary>
	''' Separate from IsInitialising. The two flags are declared independently and can differ at any
	''' moment.
	''' </summary>
	Private mLoadingForm As Boolean
	Private mKeyInputError As Boolean 'Is there a keyboard input error
	Private mTitle As String 'Sheet title
	Private mHaveClassInputError As Boolean 'Error between classification and section property object
	Private mUserDataFile As Boolean 'true if we open a user created data file
	Private mUserSectionCancelled As Boolean

	'******pre eurocode fy selection
	Private mIsUserFy As Boolean 'Lets user modify set thickness from table 13

	'*******************************************************
	Private mFy As Double 'Yield stress used to analyse member
	''' <summary>
	''' Grade name kept beside mFy. The yield strength in mFy is the value the analysis uses.
	''' </summary>
	Private mGrade As String 'Steel grade used to analyse member
	''' <summary>
	''' Equivalent uniform moment factors for the bending and axial interaction check. Each axis and
	''' lateral-torsional buckling has its own factor, so a moment-shape change must update all
	''' three.
	''' </summary>
	Private mCmLT As Double
	Private mCmy As Double
	Private mCmz As Double
	''' <summary>
	''' C1 and C2 feed the elastic critical moment Mcr for lateral-torsional buckling. They are kept
	''' as separate values and are not derived from one another here.
	''' </summary>
	Private mC1LTB As Double
	Private mC2LTB As Double
	''' <summary>
	''' Correction factor kc for the moment distribution in the lateral-torsional buckling
	''' reduction.
	''' </summary>
	Private mkcLTB As Double
	Private mkLTB As Double

	Private mSteelThicknesscode As String

	'material
	Private mRolled As Boolean 'Rolled section
	''' <summary>
	''' Independent of mRolled. Nothing in these declarations keeps the two flags opposite, so code
	''' that reads one must not treat it as the negation of the other.
	''' </summary>
	Private mWelded As Boolean 'Welded section

	'*********************************************
	'Values for use in beam design
	Private mLb As Double

	'***********************************************
	'Values for use in column design
	Private mLcolMajor As Double
	''' <summary>
	''' Buckling lengths are kept for each axis. A single length must not stand in for both.
	''' </summary>
	Private mLcolMinor As Double
	''' <summary>
	''' Length used for the torsional-flexural check. It is independent of the major and minor axis
	''' lengths.
	''' </summary>
	Private mLcolTorFlex As Double

	'***********************************************
	'Loads provided or accepted from another form
	Private mNsd As Double 'applied axial load in main axis
	Private mMySd As Double 'applied moment in Y major axis
	Private mMzSd As Double 'applied moment in z minor axis
	Private mVsd As Double
	''' <summary>
	''' Shear in the y direction, held apart from mVsd. The two shears are separate inputs and
	''' checks.
	''' </summary>
	Private mVyEd As Double 'applied shear in y direction

	'Volume of calculation details for user report
	Private mCalcDetails As String

	'*****************************************************************************
	'UK National Annex values
	Private mGammaM0 As Double
	''' <summary>
	''' Partial factor γM1 for member buckling resistance. It is kept separate from γM0 even where
	''' both hold the same number.
	''' </summary>
	Private mGammaM1 As Double
	''' <summary>
	''' Factor η in the shear area of EN 1993-1-1 6.2.6(3). It scales the web area h_w·t_w in the
	''' lower bound of Av, so any change shifts every shear resistance.
	''' </summary>
	Private mNeta As Double
	''' <summary>
	''' Imperfection factors for the lateral-torsional buckling curves a to d. They are held as four
	''' separate fields, so code that picks a curve must map curve letters to these fields by hand.
	''' </summary>
	Private mAlphaLT_a As Double
	Private mAlphaLT_b As Double
	Private mAlphaLT_c As Double
	Private mAlphaLT_d As Double
	''' <summary>
	''' Partial factor γM5 for joints. It sits with the other National Annex values so every partial
	''' factor is set in one place.
	''' </summary>
	Private mGammaM5 As Double

	'**************************************************************
	'The details below are specific to this product and are used in the Help->About
	Private mAppName As String
	Private mAppVersion As String
	Private mAppVersionDate As String
	Private mAppAboutMessage As String
	Private mAppHelpFileName As String
	Private mRegisteredUser As String
	''' <summary>
	''' Held as a whole number of days.
	''' </summary>
	Private mDaysRemaining As Integer
	Private mAppHomeDirectory As String
	Private mDLLdetails As String
	Private mCrun As cEurocode3_2005_Run
	''' <summary>
	''' Unit text passed to the Shape and Beam Diagram UDC subroutines. Those routines read loads in
	''' these units, so it must match the units of the load fields.
	''' </summary>
	Private mLoadUnits As String 'Units class to be used by Shape and Beam Diagram UDC subroutines

	Private mLicenceDataFileName As String
End Class
