' Event handlers for the torsion form's buttons and grids. They delete and save checking-point
' rows, pick a beam load case and enable the alpha input to match, and open helper forms. They
' also start the 2D analysis and its code check, pass text changes to InputTextChanged with a
' field index, and toggle three grids between a normal and an enlarged layout. The code check
' button is enabled only after Run2D has been called, and three Boolean fields keep each grid's
' enlarged state between clicks.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Public Class frmTorsion
    Inherits System.Windows.Forms.Form

    Private Sub btnDGVdelete_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' delete multiple rows of checkningpoints in DGV
        Dim row As DataGridViewRow
        For Each row In dgvFlexPoints.SelectedRows
            ' An exception from Remove, such as for the uncommitted new row, is caught and
            ' ignored, so the loop still tries the other selected rows.
            Try
                dgvFlexPoints.Rows.Remove(row)
            Catch TryError As Exception
                ' do nothing
            End Try
        Next
    End Sub

    Private Sub btnDGVsave_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Save CheckingPoints datagrid values
        Call SaveCheckPointsCollection()
    End Sub

    Private Sub lsvLoadCases_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Index 0 or less returns early, so the first list item never changes mLoadCase; picking
        ' item 4 sets mLoadCase to 4, shows image 4 and labels it "Case 4".
        If lsvLoadCases.FocusedItem.Index <= 0 Then Exit Sub

        'Select beam case. Default is beam loading 1
        mLoadCase = lsvLoadCases.FocusedItem.Index
        picLoadcase.Image = imgListLoadCases.Images(lsvLoadCases.FocusedItem.Index)
        lblLoadCase.Visible = False
        lblSelectedCase.Text = "Case " & mLoadCase
        ' Cases 3 and 5 make alpha editable and cases 1 and 7 force it to 1 and lock it. Every
        ' other case locks it but leaves its text as it was.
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
    End Sub

    Private Sub cmdUserSection_Click(eventSender As Object, eventArgs As EventArgs)
        ' CallingObject is set before Show, and the CHS and RHS shape options are disabled. Units
        ' are "in" only when mLoadUnits is "US" and "mm" for any other value.
        My.Forms.frmUserSection.CallingObject = Me
        My.Forms.frmUserSection.Show()
        My.Forms.frmUserSection.optShape_CHS.Enabled = False
        My.Forms.frmUserSection.optShape_RHS.Enabled = False
        If mLoadUnits = "US" Then
            My.Forms.frmUserSection.CodeCheckUnits = "in"
        Else
            My.Forms.frmUserSection.CodeCheckUnits = "mm"
        End If
    End Sub

    Private Sub cmdRun2Danalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Run2D is called with mUseCheckPointsTable False, and the code check button is enabled
        ' only after that call.
        mUseCheckPointsTable = False
        Call Run2D()
        cmdAnalyse2D.Enabled = True
    End Sub

    Private Sub cmdAnalyse2D_Click(sender As Object, e As EventArgs)
        Call Run2DAnalysisCheck()
    End Sub

    Private Sub btnHelp2D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim helpText As String
        helpText = "Press the 'Run 2D analysis' button to see the analysis form." & vbCrLf
        helpText = helpText & "Enter the beam loading and when done press the 'Code check results' button. This will then display the output." & vbCrLf
        helpText = helpText & "It is not necessary to close the 2D analysis form before pressing the 'Code check the analysis' button."
        MsgBox(helpText, MsgBoxStyle.Information, "Help on 2D")
    End Sub
    Private Sub dgvTop10_SortCompare(sender As Object, e As DataGridViewSortCompareEventArgs)
        ' Both cells are converted with CSng, so "10" sorts after "9" rather than before it as
        ' text would; Handled replaces the grid's default comparison.
        e.SortResult = CSng(e.CellValue1).CompareTo(CSng(e.CellValue2))
        e.Handled = True
    End Sub
    Private Sub dgvResults_SortCompare(sender As Object, e As DataGridViewSortCompareEventArgs)
        e.SortResult = CSng(e.CellValue1).CompareTo(CSng(e.CellValue2))
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Each flag holds whether its grid is enlarged; they start False, so the first click on a grid
    ''' enlarges it.
    ''' </summary>
    Dim hh As Boolean
    Dim hi As Boolean
    Dim hj As Boolean

    Private Sub dgvTop10_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
        ' First click: Top 0, Height 261; second click: Top 82, Height 179. Both layouts end at
        ' 261, so the bottom edge stays put.
        hh = Not hh

        With dgvTop10
            .BringToFront()
            If hh = True Then
                .Top = 0
                .Height = 261
            Else
                .Top = 82
                .Height = 179
            End If
        End With

    End Sub

    Private Sub dgvFlexPoints_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
        ' Enlarged it spans 0 to 260; normal it spans 60 to 221, so both edges move.
        hi = Not hi

        With dgvFlexPoints
            .BringToFront()
            If hi = True Then
                .Top = 0
                .Height = 260
            Else
                .Top = 60
                .Height = 161
            End If
        End With

    End Sub

    Private Sub dgvResults_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
        ' Enlarged (36 + 586) and normal (416 + 206) both end at 622, so only the top edge moves.
        hj = Not hj

        With dgvResults
            .BringToFront()
            If hj = True Then
                .Top = 36
                .Height = 586
            Else
                .Top = 416
                .Height = 206
            End If
        End With

    End Sub

    Private Sub cmdBetaFactors_Click(sender As Object, e As EventArgs)
        ' This form takes the calling form's icon and opens modally; the other helper forms open
        ' with Show and do not block.
        My.Forms.frmCm_EC3_2005.Icon = Icon
        My.Forms.frmCm_EC3_2005.ShowDialog()
    End Sub
    Private Sub cmdSN003_Click(sender As Object, e As EventArgs)
        My.Forms.frmC1C2.Show()
    End Sub
    Private Sub txtLb_LTB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The number tells InputTextChanged which input changed: 3 here, then 0, 5 and 7 below.
        Call InputTextChanged(3)
    End Sub
    Private Sub txtInput_11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call InputTextChanged(0)
    End Sub
    Private Sub txtInput_12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call InputTextChanged(5)
    End Sub
    Private Sub txtInput_Cmz_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call InputTextChanged(7)
    End Sub
    Private Sub btnViewCalcDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call DisplayCalcDetails()
    End Sub
    Private Sub cmdHelpB3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Forms.frmTableB3_Cmz.Show()
    End Sub

    Private Sub cmdHelpChannels_Click(sender As Object, e As EventArgs)
        My.Forms.frmHelpChannels.Show()
    End Sub
End Class
