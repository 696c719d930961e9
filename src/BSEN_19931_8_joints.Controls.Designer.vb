Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class BSEN_19931_8_joints
    Inherits System.Windows.Forms.Form
    Public WithEvents txtIn_26 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_36 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_gap As System.Windows.Forms.TextBox
    Public WithEvents txtIn_olap As System.Windows.Forms.TextBox
    Public WithEvents lblGen_0 As System.Windows.Forms.Label
    Public WithEvents lblGen_1 As System.Windows.Forms.Label
    Public WithEvents lblGen_2 As System.Windows.Forms.Label
    Public WithEvents lblGen_3 As System.Windows.Forms.Label
    Public WithEvents lblBrace3 As System.Windows.Forms.Label
    Public WithEvents lblGen_6 As System.Windows.Forms.Label
    Public WithEvents lblGen_7 As System.Windows.Forms.Label
    Public WithEvents lblGen_8 As System.Windows.Forms.Label
    Public WithEvents lblBrace2 As System.Windows.Forms.Label
    Public WithEvents lblGen_4 As System.Windows.Forms.Label
    Public WithEvents lblGen_5 As System.Windows.Forms.Label
    Public WithEvents lbl_gap As System.Windows.Forms.Label
    Public WithEvents lbl_olap As System.Windows.Forms.Label
    Public WithEvents cmdViewCalcDetails As System.Windows.Forms.Button
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents txtReinforcement_0 As System.Windows.Forms.TextBox
    Public WithEvents txtReinforcement_2 As System.Windows.Forms.TextBox
    Public WithEvents lblReinforcement_0 As System.Windows.Forms.Label
    Public WithEvents lblReinforcement_1 As System.Windows.Forms.Label
    Public WithEvents lblReinforcement_2 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents optBraceType_1 As System.Windows.Forms.RadioButton
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents picPlot As System.Windows.Forms.PictureBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents optJoint_3 As System.Windows.Forms.RadioButton
    Public WithEvents optJoint_2 As System.Windows.Forms.RadioButton
    Public WithEvents optJoint_1 As System.Windows.Forms.RadioButton
    Public WithEvents optJoint_0 As System.Windows.Forms.RadioButton
    Public WithEvents imgJoint_3 As System.Windows.Forms.PictureBox
    Public WithEvents imgJoint_2 As System.Windows.Forms.PictureBox
    Public WithEvents imgJoint_1 As System.Windows.Forms.PictureBox
    Public WithEvents imgJoint_0 As System.Windows.Forms.PictureBox
    Public WithEvents lblGen_16 As System.Windows.Forms.Label
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuHelp_3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents optBraceType_0 As System.Windows.Forms.RadioButton
    Public WithEvents txtIn_37 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_38 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_27 As System.Windows.Forms.TextBox
    Public WithEvents txtIn_28 As System.Windows.Forms.TextBox
End Class
