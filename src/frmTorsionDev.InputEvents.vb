' Event handlers for the torsion design form. Each watched text box reports its edits to
' InputTextChanged with a fixed index. The check buttons pick a path by setting
' mUseCheckPointsTable before calling it: RunCheck for the table, or Run2D and then
' Run2DAnalysisCheck for the 2D analysis. The load-case list sets the case number, its picture and
' whether the alpha input may be edited. Three grids sort their values as numbers, and each grid
' switches between a normal and an enlarged layout on double-click, tracked by its own Boolean
' flag.
Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

#Region "Input Data Section."

    Private Sub txtSpan_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSpan.KeyPress
        Call General1.KeyPress_TAB(eventArgs)

    End Sub

    Private Sub txtSpan_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpan.TextChanged

        ' Each text box passes a fixed index to InputTextChanged: 0, 3, 4, 5 and 7 in this file.
        ' If two boxes shared an index, that routine could not tell them apart.
        InputTextChanged(4)

    End Sub
#End Region


#Region "Output Data Section"
    Private Sub btnRunCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunCheck.Click

        ' The flag is set before the call so that RunCheck runs in table mode, while the 2D
        ' handlers below set it back to False.
        mUseCheckPointsTable = True
        RunCheck()

    End Sub


    Private Sub btnDGVdelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDGVdelete.Click

        Dim iRow As DataGridViewRow

        ' If removing a row throws, as with the uncommitted new row, that row is skipped silently
        ' and the loop moves on to the remaining selected rows.
        For Each iRow In dgvFlexPoints.SelectedRows
            Try
                dgvFlexPoints.Rows.Remove(iRow)
            Catch ex As Exception
            End Try
        Next


    End Sub

    Private Sub btnDGVsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        SaveCheckPointsCollection()
    End Sub

#End Region

    Private Sub lsvLoadCases_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvLoadCases.SelectedIndexChanged

        ' The list index doubles as the case number and the image index, so index 0 is ignored.
        ' For example, choosing index 3 sets mLoadCase to 3, shows image 3, labels it "Case 3" and
        ' enables alpha.
        If lsvLoadCases.FocusedItem.Index > 0 Then

            mLoadCase = lsvLoadCases.FocusedItem.Index
            picLoadcase.Image = imgListLoadCases.Images(lsvLoadCases.FocusedItem.Index)
            lblLoadCase.Visible = False

            lblSelectedCase.Text = "Case " & mLoadCase

            ' Only cases 3 and 5 allow alpha to be edited. Cases 1 and 7 reset it to 1 and lock
            ' the box, and every other case locks the box but keeps whatever value it already
            ' held.
            Select Case mLoadCase

                Case 3, 5
                    lblAlphaL.Enabled = True
                    txtAlphaL.Enabled = True
                Case 1, 7
                    txtAlphaL.Text = 1
                    lblAlphaL.Enabled = False
                    txtAlphaL.Enabled = False
                Case Else
                    lblAlphaL.Enabled = False
                    txtAlphaL.Enabled = False
            End Select
        End If

    End Sub

#Region "2D Analysis Data Section."
    Private Sub cmdUserSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUserSection.Click

        frmUserSection.CallingObject = Me
        frmUserSection.Show()

        'Force the user section to be an I beam
        frmUserSection.optShape_CHS.Enabled = False
        frmUserSection.optShape_RHS.Enabled = False

        ' Only "US" selects inches, and any other unit setting falls back to millimetres.
        If mLoadUnits = "US" Then
            frmUserSection.CodeCheckUnits = "in"
        Else
            frmUserSection.CodeCheckUnits = "mm"
        End If

    End Sub

    Private Sub cmdRun2Danalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRun2Danalysis.Click

        mUseCheckPointsTable = False

        Call Run2D()

        ' The code-check button becomes available only after Run2D has run, and nothing here
        ' disables it again.
        cmdAnalyse2D.Enabled = True

    End Sub

    Private Sub cmdAnalyse2D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnalyse2D.Click

        mUseCheckPointsTable = False
        Call Run2DAnalysisCheck()

    End Sub

    Private Sub btnHelp2D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp2D.Click

        Dim StrMessage As String


        StrMessage = "Press the 'Run 2D analysis' button to see the analysis form." & vbNewLine
        StrMessage = StrMessage & "Enter the beam loading and when done press the 'Code check results' button. This will then display the output." & vbNewLine
        StrMessage = StrMessage & "It is not necessary to close the 2D analysis form before pressing the 'Code check the analysis' button."

        MsgBox(StrMessage, MsgBoxStyle.Information, "Help on 2D")

    End Sub


#End Region


    ''' <summary>
    ''' Cell values are compared as Single, so 9 sorts before 10 rather than after it as text would.
    ''' A cell that cannot convert raises a cast exception during the sort.
    ''' </summary>
    Private Sub dgvTop10_SortCompare(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles dgvTop10.SortCompare

        e.SortResult = CSng(e.CellValue1).CompareTo(CSng(e.CellValue2))
        e.Handled = True

    End Sub

    Private Sub dgvResults_SortCompare(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles dgvResults.SortCompare

        e.SortResult = CSng(e.CellValue1).CompareTo(CSng(e.CellValue2))
        e.Handled = True


    End Sub

    ''' <summary>
    ''' Starts False, so the first double-click enlarges the grid. Both layouts end at 261 pixels
    ''' (0+261 and 82+179), so the grid grows only upward.
    ''' </summary>
    Private hm As Boolean

    ''' <summary>
    ''' Despite its name, this handler runs on CellDoubleClick. BringToFront keeps the enlarged grid
    ''' above the controls it overlaps.
    ''' </summary>
    Private Sub dgvTop10_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTop10.CellDoubleClick

        hm = Not hm

        With dgvTop10

            .BringToFront()
            If hm Then
                .Top = 0
                .Height = 261
            Else
                .Top = 82
                .Height = 179
            End If
        End With

    End Sub
    ''' <summary>
    ''' Expanded, the grid's bottom edge is at 260; in the normal layout it is at 221 (60+161).
    ''' </summary>
    Private hn As Boolean
    Private Sub dgvFlexPoints_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFlexPoints.CellDoubleClick

        hn = Not hn

        With dgvFlexPoints

            .BringToFront()
            If hn Then
                .Top = 0
                .Height = 260
            Else
                .Top = 60
                .Height = 161
            End If
        End With
    End Sub
    Private ho As Boolean
    ''' <summary>
    ''' Both layouts end at 622 (36+586 and 416+206), so the results grid grows upward over the
    ''' controls above it.
    ''' </summary>
    Private Sub dgvResults_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvResults.CellDoubleClick

        ho = Not ho
        With dgvResults

            .BringToFront()
            If ho Then
                .Top = 36
                .Height = 586
            Else
                .Top = 416
                .Height = 206
            End If
        End With

    End Sub


    Private Sub cmdBetaFactors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBetaFactors.Click

        ' The dialog takes this form's icon before it opens. ShowDialog is modal, so this handler
        ' waits until the dialog is closed.
        frmCm_EC3_2005.Icon = Me.Icon
        frmCm_EC3_2005.ShowDialog()

    End Sub

    Private Sub cmdSN003_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSN003.Click

        frmC1C2.Show()

    End Sub

    Private Sub txtLb_LTB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLb_LTB.TextChanged

        InputTextChanged(3)

    End Sub

    Private Sub txtInput_11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_11.TextChanged

        InputTextChanged(0)

    End Sub

    Private Sub txtInput_12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_12.TextChanged

        InputTextChanged(5)

    End Sub

    Private Sub txtInput_Cmz_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_Cmz.TextChanged

        InputTextChanged(7)

    End Sub

    Private Sub btnViewCalcDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewCalcDetails.Click

        DisplayCalcDetails()
    End Sub

    Private Sub cmdHelpB3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelpB3.Click

        frmTableB3_Cmz.Show()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Clearing the text raises TextChanged, which calls InputTextChanged(3). Focus then moves
        ' to the box so a new length can be typed.
        txtLb_LTB.Text = ""
        txtLb_LTB.Focus()
    End Sub

    Private Sub cmdHelpChannels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelpChannels.Click
        frmHelpChannels.Show()
    End Sub
End Class
