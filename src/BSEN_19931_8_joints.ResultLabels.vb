' Declares the result, pass/fail and output labels of a hollow-section joint check form, and
' prepares the form when it loads. On load it sets the title strings and sizes the shared
' per-member input and result arrays. It builds the recently-used file list and starts the form in
' T/Y joint mode with an RHS brace selected. Choosing an entry from that list stores the file
' name, reads the file through OpenDataFile and then adds the name back to the list.
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports BS_EN_1993_2005.EC3_HSS
Imports BS_EN_1993_2005.Constants
Partial Public Class BSEN_19931_8_joints
    ''BS EN 1993-1-8 Joints in structural hollow sections - Chord and brace

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each control is declared WithEvents so that handlers using Handles clauses elsewhere in the
    ''' partial class can bind to it.
    ''' </summary>
    Public WithEvents optJoint_4 As System.Windows.Forms.RadioButton
    Public WithEvents imgJoint_4 As System.Windows.Forms.PictureBox
    Public WithEvents lblPassFail_4 As System.Windows.Forms.Label
    Public WithEvents lblPassFail_3 As System.Windows.Forms.Label
    Public WithEvents lblPassFail_2 As System.Windows.Forms.Label
    Public WithEvents lblPassFail_1 As System.Windows.Forms.Label
    Public WithEvents lblPassFail_0 As System.Windows.Forms.Label
    Public WithEvents lblOut_9 As System.Windows.Forms.Label
    Public WithEvents lblOut_8 As System.Windows.Forms.Label
    Public WithEvents lblOut_7 As System.Windows.Forms.Label
    Public WithEvents lblOut_6 As System.Windows.Forms.Label
    Public WithEvents lblOut_5 As System.Windows.Forms.Label
    Public WithEvents lblOut_4 As System.Windows.Forms.Label
    Public WithEvents lblOut_3 As System.Windows.Forms.Label
    Public WithEvents lblOut_2 As System.Windows.Forms.Label
    Public WithEvents lblOut_1 As System.Windows.Forms.Label
    Public WithEvents lblOut_0 As System.Windows.Forms.Label
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents lblOut_10 As System.Windows.Forms.Label
    Public WithEvents lblRes_14 As System.Windows.Forms.Label
    Public WithEvents lblRes_13 As System.Windows.Forms.Label
    Public WithEvents lblRes_12 As System.Windows.Forms.Label
    Public WithEvents lblRes_11 As System.Windows.Forms.Label
    Public WithEvents lblRes_10 As System.Windows.Forms.Label
    Public WithEvents lblRes_44 As System.Windows.Forms.Label
    Public WithEvents lblRes_43 As System.Windows.Forms.Label
    Public WithEvents lblRes_42 As System.Windows.Forms.Label
    Public WithEvents lblRes_41 As System.Windows.Forms.Label
    Public WithEvents lblRes_40 As System.Windows.Forms.Label
    Public WithEvents lblRes_34 As System.Windows.Forms.Label
    Public WithEvents lblRes_33 As System.Windows.Forms.Label
    Public WithEvents lblRes_32 As System.Windows.Forms.Label
    Public WithEvents lblRes_31 As System.Windows.Forms.Label
    Public WithEvents lblRes_30 As System.Windows.Forms.Label
    Public WithEvents lblRes_24 As System.Windows.Forms.Label
    Public WithEvents lblRes_23 As System.Windows.Forms.Label
    Public WithEvents lblRes_22 As System.Windows.Forms.Label
    Public WithEvents lblRes_21 As System.Windows.Forms.Label
    Public WithEvents lblRes_20 As System.Windows.Forms.Label
    Public WithEvents lblRes_45 As System.Windows.Forms.Label
    Public WithEvents lblMop As System.Windows.Forms.Label
    Public WithEvents lblMip As System.Windows.Forms.Label
    Public WithEvents lblAxial As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label

    ''' <summary>
    ''' Declared WithEvents so that m_MruList_OpenFile can handle the list's OpenFile event.
    ''' </summary>
    Private WithEvents m_MruList As cMruList                'Most recently used files

    ''' <summary>
    ''' The value goes only into mRegisteredUser, which the Load handler passes to RecordUse. It
    ''' must therefore be set before the form is shown.
    ''' </summary>
    Public WriteOnly Property RegisteredUser() As String
        Set(value As String)
            mRegisteredUser = value
        End Set
    End Property

    ''' <summary>
    ''' The arrays are sized before the MRU list and the T/Y setup run, so later steps can index
    ''' them.
    ''' </summary>
    Private Sub BSEN_1993_1_8_joints_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mAppName = "BS EN 1993-1-8 : 2024" & " - 9.0  Hollow section joints"
        mVersion = "2.0.0" & ""
        mVersionDate = "18 Dec 2025"
        mTitle = mAppName

        RecordUse("EC3 Joints ", mRegisteredUser)           'Record that program was run

        ' In Visual Basic, ReDim with an upper bound of 4 gives five elements, indexed 0 to 4.
        ' This matches the five suffixed controls, such as lblPassFail_0 to lblPassFail_4.
        Dim pCount As Integer = 4
        ReDim mB(pCount), mH(pCount), mt(pCount), mFy(pCount)
        ReDim mClass(pCount)
        ReDim mSect(pCount)
        ReDim mArea(pCount), mTheta(pCount), mNeta(pCount)
        ReDim mBeff(pCount), mBep(pCount)
        ReDim mN_Ed(pCount), mMip_Ed(pCount), mMop_Ed(pCount)

        ReDim mN_Rd(pCount), mN_Rd_case(pCount)
        ReDim mMip_Rd(pCount), mMop_Rd(pCount), mMip_Rd_case(pCount), mMop_Rd_case(pCount)
        ' This makes mIR a 6 by 6 array, indexed 0 to 5 in each dimension.
        ReDim mIR(5, 5)

        ' The list is built on the mnuFileM menu. Its OpenFile event is raised through
        ' m_MruList_OpenFile below.
        m_MruList = New cMruList("BSEN1993_MRU", "frmJoint", mnuFileM, 5)
        lblGen_5.Text = " Ɵ" & vbCrLf & "<=90" & vbCrLf & ">=30"
        lbl_olap.Text = "Overlap" & " λov" & " (%)"
        mRolled = True
        mOverlapIsWelded = False

        ' Of the joint-type flags, only mIs_TY starts true, which matches the SetUpTY call that
        ' follows.
        imgJoint_0.Visible = True
        mIs_TY = True
        mIs_X = False
        mIs_Kgap = False
        mIs_Kolap = False
        mIs_KT = False

        SetUpTY()                                           'To setup initial display
        ' mIsRHSbrace is set before Checked, because changing a RadioButton's Checked value can
        ' raise its CheckedChanged event.
        mIsRHSbrace = True : optBraceType_0.Checked = True

        ' These four inputs start hidden under the initial T/Y, RHS-brace layout.
        txtIn_27.Visible = False
        txtIn_28.Visible = False
        txtIn_37.Visible = False
        txtIn_38.Visible = False
        Me.Text = mAppName
        txtIn_01.Focus()
    End Sub

    Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
        ' The chosen name is stored in mFileOpened before the file is read, so it is already
        ' available while OpenDataFile processes the data.
        mFileOpened = file_name
        OpenFile(file_name)
    End Sub
    Private Sub OpenFile(file_name As String)
        'The user selected this file from the Most Recently Used list.
        OpenDataFile(file_name)                             'Read file contents, process it and update form
        ' The name is added only after OpenDataFile returns, so a read that throws leaves the list
        ' unchanged.
        m_MruList.Add(file_name)                            'Add it to the list
    End Sub
End Class
