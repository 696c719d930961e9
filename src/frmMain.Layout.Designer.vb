Partial Class frmMain
	Inherits System.Windows.Forms.Form

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer. 
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.txtInput_12 = New System.Windows.Forms.TextBox()
		Me.txtInput_11 = New System.Windows.Forms.TextBox()
		Me.txtInput_0 = New System.Windows.Forms.TextBox()
		Me.txtInput_1 = New System.Windows.Forms.TextBox()
		Me.txtInput_2 = New System.Windows.Forms.TextBox()
		Me.txtInput_3 = New System.Windows.Forms.TextBox()
		Me.txtInput_4 = New System.Windows.Forms.TextBox()
		Me.txtInput_5 = New System.Windows.Forms.TextBox()
		Me.txt_Fy = New System.Windows.Forms.TextBox()
		Me.lbl_Fy_set = New System.Windows.Forms.Label()
		Me.txtLcrT = New System.Windows.Forms.TextBox()
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
		Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
		Me._mnufile_6 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnufileExit = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuMRU = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuprintM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrintWord = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnu_calc = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuTorsionToSCIP385 = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnu_Part_8_joints = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuWebTransverse = New System.Windows.Forms.ToolStripMenuItem()
		Me.SingleAngleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
		Me._mnuHelp_2 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
		Me._Frame1_2 = New System.Windows.Forms.GroupBox()
		Me.lblPass_Fail_Vy = New System.Windows.Forms.Label()
		Me.lblVy_IR = New System.Windows.Forms.Label()
		Me.fraMessages = New System.Windows.Forms.GroupBox()
		Me.lstWarnings = New System.Windows.Forms.ListBox()
		Me.lstErrors = New System.Windows.Forms.ListBox()
		Me.Lbl_LstWarnings = New System.Windows.Forms.Label()
		Me.lbl_lstErrors = New System.Windows.Forms.Label()
		Me.cmdMoreData = New System.Windows.Forms.Button()
		Me.lbl_res_25 = New System.Windows.Forms.Label()
		Me.lbl_res_21 = New System.Windows.Forms.Label()
		Me.lblPass_Fail_4 = New System.Windows.Forms.Label()
		Me.lbl_res_22 = New System.Windows.Forms.Label()
		Me.lbl_res_23 = New System.Windows.Forms.Label()
		Me.lbl_res_24 = New System.Windows.Forms.Label()
		Me.lbl_res_20 = New System.Windows.Forms.Label()
		Me.lbl_res_19 = New System.Windows.Forms.Label()
		Me.lbl_res_14 = New System.Windows.Forms.Label()
		Me.lbl_res_12 = New System.Windows.Forms.Label()
		Me.lbl_res_13 = New System.Windows.Forms.Label()
		Me.lbl_res_11 = New System.Windows.Forms.Label()
		Me.lblPass_Fail_3 = New System.Windows.Forms.Label()
		Me.lblPass_Fail_2 = New System.Windows.Forms.Label()
		Me.lblPass_Fail_1 = New System.Windows.Forms.Label()
		Me.lblPass_Fail_0 = New System.Windows.Forms.Label()
		Me.lbl_res_6 = New System.Windows.Forms.Label()
		Me.lbl_res_3 = New System.Windows.Forms.Label()
		Me.lbl_res_2 = New System.Windows.Forms.Label()
		Me.lbl_res_1 = New System.Windows.Forms.Label()
		Me.lbl_res_10 = New System.Windows.Forms.Label()
		Me.lbl_res_9 = New System.Windows.Forms.Label()
		Me.lbl_res_8 = New System.Windows.Forms.Label()
		Me.lbl_res_7 = New System.Windows.Forms.Label()
		Me.lbl_res_5 = New System.Windows.Forms.Label()
		Me.lbl_res_4 = New System.Windows.Forms.Label()
		Me.lbl_res_0 = New System.Windows.Forms.Label()
		Me.lbl_res_18 = New System.Windows.Forms.Label()
		Me.lbl_res_17 = New System.Windows.Forms.Label()
		Me.lbl_res_16 = New System.Windows.Forms.Label()
		Me.lbl_res_15 = New System.Windows.Forms.Label()
		Me._Frame1_3 = New System.Windows.Forms.GroupBox()
		Me.fra_6322_4 = New System.Windows.Forms.GroupBox()
		Me.opt6322_4_off = New System.Windows.Forms.RadioButton()
		Me.opt6322_4_on = New System.Windows.Forms.RadioButton()
		Me.fra_6312_4 = New System.Windows.Forms.GroupBox()
		Me.opt6312_4_off = New System.Windows.Forms.RadioButton()
		Me.opt6312_4_on = New System.Windows.Forms.RadioButton()
		Me.lblSecRd_9 = New System.Windows.Forms.Label()
		Me.lbl_add_data_0 = New System.Windows.Forms.Label()
		Me.lbl_add_data_9 = New System.Windows.Forms.Label()
		Me.lblCapacities_1 = New System.Windows.Forms.Label()
		Me.lblCapacities = New System.Windows.Forms.Label()
		Me.lblSecRd_8 = New System.Windows.Forms.Label()
		Me.lblSecRd_7 = New System.Windows.Forms.Label()
		Me.lblSecRd_6 = New System.Windows.Forms.Label()
		Me.lblSecRd_5 = New System.Windows.Forms.Label()
		Me.lblSecRd_4 = New System.Windows.Forms.Label()
		Me.lblSecRd_3 = New System.Windows.Forms.Label()
		Me.lblSecRd_2 = New System.Windows.Forms.Label()
		Me.lblSecRd_1 = New System.Windows.Forms.Label()
		Me.lblSecRd_0 = New System.Windows.Forms.Label()
		Me.lbl_add_data_8 = New System.Windows.Forms.Label()
		Me.lbl_add_data_1 = New System.Windows.Forms.Label()
		Me.lbl_add_data_2 = New System.Windows.Forms.Label()
		Me.lbl_add_data_3 = New System.Windows.Forms.Label()
		Me.lbl_add_data_4 = New System.Windows.Forms.Label()
		Me.lbl_add_data_5 = New System.Windows.Forms.Label()
		Me.lbl_add_data_6 = New System.Windows.Forms.Label()
		Me.lbl_add_data_7 = New System.Windows.Forms.Label()
		Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
		Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
		Me._Frame1_1 = New System.Windows.Forms.GroupBox()
		Me.cmdPlotSection = New System.Windows.Forms.Button()
		Me.cmdShape_reverse = New System.Windows.Forms.Button()
		Me.cmdShape_All = New System.Windows.Forms.Button()
		Me.cmdShape_CHS = New System.Windows.Forms.Button()
		Me.cmdShape_RHS = New System.Windows.Forms.Button()
		Me.cmdShape_C = New System.Windows.Forms.Button()
		Me.cmdShape_I = New System.Windows.Forms.Button()
		Me.lblsection = New System.Windows.Forms.Label()
		Me._Frame2_1 = New System.Windows.Forms.Panel()
		Me.optManufacture_0 = New System.Windows.Forms.RadioButton()
		Me.optManufacture_1 = New System.Windows.Forms.RadioButton()
		Me.lstSections = New System.Windows.Forms.ListBox()
		Me.cmdUserSection = New System.Windows.Forms.Button()
		Me.cmd_test_sec = New System.Windows.Forms.Button()
		Me.cboSectionsFile = New System.Windows.Forms.ComboBox()
		Me.lblLine4 = New System.Windows.Forms.Label()
		Me.lblLine5 = New System.Windows.Forms.Label()
		Me.lbl_sec_data_17 = New System.Windows.Forms.Label()
		Me.lbl_sec_data_16 = New System.Windows.Forms.Label()
		Me.lbl_sec_data_4 = New System.Windows.Forms.Label()
		Me.lbl_sec_data_3 = New System.Windows.Forms.Label()
		Me.lbl_sec_data_2 = New System.Windows.Forms.Label()
		Me.lbl_sec_data_1 = New System.Windows.Forms.Label()
		Me.lbl_sec_data_5 = New System.Windows.Forms.Label()
		Me.lbl_sec_data_9 = New System.Windows.Forms.Label()
		Me.lbl_sec_data_8 = New System.Windows.Forms.Label()
		Me.lbl_sec_data_7 = New System.Windows.Forms.Label()
		Me.lbl_sec_data_6 = New System.Windows.Forms.Label()
		Me.lbl_sec_data_10 = New System.Windows.Forms.Label()
		Me.lbl_sec_data_0 = New System.Windows.Forms.Label()
		Me.lbl_sec_data_15 = New System.Windows.Forms.Label()
		Me.lbl_sec_data_14 = New System.Windows.Forms.Label()
		Me.lbl_sec_data_12 = New System.Windows.Forms.Label()
		Me.lbl_sec_data_11 = New System.Windows.Forms.Label()
		Me.lbl_sec_data_13 = New System.Windows.Forms.Label()
		Me._lblGeneral_19 = New System.Windows.Forms.Label()
		Me._lblGeneral_18 = New System.Windows.Forms.Label()
		Me.lblGrade = New System.Windows.Forms.Label()
		Me._lblGeneral_22 = New System.Windows.Forms.Label()
		Me.lbl_Fy = New System.Windows.Forms.Label()
		Me._Frame1_0 = New System.Windows.Forms.GroupBox()
		Me.txtShearVy = New System.Windows.Forms.TextBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.cmdContinuousBeam = New System.Windows.Forms.Button()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.txtInput_13 = New System.Windows.Forms.TextBox()
		Me.cmdSN003 = New System.Windows.Forms.Button()
		Me.cmdBetaFactors = New System.Windows.Forms.Button()
		Me.lstSteelGrade = New System.Windows.Forms.ListBox()
		Me.txtInput_7 = New System.Windows.Forms.TextBox()
		Me.txtInput_8 = New System.Windows.Forms.TextBox()
		Me.txtInput_9 = New System.Windows.Forms.TextBox()
		Me.txtInput_10 = New System.Windows.Forms.TextBox()
		Me.cmdBeamAnalysis = New System.Windows.Forms.Button()
		Me.cmdReset = New System.Windows.Forms.Button()
		Me.lblLine3 = New System.Windows.Forms.Label()
		Me.lblLine2 = New System.Windows.Forms.Label()
		Me.lblLine1 = New System.Windows.Forms.Label()
		Me._lblGeneral_17 = New System.Windows.Forms.Label()
		Me._lblGeneral_16 = New System.Windows.Forms.Label()
		Me.imgShape_2 = New System.Windows.Forms.PictureBox()
		Me.imgShape_3 = New System.Windows.Forms.PictureBox()
		Me.imgShape_1 = New System.Windows.Forms.PictureBox()
		Me.lblGeneral_0 = New System.Windows.Forms.Label()
		Me._lblGeneral_3 = New System.Windows.Forms.Label()
		Me._lblGeneral_4 = New System.Windows.Forms.Label()
		Me._lblGeneral_5 = New System.Windows.Forms.Label()
		Me._lblGeneral_6 = New System.Windows.Forms.Label()
		Me._lblGeneral_7 = New System.Windows.Forms.Label()
		Me._lblGeneral_8 = New System.Windows.Forms.Label()
		Me._lblGeneral_9 = New System.Windows.Forms.Label()
		Me._lblGeneral_10 = New System.Windows.Forms.Label()
		Me._lblGeneral_11 = New System.Windows.Forms.Label()
		Me._lblGeneral_12 = New System.Windows.Forms.Label()
		Me._lblGeneral_14 = New System.Windows.Forms.Label()
		Me._lblGeneral_15 = New System.Windows.Forms.Label()
		Me._lblGeneral_2 = New System.Windows.Forms.Label()
		Me._lblGeneral_1 = New System.Windows.Forms.Label()
		Me.imgShape_0 = New System.Windows.Forms.PictureBox()
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
		Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
		Me.MainMenu1.SuspendLayout()
		Me._Frame1_2.SuspendLayout()
		Me.fraMessages.SuspendLayout()
		Me._Frame1_3.SuspendLayout()
		Me.fra_6322_4.SuspendLayout()
		Me.fra_6312_4.SuspendLayout()
		Me._Frame1_1.SuspendLayout()
		Me._Frame2_1.SuspendLayout()
		Me._Frame1_0.SuspendLayout()
		CType(Me.imgShape_2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgShape_3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgShape_1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgShape_0, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'txtInput_12
		'
		Me.txtInput_12.AcceptsReturn = True
		Me.txtInput_12.BackColor = System.Drawing.Color.White
		Me.txtInput_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_12.Location = New System.Drawing.Point(144, 181)
		Me.txtInput_12.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtInput_12.MaxLength = 0
		Me.txtInput_12.Name = "txtInput_12"
		Me.txtInput_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_12.Size = New System.Drawing.Size(44, 22)
		Me.txtInput_12.TabIndex = 5
		Me.txtInput_12.Text = "C2"
		Me.ToolTip1.SetToolTip(Me.txtInput_12, "C2 for Mcr. SN003a. In Toolkit set C2 as +ve for destabilising load, zero for loa" & _
        "d at shear centre, -ve for stabilising load")
		'
		'txtInput_11
		'
		Me.txtInput_11.AcceptsReturn = True
		Me.txtInput_11.BackColor = System.Drawing.Color.White
		Me.txtInput_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_11.Location = New System.Drawing.Point(53, 181)
		Me.txtInput_11.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtInput_11.MaxLength = 0
		Me.txtInput_11.Name = "txtInput_11"
		Me.txtInput_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_11.Size = New System.Drawing.Size(44, 22)
		Me.txtInput_11.TabIndex = 4
		Me.txtInput_11.Text = "C1"
		Me.ToolTip1.SetToolTip(Me.txtInput_11, "C1 for Mcr, SN003a")
		'
		'txtInput_0
		'
		Me.txtInput_0.AcceptsReturn = True
		Me.txtInput_0.BackColor = System.Drawing.Color.White
		Me.txtInput_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_0.Location = New System.Drawing.Point(55, 150)
		Me.txtInput_0.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtInput_0.MaxLength = 0
		Me.txtInput_0.Name = "txtInput_0"
		Me.txtInput_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_0.Size = New System.Drawing.Size(44, 22)
		Me.txtInput_0.TabIndex = 1
		Me.txtInput_0.Text = "CmLT"
		Me.ToolTip1.SetToolTip(Me.txtInput_0, " Equivalent uniform moment factor LTB, for kzy")
		'
		'txtInput_1
		'
		Me.txtInput_1.AcceptsReturn = True
		Me.txtInput_1.BackColor = System.Drawing.Color.White
		Me.txtInput_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_1.Location = New System.Drawing.Point(143, 150)
		Me.txtInput_1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtInput_1.MaxLength = 0
		Me.txtInput_1.Name = "txtInput_1"
		Me.txtInput_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_1.Size = New System.Drawing.Size(44, 22)
		Me.txtInput_1.TabIndex = 2
		Me.txtInput_1.Text = "Cmy"
		Me.ToolTip1.SetToolTip(Me.txtInput_1, " Equivalent uniform moment factor My-y, for kyy")
		'
		'txtInput_2
		'
		Me.txtInput_2.AcceptsReturn = True
		Me.txtInput_2.BackColor = System.Drawing.Color.White
		Me.txtInput_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_2.Location = New System.Drawing.Point(233, 150)
		Me.txtInput_2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtInput_2.MaxLength = 0
		Me.txtInput_2.Name = "txtInput_2"
		Me.txtInput_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_2.Size = New System.Drawing.Size(44, 22)
		Me.txtInput_2.TabIndex = 3
		Me.txtInput_2.Text = "Cmz"
		Me.ToolTip1.SetToolTip(Me.txtInput_2, " Equivalent uniform moment factor Mz-z, for kzz")
		'
		'txtInput_3
		'
		Me.txtInput_3.AcceptsReturn = True
		Me.txtInput_3.BackColor = System.Drawing.Color.White
		Me.txtInput_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_3.Location = New System.Drawing.Point(185, 263)
		Me.txtInput_3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtInput_3.MaxLength = 0
		Me.txtInput_3.Name = "txtInput_3"
		Me.txtInput_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_3.Size = New System.Drawing.Size(88, 22)
		Me.txtInput_3.TabIndex = 7
		Me.txtInput_3.Text = " "
		Me.ToolTip1.SetToolTip(Me.txtInput_3, " Effective buckling length of compression flange =k(Table 6.6) * distance betw" & _
        "een points of lateral restraint ")
		'
		'txtInput_4
		'
		Me.txtInput_4.AcceptsReturn = True
		Me.txtInput_4.BackColor = System.Drawing.Color.White
		Me.txtInput_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_4.Location = New System.Drawing.Point(185, 297)
		Me.txtInput_4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtInput_4.MaxLength = 0
		Me.txtInput_4.Name = "txtInput_4"
		Me.txtInput_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_4.Size = New System.Drawing.Size(88, 22)
		Me.txtInput_4.TabIndex = 8
		Me.txtInput_4.Text = " "
		Me.ToolTip1.SetToolTip(Me.txtInput_4, " The column buckling length, Lcr=K*column L ")
		'
		'txtInput_5
		'
		Me.txtInput_5.AcceptsReturn = True
		Me.txtInput_5.BackColor = System.Drawing.Color.White
		Me.txtInput_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_5.Location = New System.Drawing.Point(185, 327)
		Me.txtInput_5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtInput_5.MaxLength = 0
		Me.txtInput_5.Name = "txtInput_5"
		Me.txtInput_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_5.Size = New System.Drawing.Size(88, 22)
		Me.txtInput_5.TabIndex = 9
		Me.txtInput_5.Text = " "
		Me.ToolTip1.SetToolTip(Me.txtInput_5, " The column buckling length, Lcr=K*column L ")
		'
		'txt_Fy
		'
		Me.txt_Fy.AcceptsReturn = True
		Me.txt_Fy.BackColor = System.Drawing.SystemColors.Window
		Me.txt_Fy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_Fy.Location = New System.Drawing.Point(197, 70)
		Me.txt_Fy.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txt_Fy.MaxLength = 0
		Me.txt_Fy.Name = "txt_Fy"
		Me.txt_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_Fy.Size = New System.Drawing.Size(84, 22)
		Me.txt_Fy.TabIndex = 1
		Me.txt_Fy.Text = " "
		Me.ToolTip1.SetToolTip(Me.txt_Fy, " Enter a specific value of Fy to use in code check ")
		'
		'lbl_Fy_set
		'
		Me.lbl_Fy_set.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Fy_set.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Fy_set.Location = New System.Drawing.Point(7, 73)
		Me.lbl_Fy_set.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_Fy_set.Name = "lbl_Fy_set"
		Me.lbl_Fy_set.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Fy_set.Size = New System.Drawing.Size(183, 21)
		Me.lbl_Fy_set.TabIndex = 15
		Me.lbl_Fy_set.Text = "Specify Fy yourself  (MPa)"
		Me.ToolTip1.SetToolTip(Me.lbl_Fy_set, "To use a specific value of Fy, click on the input box then enter Fy ")
		'
		'txtLcrT
		'
		Me.txtLcrT.AcceptsReturn = True
		Me.txtLcrT.BackColor = System.Drawing.Color.White
		Me.txtLcrT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLcrT.Location = New System.Drawing.Point(185, 359)
		Me.txtLcrT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtLcrT.MaxLength = 0
		Me.txtLcrT.Name = "txtLcrT"
		Me.txtLcrT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLcrT.Size = New System.Drawing.Size(88, 22)
		Me.txtLcrT.TabIndex = 10
		Me.txtLcrT.Text = " "
		Me.ToolTip1.SetToolTip(Me.txtLcrT, " The column buckling length, Lcr=K*column L ")
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuprintM, Me.mnuSettings, Me.mnu_calc, Me.mnuTorsionToSCIP385, Me.mnu_Part_8_joints, Me.mnuWebTransverse, Me.SingleAngleToolStripMenuItem, Me.mnuHelpM})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
		Me.MainMenu1.Size = New System.Drawing.Size(1099, 28)
		Me.MainMenu1.TabIndex = 68
		'
		'mnuFileM
		'
		Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me._mnufile_6, Me.mnufileExit, Me.ToolStripMenuItem1, Me.mnuMRU})
		Me.mnuFileM.Name = "mnuFileM"
		Me.mnuFileM.Size = New System.Drawing.Size(44, 24)
		Me.mnuFileM.Text = "File"
		'
		'mnuOpen
		'
		Me.mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"), System.Drawing.Image)
		Me.mnuOpen.Name = "mnuOpen"
		Me.mnuOpen.Size = New System.Drawing.Size(181, 24)
		Me.mnuOpen.Text = "Open data file"
		'
		'mnuSave
		'
		Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
		Me.mnuSave.Name = "mnuSave"
		Me.mnuSave.Size = New System.Drawing.Size(181, 24)
		Me.mnuSave.Text = "Save input data"
		'
		'_mnufile_6
		'
		Me._mnufile_6.Name = "_mnufile_6"
		Me._mnufile_6.Size = New System.Drawing.Size(178, 6)
		'
		'mnufileExit
		'
		Me.mnufileExit.Name = "mnufileExit"
		Me.mnufileExit.Size = New System.Drawing.Size(181, 24)
		Me.mnufileExit.Text = "Exit"
		'
		'ToolStripMenuItem1
		'
		Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
		Me.ToolStripMenuItem1.Size = New System.Drawing.Size(178, 6)
		'
		'mnuMRU
		'
		Me.mnuMRU.Name = "mnuMRU"
		Me.mnuMRU.Size = New System.Drawing.Size(181, 24)
		Me.mnuMRU.Text = "Recent files..."
		'
		'mnuprintM
		'
		Me.mnuprintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview, Me.mnuPrintWord})
		Me.mnuprintM.Name = "mnuprintM"
		Me.mnuprintM.Size = New System.Drawing.Size(111, 24)
		Me.mnuprintM.Text = "Print output   "
		'
		'mnuPrint
		'
		Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
		Me.mnuPrint.Name = "mnuPrint"
		Me.mnuPrint.Size = New System.Drawing.Size(164, 24)
		Me.mnuPrint.Text = "Print"
		'
		'mnuPrintPreview
		'
		Me.mnuPrintPreview.Image = CType(resources.GetObject("mnuPrintPreview.Image"), System.Drawing.Image)
		Me.mnuPrintPreview.Name = "mnuPrintPreview"
		Me.mnuPrintPreview.Size = New System.Drawing.Size(164, 24)
		Me.mnuPrintPreview.Text = "Print preview"
		'
		'mnuPrintWord
		'
		Me.mnuPrintWord.Image = CType(resources.GetObject("mnuPrintWord.Image"), System.Drawing.Image)
		Me.mnuPrintWord.Name = "mnuPrintWord"
		Me.mnuPrintWord.Size = New System.Drawing.Size(164, 24)
		Me.mnuPrintWord.Text = "To MS Word"
		Me.mnuPrintWord.Visible = False
		'
		'mnuSettings
		'
		Me.mnuSettings.Name = "mnuSettings"
		Me.mnuSettings.Size = New System.Drawing.Size(108, 24)
		Me.mnuSettings.Text = "NAD settings"
		'
		'mnu_calc
		'
		Me.mnu_calc.Name = "mnu_calc"
		Me.mnu_calc.Size = New System.Drawing.Size(100, 24)
		Me.mnu_calc.Text = "Calculator   "
		'
		'mnuTorsionToSCIP385
		'
		Me.mnuTorsionToSCIP385.Name = "mnuTorsionToSCIP385"
		Me.mnuTorsionToSCIP385.Size = New System.Drawing.Size(150, 24)
		Me.mnuTorsionToSCIP385.Text = "Torsion to SCI-P385"
		'
		'mnu_Part_8_joints
		'
		Me.mnu_Part_8_joints.Name = "mnu_Part_8_joints"
		Me.mnu_Part_8_joints.Size = New System.Drawing.Size(144, 24)
		Me.mnu_Part_8_joints.Text = "EN 1993-1-8 joints"
		'
		'mnuWebTransverse
		'
		Me.mnuWebTransverse.Name = "mnuWebTransverse"
		Me.mnuWebTransverse.Size = New System.Drawing.Size(92, 24)
		Me.mnuWebTransverse.Text = "Web check"
		'
		'SingleAngleToolStripMenuItem
		'
		Me.SingleAngleToolStripMenuItem.Name = "SingleAngleToolStripMenuItem"
		Me.SingleAngleToolStripMenuItem.Size = New System.Drawing.Size(103, 24)
		Me.SingleAngleToolStripMenuItem.Text = "Single angle"
		'
		'mnuHelpM
		'
		Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me._mnuHelp_2, Me.mnuHelpAbout})
		Me.mnuHelpM.Name = "mnuHelpM"
		Me.mnuHelpM.Size = New System.Drawing.Size(53, 24)
		Me.mnuHelpM.Text = "Help"
		'
		'mnuHelp
		'
		Me.mnuHelp.Image = CType(resources.GetObject("mnuHelp.Image"), System.Drawing.Image)
		Me.mnuHelp.Name = "mnuHelp"
		Me.mnuHelp.Size = New System.Drawing.Size(136, 24)
		Me.mnuHelp.Text = "Contents"
		'
		'_mnuHelp_2
		'
		Me._mnuHelp_2.Name = "_mnuHelp_2"
		Me._mnuHelp_2.Size = New System.Drawing.Size(133, 6)
		'
		'mnuHelpAbout
		'
		Me.mnuHelpAbout.Name = "mnuHelpAbout"
		Me.mnuHelpAbout.Size = New System.Drawing.Size(136, 24)
		Me.mnuHelpAbout.Text = "About"
		'
		'_Frame1_2
		'
		Me._Frame1_2.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_2.Controls.Add(Me.lblPass_Fail_Vy)
		Me._Frame1_2.Controls.Add(Me.lblVy_IR)
		Me._Frame1_2.Controls.Add(Me.fraMessages)
		Me._Frame1_2.Controls.Add(Me.cmdMoreData)
		Me._Frame1_2.Controls.Add(Me.lbl_res_25)
		Me._Frame1_2.Controls.Add(Me.lbl_res_21)
		Me._Frame1_2.Controls.Add(Me.lblPass_Fail_4)
		Me._Frame1_2.Controls.Add(Me.lbl_res_22)
		Me._Frame1_2.Controls.Add(Me.lbl_res_23)
		Me._Frame1_2.Controls.Add(Me.lbl_res_24)
		Me._Frame1_2.Controls.Add(Me.lbl_res_20)
		Me._Frame1_2.Controls.Add(Me.lbl_res_19)
		Me._Frame1_2.Controls.Add(Me.lbl_res_14)
		Me._Frame1_2.Controls.Add(Me.lbl_res_12)
		Me._Frame1_2.Controls.Add(Me.lbl_res_13)
		Me._Frame1_2.Controls.Add(Me.lbl_res_11)
		Me._Frame1_2.Controls.Add(Me.lblPass_Fail_3)
		Me._Frame1_2.Controls.Add(Me.lblPass_Fail_2)
		Me._Frame1_2.Controls.Add(Me.lblPass_Fail_1)
		Me._Frame1_2.Controls.Add(Me.lblPass_Fail_0)
		Me._Frame1_2.Controls.Add(Me.lbl_res_6)
		Me._Frame1_2.Controls.Add(Me.lbl_res_3)
		Me._Frame1_2.Controls.Add(Me.lbl_res_2)
		Me._Frame1_2.Controls.Add(Me.lbl_res_1)
		Me._Frame1_2.Controls.Add(Me.lbl_res_10)
		Me._Frame1_2.Controls.Add(Me.lbl_res_9)
		Me._Frame1_2.Controls.Add(Me.lbl_res_8)
		Me._Frame1_2.Controls.Add(Me.lbl_res_7)
		Me._Frame1_2.Controls.Add(Me.lbl_res_5)
		Me._Frame1_2.Controls.Add(Me.lbl_res_4)
		Me._Frame1_2.Controls.Add(Me.lbl_res_0)
		Me._Frame1_2.Controls.Add(Me.lbl_res_18)
		Me._Frame1_2.Controls.Add(Me.lbl_res_17)
		Me._Frame1_2.Controls.Add(Me.lbl_res_16)
		Me._Frame1_2.Controls.Add(Me.lbl_res_15)
		Me._Frame1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_2.Location = New System.Drawing.Point(565, 33)
		Me._Frame1_2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me._Frame1_2.Name = "_Frame1_2"
		Me._Frame1_2.Padding = New System.Windows.Forms.Padding(0)
		Me._Frame1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_2.Size = New System.Drawing.Size(320, 639)
		Me._Frame1_2.TabIndex = 66
		Me._Frame1_2.TabStop = False
		Me._Frame1_2.Text = "Code check results "
		'
		'lblPass_Fail_Vy
		'
		Me.lblPass_Fail_Vy.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_Vy.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPass_Fail_Vy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPass_Fail_Vy.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_Vy.Location = New System.Drawing.Point(277, 65)
		Me.lblPass_Fail_Vy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblPass_Fail_Vy.Name = "lblPass_Fail_Vy"
		Me.lblPass_Fail_Vy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_Vy.Size = New System.Drawing.Size(21, 20)
		Me.lblPass_Fail_Vy.TabIndex = 127
		Me.lblPass_Fail_Vy.Text = " "
		Me.lblPass_Fail_Vy.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblVy_IR
		'
		Me.lblVy_IR.BackColor = System.Drawing.SystemColors.Control
		Me.lblVy_IR.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblVy_IR.Location = New System.Drawing.Point(196, 66)
		Me.lblVy_IR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblVy_IR.Name = "lblVy_IR"
		Me.lblVy_IR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVy_IR.Size = New System.Drawing.Size(57, 20)
		Me.lblVy_IR.TabIndex = 126
		Me.lblVy_IR.Text = "2"
		'
		'fraMessages
		'
		Me.fraMessages.BackColor = System.Drawing.SystemColors.Control
		Me.fraMessages.Controls.Add(Me.lstWarnings)
		Me.fraMessages.Controls.Add(Me.lstErrors)
		Me.fraMessages.Controls.Add(Me.Lbl_LstWarnings)
		Me.fraMessages.Controls.Add(Me.lbl_lstErrors)
		Me.fraMessages.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraMessages.Location = New System.Drawing.Point(8, 347)
		Me.fraMessages.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.fraMessages.Name = "fraMessages"
		Me.fraMessages.Padding = New System.Windows.Forms.Padding(0)
		Me.fraMessages.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraMessages.Size = New System.Drawing.Size(281, 236)
		Me.fraMessages.TabIndex = 120
		Me.fraMessages.TabStop = False
		Me.fraMessages.Text = "Messages"
		'
		'lstWarnings
		'
		Me.lstWarnings.BackColor = System.Drawing.Color.White
		Me.lstWarnings.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstWarnings.ItemHeight = 16
		Me.lstWarnings.Location = New System.Drawing.Point(4, 149)
		Me.lstWarnings.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.lstWarnings.Name = "lstWarnings"
		Me.lstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstWarnings.Size = New System.Drawing.Size(268, 68)
		Me.lstWarnings.TabIndex = 122
		'
		'lstErrors
		'
		Me.lstErrors.BackColor = System.Drawing.Color.White
		Me.lstErrors.ForeColor = System.Drawing.Color.White
		Me.lstErrors.ItemHeight = 16
		Me.lstErrors.Location = New System.Drawing.Point(4, 44)
		Me.lstErrors.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.lstErrors.Name = "lstErrors"
		Me.lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstErrors.Size = New System.Drawing.Size(268, 68)
		Me.lstErrors.TabIndex = 121
		'
		'Lbl_LstWarnings
		'
		Me.Lbl_LstWarnings.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_LstWarnings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Lbl_LstWarnings.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_LstWarnings.Location = New System.Drawing.Point(4, 127)
		Me.Lbl_LstWarnings.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Lbl_LstWarnings.Name = "Lbl_LstWarnings"
		Me.Lbl_LstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_LstWarnings.Size = New System.Drawing.Size(273, 23)
		Me.Lbl_LstWarnings.TabIndex = 124
		Me.Lbl_LstWarnings.Text = "Notifications"
		Me.Lbl_LstWarnings.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Lbl_LstWarnings.Visible = False
		'
		'lbl_lstErrors
		'
		Me.lbl_lstErrors.BackColor = System.Drawing.Color.Red
		Me.lbl_lstErrors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lbl_lstErrors.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_lstErrors.ForeColor = System.Drawing.Color.White
		Me.lbl_lstErrors.Location = New System.Drawing.Point(4, 26)
		Me.lbl_lstErrors.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_lstErrors.Name = "lbl_lstErrors"
		Me.lbl_lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_lstErrors.Size = New System.Drawing.Size(269, 20)
		Me.lbl_lstErrors.TabIndex = 123
		Me.lbl_lstErrors.Text = "Errors"
		Me.lbl_lstErrors.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lbl_lstErrors.Visible = False
		'
		'cmdMoreData
		'
		Me.cmdMoreData.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMoreData.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMoreData.Location = New System.Drawing.Point(12, 591)
		Me.cmdMoreData.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdMoreData.Name = "cmdMoreData"
		Me.cmdMoreData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMoreData.Size = New System.Drawing.Size(281, 27)
		Me.cmdMoreData.TabIndex = 67
		Me.cmdMoreData.Text = "View calculation details"
		Me.cmdMoreData.UseVisualStyleBackColor = True
		'
		'lbl_res_25
		'
		Me.lbl_res_25.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_25.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_25.Location = New System.Drawing.Point(204, 310)
		Me.lbl_res_25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_25.Name = "lbl_res_25"
		Me.lbl_res_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_25.Size = New System.Drawing.Size(59, 20)
		Me.lbl_res_25.TabIndex = 125
		Me.lbl_res_25.Text = "25"
		'
		'lbl_res_21
		'
		Me.lbl_res_21.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_21.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_21.Location = New System.Drawing.Point(8, 292)
		Me.lbl_res_21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_21.Name = "lbl_res_21"
		Me.lbl_res_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_21.Size = New System.Drawing.Size(253, 20)
		Me.lbl_res_21.TabIndex = 107
		Me.lbl_res_21.Text = "21"
		'
		'lblPass_Fail_4
		'
		Me.lblPass_Fail_4.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPass_Fail_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPass_Fail_4.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_4.Location = New System.Drawing.Point(277, 308)
		Me.lblPass_Fail_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblPass_Fail_4.Name = "lblPass_Fail_4"
		Me.lblPass_Fail_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_4.Size = New System.Drawing.Size(21, 20)
		Me.lblPass_Fail_4.TabIndex = 106
		Me.lblPass_Fail_4.Text = " "
		Me.lblPass_Fail_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lbl_res_22
		'
		Me.lbl_res_22.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_22.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_22.Location = New System.Drawing.Point(12, 310)
		Me.lbl_res_22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_22.Name = "lbl_res_22"
		Me.lbl_res_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_22.Size = New System.Drawing.Size(59, 20)
		Me.lbl_res_22.TabIndex = 105
		Me.lbl_res_22.Text = "22"
		'
		'lbl_res_23
		'
		Me.lbl_res_23.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_23.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_23.Location = New System.Drawing.Point(75, 310)
		Me.lbl_res_23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_23.Name = "lbl_res_23"
		Me.lbl_res_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_23.Size = New System.Drawing.Size(59, 20)
		Me.lbl_res_23.TabIndex = 104
		Me.lbl_res_23.Text = "23"
		'
		'lbl_res_24
		'
		Me.lbl_res_24.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_24.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_24.Location = New System.Drawing.Point(139, 310)
		Me.lbl_res_24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_24.Name = "lbl_res_24"
		Me.lbl_res_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_24.Size = New System.Drawing.Size(59, 20)
		Me.lbl_res_24.TabIndex = 103
		Me.lbl_res_24.Text = "24"
		'
		'lbl_res_20
		'
		Me.lbl_res_20.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_20.Location = New System.Drawing.Point(200, 258)
		Me.lbl_res_20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_20.Name = "lbl_res_20"
		Me.lbl_res_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_20.Size = New System.Drawing.Size(59, 20)
		Me.lbl_res_20.TabIndex = 92
		Me.lbl_res_20.Text = "20"
		'
		'lbl_res_19
		'
		Me.lbl_res_19.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_19.Location = New System.Drawing.Point(137, 258)
		Me.lbl_res_19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_19.Name = "lbl_res_19"
		Me.lbl_res_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_19.Size = New System.Drawing.Size(59, 20)
		Me.lbl_res_19.TabIndex = 91
		Me.lbl_res_19.Text = "19"
		'
		'lbl_res_14
		'
		Me.lbl_res_14.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_14.Location = New System.Drawing.Point(139, 207)
		Me.lbl_res_14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_14.Name = "lbl_res_14"
		Me.lbl_res_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_14.Size = New System.Drawing.Size(59, 20)
		Me.lbl_res_14.TabIndex = 90
		Me.lbl_res_14.Text = "14"
		'
		'lbl_res_12
		'
		Me.lbl_res_12.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_12.Location = New System.Drawing.Point(12, 207)
		Me.lbl_res_12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_12.Name = "lbl_res_12"
		Me.lbl_res_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_12.Size = New System.Drawing.Size(59, 20)
		Me.lbl_res_12.TabIndex = 89
		Me.lbl_res_12.Text = "12"
		'
		'lbl_res_13
		'
		Me.lbl_res_13.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_13.Location = New System.Drawing.Point(75, 207)
		Me.lbl_res_13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_13.Name = "lbl_res_13"
		Me.lbl_res_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_13.Size = New System.Drawing.Size(59, 20)
		Me.lbl_res_13.TabIndex = 88
		Me.lbl_res_13.Text = "13"
		'
		'lbl_res_11
		'
		Me.lbl_res_11.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_11.Location = New System.Drawing.Point(12, 188)
		Me.lbl_res_11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_11.Name = "lbl_res_11"
		Me.lbl_res_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_11.Size = New System.Drawing.Size(249, 20)
		Me.lbl_res_11.TabIndex = 87
		Me.lbl_res_11.Text = "11"
		'
		'lblPass_Fail_3
		'
		Me.lblPass_Fail_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPass_Fail_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPass_Fail_3.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_3.Location = New System.Drawing.Point(277, 257)
		Me.lblPass_Fail_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblPass_Fail_3.Name = "lblPass_Fail_3"
		Me.lblPass_Fail_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_3.Size = New System.Drawing.Size(21, 20)
		Me.lblPass_Fail_3.TabIndex = 86
		Me.lblPass_Fail_3.Text = " "
		Me.lblPass_Fail_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblPass_Fail_2
		'
		Me.lblPass_Fail_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPass_Fail_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPass_Fail_2.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_2.Location = New System.Drawing.Point(277, 203)
		Me.lblPass_Fail_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblPass_Fail_2.Name = "lblPass_Fail_2"
		Me.lblPass_Fail_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_2.Size = New System.Drawing.Size(21, 20)
		Me.lblPass_Fail_2.TabIndex = 85
		Me.lblPass_Fail_2.Text = " "
		Me.lblPass_Fail_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblPass_Fail_1
		'
		Me.lblPass_Fail_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPass_Fail_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPass_Fail_1.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_1.Location = New System.Drawing.Point(277, 137)
		Me.lblPass_Fail_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblPass_Fail_1.Name = "lblPass_Fail_1"
		Me.lblPass_Fail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_1.Size = New System.Drawing.Size(21, 20)
		Me.lblPass_Fail_1.TabIndex = 84
		Me.lblPass_Fail_1.Text = " "
		Me.lblPass_Fail_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblPass_Fail_0
		'
		Me.lblPass_Fail_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPass_Fail_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPass_Fail_0.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_0.Location = New System.Drawing.Point(277, 43)
		Me.lblPass_Fail_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblPass_Fail_0.Name = "lblPass_Fail_0"
		Me.lblPass_Fail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_0.Size = New System.Drawing.Size(21, 20)
		Me.lblPass_Fail_0.TabIndex = 83
		Me.lblPass_Fail_0.Text = " "
		Me.lblPass_Fail_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lbl_res_6
		'
		Me.lbl_res_6.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_6.Location = New System.Drawing.Point(12, 137)
		Me.lbl_res_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_6.Name = "lbl_res_6"
		Me.lbl_res_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_6.Size = New System.Drawing.Size(59, 20)
		Me.lbl_res_6.TabIndex = 82
		Me.lbl_res_6.Text = "6"
		'
		'lbl_res_3
		'
		Me.lbl_res_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_3.Location = New System.Drawing.Point(12, 66)
		Me.lbl_res_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_3.Name = "lbl_res_3"
		Me.lbl_res_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_3.Size = New System.Drawing.Size(169, 20)
		Me.lbl_res_3.TabIndex = 81
		Me.lbl_res_3.Text = "3"
		'
		'lbl_res_2
		'
		Me.lbl_res_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_2.Location = New System.Drawing.Point(196, 44)
		Me.lbl_res_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_2.Name = "lbl_res_2"
		Me.lbl_res_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_2.Size = New System.Drawing.Size(57, 20)
		Me.lbl_res_2.TabIndex = 80
		Me.lbl_res_2.Text = "2"
		'
		'lbl_res_1
		'
		Me.lbl_res_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_1.Location = New System.Drawing.Point(12, 44)
		Me.lbl_res_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_1.Name = "lbl_res_1"
		Me.lbl_res_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_1.Size = New System.Drawing.Size(169, 20)
		Me.lbl_res_1.TabIndex = 79
		Me.lbl_res_1.Text = "1"
		'
		'lbl_res_10
		'
		Me.lbl_res_10.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_10.Location = New System.Drawing.Point(12, 170)
		Me.lbl_res_10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_10.Name = "lbl_res_10"
		Me.lbl_res_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_10.Size = New System.Drawing.Size(291, 20)
		Me.lbl_res_10.TabIndex = 78
		Me.lbl_res_10.Text = "10"
		'
		'lbl_res_9
		'
		Me.lbl_res_9.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_9.Location = New System.Drawing.Point(200, 137)
		Me.lbl_res_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_9.Name = "lbl_res_9"
		Me.lbl_res_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_9.Size = New System.Drawing.Size(59, 20)
		Me.lbl_res_9.TabIndex = 77
		Me.lbl_res_9.Text = "9"
		'
		'lbl_res_8
		'
		Me.lbl_res_8.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_8.Location = New System.Drawing.Point(132, 137)
		Me.lbl_res_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_8.Name = "lbl_res_8"
		Me.lbl_res_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_8.Size = New System.Drawing.Size(59, 20)
		Me.lbl_res_8.TabIndex = 76
		Me.lbl_res_8.Text = "8"
		'
		'lbl_res_7
		'
		Me.lbl_res_7.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_7.Location = New System.Drawing.Point(72, 137)
		Me.lbl_res_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_7.Name = "lbl_res_7"
		Me.lbl_res_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_7.Size = New System.Drawing.Size(59, 20)
		Me.lbl_res_7.TabIndex = 75
		Me.lbl_res_7.Text = "7"
		'
		'lbl_res_5
		'
		Me.lbl_res_5.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_5.Location = New System.Drawing.Point(12, 117)
		Me.lbl_res_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_5.Name = "lbl_res_5"
		Me.lbl_res_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_5.Size = New System.Drawing.Size(300, 20)
		Me.lbl_res_5.TabIndex = 74
		Me.lbl_res_5.Text = "5"
		'
		'lbl_res_4
		'
		Me.lbl_res_4.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_4.Location = New System.Drawing.Point(12, 98)
		Me.lbl_res_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_4.Name = "lbl_res_4"
		Me.lbl_res_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_4.Size = New System.Drawing.Size(280, 20)
		Me.lbl_res_4.TabIndex = 73
		Me.lbl_res_4.Text = "4"
		'
		'lbl_res_0
		'
		Me.lbl_res_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_0.Location = New System.Drawing.Point(12, 22)
		Me.lbl_res_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_0.Name = "lbl_res_0"
		Me.lbl_res_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_0.Size = New System.Drawing.Size(129, 20)
		Me.lbl_res_0.TabIndex = 72
		Me.lbl_res_0.Text = "0"
		'
		'lbl_res_18
		'
		Me.lbl_res_18.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_18.Location = New System.Drawing.Point(75, 258)
		Me.lbl_res_18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_18.Name = "lbl_res_18"
		Me.lbl_res_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_18.Size = New System.Drawing.Size(59, 20)
		Me.lbl_res_18.TabIndex = 71
		Me.lbl_res_18.Text = "18"
		'
		'lbl_res_17
		'
		Me.lbl_res_17.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_17.Location = New System.Drawing.Point(12, 258)
		Me.lbl_res_17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_17.Name = "lbl_res_17"
		Me.lbl_res_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_17.Size = New System.Drawing.Size(59, 20)
		Me.lbl_res_17.TabIndex = 70
		Me.lbl_res_17.Text = "17"
		'
		'lbl_res_16
		'
		Me.lbl_res_16.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_16.Location = New System.Drawing.Point(8, 235)
		Me.lbl_res_16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_16.Name = "lbl_res_16"
		Me.lbl_res_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_16.Size = New System.Drawing.Size(257, 20)
		Me.lbl_res_16.TabIndex = 69
		Me.lbl_res_16.Text = "16"
		'
		'lbl_res_15
		'
		Me.lbl_res_15.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_15.Location = New System.Drawing.Point(204, 207)
		Me.lbl_res_15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_res_15.Name = "lbl_res_15"
		Me.lbl_res_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_15.Size = New System.Drawing.Size(59, 20)
		Me.lbl_res_15.TabIndex = 68
		Me.lbl_res_15.Text = "15"
		'
		'_Frame1_3
		'
		Me._Frame1_3.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_3.Controls.Add(Me.fra_6322_4)
		Me._Frame1_3.Controls.Add(Me.fra_6312_4)
		Me._Frame1_3.Controls.Add(Me.lblSecRd_9)
		Me._Frame1_3.Controls.Add(Me.lbl_add_data_0)
		Me._Frame1_3.Controls.Add(Me.lbl_add_data_9)
		Me._Frame1_3.Controls.Add(Me.lblCapacities_1)
		Me._Frame1_3.Controls.Add(Me.lblCapacities)
		Me._Frame1_3.Controls.Add(Me.lblSecRd_8)
		Me._Frame1_3.Controls.Add(Me.lblSecRd_7)
		Me._Frame1_3.Controls.Add(Me.lblSecRd_6)
		Me._Frame1_3.Controls.Add(Me.lblSecRd_5)
		Me._Frame1_3.Controls.Add(Me.lblSecRd_4)
		Me._Frame1_3.Controls.Add(Me.lblSecRd_3)
		Me._Frame1_3.Controls.Add(Me.lblSecRd_2)
		Me._Frame1_3.Controls.Add(Me.lblSecRd_1)
		Me._Frame1_3.Controls.Add(Me.lblSecRd_0)
		Me._Frame1_3.Controls.Add(Me.lbl_add_data_8)
		Me._Frame1_3.Controls.Add(Me.lbl_add_data_1)
		Me._Frame1_3.Controls.Add(Me.lbl_add_data_2)
		Me._Frame1_3.Controls.Add(Me.lbl_add_data_3)
		Me._Frame1_3.Controls.Add(Me.lbl_add_data_4)
		Me._Frame1_3.Controls.Add(Me.lbl_add_data_5)
		Me._Frame1_3.Controls.Add(Me.lbl_add_data_6)
		Me._Frame1_3.Controls.Add(Me.lbl_add_data_7)
		Me._Frame1_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_3.Location = New System.Drawing.Point(885, 33)
		Me._Frame1_3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me._Frame1_3.Name = "_Frame1_3"
		Me._Frame1_3.Padding = New System.Windows.Forms.Padding(0)
		Me._Frame1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_3.Size = New System.Drawing.Size(205, 645)
		Me._Frame1_3.TabIndex = 58
		Me._Frame1_3.TabStop = False
		Me._Frame1_3.Text = "Additional results"
		'
		'fra_6322_4
		'
		Me.fra_6322_4.Controls.Add(Me.opt6322_4_off)
		Me.fra_6322_4.Controls.Add(Me.opt6322_4_on)
		Me.fra_6322_4.Location = New System.Drawing.Point(20, 585)
		Me.fra_6322_4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.fra_6322_4.Name = "fra_6322_4"
		Me.fra_6322_4.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.fra_6322_4.Size = New System.Drawing.Size(155, 47)
		Me.fra_6322_4.TabIndex = 132
		Me.fra_6322_4.TabStop = False
		Me.fra_6322_4.Text = "6.3.2.2(4) LTB"
		Me.fra_6322_4.Visible = False
		'
		'opt6322_4_off
		'
		Me.opt6322_4_off.AutoSize = True
		Me.opt6322_4_off.Checked = True
		Me.opt6322_4_off.Location = New System.Drawing.Point(83, 18)
		Me.opt6322_4_off.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.opt6322_4_off.Name = "opt6322_4_off"
		Me.opt6322_4_off.Size = New System.Drawing.Size(45, 21)
		Me.opt6322_4_off.TabIndex = 1
		Me.opt6322_4_off.TabStop = True
		Me.opt6322_4_off.Text = "off"
		Me.opt6322_4_off.UseVisualStyleBackColor = True
		'
		'opt6322_4_on
		'
		Me.opt6322_4_on.AutoSize = True
		Me.opt6322_4_on.Location = New System.Drawing.Point(15, 18)
		Me.opt6322_4_on.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.opt6322_4_on.Name = "opt6322_4_on"
		Me.opt6322_4_on.Size = New System.Drawing.Size(45, 21)
		Me.opt6322_4_on.TabIndex = 0
		Me.opt6322_4_on.Text = "on"
		Me.opt6322_4_on.UseVisualStyleBackColor = True
		'
		'fra_6312_4
		'
		Me.fra_6312_4.Controls.Add(Me.opt6312_4_off)
		Me.fra_6312_4.Controls.Add(Me.opt6312_4_on)
		Me.fra_6312_4.Location = New System.Drawing.Point(20, 529)
		Me.fra_6312_4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.fra_6312_4.Name = "fra_6312_4"
		Me.fra_6312_4.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.fra_6312_4.Size = New System.Drawing.Size(155, 47)
		Me.fra_6312_4.TabIndex = 131
		Me.fra_6312_4.TabStop = False
		Me.fra_6312_4.Text = "6.3.1.2(4) Col buckl"
		Me.fra_6312_4.Visible = False
		'
		'opt6312_4_off
		'
		Me.opt6312_4_off.AutoSize = True
		Me.opt6312_4_off.Checked = True
		Me.opt6312_4_off.Location = New System.Drawing.Point(83, 18)
		Me.opt6312_4_off.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.opt6312_4_off.Name = "opt6312_4_off"
		Me.opt6312_4_off.Size = New System.Drawing.Size(45, 21)
		Me.opt6312_4_off.TabIndex = 1
		Me.opt6312_4_off.TabStop = True
		Me.opt6312_4_off.Text = "off"
		Me.opt6312_4_off.UseVisualStyleBackColor = True
		'
		'opt6312_4_on
		'
		Me.opt6312_4_on.AutoSize = True
		Me.opt6312_4_on.Location = New System.Drawing.Point(15, 18)
		Me.opt6312_4_on.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.opt6312_4_on.Name = "opt6312_4_on"
		Me.opt6312_4_on.Size = New System.Drawing.Size(45, 21)
		Me.opt6312_4_on.TabIndex = 0
		Me.opt6312_4_on.Text = "on"
		Me.opt6312_4_on.UseVisualStyleBackColor = True
		'
		'lblSecRd_9
		'
		Me.lblSecRd_9.BackColor = System.Drawing.SystemColors.Control
		Me.lblSecRd_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSecRd_9.Location = New System.Drawing.Point(16, 475)
		Me.lblSecRd_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblSecRd_9.Name = "lblSecRd_9"
		Me.lblSecRd_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSecRd_9.Size = New System.Drawing.Size(159, 20)
		Me.lblSecRd_9.TabIndex = 130
		Me.lblSecRd_9.Text = "Label1"
		'
		'lbl_add_data_0
		'
		Me.lbl_add_data_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_0.Location = New System.Drawing.Point(16, 501)
		Me.lbl_add_data_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_add_data_0.Name = "lbl_add_data_0"
		Me.lbl_add_data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_0.Size = New System.Drawing.Size(173, 23)
		Me.lbl_add_data_0.TabIndex = 129
		Me.lbl_add_data_0.Text = "Additional data"
		'
		'lbl_add_data_9
		'
		Me.lbl_add_data_9.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_9.Location = New System.Drawing.Point(12, 215)
		Me.lbl_add_data_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_add_data_9.Name = "lbl_add_data_9"
		Me.lbl_add_data_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_9.Size = New System.Drawing.Size(173, 23)
		Me.lbl_add_data_9.TabIndex = 128
		Me.lbl_add_data_9.Text = "Additional data"
		'
		'lblCapacities_1
		'
		Me.lblCapacities_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblCapacities_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblCapacities_1.Location = New System.Drawing.Point(12, 276)
		Me.lblCapacities_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblCapacities_1.Name = "lblCapacities_1"
		Me.lblCapacities_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCapacities_1.Size = New System.Drawing.Size(151, 21)
		Me.lblCapacities_1.TabIndex = 127
		Me.lblCapacities_1.Text = " ( Taken individually )"
		'
		'lblCapacities
		'
		Me.lblCapacities.BackColor = System.Drawing.SystemColors.Control
		Me.lblCapacities.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblCapacities.Location = New System.Drawing.Point(12, 256)
		Me.lblCapacities.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblCapacities.Name = "lblCapacities"
		Me.lblCapacities.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCapacities.Size = New System.Drawing.Size(151, 21)
		Me.lblCapacities.TabIndex = 126
		Me.lblCapacities.Text = "Member capacities"
		'
		'lblSecRd_8
		'
		Me.lblSecRd_8.BackColor = System.Drawing.SystemColors.Control
		Me.lblSecRd_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSecRd_8.Location = New System.Drawing.Point(16, 453)
		Me.lblSecRd_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblSecRd_8.Name = "lblSecRd_8"
		Me.lblSecRd_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSecRd_8.Size = New System.Drawing.Size(159, 20)
		Me.lblSecRd_8.TabIndex = 116
		Me.lblSecRd_8.Text = "Label1"
		'
		'lblSecRd_7
		'
		Me.lblSecRd_7.BackColor = System.Drawing.SystemColors.Control
		Me.lblSecRd_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSecRd_7.Location = New System.Drawing.Point(16, 431)
		Me.lblSecRd_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblSecRd_7.Name = "lblSecRd_7"
		Me.lblSecRd_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSecRd_7.Size = New System.Drawing.Size(159, 20)
		Me.lblSecRd_7.TabIndex = 115
		Me.lblSecRd_7.Text = "Label1"
		'
		'lblSecRd_6
		'
		Me.lblSecRd_6.BackColor = System.Drawing.SystemColors.Control
		Me.lblSecRd_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSecRd_6.Location = New System.Drawing.Point(16, 409)
		Me.lblSecRd_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblSecRd_6.Name = "lblSecRd_6"
		Me.lblSecRd_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSecRd_6.Size = New System.Drawing.Size(159, 20)
		Me.lblSecRd_6.TabIndex = 114
		Me.lblSecRd_6.Text = "Label1"
		'
		'lblSecRd_5
		'
		Me.lblSecRd_5.BackColor = System.Drawing.SystemColors.Control
		Me.lblSecRd_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSecRd_5.Location = New System.Drawing.Point(16, 386)
		Me.lblSecRd_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblSecRd_5.Name = "lblSecRd_5"
		Me.lblSecRd_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSecRd_5.Size = New System.Drawing.Size(159, 20)
		Me.lblSecRd_5.TabIndex = 113
		Me.lblSecRd_5.Text = "Label1"
		'
		'lblSecRd_4
		'
		Me.lblSecRd_4.BackColor = System.Drawing.SystemColors.Control
		Me.lblSecRd_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSecRd_4.Location = New System.Drawing.Point(16, 364)
		Me.lblSecRd_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblSecRd_4.Name = "lblSecRd_4"
		Me.lblSecRd_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSecRd_4.Size = New System.Drawing.Size(159, 20)
		Me.lblSecRd_4.TabIndex = 112
		Me.lblSecRd_4.Text = "Label1"
		'
		'lblSecRd_3
		'
		Me.lblSecRd_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblSecRd_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSecRd_3.Location = New System.Drawing.Point(16, 342)
		Me.lblSecRd_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblSecRd_3.Name = "lblSecRd_3"
		Me.lblSecRd_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSecRd_3.Size = New System.Drawing.Size(159, 20)
		Me.lblSecRd_3.TabIndex = 111
		Me.lblSecRd_3.Text = "Label1"
		'
		'lblSecRd_2
		'
		Me.lblSecRd_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblSecRd_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSecRd_2.Location = New System.Drawing.Point(16, 320)
		Me.lblSecRd_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblSecRd_2.Name = "lblSecRd_2"
		Me.lblSecRd_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSecRd_2.Size = New System.Drawing.Size(159, 20)
		Me.lblSecRd_2.TabIndex = 110
		Me.lblSecRd_2.Text = "Label1"
		'
		'lblSecRd_1
		'
		Me.lblSecRd_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblSecRd_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSecRd_1.Location = New System.Drawing.Point(16, 298)
		Me.lblSecRd_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblSecRd_1.Name = "lblSecRd_1"
		Me.lblSecRd_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSecRd_1.Size = New System.Drawing.Size(159, 20)
		Me.lblSecRd_1.TabIndex = 109
		Me.lblSecRd_1.Text = "Label1"
		'
		'lblSecRd_0
		'
		Me.lblSecRd_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblSecRd_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSecRd_0.Location = New System.Drawing.Point(16, 278)
		Me.lblSecRd_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblSecRd_0.Name = "lblSecRd_0"
		Me.lblSecRd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSecRd_0.Size = New System.Drawing.Size(136, 20)
		Me.lblSecRd_0.TabIndex = 108
		Me.lblSecRd_0.Text = "Label1"
		'
		'lbl_add_data_8
		'
		Me.lbl_add_data_8.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_8.Location = New System.Drawing.Point(12, 192)
		Me.lbl_add_data_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_add_data_8.Name = "lbl_add_data_8"
		Me.lbl_add_data_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_8.Size = New System.Drawing.Size(173, 23)
		Me.lbl_add_data_8.TabIndex = 93
		Me.lbl_add_data_8.Text = "Additional data"
		'
		'lbl_add_data_1
		'
		Me.lbl_add_data_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_1.Location = New System.Drawing.Point(12, 22)
		Me.lbl_add_data_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_add_data_1.Name = "lbl_add_data_1"
		Me.lbl_add_data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_1.Size = New System.Drawing.Size(173, 20)
		Me.lbl_add_data_1.TabIndex = 65
		Me.lbl_add_data_1.Text = "Additional data"
		'
		'lbl_add_data_2
		'
		Me.lbl_add_data_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_2.Location = New System.Drawing.Point(12, 44)
		Me.lbl_add_data_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_add_data_2.Name = "lbl_add_data_2"
		Me.lbl_add_data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_2.Size = New System.Drawing.Size(173, 23)
		Me.lbl_add_data_2.TabIndex = 64
		Me.lbl_add_data_2.Text = "Additional data"
		'
		'lbl_add_data_3
		'
		Me.lbl_add_data_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_3.Location = New System.Drawing.Point(12, 66)
		Me.lbl_add_data_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_add_data_3.Name = "lbl_add_data_3"
		Me.lbl_add_data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_3.Size = New System.Drawing.Size(173, 23)
		Me.lbl_add_data_3.TabIndex = 63
		Me.lbl_add_data_3.Text = "Additional data"
		'
		'lbl_add_data_4
		'
		Me.lbl_add_data_4.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_4.Location = New System.Drawing.Point(12, 103)
		Me.lbl_add_data_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_add_data_4.Name = "lbl_add_data_4"
		Me.lbl_add_data_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_4.Size = New System.Drawing.Size(185, 20)
		Me.lbl_add_data_4.TabIndex = 62
		Me.lbl_add_data_4.Text = "Additional data"
		'
		'lbl_add_data_5
		'
		Me.lbl_add_data_5.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_5.Location = New System.Drawing.Point(12, 126)
		Me.lbl_add_data_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_add_data_5.Name = "lbl_add_data_5"
		Me.lbl_add_data_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_5.Size = New System.Drawing.Size(173, 23)
		Me.lbl_add_data_5.TabIndex = 61
		Me.lbl_add_data_5.Text = "Additional data"
		'
		'lbl_add_data_6
		'
		Me.lbl_add_data_6.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_6.Location = New System.Drawing.Point(12, 148)
		Me.lbl_add_data_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_add_data_6.Name = "lbl_add_data_6"
		Me.lbl_add_data_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_6.Size = New System.Drawing.Size(173, 23)
		Me.lbl_add_data_6.TabIndex = 60
		Me.lbl_add_data_6.Text = "Additional data"
		'
		'lbl_add_data_7
		'
		Me.lbl_add_data_7.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_7.Location = New System.Drawing.Point(12, 170)
		Me.lbl_add_data_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_add_data_7.Name = "lbl_add_data_7"
		Me.lbl_add_data_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_7.Size = New System.Drawing.Size(173, 23)
		Me.lbl_add_data_7.TabIndex = 59
		Me.lbl_add_data_7.Text = "Additional data"
		'
		'_Frame1_1
		'
		Me._Frame1_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_1.Controls.Add(Me.cmdPlotSection)
		Me._Frame1_1.Controls.Add(Me.cmdShape_reverse)
		Me._Frame1_1.Controls.Add(Me.cmdShape_All)
		Me._Frame1_1.Controls.Add(Me.cmdShape_CHS)
		Me._Frame1_1.Controls.Add(Me.cmdShape_RHS)
		Me._Frame1_1.Controls.Add(Me.cmdShape_C)
		Me._Frame1_1.Controls.Add(Me.cmdShape_I)
		Me._Frame1_1.Controls.Add(Me.lblsection)
		Me._Frame1_1.Controls.Add(Me._Frame2_1)
		Me._Frame1_1.Controls.Add(Me.lstSections)
		Me._Frame1_1.Controls.Add(Me.cmdUserSection)
		Me._Frame1_1.Controls.Add(Me.cmd_test_sec)
		Me._Frame1_1.Controls.Add(Me.cboSectionsFile)
		Me._Frame1_1.Controls.Add(Me.lblLine4)
		Me._Frame1_1.Controls.Add(Me.lblLine5)
		Me._Frame1_1.Controls.Add(Me.lbl_sec_data_17)
		Me._Frame1_1.Controls.Add(Me.lbl_sec_data_16)
		Me._Frame1_1.Controls.Add(Me.lbl_sec_data_4)
		Me._Frame1_1.Controls.Add(Me.lbl_sec_data_3)
		Me._Frame1_1.Controls.Add(Me.lbl_sec_data_2)
		Me._Frame1_1.Controls.Add(Me.lbl_sec_data_1)
		Me._Frame1_1.Controls.Add(Me.lbl_sec_data_5)
		Me._Frame1_1.Controls.Add(Me.lbl_sec_data_9)
		Me._Frame1_1.Controls.Add(Me.lbl_sec_data_8)
		Me._Frame1_1.Controls.Add(Me.lbl_sec_data_7)
		Me._Frame1_1.Controls.Add(Me.lbl_sec_data_6)
		Me._Frame1_1.Controls.Add(Me.lbl_sec_data_10)
		Me._Frame1_1.Controls.Add(Me.lbl_sec_data_0)
		Me._Frame1_1.Controls.Add(Me.lbl_sec_data_15)
		Me._Frame1_1.Controls.Add(Me.lbl_sec_data_14)
		Me._Frame1_1.Controls.Add(Me.lbl_sec_data_12)
		Me._Frame1_1.Controls.Add(Me.lbl_sec_data_11)
		Me._Frame1_1.Controls.Add(Me.lbl_sec_data_13)
		Me._Frame1_1.Controls.Add(Me._lblGeneral_19)
		Me._Frame1_1.Controls.Add(Me._lblGeneral_18)
		Me._Frame1_1.Controls.Add(Me.lblGrade)
		Me._Frame1_1.Controls.Add(Me._lblGeneral_22)
		Me._Frame1_1.Controls.Add(Me.lbl_Fy)
		Me._Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_1.Location = New System.Drawing.Point(300, 33)
		Me._Frame1_1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me._Frame1_1.Name = "_Frame1_1"
		Me._Frame1_1.Padding = New System.Windows.Forms.Padding(0)
		Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_1.Size = New System.Drawing.Size(265, 639)
		Me._Frame1_1.TabIndex = 31
		Me._Frame1_1.TabStop = False
		Me._Frame1_1.Text = "Section data "
		'
		'cmdPlotSection
		'
		Me.cmdPlotSection.Location = New System.Drawing.Point(200, 306)
		Me.cmdPlotSection.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdPlotSection.Name = "cmdPlotSection"
		Me.cmdPlotSection.Size = New System.Drawing.Size(51, 26)
		Me.cmdPlotSection.TabIndex = 242
		Me.cmdPlotSection.Text = "View"
		Me.cmdPlotSection.UseVisualStyleBackColor = True
		'
		'cmdShape_reverse
		'
		Me.cmdShape_reverse.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdShape_reverse.Image = CType(resources.GetObject("cmdShape_reverse.Image"), System.Drawing.Image)
		Me.cmdShape_reverse.Location = New System.Drawing.Point(212, 50)
		Me.cmdShape_reverse.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdShape_reverse.Name = "cmdShape_reverse"
		Me.cmdShape_reverse.Size = New System.Drawing.Size(40, 27)
		Me.cmdShape_reverse.TabIndex = 241
		Me.cmdShape_reverse.UseVisualStyleBackColor = True
		'
		'cmdShape_All
		'
		Me.cmdShape_All.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdShape_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdShape_All.Location = New System.Drawing.Point(12, 50)
		Me.cmdShape_All.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdShape_All.Name = "cmdShape_All"
		Me.cmdShape_All.Size = New System.Drawing.Size(40, 27)
		Me.cmdShape_All.TabIndex = 240
		Me.cmdShape_All.Text = "All"
		Me.cmdShape_All.UseVisualStyleBackColor = True
		'
		'cmdShape_CHS
		'
		Me.cmdShape_CHS.AutoSize = True
		Me.cmdShape_CHS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdShape_CHS.Image = CType(resources.GetObject("cmdShape_CHS.Image"), System.Drawing.Image)
		Me.cmdShape_CHS.Location = New System.Drawing.Point(172, 50)
		Me.cmdShape_CHS.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdShape_CHS.Name = "cmdShape_CHS"
		Me.cmdShape_CHS.Size = New System.Drawing.Size(40, 27)
		Me.cmdShape_CHS.TabIndex = 239
		Me.cmdShape_CHS.UseVisualStyleBackColor = True
		'
		'cmdShape_RHS
		'
		Me.cmdShape_RHS.AutoSize = True
		Me.cmdShape_RHS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdShape_RHS.Image = CType(resources.GetObject("cmdShape_RHS.Image"), System.Drawing.Image)
		Me.cmdShape_RHS.Location = New System.Drawing.Point(132, 50)
		Me.cmdShape_RHS.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdShape_RHS.Name = "cmdShape_RHS"
		Me.cmdShape_RHS.Size = New System.Drawing.Size(40, 27)
		Me.cmdShape_RHS.TabIndex = 238
		Me.cmdShape_RHS.UseVisualStyleBackColor = True
		'
		'cmdShape_C
		'
		Me.cmdShape_C.AutoSize = True
		Me.cmdShape_C.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdShape_C.Image = CType(resources.GetObject("cmdShape_C.Image"), System.Drawing.Image)
		Me.cmdShape_C.Location = New System.Drawing.Point(92, 50)
		Me.cmdShape_C.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdShape_C.Name = "cmdShape_C"
		Me.cmdShape_C.Size = New System.Drawing.Size(40, 27)
		Me.cmdShape_C.TabIndex = 237
		Me.cmdShape_C.UseVisualStyleBackColor = True
		'
		'cmdShape_I
		'
		Me.cmdShape_I.AutoSize = True
		Me.cmdShape_I.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdShape_I.Image = CType(resources.GetObject("cmdShape_I.Image"), System.Drawing.Image)
		Me.cmdShape_I.Location = New System.Drawing.Point(52, 50)
		Me.cmdShape_I.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdShape_I.Name = "cmdShape_I"
		Me.cmdShape_I.Size = New System.Drawing.Size(40, 27)
		Me.cmdShape_I.TabIndex = 236
		Me.cmdShape_I.UseVisualStyleBackColor = True
		'
		'lblsection
		'
		Me.lblsection.BackColor = System.Drawing.SystemColors.Control
		Me.lblsection.ForeColor = System.Drawing.Color.Black
		Me.lblsection.Location = New System.Drawing.Point(71, 382)
		Me.lblsection.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblsection.Name = "lblsection"
		Me.lblsection.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblsection.Size = New System.Drawing.Size(173, 17)
		Me.lblsection.TabIndex = 40
		Me.lblsection.Text = " "
		'
		'_Frame2_1
		'
		Me._Frame2_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_1.Controls.Add(Me.optManufacture_0)
		Me._Frame2_1.Controls.Add(Me.optManufacture_1)
		Me._Frame2_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame2_1.Location = New System.Drawing.Point(8, 309)
		Me._Frame2_1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me._Frame2_1.Name = "_Frame2_1"
		Me._Frame2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_1.Size = New System.Drawing.Size(192, 21)
		Me._Frame2_1.TabIndex = 117
		Me._Frame2_1.Text = " "
		'
		'optManufacture_0
		'
		Me.optManufacture_0.BackColor = System.Drawing.SystemColors.Control
		Me.optManufacture_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optManufacture_0.Checked = True
		Me.optManufacture_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optManufacture_0.Location = New System.Drawing.Point(4, 1)
		Me.optManufacture_0.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.optManufacture_0.Name = "optManufacture_0"
		Me.optManufacture_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optManufacture_0.Size = New System.Drawing.Size(67, 18)
		Me.optManufacture_0.TabIndex = 119
		Me.optManufacture_0.TabStop = True
		Me.optManufacture_0.Text = "rolled"
		Me.optManufacture_0.UseVisualStyleBackColor = False
		'
		'optManufacture_1
		'
		Me.optManufacture_1.BackColor = System.Drawing.SystemColors.Control
		Me.optManufacture_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optManufacture_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optManufacture_1.Location = New System.Drawing.Point(89, 1)
		Me.optManufacture_1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.optManufacture_1.Name = "optManufacture_1"
		Me.optManufacture_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optManufacture_1.Size = New System.Drawing.Size(79, 18)
		Me.optManufacture_1.TabIndex = 118
		Me.optManufacture_1.TabStop = True
		Me.optManufacture_1.Text = "welded"
		Me.optManufacture_1.UseVisualStyleBackColor = False
		'
		'lstSections
		'
		Me.lstSections.BackColor = System.Drawing.SystemColors.Window
		Me.lstSections.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstSections.ItemHeight = 16
		Me.lstSections.Location = New System.Drawing.Point(12, 78)
		Me.lstSections.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.lstSections.Name = "lstSections"
		Me.lstSections.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstSections.Size = New System.Drawing.Size(239, 212)
		Me.lstSections.TabIndex = 35
		'
		'cmdUserSection
		'
		Me.cmdUserSection.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUserSection.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUserSection.Location = New System.Drawing.Point(11, 341)
		Me.cmdUserSection.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdUserSection.Name = "cmdUserSection"
		Me.cmdUserSection.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUserSection.Size = New System.Drawing.Size(241, 26)
		Me.cmdUserSection.TabIndex = 34
		Me.cmdUserSection.Text = "Input section data directly"
		Me.cmdUserSection.UseVisualStyleBackColor = True
		'
		'cmd_test_sec
		'
		Me.cmd_test_sec.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_test_sec.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_test_sec.Location = New System.Drawing.Point(217, 75)
		Me.cmd_test_sec.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmd_test_sec.Name = "cmd_test_sec"
		Me.cmd_test_sec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_test_sec.Size = New System.Drawing.Size(44, 20)
		Me.cmd_test_sec.TabIndex = 33
		Me.cmd_test_sec.Text = "Test"
		Me.cmd_test_sec.UseVisualStyleBackColor = False
		Me.cmd_test_sec.Visible = False
		'
		'cboSectionsFile
		'
		Me.cboSectionsFile.BackColor = System.Drawing.SystemColors.Control
		Me.cboSectionsFile.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSectionsFile.Location = New System.Drawing.Point(11, 22)
		Me.cboSectionsFile.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cboSectionsFile.Name = "cboSectionsFile"
		Me.cboSectionsFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSectionsFile.Size = New System.Drawing.Size(240, 24)
		Me.cboSectionsFile.TabIndex = 32
		Me.cboSectionsFile.Text = "British"
		'
		'lblLine4
		'
		Me.lblLine4.BackColor = System.Drawing.Color.Black
		Me.lblLine4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLine4.Location = New System.Drawing.Point(11, 374)
		Me.lblLine4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblLine4.Name = "lblLine4"
		Me.lblLine4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLine4.Size = New System.Drawing.Size(240, 2)
		Me.lblLine4.TabIndex = 137
		'
		'lblLine5
		'
		Me.lblLine5.BackColor = System.Drawing.Color.Black
		Me.lblLine5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLine5.Location = New System.Drawing.Point(11, 426)
		Me.lblLine5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblLine5.Name = "lblLine5"
		Me.lblLine5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLine5.Size = New System.Drawing.Size(240, 2)
		Me.lblLine5.TabIndex = 136
		'
		'lbl_sec_data_17
		'
		Me.lbl_sec_data_17.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_17.Location = New System.Drawing.Point(8, 588)
		Me.lbl_sec_data_17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_sec_data_17.Name = "lbl_sec_data_17"
		Me.lbl_sec_data_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_17.Size = New System.Drawing.Size(36, 17)
		Me.lbl_sec_data_17.TabIndex = 131
		Me.lbl_sec_data_17.Text = "Sy"
		'
		'lbl_sec_data_16
		'
		Me.lbl_sec_data_16.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_16.Location = New System.Drawing.Point(8, 566)
		Me.lbl_sec_data_16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_sec_data_16.Name = "lbl_sec_data_16"
		Me.lbl_sec_data_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_16.Size = New System.Drawing.Size(44, 17)
		Me.lbl_sec_data_16.TabIndex = 130
		Me.lbl_sec_data_16.Text = "Sy"
		'
		'lbl_sec_data_4
		'
		Me.lbl_sec_data_4.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_4.Location = New System.Drawing.Point(145, 455)
		Me.lbl_sec_data_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_sec_data_4.Name = "lbl_sec_data_4"
		Me.lbl_sec_data_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_4.Size = New System.Drawing.Size(83, 17)
		Me.lbl_sec_data_4.TabIndex = 57
		Me.lbl_sec_data_4.Text = "tw"
		'
		'lbl_sec_data_3
		'
		Me.lbl_sec_data_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_3.Location = New System.Drawing.Point(12, 455)
		Me.lbl_sec_data_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_sec_data_3.Name = "lbl_sec_data_3"
		Me.lbl_sec_data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_3.Size = New System.Drawing.Size(99, 17)
		Me.lbl_sec_data_3.TabIndex = 56
		Me.lbl_sec_data_3.Text = "Tf"
		'
		'lbl_sec_data_2
		'
		Me.lbl_sec_data_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_2.Location = New System.Drawing.Point(145, 433)
		Me.lbl_sec_data_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_sec_data_2.Name = "lbl_sec_data_2"
		Me.lbl_sec_data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_2.Size = New System.Drawing.Size(85, 17)
		Me.lbl_sec_data_2.TabIndex = 55
		Me.lbl_sec_data_2.Text = "B"
		'
		'lbl_sec_data_1
		'
		Me.lbl_sec_data_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_1.Location = New System.Drawing.Point(12, 433)
		Me.lbl_sec_data_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_sec_data_1.Name = "lbl_sec_data_1"
		Me.lbl_sec_data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_1.Size = New System.Drawing.Size(88, 17)
		Me.lbl_sec_data_1.TabIndex = 54
		Me.lbl_sec_data_1.Text = "D"
		'
		'lbl_sec_data_5
		'
		Me.lbl_sec_data_5.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_5.Location = New System.Drawing.Point(12, 478)
		Me.lbl_sec_data_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_sec_data_5.Name = "lbl_sec_data_5"
		Me.lbl_sec_data_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_5.Size = New System.Drawing.Size(136, 17)
		Me.lbl_sec_data_5.TabIndex = 53
		Me.lbl_sec_data_5.Text = "area"
		'
		'lbl_sec_data_9
		'
		Me.lbl_sec_data_9.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_9.Location = New System.Drawing.Point(145, 522)
		Me.lbl_sec_data_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_sec_data_9.Name = "lbl_sec_data_9"
		Me.lbl_sec_data_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_9.Size = New System.Drawing.Size(92, 17)
		Me.lbl_sec_data_9.TabIndex = 52
		Me.lbl_sec_data_9.Text = "ry"
		'
		'lbl_sec_data_8
		'
		Me.lbl_sec_data_8.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_8.Location = New System.Drawing.Point(12, 522)
		Me.lbl_sec_data_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_sec_data_8.Name = "lbl_sec_data_8"
		Me.lbl_sec_data_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_8.Size = New System.Drawing.Size(92, 17)
		Me.lbl_sec_data_8.TabIndex = 51
		Me.lbl_sec_data_8.Text = "rx"
		'
		'lbl_sec_data_7
		'
		Me.lbl_sec_data_7.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_7.Location = New System.Drawing.Point(145, 500)
		Me.lbl_sec_data_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_sec_data_7.Name = "lbl_sec_data_7"
		Me.lbl_sec_data_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_7.Size = New System.Drawing.Size(116, 17)
		Me.lbl_sec_data_7.TabIndex = 50
		Me.lbl_sec_data_7.Text = "Iy"
		'
		'lbl_sec_data_6
		'
		Me.lbl_sec_data_6.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_6.Location = New System.Drawing.Point(12, 500)
		Me.lbl_sec_data_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_sec_data_6.Name = "lbl_sec_data_6"
		Me.lbl_sec_data_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_6.Size = New System.Drawing.Size(112, 17)
		Me.lbl_sec_data_6.TabIndex = 49
		Me.lbl_sec_data_6.Text = "Ix"
		'
		'lbl_sec_data_10
		'
		Me.lbl_sec_data_10.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_10.Location = New System.Drawing.Point(145, 478)
		Me.lbl_sec_data_10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_sec_data_10.Name = "lbl_sec_data_10"
		Me.lbl_sec_data_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_10.Size = New System.Drawing.Size(83, 17)
		Me.lbl_sec_data_10.TabIndex = 48
		Me.lbl_sec_data_10.Text = "rt"
		'
		'lbl_sec_data_0
		'
		Me.lbl_sec_data_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_0.Location = New System.Drawing.Point(8, 548)
		Me.lbl_sec_data_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_sec_data_0.Name = "lbl_sec_data_0"
		Me.lbl_sec_data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_0.Size = New System.Drawing.Size(216, 17)
		Me.lbl_sec_data_0.TabIndex = 47
		Me.lbl_sec_data_0.Text = "Moduli         y-y                  z-z"
		'
		'lbl_sec_data_15
		'
		Me.lbl_sec_data_15.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_15.Location = New System.Drawing.Point(152, 588)
		Me.lbl_sec_data_15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_sec_data_15.Name = "lbl_sec_data_15"
		Me.lbl_sec_data_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_15.Size = New System.Drawing.Size(97, 17)
		Me.lbl_sec_data_15.TabIndex = 46
		Me.lbl_sec_data_15.Text = "Sy"
		'
		'lbl_sec_data_14
		'
		Me.lbl_sec_data_14.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_14.Location = New System.Drawing.Point(56, 588)
		Me.lbl_sec_data_14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_sec_data_14.Name = "lbl_sec_data_14"
		Me.lbl_sec_data_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_14.Size = New System.Drawing.Size(84, 17)
		Me.lbl_sec_data_14.TabIndex = 45
		Me.lbl_sec_data_14.Text = "Sx"
		'
		'lbl_sec_data_12
		'
		Me.lbl_sec_data_12.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_12.Location = New System.Drawing.Point(152, 566)
		Me.lbl_sec_data_12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_sec_data_12.Name = "lbl_sec_data_12"
		Me.lbl_sec_data_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_12.Size = New System.Drawing.Size(96, 17)
		Me.lbl_sec_data_12.TabIndex = 44
		Me.lbl_sec_data_12.Text = "Zy"
		'
		'lbl_sec_data_11
		'
		Me.lbl_sec_data_11.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_11.Location = New System.Drawing.Point(55, 566)
		Me.lbl_sec_data_11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_sec_data_11.Name = "lbl_sec_data_11"
		Me.lbl_sec_data_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_11.Size = New System.Drawing.Size(87, 17)
		Me.lbl_sec_data_11.TabIndex = 43
		Me.lbl_sec_data_11.Text = "Zx"
		'
		'lbl_sec_data_13
		'
		Me.lbl_sec_data_13.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_13.Location = New System.Drawing.Point(8, 613)
		Me.lbl_sec_data_13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_sec_data_13.Name = "lbl_sec_data_13"
		Me.lbl_sec_data_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_13.Size = New System.Drawing.Size(183, 17)
		Me.lbl_sec_data_13.TabIndex = 42
		Me.lbl_sec_data_13.Text = "weight"
		'
		'_lblGeneral_19
		'
		Me._lblGeneral_19.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_19.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_19.Location = New System.Drawing.Point(9, 382)
		Me._lblGeneral_19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_19.Name = "_lblGeneral_19"
		Me._lblGeneral_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_19.Size = New System.Drawing.Size(68, 17)
		Me._lblGeneral_19.TabIndex = 41
		Me._lblGeneral_19.Text = "Section"
		'
		'_lblGeneral_18
		'
		Me._lblGeneral_18.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_18.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_18.Location = New System.Drawing.Point(9, 404)
		Me._lblGeneral_18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_18.Name = "_lblGeneral_18"
		Me._lblGeneral_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_18.Size = New System.Drawing.Size(52, 17)
		Me._lblGeneral_18.TabIndex = 39
		Me._lblGeneral_18.Text = "Grade"
		'
		'lblGrade
		'
		Me.lblGrade.BackColor = System.Drawing.SystemColors.Control
		Me.lblGrade.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGrade.Location = New System.Drawing.Point(63, 404)
		Me.lblGrade.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblGrade.Name = "lblGrade"
		Me.lblGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGrade.Size = New System.Drawing.Size(53, 17)
		Me.lblGrade.TabIndex = 38
		Me.lblGrade.Text = " "
		'
		'_lblGeneral_22
		'
		Me._lblGeneral_22.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_22.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_22.Location = New System.Drawing.Point(137, 404)
		Me._lblGeneral_22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_22.Name = "_lblGeneral_22"
		Me._lblGeneral_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_22.Size = New System.Drawing.Size(29, 17)
		Me._lblGeneral_22.TabIndex = 37
		Me._lblGeneral_22.Text = "Fy"
		'
		'lbl_Fy
		'
		Me.lbl_Fy.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Fy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Fy.Location = New System.Drawing.Point(168, 404)
		Me.lbl_Fy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lbl_Fy.Name = "lbl_Fy"
		Me.lbl_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Fy.Size = New System.Drawing.Size(69, 17)
		Me.lbl_Fy.TabIndex = 36
		Me.lbl_Fy.Text = " "
		'
		'_Frame1_0
		'
		Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_0.Controls.Add(Me.txtShearVy)
		Me._Frame1_0.Controls.Add(Me.Label4)
		Me._Frame1_0.Controls.Add(Me.txtLcrT)
		Me._Frame1_0.Controls.Add(Me.Label3)
		Me._Frame1_0.Controls.Add(Me.Label2)
		Me._Frame1_0.Controls.Add(Me.cmdContinuousBeam)
		Me._Frame1_0.Controls.Add(Me.Label1)
		Me._Frame1_0.Controls.Add(Me.txtInput_13)
		Me._Frame1_0.Controls.Add(Me.cmdSN003)
		Me._Frame1_0.Controls.Add(Me.txtInput_12)
		Me._Frame1_0.Controls.Add(Me.txtInput_11)
		Me._Frame1_0.Controls.Add(Me.cmdBetaFactors)
		Me._Frame1_0.Controls.Add(Me.txtInput_0)
		Me._Frame1_0.Controls.Add(Me.txtInput_1)
		Me._Frame1_0.Controls.Add(Me.txtInput_2)
		Me._Frame1_0.Controls.Add(Me.txtInput_3)
		Me._Frame1_0.Controls.Add(Me.txtInput_4)
		Me._Frame1_0.Controls.Add(Me.txtInput_5)
		Me._Frame1_0.Controls.Add(Me.lstSteelGrade)
		Me._Frame1_0.Controls.Add(Me.txtInput_7)
		Me._Frame1_0.Controls.Add(Me.txtInput_8)
		Me._Frame1_0.Controls.Add(Me.txtInput_9)
		Me._Frame1_0.Controls.Add(Me.txtInput_10)
		Me._Frame1_0.Controls.Add(Me.txt_Fy)
		Me._Frame1_0.Controls.Add(Me.cmdBeamAnalysis)
		Me._Frame1_0.Controls.Add(Me.cmdReset)
		Me._Frame1_0.Controls.Add(Me.lblLine3)
		Me._Frame1_0.Controls.Add(Me.lblLine2)
		Me._Frame1_0.Controls.Add(Me.lblLine1)
		Me._Frame1_0.Controls.Add(Me._lblGeneral_17)
		Me._Frame1_0.Controls.Add(Me._lblGeneral_16)
		Me._Frame1_0.Controls.Add(Me.imgShape_2)
		Me._Frame1_0.Controls.Add(Me.imgShape_3)
		Me._Frame1_0.Controls.Add(Me.imgShape_1)
		Me._Frame1_0.Controls.Add(Me.lblGeneral_0)
		Me._Frame1_0.Controls.Add(Me._lblGeneral_3)
		Me._Frame1_0.Controls.Add(Me._lblGeneral_4)
		Me._Frame1_0.Controls.Add(Me._lblGeneral_5)
		Me._Frame1_0.Controls.Add(Me._lblGeneral_6)
		Me._Frame1_0.Controls.Add(Me._lblGeneral_7)
		Me._Frame1_0.Controls.Add(Me._lblGeneral_8)
		Me._Frame1_0.Controls.Add(Me._lblGeneral_9)
		Me._Frame1_0.Controls.Add(Me._lblGeneral_10)
		Me._Frame1_0.Controls.Add(Me._lblGeneral_11)
		Me._Frame1_0.Controls.Add(Me._lblGeneral_12)
		Me._Frame1_0.Controls.Add(Me._lblGeneral_14)
		Me._Frame1_0.Controls.Add(Me._lblGeneral_15)
		Me._Frame1_0.Controls.Add(Me._lblGeneral_2)
		Me._Frame1_0.Controls.Add(Me._lblGeneral_1)
		Me._Frame1_0.Controls.Add(Me.lbl_Fy_set)
		Me._Frame1_0.Controls.Add(Me.imgShape_0)
		Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_0.Location = New System.Drawing.Point(4, 33)
		Me._Frame1_0.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me._Frame1_0.Name = "_Frame1_0"
		Me._Frame1_0.Padding = New System.Windows.Forms.Padding(0)
		Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_0.Size = New System.Drawing.Size(296, 639)
		Me._Frame1_0.TabIndex = 12
		Me._Frame1_0.TabStop = False
		Me._Frame1_0.Text = "General data "
		'
		'txtShearVy
		'
		Me.txtShearVy.AcceptsReturn = True
		Me.txtShearVy.BackColor = System.Drawing.Color.White
		Me.txtShearVy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtShearVy.Location = New System.Drawing.Point(185, 604)
		Me.txtShearVy.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtShearVy.MaxLength = 0
		Me.txtShearVy.Name = "txtShearVy"
		Me.txtShearVy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtShearVy.Size = New System.Drawing.Size(85, 22)
		Me.txtShearVy.TabIndex = 194
		Me.txtShearVy.Text = " "
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label4.Location = New System.Drawing.Point(13, 608)
		Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(175, 27)
		Me.Label4.TabIndex = 195
		Me.Label4.Text = "Shear (y)   Vy.Ed     kN    "
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label3.Location = New System.Drawing.Point(12, 363)
		Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(167, 21)
		Me.Label3.TabIndex = 193
		Me.Label3.Text = "Column Tor - flex Lcr.T"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(156, 407)
		Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(99, 17)
		Me.Label2.TabIndex = 191
		Me.Label2.Text = "Beam analysis"
		'
		'cmdContinuousBeam
		'
		Me.cmdContinuousBeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdContinuousBeam.Location = New System.Drawing.Point(221, 428)
		Me.cmdContinuousBeam.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdContinuousBeam.Name = "cmdContinuousBeam"
		Me.cmdContinuousBeam.Size = New System.Drawing.Size(59, 27)
		Me.cmdContinuousBeam.TabIndex = 12
		Me.cmdContinuousBeam.Text = "Multi"
		Me.cmdContinuousBeam.UseVisualStyleBackColor = True
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(200, 185)
		Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(22, 17)
		Me.Label1.TabIndex = 6
		Me.Label1.Text = "kc"
		'
		'txtInput_13
		'
		Me.txtInput_13.Location = New System.Drawing.Point(233, 181)
		Me.txtInput_13.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtInput_13.Name = "txtInput_13"
		Me.txtInput_13.Size = New System.Drawing.Size(44, 22)
		Me.txtInput_13.TabIndex = 140
		'
		'cmdSN003
		'
		Me.cmdSN003.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSN003.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSN003.Location = New System.Drawing.Point(196, 113)
		Me.cmdSN003.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdSN003.Name = "cmdSN003"
		Me.cmdSN003.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSN003.Size = New System.Drawing.Size(89, 27)
		Me.cmdSN003.TabIndex = 132
		Me.cmdSN003.Text = "C1, C2, kc"
		Me.cmdSN003.UseVisualStyleBackColor = True
		'
		'cmdBetaFactors
		'
		Me.cmdBetaFactors.BackColor = System.Drawing.SystemColors.Control
		Me.cmdBetaFactors.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBetaFactors.Location = New System.Drawing.Point(144, 113)
		Me.cmdBetaFactors.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdBetaFactors.Name = "cmdBetaFactors"
		Me.cmdBetaFactors.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdBetaFactors.Size = New System.Drawing.Size(51, 27)
		Me.cmdBetaFactors.TabIndex = 94
		Me.cmdBetaFactors.Text = " Cm"
		Me.cmdBetaFactors.UseVisualStyleBackColor = True
		'
		'lstSteelGrade
		'
		Me.lstSteelGrade.BackColor = System.Drawing.Color.White
		Me.lstSteelGrade.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstSteelGrade.ItemHeight = 16
		Me.lstSteelGrade.Location = New System.Drawing.Point(196, 15)
		Me.lstSteelGrade.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.lstSteelGrade.Name = "lstSteelGrade"
		Me.lstSteelGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstSteelGrade.Size = New System.Drawing.Size(84, 52)
		Me.lstSteelGrade.TabIndex = 0
		'
		'txtInput_7
		'
		Me.txtInput_7.AcceptsReturn = True
		Me.txtInput_7.BackColor = System.Drawing.Color.White
		Me.txtInput_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_7.Location = New System.Drawing.Point(185, 473)
		Me.txtInput_7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtInput_7.MaxLength = 0
		Me.txtInput_7.Name = "txtInput_7"
		Me.txtInput_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_7.Size = New System.Drawing.Size(85, 22)
		Me.txtInput_7.TabIndex = 13
		Me.txtInput_7.Text = " "
		'
		'txtInput_8
		'
		Me.txtInput_8.AcceptsReturn = True
		Me.txtInput_8.BackColor = System.Drawing.Color.White
		Me.txtInput_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_8.Location = New System.Drawing.Point(185, 508)
		Me.txtInput_8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtInput_8.MaxLength = 0
		Me.txtInput_8.Name = "txtInput_8"
		Me.txtInput_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_8.Size = New System.Drawing.Size(85, 22)
		Me.txtInput_8.TabIndex = 14
		Me.txtInput_8.Text = " "
		'
		'txtInput_9
		'
		Me.txtInput_9.AcceptsReturn = True
		Me.txtInput_9.BackColor = System.Drawing.Color.White
		Me.txtInput_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_9.Location = New System.Drawing.Point(185, 540)
		Me.txtInput_9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtInput_9.MaxLength = 0
		Me.txtInput_9.Name = "txtInput_9"
		Me.txtInput_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_9.Size = New System.Drawing.Size(85, 22)
		Me.txtInput_9.TabIndex = 15
		Me.txtInput_9.Text = " "
		'
		'txtInput_10
		'
		Me.txtInput_10.AcceptsReturn = True
		Me.txtInput_10.BackColor = System.Drawing.Color.White
		Me.txtInput_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_10.Location = New System.Drawing.Point(185, 572)
		Me.txtInput_10.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtInput_10.MaxLength = 0
		Me.txtInput_10.Name = "txtInput_10"
		Me.txtInput_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_10.Size = New System.Drawing.Size(85, 22)
		Me.txtInput_10.TabIndex = 16
		Me.txtInput_10.Text = " "
		'
		'cmdBeamAnalysis
		'
		Me.cmdBeamAnalysis.BackColor = System.Drawing.SystemColors.Control
		Me.cmdBeamAnalysis.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBeamAnalysis.Location = New System.Drawing.Point(155, 427)
		Me.cmdBeamAnalysis.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdBeamAnalysis.Name = "cmdBeamAnalysis"
		Me.cmdBeamAnalysis.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdBeamAnalysis.Size = New System.Drawing.Size(59, 27)
		Me.cmdBeamAnalysis.TabIndex = 11
		Me.cmdBeamAnalysis.Text = "Single"
		Me.cmdBeamAnalysis.UseVisualStyleBackColor = True
		'
		'cmdReset
		'
		Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
		Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdReset.Location = New System.Drawing.Point(221, 228)
		Me.cmdReset.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdReset.Name = "cmdReset"
		Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdReset.Size = New System.Drawing.Size(56, 27)
		Me.cmdReset.TabIndex = 13
		Me.cmdReset.Text = "Clear"
		Me.cmdReset.UseVisualStyleBackColor = True
		'
		'lblLine3
		'
		Me.lblLine3.BackColor = System.Drawing.Color.Black
		Me.lblLine3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLine3.Location = New System.Drawing.Point(8, 393)
		Me.lblLine3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblLine3.Name = "lblLine3"
		Me.lblLine3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLine3.Size = New System.Drawing.Size(276, 2)
		Me.lblLine3.TabIndex = 135
		'
		'lblLine2
		'
		Me.lblLine2.BackColor = System.Drawing.Color.Black
		Me.lblLine2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLine2.Location = New System.Drawing.Point(8, 214)
		Me.lblLine2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblLine2.Name = "lblLine2"
		Me.lblLine2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLine2.Size = New System.Drawing.Size(276, 2)
		Me.lblLine2.TabIndex = 134
		'
		'lblLine1
		'
		Me.lblLine1.BackColor = System.Drawing.Color.Black
		Me.lblLine1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLine1.Location = New System.Drawing.Point(8, 103)
		Me.lblLine1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblLine1.Name = "lblLine1"
		Me.lblLine1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLine1.Size = New System.Drawing.Size(272, 2)
		Me.lblLine1.TabIndex = 133
		'
		'_lblGeneral_17
		'
		Me._lblGeneral_17.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_17.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_17.Location = New System.Drawing.Point(105, 186)
		Me._lblGeneral_17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_17.Name = "_lblGeneral_17"
		Me._lblGeneral_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_17.Size = New System.Drawing.Size(33, 17)
		Me._lblGeneral_17.TabIndex = 99
		Me._lblGeneral_17.Text = "C2"
		'
		'_lblGeneral_16
		'
		Me._lblGeneral_16.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_16.Location = New System.Drawing.Point(8, 185)
		Me._lblGeneral_16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_16.Name = "_lblGeneral_16"
		Me._lblGeneral_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_16.Size = New System.Drawing.Size(35, 17)
		Me._lblGeneral_16.TabIndex = 98
		Me._lblGeneral_16.Text = "C1"
		'
		'imgShape_2
		'
		Me.imgShape_2.Image = CType(resources.GetObject("imgShape_2.Image"), System.Drawing.Image)
		Me.imgShape_2.Location = New System.Drawing.Point(177, 224)
		Me.imgShape_2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.imgShape_2.Name = "imgShape_2"
		Me.imgShape_2.Size = New System.Drawing.Size(35, 32)
		Me.imgShape_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.imgShape_2.TabIndex = 136
		Me.imgShape_2.TabStop = False
		'
		'imgShape_3
		'
		Me.imgShape_3.Image = CType(resources.GetObject("imgShape_3.Image"), System.Drawing.Image)
		Me.imgShape_3.Location = New System.Drawing.Point(177, 224)
		Me.imgShape_3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.imgShape_3.Name = "imgShape_3"
		Me.imgShape_3.Size = New System.Drawing.Size(35, 32)
		Me.imgShape_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.imgShape_3.TabIndex = 137
		Me.imgShape_3.TabStop = False
		'
		'imgShape_1
		'
		Me.imgShape_1.Image = CType(resources.GetObject("imgShape_1.Image"), System.Drawing.Image)
		Me.imgShape_1.Location = New System.Drawing.Point(177, 224)
		Me.imgShape_1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.imgShape_1.Name = "imgShape_1"
		Me.imgShape_1.Size = New System.Drawing.Size(35, 32)
		Me.imgShape_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.imgShape_1.TabIndex = 138
		Me.imgShape_1.TabStop = False
		'
		'lblGeneral_0
		'
		Me.lblGeneral_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_0.Location = New System.Drawing.Point(8, 34)
		Me.lblGeneral_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblGeneral_0.Name = "lblGeneral_0"
		Me.lblGeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_0.Size = New System.Drawing.Size(187, 22)
		Me.lblGeneral_0.TabIndex = 30
		Me.lblGeneral_0.Text = "Steel grade   [ EN 10025-2 ]"
		'
		'_lblGeneral_3
		'
		Me._lblGeneral_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_3.Location = New System.Drawing.Point(8, 119)
		Me._lblGeneral_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_3.Name = "_lblGeneral_3"
		Me._lblGeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_3.Size = New System.Drawing.Size(127, 17)
		Me._lblGeneral_3.TabIndex = 29
		Me._lblGeneral_3.Text = "Moment modifiers :"
		'
		'_lblGeneral_4
		'
		Me._lblGeneral_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_4.Location = New System.Drawing.Point(7, 155)
		Me._lblGeneral_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_4.Name = "_lblGeneral_4"
		Me._lblGeneral_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_4.Size = New System.Drawing.Size(48, 17)
		Me._lblGeneral_4.TabIndex = 28
		Me._lblGeneral_4.Text = "CmLT"
		'
		'_lblGeneral_5
		'
		Me._lblGeneral_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_5.Location = New System.Drawing.Point(104, 155)
		Me._lblGeneral_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_5.Name = "_lblGeneral_5"
		Me._lblGeneral_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_5.Size = New System.Drawing.Size(37, 17)
		Me._lblGeneral_5.TabIndex = 27
		Me._lblGeneral_5.Text = "Cmy"
		'
		'_lblGeneral_6
		'
		Me._lblGeneral_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_6.Location = New System.Drawing.Point(195, 155)
		Me._lblGeneral_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_6.Name = "_lblGeneral_6"
		Me._lblGeneral_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_6.Size = New System.Drawing.Size(37, 16)
		Me._lblGeneral_6.TabIndex = 26
		Me._lblGeneral_6.Text = "Cmz"
		'
		'_lblGeneral_7
		'
		Me._lblGeneral_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_7.Location = New System.Drawing.Point(8, 231)
		Me._lblGeneral_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_7.Name = "_lblGeneral_7"
		Me._lblGeneral_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_7.Size = New System.Drawing.Size(159, 21)
		Me._lblGeneral_7.TabIndex = 25
		Me._lblGeneral_7.Text = "Effective lengths  (mm)"
		'
		'_lblGeneral_8
		'
		Me._lblGeneral_8.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_8.Location = New System.Drawing.Point(11, 260)
		Me._lblGeneral_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_8.Name = "_lblGeneral_8"
		Me._lblGeneral_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_8.Size = New System.Drawing.Size(221, 36)
		Me._lblGeneral_8.TabIndex = 24
		Me._lblGeneral_8.Text = " Lateral torsional buckling                                        Lcr.LTB"
		'
		'_lblGeneral_9
		'
		Me._lblGeneral_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_9.Location = New System.Drawing.Point(11, 302)
		Me._lblGeneral_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_9.Name = "_lblGeneral_9"
		Me._lblGeneral_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_9.Size = New System.Drawing.Size(167, 21)
		Me._lblGeneral_9.TabIndex = 23
		Me._lblGeneral_9.Text = "Column buckling Lcr.y"
		'
		'_lblGeneral_10
		'
		Me._lblGeneral_10.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_10.Location = New System.Drawing.Point(12, 331)
		Me._lblGeneral_10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_10.Name = "_lblGeneral_10"
		Me._lblGeneral_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_10.Size = New System.Drawing.Size(161, 21)
		Me._lblGeneral_10.TabIndex = 22
		Me._lblGeneral_10.Text = "Column buckling Lcr.z"
		'
		'_lblGeneral_11
		'
		Me._lblGeneral_11.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_11.Location = New System.Drawing.Point(12, 407)
		Me._lblGeneral_11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_11.Name = "_lblGeneral_11"
		Me._lblGeneral_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_11.Size = New System.Drawing.Size(107, 36)
		Me._lblGeneral_11.TabIndex = 21
		Me._lblGeneral_11.Text = "Design loads   (limit state)"
		'
		'_lblGeneral_12
		'
		Me._lblGeneral_12.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_12.Location = New System.Drawing.Point(15, 469)
		Me._lblGeneral_12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_12.Name = "_lblGeneral_12"
		Me._lblGeneral_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_12.Size = New System.Drawing.Size(156, 32)
		Me._lblGeneral_12.TabIndex = 20
		Me._lblGeneral_12.Text = "Axial load  N.Ed    kN  (compression is +ve)"
		'
		'_lblGeneral_14
		'
		Me._lblGeneral_14.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_14.Location = New System.Drawing.Point(15, 512)
		Me._lblGeneral_14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_14.Name = "_lblGeneral_14"
		Me._lblGeneral_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_14.Size = New System.Drawing.Size(175, 18)
		Me._lblGeneral_14.TabIndex = 19
		Me._lblGeneral_14.Text = "Major axis My.Ed    kN-m"
		'
		'_lblGeneral_15
		'
		Me._lblGeneral_15.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_15.Location = New System.Drawing.Point(15, 544)
		Me._lblGeneral_15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_15.Name = "_lblGeneral_15"
		Me._lblGeneral_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_15.Size = New System.Drawing.Size(175, 25)
		Me._lblGeneral_15.TabIndex = 18
		Me._lblGeneral_15.Text = "Minor axis Mz.Ed    kN-m"
		'
		'_lblGeneral_2
		'
		Me._lblGeneral_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_2.Location = New System.Drawing.Point(15, 576)
		Me._lblGeneral_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_2.Name = "_lblGeneral_2"
		Me._lblGeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_2.Size = New System.Drawing.Size(175, 22)
		Me._lblGeneral_2.TabIndex = 17
		Me._lblGeneral_2.Text = "Shear (z)   Vz.Ed     kN   "
		'
		'_lblGeneral_1
		'
		Me._lblGeneral_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_1.Location = New System.Drawing.Point(13, 57)
		Me._lblGeneral_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._lblGeneral_1.Name = "_lblGeneral_1"
		Me._lblGeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_1.Size = New System.Drawing.Size(33, 16)
		Me._lblGeneral_1.TabIndex = 16
		Me._lblGeneral_1.Text = "OR"
		'
		'imgShape_0
		'
		Me.imgShape_0.Image = CType(resources.GetObject("imgShape_0.Image"), System.Drawing.Image)
		Me.imgShape_0.Location = New System.Drawing.Point(177, 224)
		Me.imgShape_0.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.imgShape_0.Name = "imgShape_0"
		Me.imgShape_0.Size = New System.Drawing.Size(35, 32)
		Me.imgShape_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.imgShape_0.TabIndex = 139
		Me.imgShape_0.TabStop = False
		'
		'PrintDialog1
		'
		Me.PrintDialog1.UseEXDialog = True
		'
		'PrintPreviewDialog1
		'
		Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
		Me.PrintPreviewDialog1.Enabled = True
		Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
		Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
		Me.PrintPreviewDialog1.Visible = False
		'
		'frmMain
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(1099, 687)
		Me.Controls.Add(Me._Frame1_2)
		Me.Controls.Add(Me._Frame1_3)
		Me.Controls.Add(Me._Frame1_1)
		Me.Controls.Add(Me._Frame1_0)
		Me.Controls.Add(Me.MainMenu1)
		Me.ForeColor = System.Drawing.Color.Black
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(38, 88)
		Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Name = "frmMain"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "BS EN 1993-1-1:2005  (Eurocode 3)"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me._Frame1_2.ResumeLayout(False)
		Me.fraMessages.ResumeLayout(False)
		Me._Frame1_3.ResumeLayout(False)
		Me.fra_6322_4.ResumeLayout(False)
		Me.fra_6322_4.PerformLayout()
		Me.fra_6312_4.ResumeLayout(False)
		Me.fra_6312_4.PerformLayout()
		Me._Frame1_1.ResumeLayout(False)
		Me._Frame1_1.PerformLayout()
		Me._Frame2_1.ResumeLayout(False)
		Me._Frame1_0.ResumeLayout(False)
		Me._Frame1_0.PerformLayout()
		CType(Me.imgShape_2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgShape_3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgShape_1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgShape_0, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

End Class
