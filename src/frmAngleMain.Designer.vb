Partial Class frmAngleMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAngleMain))
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRecentFiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpProgram = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmdMomentsHelp = New System.Windows.Forms.Button()
        Me.lblE5_L1 = New System.Windows.Forms.Label()
        Me.pnlAnnexBB = New System.Windows.Forms.Panel()
        Me.chkUseBB_1_2 = New System.Windows.Forms.CheckBox()
        Me.lblLc_YY = New System.Windows.Forms.Label()
        Me.lblLc_ZZ = New System.Windows.Forms.Label()
        Me.txtLcYY = New System.Windows.Forms.TextBox()
        Me.txtLcZZ = New System.Windows.Forms.TextBox()
        Me.txtLcVV = New System.Windows.Forms.TextBox()
        Me.lblLc_VV = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtFy = New System.Windows.Forms.TextBox()
        Me.lstGrade = New System.Windows.Forms.ListBox()
        Me.lblGeneral_2 = New System.Windows.Forms.Label()
        Me.lblGeneral_3 = New System.Windows.Forms.Label()
        Me.picSection = New System.Windows.Forms.PictureBox()
        Me.lblSetFy = New System.Windows.Forms.Label()
        Me.cmdHelpMoments = New System.Windows.Forms.Button()
        Me.txtL_LTB = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblMvvVal = New System.Windows.Forms.Label()
        Me.lblMuuVal = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblMuutxt = New System.Windows.Forms.Label()
        Me.txtPax = New System.Windows.Forms.TextBox()
        Me.lblGen_3 = New System.Windows.Forms.Label()
        Me.lblGen_2 = New System.Windows.Forms.Label()
        Me.fraTensionLoad = New System.Windows.Forms.GroupBox()
        Me.pnlBolted = New System.Windows.Forms.Panel()
        Me.cmdJointHelp = New System.Windows.Forms.Button()
        Me.txtJointD0 = New System.Windows.Forms.TextBox()
        Me.txtJointE2 = New System.Windows.Forms.TextBox()
        Me.txtJointPitch = New System.Windows.Forms.TextBox()
        Me.txtJointBolts = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.optLegFixingBolted = New System.Windows.Forms.RadioButton()
        Me.optLegFixingWelded = New System.Windows.Forms.RadioButton()
        Me.lblGen_1 = New System.Windows.Forms.Label()
        Me.txtMyy = New System.Windows.Forms.TextBox()
        Me.lblGen_4 = New System.Windows.Forms.Label()
        Me.lblGen_0 = New System.Windows.Forms.Label()
        Me.txtFvv_Z = New System.Windows.Forms.TextBox()
        Me.txtMzz = New System.Windows.Forms.TextBox()
        Me.txtFvv_Y = New System.Windows.Forms.TextBox()
        Me.txtTorsion = New System.Windows.Forms.TextBox()
        Me.lblTorsion = New System.Windows.Forms.Label()
        Me.lblError = New System.Windows.Forms.Label()
        Me.lblGeneral_0 = New System.Windows.Forms.Label()
        Me.lblGeneral_1 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblShowFy = New System.Windows.Forms.Label()
        Me.lblSection = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cboSection = New System.Windows.Forms.ComboBox()
        Me.lstSections = New System.Windows.Forms.ListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdRunUserSection = New System.Windows.Forms.Button()
        Me.txtUserData_t = New System.Windows.Forms.TextBox()
        Me.txtUserData_B = New System.Windows.Forms.TextBox()
        Me.txtUserData_D = New System.Windows.Forms.TextBox()
        Me.lblAngle_2 = New System.Windows.Forms.Label()
        Me.lblAngle_1 = New System.Windows.Forms.Label()
        Me.lblAngle_0 = New System.Windows.Forms.Label()
        Me.lblGrade = New System.Windows.Forms.Label()
        Me.lblGeneral_10 = New System.Windows.Forms.Label()
        Me.lblGeneral_8 = New System.Windows.Forms.Label()
        Me.lblGeneral_9 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblOut_20 = New System.Windows.Forms.Label()
        Me.lblOut_22 = New System.Windows.Forms.Label()
        Me.lblOut_24 = New System.Windows.Forms.Label()
        Me.lblOut_25 = New System.Windows.Forms.Label()
        Me.cmdViewCalcs = New System.Windows.Forms.Button()
        Me.lblOut_26 = New System.Windows.Forms.Label()
        Me.lblChapter_H_2 = New System.Windows.Forms.Label()
        Me.lblOut_32 = New System.Windows.Forms.Label()
        Me.lblOut_33 = New System.Windows.Forms.Label()
        Me.lblOut_34 = New System.Windows.Forms.Label()
        Me.lblOut_35 = New System.Windows.Forms.Label()
        Me.lblOut_36 = New System.Windows.Forms.Label()
        Me.lblOut_37 = New System.Windows.Forms.Label()
        Me.lblOut_38 = New System.Windows.Forms.Label()
        Me.lblChapter_H_3 = New System.Windows.Forms.Label()
        Me.lblPassFail_12 = New System.Windows.Forms.Label()
        Me.lblPassFail_13 = New System.Windows.Forms.Label()
        Me.lblShear2 = New System.Windows.Forms.Label()
        Me.lblResults_FvZ = New System.Windows.Forms.Label()
        Me.lblPassFail_FvZ = New System.Windows.Forms.Label()
        Me.lblGeneral_12 = New System.Windows.Forms.Label()
        Me.lblShear1 = New System.Windows.Forms.Label()
        Me.lblResults_FvY = New System.Windows.Forms.Label()
        Me.lbl62_Resistance = New System.Windows.Forms.Label()
        Me.lbl62_N = New System.Windows.Forms.Label()
        Me.lblOut_13 = New System.Windows.Forms.Label()
        Me.lbl62_Muu = New System.Windows.Forms.Label()
        Me.lblOut_15 = New System.Windows.Forms.Label()
        Me.lbl62_Mvv = New System.Windows.Forms.Label()
        Me.lblOut_17 = New System.Windows.Forms.Label()
        Me.lbl62_sum = New System.Windows.Forms.Label()
        Me.lbl_6_2 = New System.Windows.Forms.Label()
        Me.lblPassFail_62 = New System.Windows.Forms.Label()
        Me.lblPassFail_FvY = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMessages = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pnlAnnexBB.SuspendLayout()
        CType(Me.picSection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.fraTensionLoad.SuspendLayout()
        Me.pnlBolted.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SuspendLayout()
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
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintOutput, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(1370, 28)
        Me.MenuStrip1.TabIndex = 142
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.mnuFileSave, Me.ToolStripMenuItem1, Me.mnuExit, Me.ToolStripMenuItem2, Me.mnuRecentFiles})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(44, 24)
        Me.mnuFileM.Text = "File"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Image = CType(resources.GetObject("mnuFileOpen.Image"), System.Drawing.Image)
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.Size = New System.Drawing.Size(163, 24)
        Me.mnuFileOpen.Text = "File Open"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Image = CType(resources.GetObject("mnuFileSave.Image"), System.Drawing.Image)
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.Size = New System.Drawing.Size(163, 24)
        Me.mnuFileSave.Text = "File Save"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(160, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(163, 24)
        Me.mnuExit.Text = "Exit"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(160, 6)
        '
        'mnuRecentFiles
        '
        Me.mnuRecentFiles.Name = "mnuRecentFiles"
        Me.mnuRecentFiles.Size = New System.Drawing.Size(163, 24)
        Me.mnuRecentFiles.Text = "Recent files..."
        '
        'mnuPrintOutput
        '
        Me.mnuPrintOutput.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview})
        Me.mnuPrintOutput.Name = "mnuPrintOutput"
        Me.mnuPrintOutput.Size = New System.Drawing.Size(99, 24)
        Me.mnuPrintOutput.Text = "Print output"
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
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpProgram, Me.mnuHelpAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(53, 24)
        Me.mnuHelp.Text = "Help"
        '
        'mnuHelpProgram
        '
        Me.mnuHelpProgram.Name = "mnuHelpProgram"
        Me.mnuHelpProgram.Size = New System.Drawing.Size(152, 24)
        Me.mnuHelpProgram.Text = "Program"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(152, 24)
        Me.mnuHelpAbout.Text = "About"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.cmdMomentsHelp)
        Me.GroupBox3.Controls.Add(Me.lblE5_L1)
        Me.GroupBox3.Controls.Add(Me.pnlAnnexBB)
        Me.GroupBox3.Controls.Add(Me.txtLcVV)
        Me.GroupBox3.Controls.Add(Me.lblLc_VV)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtFy)
        Me.GroupBox3.Controls.Add(Me.lstGrade)
        Me.GroupBox3.Controls.Add(Me.lblGeneral_2)
        Me.GroupBox3.Controls.Add(Me.lblGeneral_3)
        Me.GroupBox3.Controls.Add(Me.picSection)
        Me.GroupBox3.Controls.Add(Me.lblSetFy)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(16, 60)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(317, 469)
        Me.GroupBox3.TabIndex = 143
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "General data"
        '
        'cmdMomentsHelp
        '
        Me.cmdMomentsHelp.Location = New System.Drawing.Point(235, 335)
        Me.cmdMomentsHelp.Name = "cmdMomentsHelp"
        Me.cmdMomentsHelp.Size = New System.Drawing.Size(30, 33)
        Me.cmdMomentsHelp.TabIndex = 136
        Me.cmdMomentsHelp.Text = "?"
        Me.cmdMomentsHelp.UseVisualStyleBackColor = True
        '
        'lblE5_L1
        '
        Me.lblE5_L1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE5_L1.Location = New System.Drawing.Point(20, 174)
        Me.lblE5_L1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblE5_L1.Name = "lblE5_L1"
        Me.lblE5_L1.Size = New System.Drawing.Size(170, 23)
        Me.lblE5_L1.TabIndex = 8
        Me.lblE5_L1.Text = "Effective lengths (mm)"
        '
        'pnlAnnexBB
        '
        Me.pnlAnnexBB.Controls.Add(Me.chkUseBB_1_2)
        Me.pnlAnnexBB.Controls.Add(Me.lblLc_YY)
        Me.pnlAnnexBB.Controls.Add(Me.lblLc_ZZ)
        Me.pnlAnnexBB.Controls.Add(Me.txtLcYY)
        Me.pnlAnnexBB.Controls.Add(Me.txtLcZZ)
        Me.pnlAnnexBB.Location = New System.Drawing.Point(14, 235)
        Me.pnlAnnexBB.Name = "pnlAnnexBB"
        Me.pnlAnnexBB.Size = New System.Drawing.Size(282, 91)
        Me.pnlAnnexBB.TabIndex = 135
        '
        'chkUseBB_1_2
        '
        Me.chkUseBB_1_2.AutoSize = True
        Me.chkUseBB_1_2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUseBB_1_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseBB_1_2.Location = New System.Drawing.Point(6, 7)
        Me.chkUseBB_1_2.Name = "chkUseBB_1_2"
        Me.chkUseBB_1_2.Size = New System.Drawing.Size(144, 21)
        Me.chkUseBB_1_2.TabIndex = 140
        Me.chkUseBB_1_2.TabStop = False
        Me.chkUseBB_1_2.Text = "Use Annex BB.1.2"
        Me.chkUseBB_1_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUseBB_1_2.UseVisualStyleBackColor = True
        '
        'lblLc_YY
        '
        Me.lblLc_YY.Enabled = False
        Me.lblLc_YY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLc_YY.Location = New System.Drawing.Point(9, 34)
        Me.lblLc_YY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLc_YY.Name = "lblLc_YY"
        Me.lblLc_YY.Size = New System.Drawing.Size(130, 20)
        Me.lblLc_YY.TabIndex = 9
        Me.lblLc_YY.Text = "Lc  col buckling y-y"
        '
        'lblLc_ZZ
        '
        Me.lblLc_ZZ.Enabled = False
        Me.lblLc_ZZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLc_ZZ.Location = New System.Drawing.Point(9, 61)
        Me.lblLc_ZZ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLc_ZZ.Name = "lblLc_ZZ"
        Me.lblLc_ZZ.Size = New System.Drawing.Size(130, 20)
        Me.lblLc_ZZ.TabIndex = 133
        Me.lblLc_ZZ.Text = "Lc  col buckling z-z"
        '
        'txtLcYY
        '
        Me.txtLcYY.Enabled = False
        Me.txtLcYY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLcYY.Location = New System.Drawing.Point(186, 27)
        Me.txtLcYY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLcYY.Name = "txtLcYY"
        Me.txtLcYY.Size = New System.Drawing.Size(89, 23)
        Me.txtLcYY.TabIndex = 1
        '
        'txtLcZZ
        '
        Me.txtLcZZ.Enabled = False
        Me.txtLcZZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLcZZ.Location = New System.Drawing.Point(186, 58)
        Me.txtLcZZ.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLcZZ.Name = "txtLcZZ"
        Me.txtLcZZ.Size = New System.Drawing.Size(89, 23)
        Me.txtLcZZ.TabIndex = 2
        '
        'txtLcVV
        '
        Me.txtLcVV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLcVV.Location = New System.Drawing.Point(200, 203)
        Me.txtLcVV.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLcVV.Name = "txtLcVV"
        Me.txtLcVV.Size = New System.Drawing.Size(89, 23)
        Me.txtLcVV.TabIndex = 3
        '
        'lblLc_VV
        '
        Me.lblLc_VV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLc_VV.Location = New System.Drawing.Point(20, 207)
        Me.lblLc_VV.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLc_VV.Name = "lblLc_VV"
        Me.lblLc_VV.Size = New System.Drawing.Size(144, 21)
        Me.lblLc_VV.TabIndex = 134
        Me.lblLc_VV.Text = " Lc  col buckling v-v "
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Black
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 154)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(288, 2)
        Me.Label6.TabIndex = 131
        Me.Label6.Text = "Label2"
        '
        'txtFy
        '
        Me.txtFy.AcceptsReturn = True
        Me.txtFy.BackColor = System.Drawing.SystemColors.Window
        Me.txtFy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFy.Location = New System.Drawing.Point(225, 119)
        Me.txtFy.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFy.MaxLength = 0
        Me.txtFy.Name = "txtFy"
        Me.txtFy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFy.Size = New System.Drawing.Size(64, 23)
        Me.txtFy.TabIndex = 123
        Me.txtFy.TabStop = False
        '
        'lstGrade
        '
        Me.lstGrade.BackColor = System.Drawing.SystemColors.Window
        Me.lstGrade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstGrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstGrade.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstGrade.ItemHeight = 17
        Me.lstGrade.Location = New System.Drawing.Point(184, 42)
        Me.lstGrade.Margin = New System.Windows.Forms.Padding(4)
        Me.lstGrade.Name = "lstGrade"
        Me.lstGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstGrade.Size = New System.Drawing.Size(108, 55)
        Me.lstGrade.TabIndex = 0
        Me.lstGrade.TabStop = False
        '
        'lblGeneral_2
        '
        Me.lblGeneral_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_2.Location = New System.Drawing.Point(20, 64)
        Me.lblGeneral_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeneral_2.Name = "lblGeneral_2"
        Me.lblGeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_2.Size = New System.Drawing.Size(135, 21)
        Me.lblGeneral_2.TabIndex = 126
        Me.lblGeneral_2.Text = "Steel grade "
        '
        'lblGeneral_3
        '
        Me.lblGeneral_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_3.Location = New System.Drawing.Point(20, 97)
        Me.lblGeneral_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeneral_3.Name = "lblGeneral_3"
        Me.lblGeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_3.Size = New System.Drawing.Size(55, 16)
        Me.lblGeneral_3.TabIndex = 125
        Me.lblGeneral_3.Text = "OR"
        '
        'picSection
        '
        Me.picSection.BackColor = System.Drawing.Color.White
        Me.picSection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picSection.Cursor = System.Windows.Forms.Cursors.Default
        Me.picSection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picSection.Image = CType(resources.GetObject("picSection.Image"), System.Drawing.Image)
        Me.picSection.Location = New System.Drawing.Point(14, 333)
        Me.picSection.Margin = New System.Windows.Forms.Padding(4)
        Me.picSection.Name = "picSection"
        Me.picSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picSection.Size = New System.Drawing.Size(214, 134)
        Me.picSection.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSection.TabIndex = 130
        Me.picSection.TabStop = False
        '
        'lblSetFy
        '
        Me.lblSetFy.BackColor = System.Drawing.SystemColors.Control
        Me.lblSetFy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSetFy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetFy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSetFy.Location = New System.Drawing.Point(20, 123)
        Me.lblSetFy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSetFy.Name = "lblSetFy"
        Me.lblSetFy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSetFy.Size = New System.Drawing.Size(197, 18)
        Me.lblSetFy.TabIndex = 124
        Me.lblSetFy.Text = "Set Fy yourself (MPa)"
        '
        'cmdHelpMoments
        '
        Me.cmdHelpMoments.Location = New System.Drawing.Point(565, 580)
        Me.cmdHelpMoments.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdHelpMoments.Name = "cmdHelpMoments"
        Me.cmdHelpMoments.Size = New System.Drawing.Size(28, 28)
        Me.cmdHelpMoments.TabIndex = 132
        Me.cmdHelpMoments.TabStop = False
        Me.cmdHelpMoments.Text = "?"
        Me.cmdHelpMoments.UseVisualStyleBackColor = True
        Me.cmdHelpMoments.Visible = False
        '
        'txtL_LTB
        '
        Me.txtL_LTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL_LTB.Location = New System.Drawing.Point(290, 571)
        Me.txtL_LTB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtL_LTB.Name = "txtL_LTB"
        Me.txtL_LTB.Size = New System.Drawing.Size(89, 23)
        Me.txtL_LTB.TabIndex = 139
        Me.txtL_LTB.TabStop = False
        Me.txtL_LTB.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(85, 578)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(163, 20)
        Me.Label3.TabIndex = 138
        Me.Label3.Text = "Lc  LTB"
        Me.Label3.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblMvvVal)
        Me.GroupBox5.Controls.Add(Me.lblMuuVal)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.lblMuutxt)
        Me.GroupBox5.Controls.Add(Me.txtPax)
        Me.GroupBox5.Controls.Add(Me.lblGen_3)
        Me.GroupBox5.Controls.Add(Me.lblGen_2)
        Me.GroupBox5.Controls.Add(Me.fraTensionLoad)
        Me.GroupBox5.Controls.Add(Me.lblGen_1)
        Me.GroupBox5.Controls.Add(Me.txtMyy)
        Me.GroupBox5.Controls.Add(Me.lblGen_4)
        Me.GroupBox5.Controls.Add(Me.lblGen_0)
        Me.GroupBox5.Controls.Add(Me.txtFvv_Z)
        Me.GroupBox5.Controls.Add(Me.txtMzz)
        Me.GroupBox5.Controls.Add(Me.txtFvv_Y)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(360, 60)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(300, 469)
        Me.GroupBox5.TabIndex = 144
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Design loads"
        '
        'lblMvvVal
        '
        Me.lblMvvVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblMvvVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMvvVal.Location = New System.Drawing.Point(207, 154)
        Me.lblMvvVal.Name = "lblMvvVal"
        Me.lblMvvVal.Size = New System.Drawing.Size(85, 20)
        Me.lblMvvVal.TabIndex = 154
        '
        'lblMuuVal
        '
        Me.lblMuuVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblMuuVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMuuVal.Location = New System.Drawing.Point(207, 129)
        Me.lblMuuVal.Name = "lblMuuVal"
        Me.lblMuuVal.Size = New System.Drawing.Size(85, 20)
        Me.lblMuuVal.TabIndex = 153
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(18, 154)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(173, 17)
        Me.Label12.TabIndex = 152
        Me.Label12.Text = "M v-v Ed                  (kNm)"
        '
        'lblMuutxt
        '
        Me.lblMuutxt.AutoSize = True
        Me.lblMuutxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMuutxt.Location = New System.Drawing.Point(18, 129)
        Me.lblMuutxt.Name = "lblMuutxt"
        Me.lblMuutxt.Size = New System.Drawing.Size(171, 17)
        Me.lblMuutxt.TabIndex = 151
        Me.lblMuutxt.Text = "M u-u Ed                 (kNm)"
        '
        'txtPax
        '
        Me.txtPax.AcceptsReturn = True
        Me.txtPax.BackColor = System.Drawing.SystemColors.Window
        Me.txtPax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPax.Location = New System.Drawing.Point(207, 23)
        Me.txtPax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPax.MaxLength = 0
        Me.txtPax.Name = "txtPax"
        Me.txtPax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPax.Size = New System.Drawing.Size(85, 23)
        Me.txtPax.TabIndex = 0
        '
        'lblGen_3
        '
        Me.lblGen_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_3.Location = New System.Drawing.Point(18, 181)
        Me.lblGen_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGen_3.Name = "lblGen_3"
        Me.lblGen_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_3.Size = New System.Drawing.Size(176, 21)
        Me.lblGen_3.TabIndex = 62
        Me.lblGen_3.Text = "Fy (on short leg)      (kN)"
        '
        'lblGen_2
        '
        Me.lblGen_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_2.Location = New System.Drawing.Point(18, 101)
        Me.lblGen_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGen_2.Name = "lblGen_2"
        Me.lblGen_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_2.Size = New System.Drawing.Size(181, 22)
        Me.lblGen_2.TabIndex = 61
        Me.lblGen_2.Text = "Mz-z                        (kNm)"
        '
        'fraTensionLoad
        '
        Me.fraTensionLoad.Controls.Add(Me.pnlBolted)
        Me.fraTensionLoad.Controls.Add(Me.optLegFixingBolted)
        Me.fraTensionLoad.Controls.Add(Me.optLegFixingWelded)
        Me.fraTensionLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraTensionLoad.Location = New System.Drawing.Point(17, 252)
        Me.fraTensionLoad.Margin = New System.Windows.Forms.Padding(4)
        Me.fraTensionLoad.Name = "fraTensionLoad"
        Me.fraTensionLoad.Padding = New System.Windows.Forms.Padding(4)
        Me.fraTensionLoad.Size = New System.Drawing.Size(259, 210)
        Me.fraTensionLoad.TabIndex = 150
        Me.fraTensionLoad.TabStop = False
        Me.fraTensionLoad.Text = "Tension. Leg fixing method"
        Me.fraTensionLoad.Visible = False
        '
        'pnlBolted
        '
        Me.pnlBolted.Controls.Add(Me.cmdJointHelp)
        Me.pnlBolted.Controls.Add(Me.txtJointD0)
        Me.pnlBolted.Controls.Add(Me.txtJointE2)
        Me.pnlBolted.Controls.Add(Me.txtJointPitch)
        Me.pnlBolted.Controls.Add(Me.txtJointBolts)
        Me.pnlBolted.Controls.Add(Me.Label9)
        Me.pnlBolted.Controls.Add(Me.Label8)
        Me.pnlBolted.Controls.Add(Me.Label7)
        Me.pnlBolted.Controls.Add(Me.Label4)
        Me.pnlBolted.Controls.Add(Me.Label1)
        Me.pnlBolted.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlBolted.Location = New System.Drawing.Point(8, 56)
        Me.pnlBolted.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlBolted.Name = "pnlBolted"
        Me.pnlBolted.Size = New System.Drawing.Size(225, 151)
        Me.pnlBolted.TabIndex = 2
        '
        'cmdJointHelp
        '
        Me.cmdJointHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJointHelp.Location = New System.Drawing.Point(152, 1)
        Me.cmdJointHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdJointHelp.Name = "cmdJointHelp"
        Me.cmdJointHelp.Size = New System.Drawing.Size(28, 26)
        Me.cmdJointHelp.TabIndex = 9
        Me.cmdJointHelp.Text = "?"
        Me.cmdJointHelp.UseVisualStyleBackColor = True
        '
        'txtJointD0
        '
        Me.txtJointD0.Location = New System.Drawing.Point(152, 123)
        Me.txtJointD0.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJointD0.Name = "txtJointD0"
        Me.txtJointD0.Size = New System.Drawing.Size(47, 23)
        Me.txtJointD0.TabIndex = 8
        '
        'txtJointE2
        '
        Me.txtJointE2.Location = New System.Drawing.Point(152, 92)
        Me.txtJointE2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJointE2.Name = "txtJointE2"
        Me.txtJointE2.Size = New System.Drawing.Size(47, 23)
        Me.txtJointE2.TabIndex = 7
        '
        'txtJointPitch
        '
        Me.txtJointPitch.Location = New System.Drawing.Point(152, 64)
        Me.txtJointPitch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJointPitch.Name = "txtJointPitch"
        Me.txtJointPitch.Size = New System.Drawing.Size(47, 23)
        Me.txtJointPitch.TabIndex = 6
        '
        'txtJointBolts
        '
        Me.txtJointBolts.Location = New System.Drawing.Point(152, 36)
        Me.txtJointBolts.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJointBolts.Name = "txtJointBolts"
        Me.txtJointBolts.Size = New System.Drawing.Size(47, 23)
        Me.txtJointBolts.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 6)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(111, 17)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "BS EN 1993-1-8"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 127)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(129, 17)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "bolt hole dia.      d0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 96)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(129, 17)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "edge distance    e2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 68)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 17)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "pitch                  p1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 39)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "number of bolts"
        '
        'optLegFixingBolted
        '
        Me.optLegFixingBolted.AutoSize = True
        Me.optLegFixingBolted.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optLegFixingBolted.Checked = True
        Me.optLegFixingBolted.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLegFixingBolted.Location = New System.Drawing.Point(119, 27)
        Me.optLegFixingBolted.Margin = New System.Windows.Forms.Padding(4)
        Me.optLegFixingBolted.Name = "optLegFixingBolted"
        Me.optLegFixingBolted.Size = New System.Drawing.Size(69, 21)
        Me.optLegFixingBolted.TabIndex = 1
        Me.optLegFixingBolted.TabStop = True
        Me.optLegFixingBolted.Text = "Bolted"
        Me.optLegFixingBolted.UseVisualStyleBackColor = True
        '
        'optLegFixingWelded
        '
        Me.optLegFixingWelded.AutoSize = True
        Me.optLegFixingWelded.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optLegFixingWelded.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLegFixingWelded.Location = New System.Drawing.Point(8, 27)
        Me.optLegFixingWelded.Margin = New System.Windows.Forms.Padding(4)
        Me.optLegFixingWelded.Name = "optLegFixingWelded"
        Me.optLegFixingWelded.Size = New System.Drawing.Size(77, 21)
        Me.optLegFixingWelded.TabIndex = 0
        Me.optLegFixingWelded.TabStop = True
        Me.optLegFixingWelded.Text = "Welded"
        Me.optLegFixingWelded.UseVisualStyleBackColor = True
        '
        'lblGen_1
        '
        Me.lblGen_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_1.Location = New System.Drawing.Point(18, 71)
        Me.lblGen_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGen_1.Name = "lblGen_1"
        Me.lblGen_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_1.Size = New System.Drawing.Size(188, 21)
        Me.lblGen_1.TabIndex = 60
        Me.lblGen_1.Text = "M y-y                       (kNm)"
        '
        'txtMyy
        '
        Me.txtMyy.AcceptsReturn = True
        Me.txtMyy.BackColor = System.Drawing.SystemColors.Window
        Me.txtMyy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMyy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMyy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMyy.Location = New System.Drawing.Point(207, 66)
        Me.txtMyy.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMyy.MaxLength = 0
        Me.txtMyy.Name = "txtMyy"
        Me.txtMyy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMyy.Size = New System.Drawing.Size(85, 23)
        Me.txtMyy.TabIndex = 1
        '
        'lblGen_4
        '
        Me.lblGen_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_4.Location = New System.Drawing.Point(18, 208)
        Me.lblGen_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGen_4.Name = "lblGen_4"
        Me.lblGen_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_4.Size = New System.Drawing.Size(176, 21)
        Me.lblGen_4.TabIndex = 133
        Me.lblGen_4.Text = "Fz (on long leg)       (kN)"
        '
        'lblGen_0
        '
        Me.lblGen_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_0.Location = New System.Drawing.Point(18, 27)
        Me.lblGen_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGen_0.Name = "lblGen_0"
        Me.lblGen_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_0.Size = New System.Drawing.Size(181, 38)
        Me.lblGen_0.TabIndex = 59
        Me.lblGen_0.Text = "Axial load                   (kN)     compression is +ve"
        '
        'txtFvv_Z
        '
        Me.txtFvv_Z.AcceptsReturn = True
        Me.txtFvv_Z.BackColor = System.Drawing.SystemColors.Window
        Me.txtFvv_Z.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFvv_Z.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFvv_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFvv_Z.Location = New System.Drawing.Point(207, 205)
        Me.txtFvv_Z.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFvv_Z.MaxLength = 0
        Me.txtFvv_Z.Name = "txtFvv_Z"
        Me.txtFvv_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFvv_Z.Size = New System.Drawing.Size(85, 23)
        Me.txtFvv_Z.TabIndex = 4
        '
        'txtMzz
        '
        Me.txtMzz.AcceptsReturn = True
        Me.txtMzz.BackColor = System.Drawing.SystemColors.Window
        Me.txtMzz.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMzz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMzz.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMzz.Location = New System.Drawing.Point(207, 97)
        Me.txtMzz.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMzz.MaxLength = 0
        Me.txtMzz.Name = "txtMzz"
        Me.txtMzz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMzz.Size = New System.Drawing.Size(85, 23)
        Me.txtMzz.TabIndex = 2
        '
        'txtFvv_Y
        '
        Me.txtFvv_Y.AcceptsReturn = True
        Me.txtFvv_Y.BackColor = System.Drawing.SystemColors.Window
        Me.txtFvv_Y.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFvv_Y.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFvv_Y.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFvv_Y.Location = New System.Drawing.Point(207, 178)
        Me.txtFvv_Y.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFvv_Y.MaxLength = 0
        Me.txtFvv_Y.Name = "txtFvv_Y"
        Me.txtFvv_Y.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFvv_Y.Size = New System.Drawing.Size(85, 23)
        Me.txtFvv_Y.TabIndex = 3
        '
        'txtTorsion
        '
        Me.txtTorsion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTorsion.Location = New System.Drawing.Point(319, 624)
        Me.txtTorsion.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTorsion.Name = "txtTorsion"
        Me.txtTorsion.Size = New System.Drawing.Size(85, 23)
        Me.txtTorsion.TabIndex = 6
        Me.txtTorsion.Visible = False
        '
        'lblTorsion
        '
        Me.lblTorsion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTorsion.Location = New System.Drawing.Point(128, 626)
        Me.lblTorsion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTorsion.Name = "lblTorsion"
        Me.lblTorsion.Size = New System.Drawing.Size(181, 21)
        Me.lblTorsion.TabIndex = 143
        Me.lblTorsion.Text = "M torsion     (kNm)"
        Me.lblTorsion.Visible = False
        '
        'lblError
        '
        Me.lblError.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblError.Location = New System.Drawing.Point(15, 359)
        Me.lblError.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(315, 44)
        Me.lblError.TabIndex = 146
        '
        'lblGeneral_0
        '
        Me.lblGeneral_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_0.Location = New System.Drawing.Point(163, 598)
        Me.lblGeneral_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeneral_0.Name = "lblGeneral_0"
        Me.lblGeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_0.Size = New System.Drawing.Size(216, 22)
        Me.lblGeneral_0.TabIndex = 58
        Me.lblGeneral_0.Text = "+ve My puts point 1 in tension"
        Me.lblGeneral_0.Visible = False
        '
        'lblGeneral_1
        '
        Me.lblGeneral_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_1.Location = New System.Drawing.Point(163, 576)
        Me.lblGeneral_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeneral_1.Name = "lblGeneral_1"
        Me.lblGeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_1.Size = New System.Drawing.Size(201, 22)
        Me.lblGeneral_1.TabIndex = 57
        Me.lblGeneral_1.Text = "+ve Mz puts point 1 in tension"
        Me.lblGeneral_1.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblShowFy)
        Me.GroupBox4.Controls.Add(Me.lblSection)
        Me.GroupBox4.Controls.Add(Me.TabControl1)
        Me.GroupBox4.Controls.Add(Me.lblGrade)
        Me.GroupBox4.Controls.Add(Me.lblGeneral_10)
        Me.GroupBox4.Controls.Add(Me.lblGeneral_8)
        Me.GroupBox4.Controls.Add(Me.lblGeneral_9)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(684, 60)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(288, 469)
        Me.GroupBox4.TabIndex = 148
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Section"
        '
        'lblShowFy
        '
        Me.lblShowFy.BackColor = System.Drawing.SystemColors.Control
        Me.lblShowFy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowFy.Location = New System.Drawing.Point(199, 389)
        Me.lblShowFy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblShowFy.Name = "lblShowFy"
        Me.lblShowFy.Size = New System.Drawing.Size(60, 17)
        Me.lblShowFy.TabIndex = 140
        '
        'lblSection
        '
        Me.lblSection.BackColor = System.Drawing.SystemColors.Control
        Me.lblSection.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSection.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSection.Location = New System.Drawing.Point(92, 361)
        Me.lblSection.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSection.Name = "lblSection"
        Me.lblSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSection.Size = New System.Drawing.Size(153, 20)
        Me.lblSection.TabIndex = 129
        Me.lblSection.Text = " "
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(23, 23)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(255, 334)
        Me.TabControl1.TabIndex = 139
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.cboSection)
        Me.TabPage1.Controls.Add(Me.lstSections)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabPage1.Size = New System.Drawing.Size(247, 304)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Standard"
        '
        'cboSection
        '
        Me.cboSection.FormattingEnabled = True
        Me.cboSection.Location = New System.Drawing.Point(1, 4)
        Me.cboSection.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSection.Name = "cboSection"
        Me.cboSection.Size = New System.Drawing.Size(237, 25)
        Me.cboSection.TabIndex = 1
        Me.cboSection.Text = "British"
        '
        'lstSections
        '
        Me.lstSections.FormattingEnabled = True
        Me.lstSections.ItemHeight = 17
        Me.lstSections.Location = New System.Drawing.Point(1, 31)
        Me.lstSections.Margin = New System.Windows.Forms.Padding(4)
        Me.lstSections.Name = "lstSections"
        Me.lstSections.Size = New System.Drawing.Size(241, 259)
        Me.lstSections.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.cmdRunUserSection)
        Me.TabPage2.Controls.Add(Me.txtUserData_t)
        Me.TabPage2.Controls.Add(Me.txtUserData_B)
        Me.TabPage2.Controls.Add(Me.txtUserData_D)
        Me.TabPage2.Controls.Add(Me.lblAngle_2)
        Me.TabPage2.Controls.Add(Me.lblAngle_1)
        Me.TabPage2.Controls.Add(Me.lblAngle_0)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(247, 304)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "User"
        '
        'cmdRunUserSection
        '
        Me.cmdRunUserSection.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRunUserSection.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRunUserSection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRunUserSection.Location = New System.Drawing.Point(67, 148)
        Me.cmdRunUserSection.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRunUserSection.Name = "cmdRunUserSection"
        Me.cmdRunUserSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRunUserSection.Size = New System.Drawing.Size(111, 26)
        Me.cmdRunUserSection.TabIndex = 31
        Me.cmdRunUserSection.Text = "Code check"
        Me.cmdRunUserSection.UseVisualStyleBackColor = True
        '
        'txtUserData_t
        '
        Me.txtUserData_t.AcceptsReturn = True
        Me.txtUserData_t.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserData_t.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserData_t.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserData_t.Location = New System.Drawing.Point(132, 97)
        Me.txtUserData_t.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserData_t.MaxLength = 0
        Me.txtUserData_t.Name = "txtUserData_t"
        Me.txtUserData_t.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserData_t.Size = New System.Drawing.Size(85, 23)
        Me.txtUserData_t.TabIndex = 27
        '
        'txtUserData_B
        '
        Me.txtUserData_B.AcceptsReturn = True
        Me.txtUserData_B.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserData_B.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserData_B.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserData_B.Location = New System.Drawing.Point(132, 68)
        Me.txtUserData_B.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserData_B.MaxLength = 0
        Me.txtUserData_B.Name = "txtUserData_B"
        Me.txtUserData_B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserData_B.Size = New System.Drawing.Size(85, 23)
        Me.txtUserData_B.TabIndex = 26
        '
        'txtUserData_D
        '
        Me.txtUserData_D.AcceptsReturn = True
        Me.txtUserData_D.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserData_D.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserData_D.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserData_D.Location = New System.Drawing.Point(132, 38)
        Me.txtUserData_D.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserData_D.MaxLength = 0
        Me.txtUserData_D.Name = "txtUserData_D"
        Me.txtUserData_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserData_D.Size = New System.Drawing.Size(85, 23)
        Me.txtUserData_D.TabIndex = 25
        '
        'lblAngle_2
        '
        Me.lblAngle_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblAngle_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAngle_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblAngle_2.Location = New System.Drawing.Point(27, 101)
        Me.lblAngle_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAngle_2.Name = "lblAngle_2"
        Me.lblAngle_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAngle_2.Size = New System.Drawing.Size(103, 21)
        Me.lblAngle_2.TabIndex = 30
        Me.lblAngle_2.Text = "T   mm"
        '
        'lblAngle_1
        '
        Me.lblAngle_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblAngle_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAngle_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblAngle_1.Location = New System.Drawing.Point(27, 71)
        Me.lblAngle_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAngle_1.Name = "lblAngle_1"
        Me.lblAngle_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAngle_1.Size = New System.Drawing.Size(103, 21)
        Me.lblAngle_1.TabIndex = 29
        Me.lblAngle_1.Text = "B (<=D) mm"
        '
        'lblAngle_0
        '
        Me.lblAngle_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblAngle_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAngle_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblAngle_0.Location = New System.Drawing.Point(27, 42)
        Me.lblAngle_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAngle_0.Name = "lblAngle_0"
        Me.lblAngle_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAngle_0.Size = New System.Drawing.Size(103, 21)
        Me.lblAngle_0.TabIndex = 28
        Me.lblAngle_0.Text = "D (>=B) mm"
        '
        'lblGrade
        '
        Me.lblGrade.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrade.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGrade.Location = New System.Drawing.Point(84, 389)
        Me.lblGrade.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGrade.Name = "lblGrade"
        Me.lblGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGrade.Size = New System.Drawing.Size(57, 16)
        Me.lblGrade.TabIndex = 132
        Me.lblGrade.Text = " "
        '
        'lblGeneral_10
        '
        Me.lblGeneral_10.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_10.Location = New System.Drawing.Point(24, 361)
        Me.lblGeneral_10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeneral_10.Name = "lblGeneral_10"
        Me.lblGeneral_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_10.Size = New System.Drawing.Size(67, 21)
        Me.lblGeneral_10.TabIndex = 136
        Me.lblGeneral_10.Text = "Section"
        '
        'lblGeneral_8
        '
        Me.lblGeneral_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_8.Location = New System.Drawing.Point(160, 389)
        Me.lblGeneral_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeneral_8.Name = "lblGeneral_8"
        Me.lblGeneral_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_8.Size = New System.Drawing.Size(31, 17)
        Me.lblGeneral_8.TabIndex = 134
        Me.lblGeneral_8.Text = "Fy "
        '
        'lblGeneral_9
        '
        Me.lblGeneral_9.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_9.Location = New System.Drawing.Point(24, 389)
        Me.lblGeneral_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeneral_9.Name = "lblGeneral_9"
        Me.lblGeneral_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_9.Size = New System.Drawing.Size(55, 17)
        Me.lblGeneral_9.TabIndex = 135
        Me.lblGeneral_9.Text = "Grade"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Label5)
        Me.Frame3.Controls.Add(Me.Label10)
        Me.Frame3.Controls.Add(Me.Label11)
        Me.Frame3.Controls.Add(Me.lblOut_20)
        Me.Frame3.Controls.Add(Me.lblOut_22)
        Me.Frame3.Controls.Add(Me.lblOut_24)
        Me.Frame3.Controls.Add(Me.lblOut_25)
        Me.Frame3.Controls.Add(Me.cmdViewCalcs)
        Me.Frame3.Controls.Add(Me.lblError)
        Me.Frame3.Controls.Add(Me.lblOut_26)
        Me.Frame3.Controls.Add(Me.lblChapter_H_2)
        Me.Frame3.Controls.Add(Me.lblOut_32)
        Me.Frame3.Controls.Add(Me.lblOut_33)
        Me.Frame3.Controls.Add(Me.lblOut_34)
        Me.Frame3.Controls.Add(Me.lblOut_35)
        Me.Frame3.Controls.Add(Me.lblOut_36)
        Me.Frame3.Controls.Add(Me.lblOut_37)
        Me.Frame3.Controls.Add(Me.lblOut_38)
        Me.Frame3.Controls.Add(Me.lblChapter_H_3)
        Me.Frame3.Controls.Add(Me.lblPassFail_12)
        Me.Frame3.Controls.Add(Me.lblPassFail_13)
        Me.Frame3.Controls.Add(Me.lblShear2)
        Me.Frame3.Controls.Add(Me.lblResults_FvZ)
        Me.Frame3.Controls.Add(Me.lblPassFail_FvZ)
        Me.Frame3.Controls.Add(Me.lblGeneral_12)
        Me.Frame3.Controls.Add(Me.lblShear1)
        Me.Frame3.Controls.Add(Me.lblResults_FvY)
        Me.Frame3.Controls.Add(Me.lbl62_Resistance)
        Me.Frame3.Controls.Add(Me.lbl62_N)
        Me.Frame3.Controls.Add(Me.lblOut_13)
        Me.Frame3.Controls.Add(Me.lbl62_Muu)
        Me.Frame3.Controls.Add(Me.lblOut_15)
        Me.Frame3.Controls.Add(Me.lbl62_Mvv)
        Me.Frame3.Controls.Add(Me.lblOut_17)
        Me.Frame3.Controls.Add(Me.lbl62_sum)
        Me.Frame3.Controls.Add(Me.lbl_6_2)
        Me.Frame3.Controls.Add(Me.lblPassFail_62)
        Me.Frame3.Controls.Add(Me.lblPassFail_FvY)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(980, 60)
        Me.Frame3.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(372, 469)
        Me.Frame3.TabIndex = 149
        Me.Frame3.TabStop = False
        Me.Frame3.Text = " Code check results "
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(61, 156)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(59, 19)
        Me.Label5.TabIndex = 163
        Me.Label5.Text = "N.Rd"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(135, 156)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(60, 19)
        Me.Label10.TabIndex = 162
        Me.Label10.Text = " Mu.Rd"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(204, 156)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(67, 19)
        Me.Label11.TabIndex = 161
        Me.Label11.Text = " Mv.Rd"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut_20
        '
        Me.lblOut_20.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_20.Location = New System.Drawing.Point(61, 137)
        Me.lblOut_20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOut_20.Name = "lblOut_20"
        Me.lblOut_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_20.Size = New System.Drawing.Size(59, 20)
        Me.lblOut_20.TabIndex = 160
        Me.lblOut_20.Text = "N.Ed"
        Me.lblOut_20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut_22
        '
        Me.lblOut_22.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_22.Location = New System.Drawing.Point(135, 137)
        Me.lblOut_22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOut_22.Name = "lblOut_22"
        Me.lblOut_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_22.Size = New System.Drawing.Size(60, 20)
        Me.lblOut_22.TabIndex = 158
        Me.lblOut_22.Text = " Mu.Ed"
        Me.lblOut_22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut_24
        '
        Me.lblOut_24.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_24.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_24.Location = New System.Drawing.Point(204, 137)
        Me.lblOut_24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOut_24.Name = "lblOut_24"
        Me.lblOut_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_24.Size = New System.Drawing.Size(67, 20)
        Me.lblOut_24.TabIndex = 156
        Me.lblOut_24.Text = " Mv.Ed"
        Me.lblOut_24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut_25
        '
        Me.lblOut_25.AutoSize = True
        Me.lblOut_25.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_25.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_25.Location = New System.Drawing.Point(252, 137)
        Me.lblOut_25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOut_25.Name = "lblOut_25"
        Me.lblOut_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_25.Size = New System.Drawing.Size(0, 17)
        Me.lblOut_25.TabIndex = 155
        '
        'cmdViewCalcs
        '
        Me.cmdViewCalcs.Enabled = False
        Me.cmdViewCalcs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewCalcs.Location = New System.Drawing.Point(14, 282)
        Me.cmdViewCalcs.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdViewCalcs.Name = "cmdViewCalcs"
        Me.cmdViewCalcs.Size = New System.Drawing.Size(316, 48)
        Me.cmdViewCalcs.TabIndex = 121
        Me.cmdViewCalcs.Text = "View calculation details"
        Me.cmdViewCalcs.UseVisualStyleBackColor = True
        '
        'lblOut_26
        '
        Me.lblOut_26.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_26.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_26.Location = New System.Drawing.Point(277, 137)
        Me.lblOut_26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOut_26.Name = "lblOut_26"
        Me.lblOut_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_26.Size = New System.Drawing.Size(44, 20)
        Me.lblOut_26.TabIndex = 154
        Me.lblOut_26.Text = " "
        '
        'lblChapter_H_2
        '
        Me.lblChapter_H_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblChapter_H_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChapter_H_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChapter_H_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblChapter_H_2.Location = New System.Drawing.Point(8, 139)
        Me.lblChapter_H_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChapter_H_2.Name = "lblChapter_H_2"
        Me.lblChapter_H_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChapter_H_2.Size = New System.Drawing.Size(45, 20)
        Me.lblChapter_H_2.TabIndex = 153
        '
        'lblOut_32
        '
        Me.lblOut_32.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_32.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_32.Location = New System.Drawing.Point(76, 247)
        Me.lblOut_32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOut_32.Name = "lblOut_32"
        Me.lblOut_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_32.Size = New System.Drawing.Size(44, 20)
        Me.lblOut_32.TabIndex = 150
        Me.lblOut_32.Text = " "
        Me.lblOut_32.Visible = False
        '
        'lblOut_33
        '
        Me.lblOut_33.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_33.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_33.Location = New System.Drawing.Point(124, 247)
        Me.lblOut_33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOut_33.Name = "lblOut_33"
        Me.lblOut_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_33.Size = New System.Drawing.Size(13, 20)
        Me.lblOut_33.TabIndex = 149
        Me.lblOut_33.Text = "+"
        Me.lblOut_33.Visible = False
        '
        'lblOut_34
        '
        Me.lblOut_34.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_34.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_34.Location = New System.Drawing.Point(141, 247)
        Me.lblOut_34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOut_34.Name = "lblOut_34"
        Me.lblOut_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_34.Size = New System.Drawing.Size(44, 20)
        Me.lblOut_34.TabIndex = 148
        Me.lblOut_34.Text = " "
        Me.lblOut_34.Visible = False
        '
        'lblOut_35
        '
        Me.lblOut_35.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_35.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_35.Location = New System.Drawing.Point(189, 247)
        Me.lblOut_35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOut_35.Name = "lblOut_35"
        Me.lblOut_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_35.Size = New System.Drawing.Size(13, 20)
        Me.lblOut_35.TabIndex = 147
        Me.lblOut_35.Text = "+"
        Me.lblOut_35.Visible = False
        '
        'lblOut_36
        '
        Me.lblOut_36.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_36.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_36.Location = New System.Drawing.Point(209, 247)
        Me.lblOut_36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOut_36.Name = "lblOut_36"
        Me.lblOut_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_36.Size = New System.Drawing.Size(44, 20)
        Me.lblOut_36.TabIndex = 146
        Me.lblOut_36.Text = " "
        Me.lblOut_36.Visible = False
        '
        'lblOut_37
        '
        Me.lblOut_37.AutoSize = True
        Me.lblOut_37.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_37.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_37.Location = New System.Drawing.Point(257, 247)
        Me.lblOut_37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOut_37.Name = "lblOut_37"
        Me.lblOut_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_37.Size = New System.Drawing.Size(23, 17)
        Me.lblOut_37.TabIndex = 145
        Me.lblOut_37.Text = "| ="
        Me.lblOut_37.Visible = False
        '
        'lblOut_38
        '
        Me.lblOut_38.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_38.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_38.Location = New System.Drawing.Point(277, 247)
        Me.lblOut_38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOut_38.Name = "lblOut_38"
        Me.lblOut_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_38.Size = New System.Drawing.Size(44, 20)
        Me.lblOut_38.TabIndex = 144
        Me.lblOut_38.Text = " "
        Me.lblOut_38.Visible = False
        '
        'lblChapter_H_3
        '
        Me.lblChapter_H_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblChapter_H_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChapter_H_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChapter_H_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblChapter_H_3.Location = New System.Drawing.Point(8, 248)
        Me.lblChapter_H_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChapter_H_3.Name = "lblChapter_H_3"
        Me.lblChapter_H_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChapter_H_3.Size = New System.Drawing.Size(63, 20)
        Me.lblChapter_H_3.TabIndex = 143
        Me.lblChapter_H_3.Text = "Point 3  |"
        Me.lblChapter_H_3.Visible = False
        '
        'lblPassFail_12
        '
        Me.lblPassFail_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPassFail_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPassFail_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_12.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_12.Location = New System.Drawing.Point(331, 137)
        Me.lblPassFail_12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPassFail_12.Name = "lblPassFail_12"
        Me.lblPassFail_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_12.Size = New System.Drawing.Size(17, 16)
        Me.lblPassFail_12.TabIndex = 142
        Me.lblPassFail_12.Text = " "
        Me.lblPassFail_12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPassFail_12.Visible = False
        '
        'lblPassFail_13
        '
        Me.lblPassFail_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPassFail_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPassFail_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_13.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_13.Location = New System.Drawing.Point(331, 247)
        Me.lblPassFail_13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPassFail_13.Name = "lblPassFail_13"
        Me.lblPassFail_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_13.Size = New System.Drawing.Size(17, 16)
        Me.lblPassFail_13.TabIndex = 141
        Me.lblPassFail_13.Text = " "
        Me.lblPassFail_13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPassFail_13.Visible = False
        '
        'lblShear2
        '
        Me.lblShear2.BackColor = System.Drawing.SystemColors.Control
        Me.lblShear2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShear2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShear2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblShear2.Location = New System.Drawing.Point(11, 74)
        Me.lblShear2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblShear2.Name = "lblShear2"
        Me.lblShear2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShear2.Size = New System.Drawing.Size(159, 21)
        Me.lblShear2.TabIndex = 124
        Me.lblShear2.Text = "V.Ed.z / Vc.Rd .z="
        '
        'lblResults_FvZ
        '
        Me.lblResults_FvZ.BackColor = System.Drawing.SystemColors.Control
        Me.lblResults_FvZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResults_FvZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults_FvZ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblResults_FvZ.Location = New System.Drawing.Point(209, 74)
        Me.lblResults_FvZ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblResults_FvZ.Name = "lblResults_FvZ"
        Me.lblResults_FvZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResults_FvZ.Size = New System.Drawing.Size(57, 21)
        Me.lblResults_FvZ.TabIndex = 123
        Me.lblResults_FvZ.Text = "0"
        '
        'lblPassFail_FvZ
        '
        Me.lblPassFail_FvZ.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPassFail_FvZ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPassFail_FvZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_FvZ.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_FvZ.Location = New System.Drawing.Point(331, 76)
        Me.lblPassFail_FvZ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPassFail_FvZ.Name = "lblPassFail_FvZ"
        Me.lblPassFail_FvZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_FvZ.Size = New System.Drawing.Size(17, 16)
        Me.lblPassFail_FvZ.TabIndex = 122
        Me.lblPassFail_FvZ.Text = " "
        Me.lblPassFail_FvZ.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblGeneral_12
        '
        Me.lblGeneral_12.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_12.Location = New System.Drawing.Point(11, 27)
        Me.lblGeneral_12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeneral_12.Name = "lblGeneral_12"
        Me.lblGeneral_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_12.Size = New System.Drawing.Size(336, 18)
        Me.lblGeneral_12.TabIndex = 98
        Me.lblGeneral_12.Text = "6.2.6 Shear"
        '
        'lblShear1
        '
        Me.lblShear1.BackColor = System.Drawing.SystemColors.Control
        Me.lblShear1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShear1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShear1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblShear1.Location = New System.Drawing.Point(11, 49)
        Me.lblShear1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblShear1.Name = "lblShear1"
        Me.lblShear1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShear1.Size = New System.Drawing.Size(159, 21)
        Me.lblShear1.TabIndex = 97
        Me.lblShear1.Text = "V.Ed.y / Vc.Rd .y="
        '
        'lblResults_FvY
        '
        Me.lblResults_FvY.BackColor = System.Drawing.SystemColors.Control
        Me.lblResults_FvY.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResults_FvY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults_FvY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblResults_FvY.Location = New System.Drawing.Point(209, 49)
        Me.lblResults_FvY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblResults_FvY.Name = "lblResults_FvY"
        Me.lblResults_FvY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResults_FvY.Size = New System.Drawing.Size(57, 21)
        Me.lblResults_FvY.TabIndex = 96
        Me.lblResults_FvY.Tag = "."
        Me.lblResults_FvY.Text = "0"
        '
        'lbl62_Resistance
        '
        Me.lbl62_Resistance.AccessibleDescription = "l"
        Me.lbl62_Resistance.BackColor = System.Drawing.SystemColors.Control
        Me.lbl62_Resistance.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl62_Resistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl62_Resistance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl62_Resistance.Location = New System.Drawing.Point(8, 112)
        Me.lbl62_Resistance.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl62_Resistance.Name = "lbl62_Resistance"
        Me.lbl62_Resistance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl62_Resistance.Size = New System.Drawing.Size(340, 22)
        Me.lbl62_Resistance.TabIndex = 95
        Me.lbl62_Resistance.Text = "6.2 Resistance of cross-sections"
        '
        'lbl62_N
        '
        Me.lbl62_N.BackColor = System.Drawing.SystemColors.Control
        Me.lbl62_N.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl62_N.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl62_N.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl62_N.Location = New System.Drawing.Point(75, 189)
        Me.lbl62_N.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl62_N.Name = "lbl62_N"
        Me.lbl62_N.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl62_N.Size = New System.Drawing.Size(44, 20)
        Me.lbl62_N.TabIndex = 92
        Me.lbl62_N.Text = " "
        Me.lbl62_N.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut_13
        '
        Me.lblOut_13.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_13.Location = New System.Drawing.Point(123, 189)
        Me.lblOut_13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOut_13.Name = "lblOut_13"
        Me.lblOut_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_13.Size = New System.Drawing.Size(13, 20)
        Me.lblOut_13.TabIndex = 91
        Me.lblOut_13.Text = "+"
        Me.lblOut_13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl62_Muu
        '
        Me.lbl62_Muu.BackColor = System.Drawing.SystemColors.Control
        Me.lbl62_Muu.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl62_Muu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl62_Muu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl62_Muu.Location = New System.Drawing.Point(140, 189)
        Me.lbl62_Muu.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl62_Muu.Name = "lbl62_Muu"
        Me.lbl62_Muu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl62_Muu.Size = New System.Drawing.Size(44, 20)
        Me.lbl62_Muu.TabIndex = 90
        Me.lbl62_Muu.Text = " "
        Me.lbl62_Muu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut_15
        '
        Me.lblOut_15.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_15.Location = New System.Drawing.Point(188, 189)
        Me.lblOut_15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOut_15.Name = "lblOut_15"
        Me.lblOut_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_15.Size = New System.Drawing.Size(13, 20)
        Me.lblOut_15.TabIndex = 89
        Me.lblOut_15.Text = "+"
        Me.lblOut_15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl62_Mvv
        '
        Me.lbl62_Mvv.BackColor = System.Drawing.SystemColors.Control
        Me.lbl62_Mvv.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl62_Mvv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl62_Mvv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl62_Mvv.Location = New System.Drawing.Point(208, 189)
        Me.lbl62_Mvv.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl62_Mvv.Name = "lbl62_Mvv"
        Me.lbl62_Mvv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl62_Mvv.Size = New System.Drawing.Size(44, 20)
        Me.lbl62_Mvv.TabIndex = 88
        Me.lbl62_Mvv.Text = " "
        Me.lbl62_Mvv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut_17
        '
        Me.lblOut_17.AutoSize = True
        Me.lblOut_17.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_17.Location = New System.Drawing.Point(257, 189)
        Me.lblOut_17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOut_17.Name = "lblOut_17"
        Me.lblOut_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_17.Size = New System.Drawing.Size(20, 17)
        Me.lblOut_17.TabIndex = 87
        Me.lblOut_17.Text = " ="
        Me.lblOut_17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl62_sum
        '
        Me.lbl62_sum.BackColor = System.Drawing.SystemColors.Control
        Me.lbl62_sum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl62_sum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl62_sum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl62_sum.Location = New System.Drawing.Point(276, 189)
        Me.lbl62_sum.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl62_sum.Name = "lbl62_sum"
        Me.lbl62_sum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl62_sum.Size = New System.Drawing.Size(44, 20)
        Me.lbl62_sum.TabIndex = 86
        Me.lbl62_sum.Text = " "
        Me.lbl62_sum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_6_2
        '
        Me.lbl_6_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_6_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_6_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_6_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_6_2.Location = New System.Drawing.Point(7, 189)
        Me.lbl_6_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_6_2.Name = "lbl_6_2"
        Me.lbl_6_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_6_2.Size = New System.Drawing.Size(63, 20)
        Me.lbl_6_2.TabIndex = 78
        Me.lbl_6_2.Text = "6.2.1 (7)"
        Me.lbl_6_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPassFail_62
        '
        Me.lblPassFail_62.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPassFail_62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPassFail_62.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_62.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_62.Location = New System.Drawing.Point(330, 191)
        Me.lblPassFail_62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPassFail_62.Name = "lblPassFail_62"
        Me.lblPassFail_62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_62.Size = New System.Drawing.Size(17, 16)
        Me.lblPassFail_62.TabIndex = 59
        Me.lblPassFail_62.Text = " "
        Me.lblPassFail_62.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPassFail_FvY
        '
        Me.lblPassFail_FvY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPassFail_FvY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPassFail_FvY.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_FvY.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_FvY.Location = New System.Drawing.Point(331, 49)
        Me.lblPassFail_FvY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPassFail_FvY.Name = "lblPassFail_FvY"
        Me.lblPassFail_FvY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_FvY.Size = New System.Drawing.Size(17, 16)
        Me.lblPassFail_FvY.TabIndex = 55
        Me.lblPassFail_FvY.Text = " "
        Me.lblPassFail_FvY.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(964, 606)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 17)
        Me.Label2.TabIndex = 161
        Me.Label2.Text = "Notifications"
        Me.Label2.Visible = False
        '
        'txtMessages
        '
        Me.txtMessages.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMessages.Location = New System.Drawing.Point(956, 627)
        Me.txtMessages.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMessages.Multiline = True
        Me.txtMessages.Name = "txtMessages"
        Me.txtMessages.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessages.Size = New System.Drawing.Size(345, 78)
        Me.txtMessages.TabIndex = 142
        Me.txtMessages.Visible = False
        '
        'frmAngleMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1370, 557)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtMessages)
        Me.Controls.Add(Me.txtTorsion)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtL_LTB)
        Me.Controls.Add(Me.lblTorsion)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.cmdHelpMoments)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lblGeneral_1)
        Me.Controls.Add(Me.lblGeneral_0)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmAngleMain"
        Me.Text = "FormAngle"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.pnlAnnexBB.ResumeLayout(False)
        Me.pnlAnnexBB.PerformLayout()
        CType(Me.picSection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.fraTensionLoad.ResumeLayout(False)
        Me.fraTensionLoad.PerformLayout()
        Me.pnlBolted.ResumeLayout(False)
        Me.pnlBolted.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
