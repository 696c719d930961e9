' Connects the joint design form's text boxes, check boxes, menus and buttons to shared helpers in
' General1 and to the form's own recalculation, printing and file routines. Each numbered input
' box follows the same four-handler pattern. Focus entry, focus exit and key presses are passed to
' General1, while a text change calls txtIn_TextChanged with the box's numeric suffix, so one
' routine serves every box. The reinforcement boxes work the same way through
' txtReinforcement_Changed. Check boxes copy their state into form-level flags and then call
' Recalculate_All, and both print menus are gated on mIsPrintAllowed, which this file only reads.
Option Strict Off
Option Explicit On

Partial Public Class BSEN_19931_8_joints
	Inherits System.Windows.Forms.Form
	
	'BS EN 1993-1-8 2005
	
	'**************************************************************
	' This Form module is for the T and Y joint design:
	' Welded square and rectangular hollow sections
	' Welded circular hollow sections
	'*******************************************************************
	
	
	' *****************************************************************************
	' ****************** Declare form controls ************************************
	' *****************************************************************************
	
	
	
	
	
	
	' **************************************************
	' end of form control declarations
	' *************************************************
	
	Private Sub txtIn_15_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_15.KeyPress
		' The same eventArgs object is passed on, so any change General1.KeyPress_TAB makes to it,
		' such as setting Handled, decides whether the text box receives the key at all.
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_15_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_15.TextChanged
		' txtIn_TextChanged receives only this number and not the control, so the literal must
		' match the control's suffix. For example, editing txtIn_15 calls txtIn_TextChanged(15),
		' and a copied block with an unchanged number would route edits to the wrong field.
		txtIn_TextChanged(15)
	End Sub
	
	''' <summary>
	''' The Enter and Leave handlers take no parameters, which VB's relaxed delegate conversion
	''' permits with Handles. Each passes its own box, so the General1 helpers know which control
	''' gained or lost focus.
	''' </summary>
	Private Sub txtIn_16_Enter() Handles txtIn_16.Enter
		General1.Got_focus_txt(txtIn_16)
	End Sub
	
	Private Sub txtIn_16_Leave() Handles txtIn_16.Leave
		General1.Lost_focus_txt(txtIn_16)
	End Sub
	
	''' <summary>
	''' Every box's KeyPress handler goes through the same helper, so keyboard behaviour is
	''' identical across all input boxes and can only be changed in one place.
	''' </summary>
	Private Sub txtIn_16_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_16.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_16_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_16.TextChanged
		txtIn_TextChanged(16)
	End Sub
	
	Private Sub txtIn_17_Enter() Handles txtIn_17.Enter
		General1.Got_focus_txt(txtIn_17)
	End Sub
	
	Private Sub txtIn_17_Leave() Handles txtIn_17.Leave
		General1.Lost_focus_txt(txtIn_17)
	End Sub
	
	Private Sub txtIn_17_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_17.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_17_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_17.TextChanged
		txtIn_TextChanged(17)
	End Sub
	
	Private Sub txtIn_18_Enter() Handles txtIn_18.Enter
		General1.Got_focus_txt(txtIn_18)
	End Sub
	
	Private Sub txtIn_18_Leave() Handles txtIn_18.Leave
		General1.Lost_focus_txt(txtIn_18)
	End Sub
	
	Private Sub txtIn_18_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_18.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_18_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_18.TextChanged
		txtIn_TextChanged(18)
	End Sub
	
	Private Sub txtIn_21_Enter() Handles txtIn_21.Enter
		General1.Got_focus_txt(txtIn_21)
	End Sub
	
	Private Sub txtIn_21_Leave() Handles txtIn_21.Leave
		General1.Lost_focus_txt(txtIn_21)
	End Sub
	
	Private Sub txtIn_21_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_21.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_21_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_21.TextChanged
		' The 21 to 28 group repeats the same four handlers. When adding a box, all four Handles
		' clauses must name the new control, or those events go unhandled for it.
		txtIn_TextChanged(21)
	End Sub
	
	Private Sub txtIn_22_Enter() Handles txtIn_22.Enter
		General1.Got_focus_txt(txtIn_22)
	End Sub
	
	Private Sub txtIn_22_Leave() Handles txtIn_22.Leave
		General1.Lost_focus_txt(txtIn_22)
	End Sub
	
	Private Sub txtIn_22_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_22.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_22_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_22.TextChanged
		txtIn_TextChanged(22)
	End Sub
	
	Private Sub txtIn_23_Enter() Handles txtIn_23.Enter
		General1.Got_focus_txt(txtIn_23)
	End Sub
	
	Private Sub txtIn_23_Leave() Handles txtIn_23.Leave
		General1.Lost_focus_txt(txtIn_23)
	End Sub
	
	Private Sub txtIn_23_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_23.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_23_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_23.TextChanged
		txtIn_TextChanged(23)
	End Sub
	
	Private Sub txtIn_24_Enter() Handles txtIn_24.Enter
		General1.Got_focus_txt(txtIn_24)
	End Sub
	
	Private Sub txtIn_24_Leave() Handles txtIn_24.Leave
		General1.Lost_focus_txt(txtIn_24)
	End Sub
	
	Private Sub txtIn_24_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_24.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_24_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_24.TextChanged
		txtIn_TextChanged(24)
	End Sub
	
	Private Sub txtIn_25_Enter() Handles txtIn_25.Enter
		General1.Got_focus_txt(txtIn_25)
	End Sub
	
	Private Sub txtIn_25_Leave() Handles txtIn_25.Leave
		General1.Lost_focus_txt(txtIn_25)
	End Sub
	
	Private Sub txtIn_25_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_25.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_25_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_25.TextChanged
		txtIn_TextChanged(25)
	End Sub
	
	Private Sub txtIn_26_Enter() Handles txtIn_26.Enter
		General1.Got_focus_txt(txtIn_26)
	End Sub
	
	Private Sub txtIn_26_Leave() Handles txtIn_26.Leave
		General1.Lost_focus_txt(txtIn_26)
	End Sub
	
	Private Sub txtIn_26_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_26.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_26_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_26.TextChanged
		txtIn_TextChanged(26)
	End Sub
	
	Private Sub txtIn_27_Enter() Handles txtIn_27.Enter
		General1.Got_focus_txt(txtIn_27)
	End Sub
	
	Private Sub txtIn_27_Leave() Handles txtIn_27.Leave
		General1.Lost_focus_txt(txtIn_27)
	End Sub
	
	Private Sub txtIn_27_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_27.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_27_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_27.TextChanged
		txtIn_TextChanged(27)
	End Sub
	
	Private Sub txtIn_28_Enter() Handles txtIn_28.Enter
		General1.Got_focus_txt(txtIn_28)
	End Sub
	
	Private Sub txtIn_28_Leave() Handles txtIn_28.Leave
		General1.Lost_focus_txt(txtIn_28)
	End Sub
	
	Private Sub txtIn_28_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_28.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_28_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_28.TextChanged
		txtIn_TextChanged(28)
	End Sub
	
	Private Sub txtIn_31_Enter() Handles txtIn_31.Enter
		General1.Got_focus_txt(txtIn_31)
	End Sub
	
	Private Sub txtIn_31_Leave() Handles txtIn_31.Leave
		General1.Lost_focus_txt(txtIn_31)
	End Sub
	
	Private Sub txtIn_31_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_31.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_31_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_31.TextChanged
		' The 31 to 38 group repeats the pattern again. A mistyped literal here is not a compile
		' error; it quietly sends the edit to another field's index.
		txtIn_TextChanged(31)
	End Sub
	
	Private Sub txtIn_32_Enter() Handles txtIn_32.Enter
		General1.Got_focus_txt(txtIn_32)
	End Sub
	
	Private Sub txtIn_32_Leave() Handles txtIn_32.Leave
		General1.Lost_focus_txt(txtIn_32)
	End Sub
	
	Private Sub txtIn_32_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_32.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_32_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_32.TextChanged
		txtIn_TextChanged(32)
	End Sub
	
	Private Sub txtIn_33_Enter() Handles txtIn_33.Enter
		General1.Got_focus_txt(txtIn_33)
	End Sub
	
	Private Sub txtIn_33_Leave() Handles txtIn_33.Leave
		General1.Lost_focus_txt(txtIn_33)
	End Sub
	
	Private Sub txtIn_33_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_33.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_33_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_33.TextChanged
		txtIn_TextChanged(33)
	End Sub
	
	Private Sub txtIn_34_Enter() Handles txtIn_34.Enter
		General1.Got_focus_txt(txtIn_34)
	End Sub
	
	Private Sub txtIn_34_Leave() Handles txtIn_34.Leave
		General1.Lost_focus_txt(txtIn_34)
	End Sub
	
	Private Sub txtIn_34_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_34.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_34_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_34.TextChanged
		txtIn_TextChanged(34)
	End Sub
	
	Private Sub txtIn_35_Enter() Handles txtIn_35.Enter
		General1.Got_focus_txt(txtIn_35)
	End Sub
	
	Private Sub txtIn_35_Leave() Handles txtIn_35.Leave
		General1.Lost_focus_txt(txtIn_35)
	End Sub
	
	Private Sub txtIn_35_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_35.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_35_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_35.TextChanged
		txtIn_TextChanged(35)
	End Sub
	
	Private Sub txtIn_36_Enter() Handles txtIn_36.Enter
		General1.Got_focus_txt(txtIn_36)
	End Sub
	
	Private Sub txtIn_36_Leave() Handles txtIn_36.Leave
		General1.Lost_focus_txt(txtIn_36)
	End Sub
	
	Private Sub txtIn_36_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_36.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_36_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_36.TextChanged
		txtIn_TextChanged(36)
	End Sub
	
	Private Sub txtIn_37_Enter() Handles txtIn_37.Enter
		General1.Got_focus_txt(txtIn_37)
	End Sub
	
	Private Sub txtIn_37_Leave() Handles txtIn_37.Leave
		General1.Lost_focus_txt(txtIn_37)
	End Sub
	
	Private Sub txtIn_37_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_37.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_37_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_37.TextChanged
		txtIn_TextChanged(37)
	End Sub
	
	Private Sub txtIn_38_Enter() Handles txtIn_38.Enter
		General1.Got_focus_txt(txtIn_38)
	End Sub
	
	Private Sub txtIn_38_Leave() Handles txtIn_38.Leave
		General1.Lost_focus_txt(txtIn_38)
	End Sub
	
	Private Sub txtIn_38_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_38.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtIn_38_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIn_38.TextChanged
		txtIn_TextChanged(38)
	End Sub
	
	'&&&&&&&&& reinforcement
	Private Sub txtReinforcement_0_Enter() Handles txtReinforcement_0.Enter
		' The reinforcement boxes reuse the same focus and key helpers as the txtIn boxes but
		' report edits through txtReinforcement_Changed, whose index numbering is separate from
		' txtIn_TextChanged's.
		General1.Got_focus_txt(txtReinforcement_0)
	End Sub
	
	Private Sub txtReinforcement_0_Leave() Handles txtReinforcement_0.Leave
		General1.Lost_focus_txt(txtReinforcement_0)
	End Sub
	
	Private Sub txtReinforcement_0_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtReinforcement_0.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtReinforcement_0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtReinforcement_0.TextChanged
		' Passes 0 for this box, and txtReinforcement_2 below passes 2. The shared change routine
		' tells the reinforcement fields apart only by this value.
		txtReinforcement_Changed(0)
	End Sub
	
	'&&&&&&&&& end of reinforcement
	
	Private Sub mnuRecentfiles_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRecentfiles.Click
		
	End Sub
	
	Private Sub ChkTYchChordShear_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkTYchChordShear.CheckedChanged
		' The flag is set before Recalculate_All, so any use of it during that recalculation sees
		' the new state rather than the previous one.
		If ChkTYchChordShear.Checked Then
			mApplyTYChordshear = True
		Else
			mApplyTYChordshear = False
		End If
		' CheckedChanged also fires when code sets Checked, for example while restoring saved
		' data, so such assignments trigger a full recalculation as well.
		Recalculate_All()
	End Sub
	
	Private Sub txtReinforcement_2_Enter() Handles txtReinforcement_2.Enter
		General1.Got_focus_txt(txtReinforcement_2)
	End Sub
	
	Private Sub txtReinforcement_2_Leave() Handles txtReinforcement_2.Leave
		General1.Lost_focus_txt(txtReinforcement_2)
	End Sub
	
	Private Sub txtReinforcement_2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtReinforcement_2.KeyPress
		General1.KeyPress_TAB(eventArgs)
	End Sub
	
	Private Sub txtReinforcement_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtReinforcement_2.TextChanged
		' Index 2 matches this control's suffix, and txtReinforcement_Changed receives only this
		' number.
		txtReinforcement_Changed(2)
	End Sub
	
	
	' **************************************************************************************************
	' general form processing
	' **************************************************************************************************
	
	
	Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
		End
	End Sub
	
	Private Sub mnuPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrint.Click
		' When mIsPrintAllowed is False, PrintOutput is never called and the user only sees the
		' message box, so nothing partial is sent out.
		If mIsPrintAllowed = True Then
			' The print menu passes False and the preview menu passes True to the same PrintOutput
			' routine, so that argument alone selects between the two.
			PrintOutput(False)
		Else
			Dim Message As String = "Cannot print. Insufficient data. Have you any input errors?"
			MsgBox(Message, MsgBoxStyle.Critical, "Printing error")
		End If
	End Sub
	
	Private Sub mnuPrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintPreview.Click
		' Uses the same gate and message as mnuPrint_Click, so a change to the printing condition
		' should be made in both handlers.
		If mIsPrintAllowed = True Then
			PrintOutput(True)
		Else
			Dim Message As String = "Cannot print. Insufficient data. Have you any input errors?"
			MsgBox(Message, MsgBoxStyle.Critical, "Printing error")
		End If
	End Sub
	
	Private Sub chkOverlapWeld_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOverlapWeld.CheckedChanged
		' mOverlapIsWelded mirrors the check box before the recalculation runs, so the results
		' reflect the chosen weld assumption.
		If chkOverlapWeld.Checked Then
			mOverlapIsWelded = True
		Else
			mOverlapIsWelded = False 'for comp only
		End If
		Recalculate_All()
	End Sub
	
	
	
	Private Sub cmdViewCalcDetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewCalcDetails.Click
		' A new frmCodeData instance is created on each click, so several detail windows can be
		' open at once. Each holds mCalcDetails as it was when its button was pressed, and later
		' recalculations do not update windows that are already open.
		Dim f As New frmCodeData
		' Width is set before Show, so the window opens at 700 pixels wide instead of resizing
		' after it appears.
		f.Width = 700
		f.Show()
		f.txtData.Text = mCalcDetails
	End Sub
	
	
	Private Sub mnuOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOpen.Click
		With dlgOpen
			.Title = "Open existing joint data file"
			' No extension filter is applied, so any file the user picks is passed to OpenFile.
			.Filter = "All files (*.*)|*.*"
			If .ShowDialog() = Windows.Forms.DialogResult.OK Then
				OpenFile(.FileName)
				' mFileOpened is assigned only after OpenFile returns normally. If OpenFile raises
				' an exception, the previously stored name stays in place.
				mFileOpened = .FileName
			End If
		End With
	End Sub
	
	Private Sub mnuSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSave.Click
		' No Filter is set here, so dlgSave uses whatever filter it already has. After a
		' successful save, the chosen path is added to m_MruList.
		With dlgSave
			.Title = "Save joint data"
			If .ShowDialog() = Windows.Forms.DialogResult.OK Then
				SaveDataFile(.FileName)
				m_MruList.Add(.FileName)
			End If
		End With
	End Sub
	
	Private Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
		' Passes this form together with the form-level name, version, date, message and user
		' strings, which General1.DisplayAboutForm receives as arguments.
		General1.DisplayAboutForm(Me, mAppName, mVersion, mVersionDate, mAppAboutMessage, mRegisteredUser)
	End Sub
	
	Private Sub cmdHelpChordStress_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelpChordStress.Click
		Dim t As String = ""
		' The help text is joined with explicit vbCrLf pairs, because a multiline TextBox only
		' starts a new line on a carriage return plus line feed.
		t = vbCrLf & "The chord stress ratio factor n0 ≡ 9.4.1(4), (9.7) determines the stress" & vbCrLf
		t = t & "in the chord on the connected surface." & vbCrLf
		t = t & "A positive compression load (N0.Ed) puts the chord into compression." & vbCrLf
		t = t & "A positive moment (Mo.Ed) puts the top flange (the connected face) into compression." & vbCrLf
		t = t & "A negative moment (Mo.Ed) puts the top flange (the connected face) into tension." & vbCrLf & vbCrLf
		t = t & "Note that the code uses negative n0 as compression and this is reflected in the reported value of n0 in the output." & vbCrLf
		' Uses the VB default instance of frmCodeData rather than a new one, so repeated clicks
		' reuse one window and overwrite its title and text. cmdViewCalcDetails_Click, by
		' contrast, creates a separate instance each time.
		frmCodeData.Show()
		frmCodeData.Text = "Help on chord stress ratio n factor"
		frmCodeData.txtData.Text = t
	End Sub
	
End Class
