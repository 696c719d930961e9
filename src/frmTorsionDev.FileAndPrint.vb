' Restores a saved torsion design from a line-based text file into the form, turns typed inputs
' into internal values using unit factors, shows warnings and error lists, and prints a one-page
' calculation sheet. FileRead reads a fixed sequence of lines, then sets the load case list, image
' and alpha L input from the restored case. InputTextChanged multiplies entries by factors chosen
' from mLoadUnits, and PrintDesignLoads divides by matching factors, so printed values match what
' was typed. PrintOutput attaches Print_Output to a new PrintDocument, which draws a header, the
' loads, section data and footers.
Imports System.IO
Imports UserData_NET.cUserKey

Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expected line order: a marker line, section file, two section-size lines, either a grade
    ''' index or an Fy value, C1, C2, Lb, Cmz (v1 files only), load case, torque, alpha L, span,
    ''' then groups of three grid cells until end of file.
    ''' </summary>
    Private Sub FileRead(ByVal fname As String)

        Dim Line1 As String, Line2 As String, Ex_File As Boolean
        Dim Tx_File As Boolean

        ' FreeFile returns an unused file number, which the Finally block closes even if a read
        ' fails.
        Dim Count1 As Short = FreeFile()

        Ex_File = False : Tx_File = False

        '*** Read the file ,,

        FileOpen(Count1, fname, OpenMode.Input)
        Try

        Line1 = LineInput(Count1)
        ' The marker line is scanned for "***" and "v1" independently, so a file can set both
        ' flags.
        If InStr(Line1, "***", CompareMethod.Binary) > 0 Then
            Ex_File = True
        End If

        If InStr(Line1, "v1", CompareMethod.Binary) > 0 Then
            Tx_File = True
        End If

        Line1 = LineInput(Count1)                       'read section file details
        cboSectionFile.SelectedItem = Line1

        ' This first size value is overwritten at once; only the second size line is used to
        ' select a section.
        Line2 = LineInput(Count1).Trim                  'read section size
        Line2 = LineInput(Count1).Trim                  'read section size2 (UK) or x,y (US)
        With cboSections
            .SelectedItem = Line2
            ' IndexOf gives -1 when the text is not in the list, which leaves no section selected.
            Dim s2index As Integer = .Items.IndexOf(Line2)
            .SelectedIndex = s2index
        End With

        ' v1 files store the steel grade list position as an integer; other files store the Fy
        ' text itself.
        If Tx_File = True Then
            'Read version 1 files 
            lstSteelGrade.SelectedIndex = CInt(LineInput(Count1).Trim)
        Else
            lbl_Fy.Text = LineInput(Count1).Trim
        End If

        txtInput_11.Text = LineInput(Count1).Trim
        txtInput_12.Text = LineInput(Count1).Trim
        txtLb_LTB.Text = LineInput(Count1).Trim

        If Tx_File = True Then
            txtInput_Cmz.Text = LineInput(Count1)
        End If

        ' For "***" files, the Fy box shows the mFy value already held rather than one read from
        ' the file. Other non-v1 files take mFy from the label just read, and Val yields 0 for
        ' non-numeric text.
        If Ex_File = True Then
            txt_Fy.Text = mFy
            lblGrade.Text = ""
        Else
            If Not Tx_File = True Then mFy = CSng(Val(lbl_Fy.Text))
        End If

        mLoadCase = LineInput(Count1)
        txtTorque.Text = LineInput(Count1)
        txtAlphaL.Text = LineInput(Count1)
        txtSpan.Text = LineInput(Count1)

        Dim Cels1 As String, Cels2 As String, Cels3 As String

        ' The grid is emptied first so rows from an earlier file do not remain.
        dgvFlexPoints.Rows.Clear()
        ' Each row consumes three lines. If the file ends partway through a row, LineInput throws,
        ' the file is still closed, and the selection and title steps below are skipped.
        Do Until EOF(Count1)
            Cels1 = LineInput(Count1)
            Cels2 = LineInput(Count1)
            Cels3 = LineInput(Count1)
            dgvFlexPoints.Rows.Add(Cels1, Cels2, Cels3)
        Loop
        Finally
            FileClose(Count1)
        End Try

        '*****

        If mLoadCase > 0 Then
            ' mLoadCase is used directly as an index into both the list view items and the image
            ' list.
            If lsvLoadCases.Items.Count > 0 Then
                lsvLoadCases.Select()
                lsvLoadCases.Items(mLoadCase).Focused = True
                lsvLoadCases.SelectedItems.Clear()
                lsvLoadCases.Items(mLoadCase).Selected = True
                picLoadcase.Image = imgListLoadCases.Images(mLoadCase)               'Set the image
                lblLoadCase.Visible = False
                lblSelectedCase.Text = "Case " & mLoadCase

                ' The alpha L input is enabled only for cases 3 and 5, the cases whose printout
                ' shows that distance.
                If mLoadCase = 3 Or mLoadCase = 5 Then
                    lblAlphaL.Enabled = True
                    txtAlphaL.Enabled = True
                Else
                    lblAlphaL.Enabled = True
                    txtAlphaL.Enabled = False
                End If
            End If
        End If
        ' The file is recorded in the recent list and old results are cleared so they are not
        ' mistaken for results of the loaded design.
        m_MruList.Add(fname)
        Me.Text = mTitle & "   File: " & Path.GetFileName(fname)
        txtCalcDetails.Text = ""
        dgvResults.Rows.Clear()
    End Sub


    ''' <summary>
    ''' Does nothing while the form is loading or when the user has entered Fy. Thickness comes from
    ''' the web for shape "O" and from the flange otherwise. An unknown code shows a message and
    ''' leaves mFy as it was, but the label is still rewritten.
    ''' </summary>
    Private Sub GetFy()
        'Populate Fy depending on thickness and grade combo selection
        If mLoadingForm Then Exit Sub
        Dim y As New cSteelYield
        If mIsUserFy = False Then
            y.OutputUnits = mLoadUnits

            y.Grade = mGrade

            If Not IsNothing(mS) Then
                Select Case mS.Shape
                    Case "O" : y.thickness = mS.tweb
                    Case Else : y.thickness = mS.Tflange
                End Select

            End If
            Select Case mSteelThicknesscode
                Case "US" : mFy = y.FyByMaterialCode("AISC")
                Case "EN" : mFy = y.FyByMaterialCode("EN10025")
                Case "BS" : mFy = y.FyByMaterialCode("BS5950_2000")
                Case Else : MsgBox("Steel Fy by thickness not set.", MsgBoxStyle.Critical)
            End Select
            lbl_Fy.Text = mFy.ToString("0.0")
        Else
            'use the value input by the user 
        End If
    End Sub


    ''' <summary>
    ''' Properties are set late-bound by name, so any control with BackColor, ForeColor, BorderStyle
    ''' and Text works. "CLEAR" in any letter case resets the control instead of showing that text.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Object, ByRef txt As String)
        'used to display warnings in program,,
        If UCase(txt) = "CLEAR" Then
            CallByName(lbl, "BackColor", CallType.Let, SystemColors.Control)
            CallByName(lbl, "BorderStyle", CallType.Let, 0)
            CallByName(lbl, "text", CallType.Let, "")
        Else
            CallByName(lbl, "BackColor", CallType.Let, Color.Yellow)
            CallByName(lbl, "ForeColor", CallType.Let, Color.Black)
            CallByName(lbl, "BorderStyle", CallType.Let, 1)
            CallByName(lbl, "text", CallType.Let, txt)
        End If
    End Sub

    ''' <summary>
    ''' Messages accumulate in the list until a "CLEAR" call hides it and empties it. The caption
    ''' label's visibility follows the list.
    ''' </summary>
    Private Sub DisplayListError(ByRef lst As ListBox, ByRef txt As String)

        With lst
            If UCase(txt) = "CLEAR" Then
                lbl_lstErrors.Visible = False
                .BackColor = SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                lbl_lstErrors.Visible = True
                .BackColor = Color.White
                .ForeColor = Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Same behaviour as DisplayListError, but for the warnings list and its own caption label.
    ''' </summary>
    Private Sub DisplayListWarning(ByRef lst As ListBox, ByRef txt As String)

        With lst
            If UCase(txt) = "CLEAR" Then
                lbl_LstWarnings.Visible = False
                .BackColor = SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                lbl_LstWarnings.Visible = True
                .BackColor = Color.White
                .ForeColor = Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Index identifies which input changed. Only that input's field is updated, and indexes 6 and
    ''' 8 to 10 do nothing.
    ''' </summary>
    Private Sub InputTextChanged(ByVal Index As Short)
        If IsInitialising Then Exit Sub

        Dim l1 As Double 'length 1
        Dim l2 As Double 'length 2
        Dim lv As Double 'length v
        ' UK lengths are kept as typed and torque is multiplied by 1,000,000. US lengths and
        ' torque are multiplied by 12, so a 20 ft span is stored as 240.
        If mLoadUnits = "UK" Then
            l1 = 1.0 : l2 = 1000.0 : lv = 1000000.0
        Else
            l1 = 12.0 : l2 = 1.0 : lv = 12.0
        End If

        Select Case Index

            ' The C1 and C2 factors are stored without unit scaling.
            Case 0 : mC1LTB = Val(txtInput_11.Text)
            Case 1 : mTorque = Val(txtTorque.Text) * lv
            Case 2
                '--- if u.k  1 m =1000 ,,, 1 ft  = 12 in
                mZtorque = Val(txtAlphaL.Text) * l1
            Case 3 : mLb = Val(txtLb_LTB.Text) * l1
            Case 4
                '--- if u.k  1 m =1000 ,,, 1 ft  = 12 in
                mSpanTorsion = Val(txtSpan.Text) * l1


            Case 5 : mC2LTB = Val(txtInput_12.Text)
            Case 6
            Case 7
                mCmz = Val(txtInput_Cmz.Text)
            Case 8
            Case 9
            Case 10
        End Select

    End Sub

#Region "Method Routine for Printing"
    ''' <summary>
    ''' Cancelling the printer dialog ends the routine without printing. StandardPrintController
    ''' prints without the status dialog.
    ''' </summary>
    Private Sub PrintOutput(ByVal mIsPrintPreview As Boolean)
        Dim dpPrintDoc As New Drawing.Printing.PrintDocument
        dpPrintDoc.PrintController = New Drawing.Printing.StandardPrintController

        If dlgPrint.ShowDialog() = DialogResult.OK Then
            dpPrintDoc.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch, in the order left, right, top, bottom.
            ' OriginAtMargins moves the drawing origin to the top-left margin corner.
            dpPrintDoc.DefaultPageSettings.Margins = New Printing.Margins(40, 10, 15, 10)
            dpPrintDoc.OriginAtMargins = True
        Else
            dpPrintDoc = Nothing
            Exit Sub
        End If

        ' The handler is detached after the preview closes or Print returns.
        AddHandler dpPrintDoc.PrintPage, AddressOf Print_Output

        If mIsPrintPreview Then
            dlgPrintPreview.Document = dpPrintDoc
            dlgPrintPreview.UseAntiAlias = True
            dlgPrintPreview.WindowState = FormWindowState.Maximized
            dlgPrintPreview.ShowDialog()
        Else
            dpPrintDoc.Print()
        End If
        RemoveHandler dpPrintDoc.PrintPage, AddressOf Print_Output
    End Sub

#End Region

#Region "Design Print function"
    ''' <summary>
    ''' If the header routine returns False, nothing else is drawn. Otherwise the body starts at y =
    ''' 180. HasMorePages is never set, so output is always one page.
    ''' </summary>
    Public Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim y As Single
        If PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            y = 180
        Else
            Exit Sub
        End If
        '############################
        'set up columns for page ,
        Dim Printcolumn_w As Integer = CInt(e.MarginBounds.Width / 10)
        Dim LeftMargin As Integer = e.MarginBounds.X
        Dim X1 As Single = LeftMargin + Printcolumn_w
        Dim x2 As Single = LeftMargin + 2 * Printcolumn_w
        Dim x3 As Single = LeftMargin + 3 * Printcolumn_w
        Dim x4 As Single = LeftMargin + 4 * Printcolumn_w
        Dim x5 As Single = LeftMargin + 5 * Printcolumn_w
        Dim x6 As Single = LeftMargin + 6 * Printcolumn_w
        Dim x7 As Single = LeftMargin + 7 * Printcolumn_w
        Dim x8 As Single = LeftMargin + 8 * Printcolumn_w
        Dim x9 As Single = LeftMargin + 9 * Printcolumn_w
        Dim Font As New Drawing.Font("Courier New", 10, Drawing.FontStyle.Regular)
        Dim FontBold As New Drawing.Font("Courier New", 10, Drawing.FontStyle.Bold)
        Dim line_h As Single = Font.GetHeight(e.Graphics)
        Dim point2 As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        '############################

        e.Graphics.DrawString("Design for Torsion to BS EN 1993-1-1:2005 and BS EN 1993-1-6:2007", FontBold, Brushes.Black, LeftMargin, y)
        y += line_h
        PrintDesignLoads(e, y)

        PrintSectionData(e, y)
        y += 2 * line_h
        ' The footers are placed by measuring from the bottom margin, four lines up, however far
        ' the body text reached.
        y = e.MarginBounds.Bottom - 4 * line_h
        e.Graphics.DrawString(Footer1, Font, Brushes.Black, LeftMargin, y)
        y += line_h
        e.Graphics.DrawString(Footer2, Font, Brushes.Black, LeftMargin, y)
        y += line_h
        e.Graphics.DrawString(Footer3, Font, Brushes.Black, LeftMargin, y)
    End Sub

    ''' <summary>
    ''' y is passed ByRef, so the caller's cursor moves down by the lines drawn here.
    ''' </summary>
    Private Sub PrintDesignLoads(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)

        Dim Printcolumn_w As Integer = CInt(e.MarginBounds.Width / 10)
        Dim LeftMargin As Integer = e.MarginBounds.X
        Dim X1 As Single = LeftMargin + Printcolumn_w
        Dim x2 As Single = LeftMargin + 2 * Printcolumn_w
        Dim x3 As Single = LeftMargin + 3 * Printcolumn_w
        Dim x4 As Single = LeftMargin + 4 * Printcolumn_w
        Dim x5 As Single = LeftMargin + 5 * Printcolumn_w
        Dim x6 As Single = LeftMargin + 6 * Printcolumn_w
        Dim x7 As Single = LeftMargin + 7 * Printcolumn_w
        Dim x8 As Single = LeftMargin + 8 * Printcolumn_w
        Dim x9 As Single = LeftMargin + 9 * Printcolumn_w
        Dim Font As New Drawing.Font("Courier New", 10, Drawing.FontStyle.Regular)
        Dim FontBold As New Drawing.Font("Courier New", 10, Drawing.FontStyle.Bold)
        Dim line_h As Single = Font.GetHeight(e.Graphics)
        Dim point2 As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim uo As String = ""
        Dim uo1 As String = ""
        Dim uo2 As String = ""

        Dim mLengthFactor As Single
        Dim mforceFactor As Single

        ' These factors undo the scaling in InputTextChanged. A stored US span of 240 prints as 20
        ' ft. A stored UK torque of 50,000,000 prints as 50.00 kN-m.
        If mLoadUnits = "UK" Then
            uo = "mm" : uo1 = "kN" : uo2 = "kN-m"
            mforceFactor = 1 / 1000000 : mLengthFactor = 1
        Else
            uo = "ft" : uo1 = "kip" : uo2 = "kip-ft"
            mforceFactor = 1 / 12 : mLengthFactor = 1 / 12
        End If

        y += line_h
        e.Graphics.DrawString("The torsion design load is Case " & mLoadCase, Font, Brushes.Black, LeftMargin, y)
        e.Graphics.DrawString("The beam span, L = " & (mSpanTorsion * mLengthFactor).ToString("0") & " " & uo, Font, Brushes.Black, x4, y)
        y += line_h

        e.Graphics.DrawString("Torque  = " & (mTorque * mforceFactor).ToString("##,##0.00") & " " & uo2, Font, Brushes.Black, LeftMargin, y)
        ' Cases 3 and 5 print alpha L from mZtorque. Cases 1 and 7 print the full span as the
        ' distance. Other cases print no distance line.
        Select Case mLoadCase
            Case 3, 5
                e.Graphics.DrawString("distance " & mchrAlpha & ".L = " & (mZtorque * mLengthFactor).ToString("0") & " " & uo, Font, Brushes.Black, x4, y)
            Case 1, 7
                e.Graphics.DrawString("distance " & mchrAlpha & ".L = " & (mSpanTorsion * mLengthFactor).ToString("0") & " " & uo, Font, Brushes.Black, x4, y)
        End Select
        y += line_h

        ' The load case picture is drawn at fixed page coordinates. If it cannot be drawn, for
        ' example when no image is set, the error is ignored so the rest of the page still prints.
        Try
            e.Graphics.DrawImage(picLoadcase.Image, 625, 200)
        Catch
        End Try

    End Sub

#End Region

End Class
