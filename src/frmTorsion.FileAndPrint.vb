' Loads saved torsion-design input files back into the form, keeps the yield strength, warnings
' and error lists on screen up to date, converts typed values into working units, and prints a
' one-page calculation report. FileRead fills the form controls and the module fields such as
' mLoadCase, mFy and the flex-point grid. InputTextChanged turns screen text into mTorque,
' mSpanTorsion, mLb and the other m-fields, held in mm and N.mm for UK units or in inches and
' kip-inches otherwise. PrintOutput hooks Print_Output onto a new PrintDocument, and Print_Output
' calls PrintDesignLoads and PrintSectionData, passing the running vertical position y by
' reference so each block starts below the last.
Imports System.IO
Imports System.Drawing.Printing

Partial Public Class frmTorsion
    Inherits System.Windows.Forms.Form

    ' ___________________________________________________________________
    '
    '   Form to calculate the torsion capacity of an H or I section
    '
    '
    ' ___________________________________________________________________


    '
    ' Steel section is passed to form

#Region " File Handle Routines"

    Private Sub FileRead(ByVal fname As String)
        ' Read in the contents of the file saved'

        ' File Format:
        '   *** BS EN 1993-1-1 (2005)
        '   line 0 version and type info
        '   line 1:  Section File
        '   line 2:  Selected Section
        '   line 3:  Yield Strength  where cbo contains the number and
        '            this code will fetch the user fy for the thickness
        '  0.1 File format 2.0, indicates a selected grade, which is 
        '      the selected index of lstSteelGrade
        '
        '   etc. 

        Dim linetext_0 As String
        ' A first line containing "***" marks the oldest format, whose Fy is taken from the
        ' current mFy rather than from the file.
        Dim ISVERSION_0 As Boolean = False
        ' A "v1" first line means the Fy line holds a steel-grade list index and an extra Cmz line
        ' follows the Lb line.
        Dim IS_V1 As Boolean = False

        Dim i As Short ' file index


        ' FreeFile gives an unused file number, and the Finally block below closes it even if a
        ' read throws part way through.
        i = FreeFile()
        FileOpen(i, fname, OpenMode.Input)
        Try
        linetext_0 = LineInput(i)  ' version info  0.1 
        If InStr(linetext_0, "***") > 0 Then ISVERSION_0 = True
        If InStr(linetext_0, "v1") > 0 Then IS_V1 = True


        'Load combo file and section and steel grade 
        Dim strSectionfile As String = LineInput(i)
        Me.cboSectionFile.SelectedItem = strSectionfile

        Dim linetext As String
        ' The line after the section file is read and set aside, so the next read lands on the
        ' section name.
        linetext = LineInput(i).Trim
        ' === select the listbox item 
        Dim strSection = LineInput(i).Trim
        Me.cboSections.SelectedItem = strSection
        ' SelectedItem and SelectedIndex are both set from the same name; a name not in the list
        ' gives IndexOf = -1, which leaves no section selected.
        Dim intIndex As Integer = Me.cboSections.Items.IndexOf(strSection)
        Me.cboSections.SelectedIndex = intIndex

        ' Exactly one of these two reads runs, so each format consumes one line here.
        If IS_V1 Then          Me.lstSteelGrade.SelectedIndex = LineInput(i).Trim   '(v1)
        If Not IS_V1 Then      Me.lbl_Fy.Text = LineInput(i).Trim        '(v0)
        'Lb & Lcomp
        Me.txtInput_11.Text = LineInput(i).Trim
        Me.txtInput_12.Text = (LineInput(i)).Trim
        Me.txtLb_LTB.Text = (LineInput(i)).Trim
        If IS_V1 Then   Me.txtInput_Cmz.Text = LineInput(i)
        ' Once the Fy or grade line has been read, version 0 shows the current mFy. A plain file
        ' without v1 overwrites mFy with the number just put in lbl_Fy, so a stored "275" becomes
        ' mFy = 275.
        If ISVERSION_0 Then
            Me.txt_Fy.Text = CStr(Me.mFy)
            Me.lblGrade.Text = ""
        Else
            If Not IS_V1 Then
                Me.mFy = CSng(Val(Me.lbl_Fy.Text))  'Replace fy with the number from file
            End If
        End If


        ' The load-case number, torque, alpha-L distance and span follow in this fixed order for
        ' every format.
        mLoadCase = LineInput(i)
        txtTorque.Text = LineInput(i)
        txtAlphaL.Text = LineInput(i)
        txtSpan.Text = LineInput(i)
        Dim xx As String, yy As String, zz As String

        Me.dgvFlexPoints.Rows.Clear()
        ' Every remaining line is taken three at a time as one grid row, in the column order xx,
        ' yy, zz.
        While Not EOF(i)
            xx = LineInput(i)
            yy = LineInput(i)
            zz = LineInput(i)
            Me.dgvFlexPoints.Rows.Add(xx, yy, zz)

        End While

        Finally
            FileClose(i)
        End Try


        ' Case 0 leaves the load-case list and picture untouched. Otherwise mLoadCase is used
        ' directly as an index into both the list view and the image list, so the two must hold
        ' matching entries in the same order.
        If mLoadCase > 0 Then
            If Me.lsvLoadCases.Items.Count > 0 Then
                lsvLoadCases.Select()
                lsvLoadCases.Items(mLoadCase).Selected = True
                picLoadcase.Image = imgListLoadCases.Images(mLoadCase)

                lblLoadCase.Visible = False
                lblSelectedCase.Text = "Case " & mLoadCase

                ' Only cases 3 and 5 use an alpha-L distance, so only they make the text box
                ' editable.
                If mLoadCase = 3 Or mLoadCase = 5 Then lblAlphaL.Enabled = True : txtAlphaL.Enabled = True
                If mLoadCase <> 3 And mLoadCase <> 5 Then lblAlphaL.Enabled = True : txtAlphaL.Enabled = False
            End If
        End If
        'Add file to MRU list
        m_MruList.Add(fname)
        Me.Text = mTitle & "   File: " & System.IO.Path.GetFileName(fname)


        'clear old results
        Me.txtCalcDetails.Text = ""
        Me.dgvResults.Rows.Clear()

    End Sub

#End Region
    ''' <summary>
    ''' Sets mFy from the grade and the section's governing thickness, looked up under the standard
    ''' chosen by mSteelThicknesscode. That thickness is the web for shape "O" and the flange
    ''' otherwise. Nothing happens while the form is loading or when the user has typed their own
    ''' Fy.
    ''' </summary>
    Private Sub GetFy()
        '
        ' Need to use a user-defined Fy
        ' GLOBAL Fy
        ' LOCAL Fy is local for each shape
        '
        ' This is called from each shape
        '
        If mLoadingForm Then Exit Sub  'this flag prevents events firing prematurely'

        Dim s As New cSteelYield

        If Not mIsUserFy Then
            s.OutputUnits = mLoadUnits
            s.Grade = mGrade

            Select Case mS.Shape
                Case "O"
                    s.thickness = mS.tweb
                Case Else
                    s.thickness = mS.Tflange
            End Select

            Select Case mSteelThicknesscode
                Case "US"
                    mFy = s.FyByMaterialCode("AISC")
                Case "EN"       ' EN 10025
                    mFy = s.FyByMaterialCode("EN10025")
                Case "BS"       ' BS 4360:72 & 1970
                    mFy = s.FyByMaterialCode("BS5950_2000")
                Case Else
                    ' An unknown code shows the message and leaves mFy as it was, and that old
                    ' value is still written to lbl_Fy below.
                    MsgBox("Steel Fy by thickness not set.", MsgBoxStyle.Critical)
            End Select
            lbl_Fy.Text = mFy.ToString("0.0")

        Else
            'nothing,
            'called directly from UserEnteredFy.

        End If

    End Sub

    ''' <summary>
    ''' Turns a label into a yellow boxed warning showing txt, or restores its plain look when txt
    ''' is "Clear" in any letter case.
    ''' </summary>
    Private Sub DisplayWarning(ByRef lbl As Object, ByRef txt As String)
        'Called with just "Clear" to remove warning
        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = SystemColors.Control
            lbl.BorderStyle = BorderStyle.None
            lbl.text = ""
        Else
            lbl.BackColor = Color.Yellow
            lbl.ForeColor = Color.Black
            lbl.BorderStyle = BorderStyle.FixedSingle
            lbl.text = txt

        End If
    End Sub

    ''' <summary>
    ''' Each call that is not "Clear" appends one more line, so errors build up until a Clear call
    ''' hides the list and its caption and empties it.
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
    ''' Works the same way as DisplayListError, but for the warnings list and its caption label.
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
    ''' Index says which input box changed, and only that box's value is parsed with Val and stored;
    ''' text that is not numeric gives 0.
    ''' </summary>
    Private Sub InputTextChanged(ByVal Index As Short)
        If (IsInitialising) Then Exit Sub

        ' All Input variables have new values

        Dim UnitL As Double        ' multipler to convert to mm and kN
        Dim UnitM As Double        ' multipler to convert to Meters
        Dim UnitN As Double

        ' UK values are kept in mm and N.mm, so a torque of 50 kN-m becomes 50 x 1,000,000 =
        ' 50,000,000 N.mm. Otherwise lengths entered in feet are scaled by 12 to inches, and
        ' torque by 12 from kip-ft to kip-in.
        If mLoadUnits = "UK" Then
            UnitL = 1.0#            ' multipler to convert to mm and kN
            UnitM = 1000.0#         ' multipler to convert to Meters
            UnitN = 1000000.0#
        Else
            UnitL = 12        ' multipler to convert to ft and kip
            UnitM = 1.0               ' multipler to convert to ft
            UnitN = 12
        End If

        ' NB: Screen values are displayed in the current units ... convert to mm and kN)
        Select Case Index
            ' The C1, C2 and Cmz factors are dimensionless and are stored without scaling.
            Case 0
                mC1LTB = Val(txtInput_11.Text)

            Case 1
                mTorque = Val(txtTorque.Text) * UnitN                                       ' Kip feet to N.mm
            Case 2
                mZtorque = Val(txtAlphaL.Text) * UnitL                                        ' no input Alpha x Length
            Case 3
                mLb = Val(txtLb_LTB.Text) * UnitL
            Case 4
                mSpanTorsion = Val(txtSpan.Text) * UnitL
            Case 5
                mC2LTB = Val(txtInput_12.Text)
            ' Indexes 6 and 8 to 10 are accepted but change nothing.
            Case 6

            Case 7
                mCmz = Val(txtInput_Cmz.Text)
            Case 8

            Case 9

            Case 10

        End Select


    End Sub

#Region "Printing"

    ''' <summary>
    ''' Asks for a printer first, and cancelling that dialog returns without printing or previewing.
    ''' </summary>
    Private Sub PrintOutput(ByVal mIsPrintPreview As Boolean)
        '
        '       Print the report, after preview if required
        '
        Dim mDoc As New Printing.PrintDocument

        mDoc.PrintController = New Printing.StandardPrintController
        If dlgPrint.ShowDialog() = Windows.Forms.DialogResult.OK Then
            mDoc.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch, and OriginAtMargins puts the drawing origin at
            ' the margin corner.
            mDoc.DefaultPageSettings.Margins = New Printing.Margins(40, 10, 15, 10)
            mDoc.OriginAtMargins = True
        Else
            mDoc = Nothing
            Exit Sub
        End If

        ' AddHandler
        AddHandler mDoc.PrintPage, AddressOf Print_Output
        If mIsPrintPreview Then
            dlgPrintPreview.Document = mDoc
            dlgPrintPreview.UseAntiAlias = True
            Me.dlgPrintPreview.WindowState = FormWindowState.Maximized
            dlgPrintPreview.ShowDialog()
        Else
            mDoc.Print()
        End If

        ' RemoveHandler
        RemoveHandler mDoc.PrintPage, AddressOf Print_Output

    End Sub

    ''' <summary>
    ''' Draws the single report page: the shared calc-sheet header, a title, the load and section
    ''' blocks, and a three-line footer. HasMorePages is never set, so the document ends after this
    ''' page.
    ''' </summary>
    Public Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        '
        '   Include a header image and calcsheet header
        '   Print on the graphics context provided in e
        '
        Dim headerheight As Single = 180
        Dim y As Single
        Dim msg As String

        ' If the header routine returns False, the rest of the page is skipped.
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) Then
            y = headerheight
        Else
            Exit Sub
        End If

        'Columns
        Dim colwidth As Integer = e.MarginBounds.Width / 10
        Dim x0 As Integer = e.MarginBounds.X
        Dim x1 As Single = x0 + colwidth
        Dim x2 As Single = x0 + 2 * colwidth
        Dim x3 As Single = x0 + 3 * colwidth
        Dim x4 As Single = x0 + 4 * colwidth
        Dim x5 As Single = x0 + 5 * colwidth
        Dim x6 As Single = x0 + 6 * colwidth
        Dim x7 As Single = x0 + 7 * colwidth
        Dim x8 As Single = x0 + 8 * colwidth
        Dim x9 As Single = x0 + 9 * colwidth

        Dim PrintFont As New Font("Courier New", 10, FontStyle.Regular)
        Dim PrintFontB As New Font("Courier New", 10, FontStyle.Bold)
        Dim lineheight As Single = PrintFont.GetHeight(e.Graphics)

        Dim RectF1 As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)


        e.Graphics.DrawString("Design for Torsion to BS EN 1993-1-1:2005 and BS EN 1993-1-6:2007", _
                               PrintFontB, _
                               Brushes.Black, _
                               x0, _
                               y)

        y += lineheight
        '_____________________________
        'Design Summary
        PrintDesignLoads(e, y)
        PrintSectionData(e, y)
        y += 2 * lineheight

        '________________________________________________________
        'Footer
        y = e.MarginBounds.Bottom - 4 * lineheight
        e.Graphics.DrawString(General1.Footer1, PrintFont, Brushes.Black, x0, y)
        y += lineheight
        e.Graphics.DrawString(General1.Footer2, PrintFont, Brushes.Black, x0, y)
        y += lineheight
        e.Graphics.DrawString(General1.Footer3, PrintFont, Brushes.Black, x0, y)

        PrintFont.Dispose()
        PrintFontB.Dispose()

    End Sub

    ''' <summary>
    ''' Prints the load case, span, torque and alpha-L distance, converting the stored working-unit
    ''' values back to display units and advancing y.
    ''' </summary>
    Private Sub PrintDesignLoads(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)

        'Columns
        Dim colwidth As Integer = e.MarginBounds.Width / 10
        Dim x0 As Integer = e.MarginBounds.X
        Dim x1 As Single = x0 + colwidth
        Dim x2 As Single = x0 + 2 * colwidth
        Dim x3 As Single = x0 + 3 * colwidth
        Dim x4 As Single = x0 + 4 * colwidth
        Dim x5 As Single = x0 + 5 * colwidth
        Dim x6 As Single = x0 + 6 * colwidth
        Dim x7 As Single = x0 + 7 * colwidth
        Dim x8 As Single = x0 + 8 * colwidth
        Dim x9 As Single = x0 + 9 * colwidth

        Dim PrintFont As New Font("Courier New", 10, FontStyle.Regular)
        Dim PrintFontB As New Font("Courier New", 10, FontStyle.Bold)
        Dim lineheight As Single = PrintFont.GetHeight(e.Graphics)

        Dim RectF1 As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim unitL As String
        Dim unitF As String
        Dim unitM As String
        Dim factorL As Single
        Dim factorF As Single
        ' These factors reverse InputTextChanged. In UK units a torque of 50,000,000 N.mm x
        ' 0.000001 prints as 50.00 kN-m, and lengths stay in mm. Otherwise a 240 in span x 1/12
        ' prints as 20 ft, and torque in kip-in is divided by 12 to give kip-ft.
        If mLoadUnits = "UK" Then
            unitL = "mm"
            unitF = "kN"
            unitM = "kN-m"
            factorL = 0.000001  'Nmm to kNm
            factorF = 1.0 '
        Else
            unitL = "ft"
            unitF = "kip"
            unitM = "kip-ft"
            factorL = 1.0 / 12.0
            factorF = 1.0 / 12.0
        End If

        y += lineheight
        e.Graphics.DrawString("The torsion design load is Case " & mLoadCase, PrintFont, Brushes.Black, x0, y)
        e.Graphics.DrawString("The beam span, L = " & (mSpanTorsion * factorF).ToString("0") & " " & unitL, PrintFont, Brushes.Black, x3, y)
        y += lineheight
        e.Graphics.DrawString("Torque  = " & (mTorque * factorL).ToString("##,##0.00") & " " & unitM, _
                                PrintFont, Brushes.Black, x0, y)
        ' Cases 3 and 5 print the stored alpha-L distance, while cases 1 and 7 print the span in
        ' its place.
        Select Case mLoadCase
            Case 3, 5
                e.Graphics.DrawString("distance " & mchrAlpha & ".L = " & (mZtorque * factorF).ToString("0") & " " & unitL, _
                                               PrintFont, Brushes.Black, x3, y)
            Case 1, 7
                e.Graphics.DrawString("distance " & mchrAlpha & ".L = " & (mSpanTorsion * factorF).ToString("0") & " " & unitL, _
                                               PrintFont, Brushes.Black, x3, y)
        End Select

        y += lineheight

        ' The load-case picture goes at fixed page coordinates, and a missing image is passed over
        ' without stopping the page.
        Try
            e.Graphics.DrawImage(picLoadcase.Image, 625, 200)
        Catch
        End Try

        PrintFont.Dispose()
        PrintFontB.Dispose()

    End Sub

#End Region



End Class
