Partial Class frmMain
#Region "Windows Form Designer generated code "
    Inherits System.Windows.Forms.Form
    Public WithEvents txtInput_7 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_8 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_9 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_10 As System.Windows.Forms.TextBox
    Public WithEvents txt_Fy As System.Windows.Forms.TextBox
    Public WithEvents cmdBeamAnalysis As System.Windows.Forms.Button
    Public WithEvents cmdReset As System.Windows.Forms.Button
    Public WithEvents lblLine3 As System.Windows.Forms.Label
    Public WithEvents lblLine2 As System.Windows.Forms.Label
    Public WithEvents lblLine1 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_17 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_16 As System.Windows.Forms.Label
    Public WithEvents imgShape_2 As System.Windows.Forms.PictureBox
    Public WithEvents imgShape_3 As System.Windows.Forms.PictureBox
    Public WithEvents imgShape_1 As System.Windows.Forms.PictureBox
    Public WithEvents lblGeneral_0 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_3 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_4 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_5 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_6 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_7 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_8 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_9 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_10 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_11 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_12 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_14 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_15 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_2 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_1 As System.Windows.Forms.Label
    Public WithEvents lbl_Fy_set As System.Windows.Forms.Label
    Public WithEvents imgShape_0 As System.Windows.Forms.PictureBox
    Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
#End Region 
End Class
