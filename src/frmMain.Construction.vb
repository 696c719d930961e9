' Declares the per-instance state and the Windows Forms controls of the main form, one part of the
' partial class frmMain. The constructor builds the control tree through InitializeComponent and
' only then clears IsInitialising, so that flag tells setup apart from normal running. The section
' objects, option flags and event-raising client declared here hold state that persists while the
' form lives. Dispose releases the designer's component container before handing off to the base
' Form.
Imports System.Diagnostics.Eventing.Reader
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Linq.Expressions
Imports System.Net.Security
Imports System.Runtime.InteropServices.ComTypes
Imports TableIDs
Imports UserData_NET

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created when the form is constructed, so it is never Nothing unless reassigned later.
    ''' </summary>
    Private mS As New cSectionProperties
    Private mSectData As New cSectionPropertiesData
    ''' <summary>
    ''' Starts False, so a new form does not treat its section as user-supplied until this is set.
    ''' </summary>
    Private mIsUserSection As Boolean = False

    ''' <summary>
    ''' The two numbered flags both start False and are independent Booleans, so either, both or
    ''' neither can be set.
    ''' </summary>
    Private mIs_Use_6322_4 As Boolean = False
    Private mIs_Use_6312_4 As Boolean = False
    ''' <summary>
    ''' Starts as "ALL", so no single shape is selected until this is changed.
    ''' </summary>
    Private mSelectedShape As String = "ALL"
    Private mReverseOrder As Boolean = False

    ''' <summary>
    ''' Declared WithEvents, so any method with a Handles clause on it is attached or detached
    ''' automatically when the field is assigned, and none can run while it is Nothing.
    ''' </summary>
    Private WithEvents mClient As CSC = Nothing

    ''' <summary>
    ''' The property initializer runs before the constructor body, so the value reads True
    ''' throughout InitializeComponent, including any control events fired while the designer code
    ''' sets properties.
    ''' </summary>
    Public Property IsInitialising As Boolean = True

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
        ' Cleared only after every control exists and is configured; from here on the form counts
        ' as fully built.
        IsInitialising = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only when Dispose is called explicitly, not when running
        ' from a finalizer, where they may already have been collected.
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Always called, whatever Disposing is, so the base Form still releases its window handle
        ' and child controls.
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer

    Public WithEvents _mnufile_6 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The controls are public WithEvents fields, so other code can reach them directly and
    ''' handlers bind by name through Handles clauses.
    ''' </summary>
    Public WithEvents mnufileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintWord As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuprintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_calc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_Part_8_joints As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuWebTransverse As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuHelp_2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' The warnings and errors list boxes, with their caption labels, sit together inside the
    ''' fraMessages group box.
    ''' </summary>
    Public WithEvents lstWarnings As System.Windows.Forms.ListBox
    Public WithEvents lstErrors As System.Windows.Forms.ListBox
    Public WithEvents Lbl_LstWarnings As System.Windows.Forms.Label
    Public WithEvents lbl_lstErrors As System.Windows.Forms.Label
    Public WithEvents fraMessages As System.Windows.Forms.GroupBox
    Public WithEvents cmdMoreData As System.Windows.Forms.Button
    ''' <summary>
    ''' The lbl_res labels run from 0 to 25, with the numeric suffix standing in for an array index;
    ''' they are declared out of numeric order, which has no effect.
    ''' </summary>
    Public WithEvents lbl_res_25 As System.Windows.Forms.Label
    Public WithEvents lbl_res_21 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_4 As System.Windows.Forms.Label
    Public WithEvents lbl_res_22 As System.Windows.Forms.Label
    Public WithEvents lbl_res_23 As System.Windows.Forms.Label
    Public WithEvents lbl_res_24 As System.Windows.Forms.Label
    Public WithEvents lbl_res_20 As System.Windows.Forms.Label
    Public WithEvents lbl_res_19 As System.Windows.Forms.Label
    Public WithEvents lbl_res_14 As System.Windows.Forms.Label
    Public WithEvents lbl_res_12 As System.Windows.Forms.Label
    Public WithEvents lbl_res_13 As System.Windows.Forms.Label
    Public WithEvents lbl_res_11 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_3 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_2 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_1 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_0 As System.Windows.Forms.Label
    Public WithEvents lbl_res_6 As System.Windows.Forms.Label
    Public WithEvents lbl_res_3 As System.Windows.Forms.Label
    Public WithEvents lbl_res_2 As System.Windows.Forms.Label
    Public WithEvents lbl_res_1 As System.Windows.Forms.Label
    Public WithEvents lbl_res_10 As System.Windows.Forms.Label
    Public WithEvents lbl_res_9 As System.Windows.Forms.Label
    Public WithEvents lbl_res_8 As System.Windows.Forms.Label
    Public WithEvents lbl_res_7 As System.Windows.Forms.Label
    Public WithEvents lbl_res_5 As System.Windows.Forms.Label
    Public WithEvents lbl_res_4 As System.Windows.Forms.Label
    Public WithEvents lbl_res_0 As System.Windows.Forms.Label
    Public WithEvents lbl_res_18 As System.Windows.Forms.Label
    Public WithEvents lbl_res_17 As System.Windows.Forms.Label
    Public WithEvents lbl_res_16 As System.Windows.Forms.Label
    Public WithEvents lbl_res_15 As System.Windows.Forms.Label
    Public WithEvents _Frame1_2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The lblSecRd labels are numbered 0 to 8, while the lbl_add_data labels declared here cover
    ''' only 0, 1, 2, 8 and 9.
    ''' </summary>
    Public WithEvents lbl_add_data_0 As System.Windows.Forms.Label
    Public WithEvents lbl_add_data_9 As System.Windows.Forms.Label
    Public WithEvents lblCapacities_1 As System.Windows.Forms.Label
    Public WithEvents lblCapacities As System.Windows.Forms.Label
    Public WithEvents lblSecRd_8 As System.Windows.Forms.Label
    Public WithEvents lblSecRd_7 As System.Windows.Forms.Label
    Public WithEvents lblSecRd_6 As System.Windows.Forms.Label
    Public WithEvents lblSecRd_5 As System.Windows.Forms.Label
    Public WithEvents lblSecRd_4 As System.Windows.Forms.Label
    Public WithEvents lblSecRd_3 As System.Windows.Forms.Label
    Public WithEvents lblSecRd_2 As System.Windows.Forms.Label
    Public WithEvents lblSecRd_1 As System.Windows.Forms.Label
    Public WithEvents lblSecRd_0 As System.Windows.Forms.Label
    Public WithEvents lbl_add_data_8 As System.Windows.Forms.Label
    Public WithEvents lbl_add_data_1 As System.Windows.Forms.Label
    Public WithEvents lbl_add_data_2 As System.Windows.Forms.Label

End Class
