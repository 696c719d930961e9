' Shows or hides the form's input controls to match the selected tubular joint type, and prints a
' one-page calculation sheet for that joint. optJoint_Changed clears the mIs_* joint flags, sets
' the flag for the chosen type, shows its picture and calls one SetUp routine, then runs
' Recalculate_All. Each SetUp routine uses the TurnOn/TurnOff pairs to toggle the brace input
' boxes and the gap and overlap controls. PrintOutput attaches Print_Output to a PrintDocument,
' and Print_Output draws the header, then PrintMemberData and PrintJointProperties, then the
' interaction ratios from mIR, a pass/fail verdict, the plot image and the footers. Printing
' depends on exactly one mIs_* flag being set, because each Select Case True block acts on the
' first flag that is true.
Partial Class BSEN_19931_8_joints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides the brace 2 label and all eight of its input boxes, for layouts that have only one
    ''' brace.
    ''' </summary>
    Private Sub TurnOff2()
        lblBrace2.Visible = False
        txtIn_21.Visible = False
        txtIn_22.Visible = False
        txtIn_23.Visible = False
        txtIn_24.Visible = False
        txtIn_25.Visible = False
        txtIn_26.Visible = False
        txtIn_27.Visible = False
        txtIn_28.Visible = False
    End Sub
    ''' <summary>
    ''' Shows brace 2 inputs txtIn_21 to txtIn_26, following the same visibility rules as TurnOn3,
    ''' but also relabels the brace for overlap joints.
    ''' </summary>
    Private Sub TurnOn2()
        ' In an overlap joint the second brace is the overlapping brace j, and the label says so.
        If mIs_Kolap Then
            lblBrace2.Text = "Brace j (2)"
        Else
            lblBrace2.Text = "Brace 2"
        End If
        lblBrace2.Visible = True
        txtIn_21.Visible = True
        ' The second box appears only when the braces are RHS; for CHS braces it is hidden.
        If mIsRHSbrace Then txtIn_22.Visible = True Else txtIn_22.Visible = False
        txtIn_23.Visible = True
        txtIn_24.Visible = True
        txtIn_25.Visible = True
        txtIn_26.Visible = True
        ' Boxes 27 and 28 stay hidden even while the brace is switched on.
        txtIn_27.Visible = False
        txtIn_28.Visible = False
    End Sub
    ''' <summary>
    ''' Hides brace 3; of the layouts here, only SetUpKT switches it back on.
    ''' </summary>
    Private Sub TurnOff3()
        lblBrace3.Visible = False
        txtIn_31.Visible = False
        txtIn_32.Visible = False
        txtIn_33.Visible = False
        txtIn_34.Visible = False
        txtIn_35.Visible = False
        txtIn_36.Visible = False
        txtIn_37.Visible = False
        txtIn_38.Visible = False
    End Sub
    ''' <summary>
    ''' Shows brace 3 inputs using the same rules as TurnOn2, including the RHS-only second box, but
    ''' leaves the label text as it is.
    ''' </summary>
    Private Sub TurnOn3()
        lblBrace3.Visible = True
        txtIn_31.Visible = True
        If mIsRHSbrace Then txtIn_32.Visible = True Else txtIn_32.Visible = False
        txtIn_33.Visible = True
        txtIn_34.Visible = True
        txtIn_35.Visible = True
        txtIn_36.Visible = True
        txtIn_37.Visible = False
        txtIn_38.Visible = False
    End Sub
    ''' <summary>
    ''' Layout for single-brace joints, used for both Y and X: brace 1 only, with no gap or overlap
    ''' inputs.
    ''' </summary>
    Private Sub SetUpTY()
        ' For RHS braces, txtIn_17 and txtIn_18 are made visible; for CHS braces this routine
        ' leaves them as they are.
        If mIsRHSbrace Then
            txtIn_17.Visible = True
            txtIn_18.Visible = True
        End If
        TurnOn1()
        TurnOff2()
        TurnOff3()
        lbl_gap.Visible = False
        txtIn_gap.Visible = False
        lbl_olap.Visible = False
        txtIn_olap.Visible = False
        chkOverlapWeld.Visible = False
        ' An X joint also arrives here, but mIs_TY is False for it, so the chord shear check stays
        ' hidden after optJoint_Changed has hidden it.
        If mIs_TY Then
            lblCheckShearTY.Visible = True
            ChkTYchChordShear.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' K joint with gap: two braces plus the gap input; the overlap input and the weld checkbox are
    ''' hidden.
    ''' </summary>
    Private Sub SetUpKgap()
        TurnOn1()
        TurnOn2()
        TurnOff3()
        lbl_gap.Visible = True
        txtIn_gap.Visible = True
        lbl_olap.Visible = False
        txtIn_olap.Visible = False
        chkOverlapWeld.Visible = False
    End Sub
    ''' <summary>
    ''' K joint with overlap: two braces plus the overlap input and the checkbox for welding the
    ''' hidden toe; the gap input is hidden.
    ''' </summary>
    Private Sub SetUpKoverlap()
        TurnOn1()
        TurnOn2()
        TurnOff3()
        lbl_gap.Visible = False
        txtIn_gap.Visible = False
        lbl_olap.Visible = True
        txtIn_olap.Visible = True
        chkOverlapWeld.Visible = True
    End Sub
    ''' <summary>
    ''' KT joint: all three braces and the gap input are shown, and the overlap controls are hidden.
    ''' </summary>
    Private Sub SetUpKT()
        TurnOn1()
        TurnOn2()
        TurnOn3()
        lbl_gap.Visible = True
        txtIn_gap.Visible = True
        txtIn_olap.Visible = False
        lbl_olap.Visible = False
        chkOverlapWeld.Visible = False
    End Sub
    ''' <summary>
    ''' Relabels the first general input for the brace section type, then applies the layout of the
    ''' current joint flag.
    ''' </summary>
    Private Sub SetUp_CHS_RHS()
        If mIsRHSbrace Then
            lblGen_1.Text = "H (mm)"
        Else
            lblGen_1.Text = "D/H (mm)"
        End If
        TurnOn1()
        ' The first true flag wins. An X joint matches none of these branches, so here only brace
        ' 1 is switched on and the other controls keep their current visibility.
        If mIs_TY Then
            SetUpTY()
        ElseIf mIs_Kgap Then
            SetUpKgap()
        ElseIf mIs_Kolap Then
            SetUpKoverlap()
        ElseIf mIs_KT Then
            SetUpKT()
        End If
    End Sub
    ''' <summary>
    ''' Handles the joint-type option group, where index 0 to 4 means Y, X, K gap, K overlap and KT,
    ''' and then recalculates for the new type.
    ''' </summary>
    Private Sub optJoint_Changed(ByVal index As Short)
        ' While the form is initialising, selecting an option button does not trigger a layout
        ' change or Recalculate_All.
        If mIsInitialising Then Exit Sub
        imgJoint_0.Visible = False
        imgJoint_1.Visible = False
        imgJoint_2.Visible = False
        imgJoint_3.Visible = False
        imgJoint_4.Visible = False
        ' All flags are cleared first so that, for index 0 to 4, exactly one is True afterwards;
        ' print and layout code relies on this. For any other index no flag is set, yet
        ' Recalculate_All still runs.
        mIs_TY = False
        mIs_X = False
        mIs_Kgap = False
        mIs_Kolap = False
        mIs_KT = False
        ' The chord shear check is hidden for every type; only SetUpTY shows it again, and only
        ' for Y joints.
        lblCheckShearTY.Visible = False
        ChkTYchChordShear.Visible = False
        Select Case index
            Case 0
                imgJoint_0.Visible = True
                mJointType = "Y"
                mIs_TY = True
                SetUpTY()
            Case 1
                imgJoint_1.Visible = True
                mJointType = "X"
                mIs_X = True
                SetUpTY()
            Case 2
                imgJoint_2.Visible = True
                mJointType = mtype_Kgap
                mIs_Kgap = True
                SetUpKgap()
            Case 3
                imgJoint_3.Visible = True
                mJointType = mtype_Kolap
                mIs_Kolap = True
                SetUpKoverlap()
            Case 4
                imgJoint_4.Visible = True
                mJointType = mtype_KT
                mIs_KT = True
                SetUpKT()
        End Select
        Recalculate_All()
    End Sub

    ''' <summary>
    ''' Asks the user for a printer, then either prints the sheet directly or shows it maximised in
    ''' the preview dialog.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintpreview As Boolean)

        '***************************************************************************
        ' Routine: PrintOutput
        '
        ' Description: creates printdocument object and associated printdialog, then prints or displays a preview.
        '***************************************************************************

        Dim myPrintDoc As New System.Drawing.Printing.PrintDocument

        ' If the print dialog is cancelled, the routine returns without printing or previewing.
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            myPrintDoc.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch: 0.5 inch on the left and 0.1 inch on the other
            ' sides. With OriginAtMargins, the Graphics origin is at the top-left margin corner.
            myPrintDoc.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(50, 10, 10, 10)
            myPrintDoc.OriginAtMargins = True
        Else
            myPrintDoc = Nothing
            Exit Sub
        End If
        ' The handler is attached for this job only. It is removed after Print or after the modal
        ' preview closes, so repeated calls do not stack handlers.
        AddHandler myPrintDoc.PrintPage, AddressOf Print_Output

        If IsPrintpreview Then
            PrintPreviewDialog1.Document = myPrintDoc
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            myPrintDoc.Print()
        End If

        RemoveHandler myPrintDoc.PrintPage, AddressOf Print_Output

    End Sub

    ''' <summary>
    ''' PrintPage handler that draws the whole calculation sheet on one page. HasMorePages is never
    ''' set, so the job is a single page.
    ''' </summary>
    Private Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        '***************************************************************************
        ' Routine: Print_Output
        '***************************************************************************

        Dim y As Single  ' next line to print at
        Dim dy As Single ' line spacing

        ' If the shared header routine returns False, nothing else is drawn, and none of the fonts
        ' below have been created yet.
        If General1.PrintCalcSheetHeaderNET(mRegisteredUser, e, False) = False Then Exit Sub
        y = 180

        Dim CharsA4 As Integer = e.MarginBounds.Width / 10 'A4 page, portrait, courier new 10pt =91 chars 
        Dim xOffset As Integer = e.MarginBounds.X
        ' The printable width is split into ten equal columns. For example, a margin width of 767
        ' gives CharsA4 = 77, so Col4 sits 308 units right of xOffset.
        Dim Col1 As Single = xOffset + 1 * CharsA4
        Dim Col2 As Single = xOffset + 2 * CharsA4
        Dim Col3 As Single = xOffset + 3 * CharsA4
        Dim Col4 As Single = xOffset + 4 * CharsA4
        Dim Col5 As Single = xOffset + 5 * CharsA4
        Dim Col6 As Single = xOffset + 6 * CharsA4
        Dim Col7 As Single = xOffset + 7 * CharsA4
        Dim Col8 As Single = xOffset + 8 * CharsA4
        Dim Col9 As Single = xOffset + 9 * CharsA4

        Dim prFont As New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim prFontB As New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim prFontU As New System.Drawing.Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
        ' Line spacing is the height of the 10 pt Courier font on this page's Graphics, so every
        ' dy step is one text line.
        dy = prFont.GetHeight(e.Graphics)

        Dim centreOfSheet As New SizeF()
        centreOfSheet.Width = e.MarginBounds.X
        centreOfSheet.Height = e.MarginBounds.Y
        '
        ' Print Member Data
        '
        PrintMemberData(e, y)

        ' PrintMemberData takes y by reference, so this call and the ratio block below continue
        ' from wherever the previous block ended.
        PrintJointProperties(e, y)

        '
        'Print Results
        '
        e.Graphics.DrawString("Inter-action ratios", prFontB, Brushes.Black, xOffset, y) : y += dy

        ' Temp1 is the brace row index into mIR. The IR locals start at zero, so ratios a joint
        ' type never assigns cannot make the verdict fail.
        Dim Temp1 As Short
        Dim IR1, IR2, IR3, IR4, IR5 As Double


        ' Chooses the block for the single joint flag that is set, printing each ratio and copying
        ' the ones that count into IR1 to IR5.
        Select Case True
            Case mIs_TY Or mIs_X
                Temp1 = 1
                ' For Y and X joints the check is the sum of the axial, in-plane and out-of-plane
                ' ratios, for example 0.40 + 0.30 + 0.20 = 0.90.
                IR1 = mIR(Temp1, 1) + mIR(Temp1, 2) + mIR(Temp1, 3)
                IR2 = 0
                e.Graphics.DrawString("N.Ed/N.Rd ", prFont, Brushes.Black, Col2, y)
                e.Graphics.DrawString("Mip.Ed/Mip.Rd", prFont, Brushes.Black, Col4, y)
                e.Graphics.DrawString("Mop.Ed/Mop.Rd ", prFont, Brushes.Black, Col6, y)
                y += dy
                e.Graphics.DrawString("Brace 1", prFont, Brushes.Black, xOffset, y)
                e.Graphics.DrawString(mIR(Temp1, 1).ToString("0.00") & " + ", prFont, Brushes.Black, Col2, y)
                e.Graphics.DrawString(mIR(Temp1, 2).ToString("0.00") & " + ", prFont, Brushes.Black, Col4, y)
                e.Graphics.DrawString(mIR(Temp1, 3).ToString("0.00") & " = ", prFont, Brushes.Black, Col6, y)
                e.Graphics.DrawString(IR1.ToString("0.00"), prFont, Brushes.Black, Col7, y)
            Case mIs_Kgap
                e.Graphics.DrawString("N.Ed/N.Rd ", prFont, Brushes.Black, Col2, y)
                y += dy
                e.Graphics.DrawString("Brace 1", prFont, Brushes.Black, xOffset, y)
                ' For a K gap joint each brace has its own axial ratio in column 1 of rows 1 and
                ' 2.
                Temp1 = 1 : IR1 = mIR(Temp1, 1)
                e.Graphics.DrawString(mIR(Temp1, 1).ToString("0.00") & "  ", prFont, Brushes.Black, Col2, y)
                y += dy
                e.Graphics.DrawString("Brace 2", prFont, Brushes.Black, xOffset, y)
                Temp1 = 2 : IR2 = mIR(Temp1, 1)
                e.Graphics.DrawString(mIR(Temp1, 1).ToString("0.00") & "  ", prFont, Brushes.Black, Col2, y)
                y += dy
                ' Row 0 of mIR holds the chord shear ratio, which also counts toward the verdict.
                IR3 = mIR(0, 1)
                e.Graphics.DrawString("Chord shear", prFont, Brushes.Black, xOffset, y)
                e.Graphics.DrawString("N0.Ed / N0.Rd =", prFont, Brushes.Black, Col2, y)
                e.Graphics.DrawString(mIR(0, 1).ToString("0.00"), prFont, Brushes.Black, Col4, y)
            Case mIs_Kolap
                ' For a K overlap joint the axial ratios of braces i and j come from rows 1 and 2.
                Temp1 = 1 : IR1 = mIR(Temp1, 1) : IR2 = mIR(2, 1)
                e.Graphics.DrawString("Braces", prFont, Brushes.Black, xOffset, y) : y += dy
                e.Graphics.DrawString("N(i).Ed/N(i).Rd ", prFont, Brushes.Black, xOffset, y)
                e.Graphics.DrawString("N(j).Ed/N(j).Rd ", prFont, Brushes.Black, Col4, y) : y += dy
                e.Graphics.DrawString(mIR(1, 1).ToString("0.00"), prFont, Brushes.Black, xOffset, y)
                e.Graphics.DrawString(mIR(2, 1).ToString("0.00"), prFont, Brushes.Black, Col4, y) : y += 2 * dy
                ' The chord member check adds two terms from row 5, for example 0.55 + 0.30 =
                ' 0.85.
                IR3 = mIR(5, 1) + mIR(5, 2)
                e.Graphics.DrawString("Chord member failure ", prFont, Brushes.Black, xOffset, y) : y += dy
                e.Graphics.DrawString("(N0.Ed/N(i).Rd)^c ", prFont, Brushes.Black, xOffset, y)
                e.Graphics.DrawString("M.ip.0.Ed/Mip.0.Rd ", prFont, Brushes.Black, Col4, y) : y += dy
                ' The format string carries a literal suffix, so 0.456 prints as "0.46 + ".
                e.Graphics.DrawString(mIR(5, 1).ToString("0.00 + "), prFont, Brushes.Black, xOffset, y)
                e.Graphics.DrawString(mIR(5, 2).ToString("0.00 = ") & IR3.ToString("0.00"), prFont, Brushes.Black, Col4, y) : y += 2 * dy
                ' The brace shear ratio is read from row 4, column 4.
                IR4 = mIR(4, 4)
                e.Graphics.DrawString("Brace shear failure ", prFont, Brushes.Black, xOffset, y) : y += dy
                e.Graphics.DrawString("Ni.Ed cos(Ɵ) +  Nj.Ed cos(Ɵ) <= Ns.Rd. IR = " & IR4.ToString("0.00"), prFont, Brushes.Black, xOffset, y) : y += dy
            Case mIs_KT
                ' For a KT joint each of the three braces contributes its own axial ratio.
                IR1 = mIR(1, 1)
                IR2 = mIR(2, 1)
                IR3 = mIR(3, 1)
                e.Graphics.DrawString("Brace 1", prFont, Brushes.Black, xOffset, y)
                e.Graphics.DrawString("N1.Ed/N1.Rd   =", prFont, Brushes.Black, Col2, y)
                e.Graphics.DrawString(mIR(1, 1).ToString("#0.00"), prFont, Brushes.Black, Col4, y) : y += dy
                e.Graphics.DrawString("Brace 2", prFont, Brushes.Black, xOffset, y)
                e.Graphics.DrawString("N2.Ed/N2.Rd   =", prFont, Brushes.Black, Col2, y)
                e.Graphics.DrawString(mIR(2, 1).ToString("#0.00"), prFont, Brushes.Black, Col4, y) : y += dy
                e.Graphics.DrawString("Brace 3", prFont, Brushes.Black, xOffset, y)
                e.Graphics.DrawString("N3.Ed/N3.Rd   =", prFont, Brushes.Black, Col2, y)
                e.Graphics.DrawString(mIR(3, 1).ToString("#0.00"), prFont, Brushes.Black, Col4, y) : y += 2 * dy
                e.Graphics.DrawString("Table 9.19 Vertical components summation checks", prFont, Brushes.Black, xOffset, y) : y += dy
                e.Graphics.DrawString("[ N = N(i) * Sin(Ɵ(i)) ]", prFont, Brushes.Black, xOffset, y) : y += dy
                e.Graphics.DrawString("(N1.Ed + N3.Ed) / N1.Rd =", prFont, Brushes.Black, xOffset, y)
                e.Graphics.DrawString(mIR(1, 4).ToString("#0.00"), prFont, Brushes.Black, Col4, y) : y += dy
                e.Graphics.DrawString("N2.Ed / N1.Rd            =", prFont, Brushes.Black, xOffset, y)
                e.Graphics.DrawString(mIR(1, 5).ToString("#0.00"), prFont, Brushes.Black, Col4, y)
                ' The two vertical-component summation ratios are stored in row 1, columns 4 and
                ' 5, and both feed the verdict.
                IR4 = mIR(1, 4) : IR5 = mIR(1, 5)
            Case Else
                ' When no joint flag is set, only a message box appears and IR1 to IR5 remain
                ' zero.
                MsgBox("Fall through, Print_Output, IRs")
        End Select

        y += dy

        y += dy
        ' The joint passes only if every one of the five ratios is at most 1.0. For example, IR1 =
        ' 0.90 with IR2 = 1.02 prints FAILS.
        If (IR1 <= 1.0! And IR2 <= 1.0! And IR3 <= 1.0! And IR4 <= 1.0! And IR5 <= 1.0!) Then
            e.Graphics.DrawString(" Joint  O.K ", prFontU, Brushes.Black, Col4, y)
        Else
            e.Graphics.DrawString(" Joint  FAILS", prFontB, Brushes.Black, Col4, y)
        End If

        ' For the overlap and KT layouts the plot is drawn right of centre and 150 units above the
        ' verdict line; for the others it sits at Col2, just above the verdict.
        If (mIs_Kolap) Or (mIs_KT) Then
            e.Graphics.DrawImage(picPlot.Image, Col6 + 20, y - 150)
        Else
            e.Graphics.DrawImage(picPlot.Image, Col2, y - 10)
        End If

        ' Fifteen blank lines are left below the verdict so the footers are printed under the plot
        ' image.
        y += 15 * dy
        e.Graphics.DrawString(General1.Footer1, prFont, Brushes.Black, xOffset, y) : y += dy
        e.Graphics.DrawString(General1.Footer2, prFont, Brushes.Black, xOffset, y) : y += dy
        e.Graphics.DrawString(General1.Footer3, prFont, Brushes.Black, xOffset, y) : y += dy
        ' The fonts are disposed once drawing ends, since each page creates new ones.
        prFont.Dispose()
        prFontB.Dispose()
        prFontU.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the title, a member table with one row for the chord and one per brace, and the joint
    ''' geometry block, advancing the caller's y by one line for each row printed.
    ''' </summary>
    Private Sub PrintMemberData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)

        '***************************************************************************
        ' Routine: PrintMemberData
        '
        ' Description: prints the Member data to the output sheet
        '***************************************************************************
        Dim CharsA4 As Integer = e.MarginBounds.Width / 10 'A4 page, portrait, courier new 10pt =91 chars 
        Dim xOffset As Integer = e.MarginBounds.X
        Dim Col1 As Single = xOffset + 1 * CharsA4
        Dim Col2 As Single = xOffset + 2 * CharsA4
        Dim Col3 As Single = xOffset + 3 * CharsA4
        Dim Col4 As Single = xOffset + 4 * CharsA4
        Dim Col5 As Single = xOffset + 5 * CharsA4
        Dim Col6 As Single = xOffset + 6 * CharsA4
        ' Col6a sits half a column past Col6; for example, with CharsA4 = 77 it is 500 units right
        ' of xOffset. This gives the in-plane moment column room between the axial and
        ' out-of-plane columns.
        Dim Col6a As Single = xOffset + 6.5 * CharsA4
        Dim Col7 As Single = xOffset + 7 * CharsA4
        Dim Col8 As Single = xOffset + 8 * CharsA4
        Dim Col9 As Single = xOffset + 9 * CharsA4

        Dim prFont As New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        Dim prFontb As New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim dy As Single = prFont.GetHeight(e.Graphics) ' line spacing

        Dim centreOfSheet As New SizeF()
        centreOfSheet.Width = e.MarginBounds.X
        centreOfSheet.Height = e.MarginBounds.Y

        e.Graphics.DrawString(mTitle, prFontb, Brushes.Black, xOffset, y) : y += 2 * dy
        e.Graphics.DrawString("Member data", prFontb, Brushes.Black, xOffset, y) : y += dy

        e.Graphics.DrawString("H/D", prFont, Brushes.Black, Col1, y)
        e.Graphics.DrawString(" B", prFont, Brushes.Black, Col2, y)
        e.Graphics.DrawString(" T", prFont, Brushes.Black, Col3, y)
        e.Graphics.DrawString(" Fy", prFont, Brushes.Black, Col4, y)
        e.Graphics.DrawString(" N.Ed", prFont, Brushes.Black, Col5, y)
        e.Graphics.DrawString(" Mip.Ed", prFont, Brushes.Black, Col6a, y)
        e.Graphics.DrawString(" Mop.Ed", prFont, Brushes.Black, Col8, y) : y += dy

        e.Graphics.DrawString(" mm", prFont, Brushes.Black, Col1, y)
        e.Graphics.DrawString(" mm", prFont, Brushes.Black, Col2, y)
        e.Graphics.DrawString(" mm", prFont, Brushes.Black, Col3, y)
        e.Graphics.DrawString(" MPa", prFont, Brushes.Black, Col4, y)
        e.Graphics.DrawString(" kN", prFont, Brushes.Black, Col5, y)
        e.Graphics.DrawString(" kNm", prFont, Brushes.Black, Col6a, y)
        e.Graphics.DrawString(" kNm", prFont, Brushes.Black, Col8, y) : y += dy

        e.Graphics.DrawString("Chord", prFont, Brushes.Black, xOffset, y)
        ' The numeric array values are passed directly to DrawString and converted to text
        ' implicitly, with no fixed number format.
        e.Graphics.DrawString(mH(0), prFont, Brushes.Black, Col1, y)
        e.Graphics.DrawString(mB(0), prFont, Brushes.Black, Col2, y)
        e.Graphics.DrawString(mt(0), prFont, Brushes.Black, Col3, y)
        e.Graphics.DrawString(mFy(0), prFont, Brushes.Black, Col4, y)
        ' Forces and moments are multiplied by mcvP and mcvM before printing, to match the kN and
        ' kNm headings above.
        e.Graphics.DrawString(mN_Ed(0) * mcvP, prFont, Brushes.Black, Col5, y)
        e.Graphics.DrawString(mMip_Ed(0) * mcvM, prFont, Brushes.Black, Col6a, y)
        e.Graphics.DrawString("n.a", prFont, Brushes.Black, Col8, y) : y += dy

        e.Graphics.DrawString("Brace 1", prFont, Brushes.Black, xOffset, y)
        e.Graphics.DrawString(mH(1), prFont, Brushes.Black, Col1, y)
        e.Graphics.DrawString(mB(1), prFont, Brushes.Black, Col2, y)
        e.Graphics.DrawString(mt(1), prFont, Brushes.Black, Col3, y)
        e.Graphics.DrawString(mFy(1), prFont, Brushes.Black, Col4, y)
        e.Graphics.DrawString(mN_Ed(1) * mcvP, prFont, Brushes.Black, Col5, y)
        ' Brace 1 moments are printed only for RHS braces in Y, X or K gap joints; otherwise both
        ' moment columns show "n.a".
        If mIsRHSbrace And Not (mIs_Kolap Or mIs_KT) Then
            e.Graphics.DrawString(mMip_Ed(1) * mcvM, prFont, Brushes.Black, Col6a, y)
            e.Graphics.DrawString(mMop_Ed(1) * mcvM, prFont, Brushes.Black, Col8, y)
        Else
            e.Graphics.DrawString("n.a", prFont, Brushes.Black, Col6a, y)
            e.Graphics.DrawString("n.a", prFont, Brushes.Black, Col8, y)
        End If
        y += dy

        ' Adds rows for the extra braces: none for Y and X, brace 2 for K joints, and braces 2 and
        ' 3 for KT.
        Select Case True
            Case mIs_TY Or mIs_X  'nothing more to print
            Case mIs_Kgap
                e.Graphics.DrawString("Brace 2", prFont, Brushes.Black, xOffset, y)
                e.Graphics.DrawString(mH(2), prFont, Brushes.Black, Col1, y)
                e.Graphics.DrawString(mB(2), prFont, Brushes.Black, Col2, y)
                e.Graphics.DrawString(mt(2), prFont, Brushes.Black, Col3, y)
                e.Graphics.DrawString(mFy(2), prFont, Brushes.Black, Col4, y)
                e.Graphics.DrawString(mN_Ed(2) * mcvP, prFont, Brushes.Black, Col5, y)
                If mIsRHSbrace Then
                    e.Graphics.DrawString(mMip_Ed(2) * mcvM, prFont, Brushes.Black, Col6a, y)
                    e.Graphics.DrawString(mMop_Ed(2) * mcvM, prFont, Brushes.Black, Col8, y)
                Else
                    e.Graphics.DrawString("n.a", prFont, Brushes.Black, Col6a, y)
                    e.Graphics.DrawString("n.a", prFont, Brushes.Black, Col8, y)
                End If
                y += dy
            Case mIs_Kolap
                e.Graphics.DrawString("Brace 2", prFont, Brushes.Black, xOffset, y)
                e.Graphics.DrawString(mH(2), prFont, Brushes.Black, Col1, y)
                e.Graphics.DrawString(mB(2), prFont, Brushes.Black, Col2, y)
                e.Graphics.DrawString(mt(2), prFont, Brushes.Black, Col3, y)
                e.Graphics.DrawString(mFy(2), prFont, Brushes.Black, Col4, y)
                e.Graphics.DrawString(mN_Ed(2) * mcvP, prFont, Brushes.Black, Col5, y)
                e.Graphics.DrawString("n.a", prFont, Brushes.Black, Col6a, y)
                e.Graphics.DrawString("n.a", prFont, Brushes.Black, Col8, y)
                y += dy
            Case mIs_KT
                e.Graphics.DrawString("Brace 2", prFont, Brushes.Black, xOffset, y)
                e.Graphics.DrawString(mH(2), prFont, Brushes.Black, Col1, y)
                e.Graphics.DrawString(mB(2), prFont, Brushes.Black, Col2, y)
                e.Graphics.DrawString(mt(2), prFont, Brushes.Black, Col3, y)
                e.Graphics.DrawString(mFy(2), prFont, Brushes.Black, Col4, y)
                e.Graphics.DrawString(mN_Ed(2) * mcvP, prFont, Brushes.Black, Col5, y)
                e.Graphics.DrawString("n.a", prFont, Brushes.Black, Col6a, y)
                e.Graphics.DrawString("n.a", prFont, Brushes.Black, Col8, y)
                y += dy
                e.Graphics.DrawString("Brace 3", prFont, Brushes.Black, xOffset, y)
                e.Graphics.DrawString(mH(3), prFont, Brushes.Black, Col1, y)
                e.Graphics.DrawString(mB(3), prFont, Brushes.Black, Col2, y)
                e.Graphics.DrawString(mt(3), prFont, Brushes.Black, Col3, y)
                e.Graphics.DrawString(mFy(3), prFont, Brushes.Black, Col4, y)
                e.Graphics.DrawString(mN_Ed(3) * mcvP, prFont, Brushes.Black, Col5, y)
                e.Graphics.DrawString("n.a", prFont, Brushes.Black, Col6a, y)
                e.Graphics.DrawString("n.a", prFont, Brushes.Black, Col8, y)
                y += dy
            Case Else
                MsgBox("fall through, Printmemberdata")
        End Select
        y += dy


        '
        'Print joint properties
        '
        e.Graphics.DrawString("Joint geometry", prFontb, Brushes.Black, xOffset, y) : y += dy
        ' The chord is always described as RHS; only the brace section type changes this line.
        If mIsRHSbrace Then
            e.Graphics.DrawString("(braces are RHS, chord is RHS)", prFont, Brushes.Black, xOffset, y)
        Else
            e.Graphics.DrawString("(braces are CHS, chord is RHS)", prFont, Brushes.Black, xOffset, y)
        End If
        y += dy
        e.Graphics.DrawString("joint type     = " & mJointType, prFont, Brushes.Black, xOffset, y) : y += dy
        Select Case True
            Case mIs_TY Or mIs_X
            Case mIs_Kgap
                ' The gap is drawn at Col4 without advancing y, so it shares a row with the first
                ' angle line printed below.
                e.Graphics.DrawString("gap   (mm) = " & Format(mGap, "##0.0"), prFont, Brushes.Black, Col4, y)
            Case mIs_Kolap
                ' The overlap ratio and the weld note each take their own row.
                e.Graphics.DrawString("Overlap % = " & Format(mOverlapRatio, "##0.0"), prFont, Brushes.Black, Col4, y) : y += dy
                If mOverlapIsWelded Then
                    e.Graphics.DrawString("The hidden toe of overlapped brace is welded", prFont, Brushes.Black, Col4, y) : y += dy
                Else
                    e.Graphics.DrawString("The hidden toe of overlapped brace is not welded", prFont, Brushes.Black, Col4, y) : y += dy
                End If
        End Select
        ' One angle line is printed per brace. mTheta holds radians, so 0.7854 prints as 45.0
        ' degrees.
        For i As Short = 1 To mNumBraces
            e.Graphics.DrawString(("Ɵ" & i) & "  (deg) = " & Format(mTheta(i) * 180 / Math.PI, "##0.0"), prFont, Brushes.Black, xOffset, y) : y += dy
        Next

        ' The β, γ and Qf line is skipped for K gap and K overlap joints and printed for Y, X and
        ' KT.
        If mJointType = mtype_Kgap Or mJointType = mtype_Kolap Then
        Else
            e.Graphics.DrawString("β = " & Format(mBeta, "##0.00"), prFont, Brushes.Black, xOffset, y)
            e.Graphics.DrawString("Ɣ = " & Format(mGamma, "##0.00"), prFont, Brushes.Black, Col3, y)
            e.Graphics.DrawString("Qf  = " & Format(mQf, "##0.00"), prFont, Brushes.Black, Col6, y)
        End If

        ' A blank line is left before the caller continues drawing below at the updated y.
        y += 2 * dy
        prFont.Dispose()
        prFontb.Dispose()
    End Sub
End Class
