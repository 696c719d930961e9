Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmTorsionDev
	Inherits System.Windows.Forms.Form

    Dim mPhiNonstandard As Boolean = False
    Dim mOmegaNonstandard As Boolean = False
    Dim mSelectedShape As String = "ALL"
    Dim mReverseOrder As Boolean = False
    Dim mUseCheckPointsTable As Boolean = True
    ''' <summary>
    ''' These symbol strings are written as literal non-ASCII characters, so this file must stay
    ''' saved in a Unicode encoding or they are lost when compiled.
    ''' </summary>
    Dim mchrOmega As String = "Ω"
    Dim mchrPhi As String = "ø"
    Dim mchrtau As String = "τ"
    Dim mchrSigma As String = "σ"
    Dim mchrSigmaU As String = "Σ"
    Dim mchrTheta As String = "Ɵ"
    Dim mchrAlpha As String = "α"
    Dim mchrLambda As String = "λ"
    Dim mchrBar As String = "¯"
    ''' <summary>
    ''' The same two characters as mchrLambda followed by mchrBar, kept as one string.
    ''' </summary>
    Dim mchrLamBar As String = "λ¯"

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        ' True only while InitializeComponent sets up the controls, so any change events the
        ' designer code raises see it True; it is False once construction returns.
        IsInitialising = True
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        IsInitialising = False
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False when called from the finaliser, when the components container may
        ' already be collected, so it is only disposed on an explicit Dispose call.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Public WithEvents mnufileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFactors As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuprintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_calc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuConvert As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents lstErrors As System.Windows.Forms.ListBox
    Public WithEvents lstWarnings As System.Windows.Forms.ListBox
    Public WithEvents lbl_lstErrors As System.Windows.Forms.Label
    Public WithEvents lbl_LstWarnings As System.Windows.Forms.Label
    Public WithEvents fraMessages As System.Windows.Forms.GroupBox
    Public WithEvents cmdViewSection As System.Windows.Forms.Button
    Public WithEvents cmdDisplaySectProps As System.Windows.Forms.Button
    Public WithEvents cboSectionFile As System.Windows.Forms.ComboBox
    Public WithEvents Lbl_sec_data_19 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents lblsection As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents lblGrade As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents lbl_Fy As System.Windows.Forms.Label
#End Region

End Class
