Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class BSEN_19931_8_joints
    Inherits System.Windows.Forms.Form

#Region "Variable descriptions: input, intermediate and output and declarations"

    ''' <summary>
    ''' Draws the joint sketch on a new wid by hgt bitmap and returns it, so the caller owns the
    ''' bitmap. mH(0) must be non-zero, and so must Sin(mTheta) of each drawn brace, because both
    ''' divide pixel sizes that are stored in Long variables, and converting an infinite result to
    ''' Long fails.
    ''' </summary>
    Private Function Draw_geometryBMPsafe(wid As Single, hgt As Single) As Drawing.Bitmap
        'creates a Bitmap and then draws on it
        'safe routine uses local bitmap and then copies it to the one used for display.
        Dim NetBitMap As New System.Drawing.Bitmap(wid, hgt, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        Dim myGraphics As System.Drawing.Graphics = Graphics.FromImage(NetBitMap)
        myGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        myGraphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        myGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        'can also try for cleartype fonts. ClearTypeGridFit

        Dim wid_pic, hgt_pic As Long
        Dim penJoint As New Pen(Color.DarkSlateGray, 1)
        Dim penBlack As New Pen(Color.Black, 1)
        Dim penWhite As New Pen(Color.White, 1)
        Dim dashed As Single() = {8, 2, 2, 2}
        Dim penDash As New Pen(Color.White, 1)
        penDash.DashPattern = dashed

        Dim fnt_reg As New Font("Arial", 10, FontStyle.Regular)
        Dim fnt_bold As New Font("Arial", 10, FontStyle.Bold)
        Dim fnt_big As New Font("Arial", 12, FontStyle.Bold)
        Dim brushIcon As New SolidBrush(Color.DarkSlateGray)
        Dim brushMemb1 As New SolidBrush(Color.Gray)
        Dim brushBrace2 As New SolidBrush(Color.DarkBlue)
        Dim brushBrace3 As New SolidBrush(Color.DarkRed)
        Dim brushW As New SolidBrush(Color.White)

        Dim ineg, ipos, nFW, mFW As Long
        Dim memberRectangle As Rectangle
        Dim p(3) As Point
        Dim bracePoints(3) As Point
        Dim plines(1) As Point

        wid_pic = picPlot.Width
        hgt_pic = picPlot.Height
        ' Moves the origin to the horizontal centre and two thirds of the way down the picture
        ' box. Y still grows downward, so -chord_depth_pic / 2 is the top face of the chord, where
        ' every brace meets it.
        myGraphics.TranslateTransform(wid_pic / 2, 2 / 3 * hgt_pic)
        Dim thick_pic_unitchord As Double
        Dim chord_depth_pic As Long

        'DrawStiffnessSchematic
        thick_pic_unitchord = 0.15 * hgt / mH(0)
        chord_depth_pic = thick_pic_unitchord * mH(0)

        'draw the chord
        memberRectangle.Height = thick_pic_unitchord * mH(0)
        ' The chord spans 80% of the picture width, centred on the origin, with its centreline on
        ' Y = 0.
        memberRectangle.Width = 0.8 * wid_pic
        memberRectangle.X = -memberRectangle.Width / 2
        memberRectangle.Y = -memberRectangle.Height / 2
        myGraphics.FillRectangle(brushIcon, memberRectangle)
        mFW = -0.5 * myGraphics.MeasureString("Chord", fnt_reg).Width
        ' The label is placed half a chord depth below the chord's lower face.
        nFW = memberRectangle.Height
        myGraphics.DrawString("Chord", fnt_bold, Brushes.Black, mFW, nFW)

        'draw the reaction bar
        plines(0).X = -memberRectangle.Width / 2
        plines(0).Y = 0
        plines(1).X = memberRectangle.Width / 2
        plines(1).Y = 0
        myGraphics.DrawLine(penDash, plines(0), plines(1))

        'member depth
        Dim member_length As Long 'pixel length of member
        Dim member_thick As Long 'pixel thick of member

        Dim gap_width As Long 'pixel gap betwin members
        ' Every brace is drawn with the same length, 0.3 of hgt, whatever its size. Only the
        ' widths follow mH.
        member_thick = 0.3 * hgt 'independant of member.
        ' Depth below the chord face where each dashed centreline starts. At 0.9 of the chord
        ' depth, the line begins inside the chord.
        member_length = 0.9 * chord_depth_pic 'arbitary length

        'initilise the locations of the members and loads
        Dim brace_width As Long 'pixel width of the current brace
        Dim inumber As Int16

        ' KT layout: brace 3 is centred on the origin, and braces 1 and 2 are placed on either
        ' side of it, each leaving a clear scaled mGap on the chord face.
        If mIs_KT Then 'K type bracing gap
            'far right brace
            'number identifies the member with the Nstuff list
            'in particular it is used to identify the depth of the member (mh(inumber)).
            'the fourth member is a special case because of the truss bracing.
            inumber = 3
            'the member thickness
            brace_width = thick_pic_unitchord * mH(inumber)
            ineg = 0
            'need to calculate the locating dimensions for the
            gap_width = 0.5 * brace_width / Math.Sin(mTheta(inumber))
            ipos = gap_width
            ' Polygon order: heel on the chord face, then member_thick up the brace axis, then
            ' across by brace_width (cos(pi/2 - theta) equals sin(theta)), then the toe one
            ' footprint from the heel. Because of this order the far edge runs parallel to the
            ' axis.
            p(0).X = -(ineg + gap_width)
            p(0).Y = -chord_depth_pic / 2
            p(1).X = p(0).X - (member_thick * Math.Cos(mTheta(inumber)))
            p(1).Y = p(0).Y - (member_thick * Math.Sin(mTheta(inumber)))
            p(2).X = p(1).X + (brace_width * Math.Cos((Math.PI / 2) - mTheta(inumber)))
            p(2).Y = p(1).Y - (brace_width * Math.Sin((Math.PI / 2) - mTheta(inumber)))
            p(3).X = p(0).X + (2 * gap_width)
            p(3).Y = p(0).Y

            ' A failure while filling or labelling one brace is swallowed so that the remaining
            ' braces are still drawn. The coordinate arithmetic above runs outside the Try.
            Try
                myGraphics.FillPolygon(brushBrace3, p)

                'write in brace number
                mFW = (p(1).X + p(3).X) / 2
                nFW = (p(0).Y + p(2).Y) / 2
                myGraphics.DrawString(CStr(inumber), fnt_bold, Brushes.White, mFW, nFW)

                'draw a bracing line down the member
                ineg = 0
                'have to unget back to the shoulder of the brace, then up to the co-ordinates
                plines(0).X = ineg + (member_length / Math.Tan(mTheta(inumber)))
                plines(0).Y = -chord_depth_pic / 2 + member_length
                plines(1).X = plines(0).X - (member_thick * Math.Cos(mTheta(inumber)))
                plines(1).Y = plines(0).Y - (member_thick * Math.Sin(mTheta(inumber)))
                myGraphics.DrawLine(penDash, plines(0), plines(1))
            Catch excep As Exception
            End Try

            inumber = 1
            brace_width = thick_pic_unitchord * mH(inumber)
            gap_width = 0.5 * brace_width / Math.Sin(mTheta(inumber))
            ' Centre of brace 1's footprint, measured leftwards: brace 3's half footprint, then
            ' the scaled gap, then brace 1's own half footprint. This puts brace 1's toe p(3)
            ' exactly one scaled gap to the left of brace 3's heel at -ipos.
            ineg = ipos + (thick_pic_unitchord * mGap) + (gap_width)
            'that the include the overlap factor from the brace

            p(0).X = -(ineg + gap_width)
            p(0).Y = -chord_depth_pic / 2
            p(1).X = p(0).X - (member_thick * Math.Cos(mTheta(inumber)))
            p(1).Y = p(0).Y - (member_thick * Math.Sin(mTheta(inumber)))
            p(2).X = p(1).X + (brace_width * Math.Cos((Math.PI / 2) - mTheta(inumber)))
            p(2).Y = p(1).Y - (brace_width * Math.Sin((Math.PI / 2) - mTheta(inumber)))
            p(3).X = p(0).X + (2 * gap_width)
            p(3).Y = p(0).Y

            Try
                myGraphics.FillPolygon(brushMemb1, p)
                'write in brace number
                mFW = (p(1).X + p(3).X) / 2
                nFW = (p(0).Y + p(2).Y) / 2
                myGraphics.DrawString(CStr(inumber), fnt_bold, Brushes.White, mFW, nFW)

                ' Negated so that the centreline starts at the centre of brace 1's footprint, to
                ' the left of the origin.
                ineg = -ineg
                'have to unget back to the shoulder of the brace, then up to the co-ordinates
                plines(0).X = ineg + (member_length / Math.Tan(mTheta(inumber)))
                plines(0).Y = -chord_depth_pic / 2 + member_length
                plines(1).X = plines(0).X - (member_thick * Math.Cos(mTheta(inumber)))
                plines(1).Y = plines(0).Y - (member_thick * Math.Sin(mTheta(inumber)))
                myGraphics.DrawLine(penDash, plines(0), plines(1))

            Catch excep As Exception
            End Try


            inumber = 2
            brace_width = thick_pic_unitchord * mH(inumber)
            'need to calculate the locating dimensions for the
            gap_width = 0.5 * brace_width / Math.Sin(mTheta(inumber))
            ' Brace 2 mirrors brace 1 on the right. Its heel sits one scaled gap to the right of
            ' brace 3's toe at +ipos, and because it leans right, the X offsets along its axis are
            ' added.
            ineg = ipos + (thick_pic_unitchord * mGap) + (gap_width)
            p(0).X = ineg - gap_width
            p(0).Y = -chord_depth_pic / 2
            p(1).X = p(0).X + (member_thick * Math.Cos(mTheta(inumber)))
            p(1).Y = p(0).Y - (member_thick * Math.Sin(mTheta(inumber)))
            p(2).X = p(1).X + (brace_width * Math.Cos((Math.PI / 2) - mTheta(inumber)))
            p(2).Y = p(1).Y + (brace_width * Math.Sin((Math.PI / 2) - mTheta(inumber)))
            p(3).X = p(0).X + (2 * gap_width)
            p(3).Y = p(0).Y
            Try
                myGraphics.FillPolygon(brushBrace2, p)

                'write in brace number
                mFW = (p(0).X + p(2).X) / 2
                nFW = (-(chord_depth_pic - p(1).Y)) / 2
                myGraphics.DrawString(CStr(inumber), fnt_bold, Brushes.White, mFW, nFW)

                'draw a line down the member for kicos of a K type
                ineg = p(0).X + gap_width
                'that the include the overlap factor from the brace
                'have to unget back to the shoulder of the brace, then up to the co-ordinates
                plines(0).X = ineg - (member_length / Math.Tan(mTheta(inumber)))
                plines(0).Y = -chord_depth_pic / 2 + member_length
                plines(1).X = plines(0).X + (member_thick * Math.Cos(mTheta(inumber)))
                plines(1).Y = plines(0).Y - (member_thick * Math.Sin(mTheta(inumber)))
                myGraphics.DrawLine(penDash, plines(0), plines(1))
            Catch excep As Exception
            End Try


        Else
            ' In the K layouts gap_width is the full footprint, not half of it as in the KT
            ' branch. Brace 2 is drawn only for K-gap and K-overlap. Any other joint type gets
            ' brace 1 alone.
            If (mIs_Kgap Or mIs_Kolap) Then
                inumber = 2
                brace_width = thick_pic_unitchord * mH(inumber)
                'need to calculate the locating dimensions for the
                gap_width = brace_width / Math.Sin(mTheta(inumber))
                ' K-gap: brace 2's heel sits the scaled gap to the right of brace 1's toe, which
                ' is at the origin. K-overlap: mOverlapRatio is a percentage of brace 2's
                ' footprint. A positive value puts the heel left of the origin, inside brace 1's
                ' footprint, and a negative one moves it right. Example: a 40 px footprint with 25
                ' gives a heel at -10 px.
                If mIs_Kgap Then
                    ineg = thick_pic_unitchord * mGap
                Else
                    'it is assumed that a positive overlap means that the member is not overlapping the other member.
                    'generally a 50% overlap would also be acceptable
                    ineg = -mOverlapRatio / 100 * gap_width
                End If

                p(0).X = ineg
                p(0).Y = -chord_depth_pic / 2
                p(1).X = p(0).X + (member_thick * Math.Cos(mTheta(inumber)))
                p(1).Y = p(0).Y - (member_thick * Math.Sin(mTheta(inumber)))
                p(2).X = p(1).X + (brace_width * Math.Cos((Math.PI / 2) - mTheta(inumber)))
                p(2).Y = p(1).Y + (brace_width * Math.Sin((Math.PI / 2) - mTheta(inumber)))
                p(3).X = p(0).X + (gap_width)
                p(3).Y = p(0).Y
                Try
                    myGraphics.FillPolygon(brushBrace2, p)
                    'write in brace number
                    mFW = (p(0).X + p(2).X) / 2
                    nFW = (-(chord_depth_pic - p(1).Y)) / 2
                    'need to write text on light background in overlap conditions.
                    If mIs_Kolap Then
                        myGraphics.DrawString(CStr(inumber), fnt_bold, Brushes.White, mFW, nFW)
                    Else
                        myGraphics.DrawString(CStr(inumber), fnt_bold, brushW, mFW, nFW)
                    End If

                    'draw a line down the member for kicos of a K type
                    ineg = p(0).X + (gap_width / 2) 'that the include the overlap factor from the brace
                    'have to unget back to the shoulder of the brace, then up to the co-ordinates
                    plines(0).X = ineg - (member_length / Math.Tan(mTheta(inumber)))
                    plines(0).Y = -chord_depth_pic / 2 + member_length
                    plines(1).X = plines(0).X + (member_thick * Math.Cos(mTheta(inumber)))
                    plines(1).Y = plines(0).Y - (member_thick * Math.Sin(mTheta(inumber)))
                    myGraphics.DrawLine(penDash, plines(0), plines(1))

                Catch excep As Exception
                End Try
            End If
            'member 1 expected to be horozontal and either a C or K
            inumber = 1
            brace_width = thick_pic_unitchord * mH(inumber)
            'need to calculate the locating dimensions for the
            gap_width = brace_width / Math.Sin(mTheta(inumber))
            ' Brace 1 is drawn toe first: bracePoints(0) is its toe at the origin and
            ' bracePoints(1) its heel, one footprint to the left.
            bracePoints(0).X = 0
            bracePoints(0).Y = -chord_depth_pic / 2
            bracePoints(1).X = bracePoints(0).X - gap_width
            bracePoints(1).Y = bracePoints(0).Y
            'draw the parallel bracery strut
            bracePoints(2).X = bracePoints(1).X - (member_thick * Math.Cos(mTheta(inumber)))
            bracePoints(2).Y = bracePoints(1).Y - (member_thick * Math.Sin(mTheta(inumber)))
            bracePoints(3).X = bracePoints(2).X + (brace_width * Math.Cos((Math.PI / 2) - mTheta(inumber)))
            bracePoints(3).Y = bracePoints(2).Y - (brace_width * Math.Sin((Math.PI / 2) - mTheta(inumber)))
            Try
                myGraphics.FillPolygon(brushMemb1, bracePoints)
                'write in brace number
                mFW = (bracePoints(0).X + bracePoints(2).X) / 2
                nFW = (bracePoints(1).Y + bracePoints(3).Y) / 2
                'need to write text on light background in overlap conditions.
                If mIs_Kolap Then
                    myGraphics.DrawString(CStr(inumber), fnt_bold, Brushes.White, mFW, nFW)
                Else
                    myGraphics.DrawString(CStr(inumber), fnt_bold, brushW, mFW, nFW)
                End If

                'draw center lines for cases which have two braces
                ineg = (-gap_width) / 2
                'have to unget back to the shoulder of the brace, then up to the co-ordinates
                plines(0).X = ineg + (member_length / Math.Tan(mTheta(inumber)))
                plines(0).Y = -chord_depth_pic / 2 + member_length
                plines(1).X = plines(0).X - (member_thick * Math.Cos(mTheta(inumber)))
                plines(1).Y = plines(0).Y - (member_thick * Math.Sin(mTheta(inumber)))
                myGraphics.DrawLine(penDash, plines(0), plines(1))

            Catch excep As Exception
            End Try
            'member 1 second diagonal brace always plotted
            inumber = 1
            brace_width = thick_pic_unitchord * mH(inumber)
            'need to calculate the locating dimensions for the
            gap_width = brace_width / Math.Sin(mTheta(inumber))
            bracePoints(0).X = 0
            bracePoints(0).Y = -chord_depth_pic / 2
            bracePoints(1).X = bracePoints(0).X - gap_width
            bracePoints(1).Y = bracePoints(0).Y
            'draw the parallel bracery strut
            bracePoints(2).X = bracePoints(1).X - (member_thick * Math.Cos(mTheta(inumber)))
            bracePoints(2).Y = bracePoints(1).Y - (member_thick * Math.Sin(mTheta(inumber)))
            bracePoints(3).X = bracePoints(2).X + (brace_width * Math.Cos((Math.PI / 2) - mTheta(inumber)))
            bracePoints(3).Y = bracePoints(2).Y - (brace_width * Math.Sin((Math.PI / 2) - mTheta(inumber)))
            Try
                myGraphics.FillPolygon(brushMemb1, bracePoints)
                'write in brace number
                mFW = (bracePoints(0).X + bracePoints(2).X) / 2
                nFW = (bracePoints(1).Y + bracePoints(3).Y) / 2
                'need to write text on light background in overlap conditions.
                If mIs_Kolap Then
                    myGraphics.DrawString(CStr(inumber), fnt_bold, Brushes.White, mFW, nFW)
                Else
                    myGraphics.DrawString(CStr(inumber), fnt_bold, brushW, mFW, nFW)
                End If

                'draw center lines for cases which have two braces
                ineg = (-gap_width) / 2
                'have to unget back to the shoulder of the brace, then up to the co-ordinates
                plines(0).X = ineg + (member_length / Math.Tan(mTheta(inumber)))
                plines(0).Y = -chord_depth_pic / 2 + member_length
                plines(1).X = plines(0).X - (member_thick * Math.Cos(mTheta(inumber)))
                plines(1).Y = plines(0).Y - (member_thick * Math.Sin(mTheta(inumber)))
                myGraphics.DrawLine(penDash, plines(0), plines(1))

            Catch excep As Exception
            End Try

        End If
        penJoint.Dispose() : penBlack.Dispose() : penWhite.Dispose() : penDash.Dispose()
        fnt_reg.Dispose() : fnt_bold.Dispose() : fnt_big.Dispose()
        brushIcon.Dispose() : brushMemb1.Dispose() : brushBrace2.Dispose() : brushBrace3.Dispose() : brushW.Dispose()
        myGraphics.Dispose()
        Return (NetBitMap)

    End Function

    ''' <summary>
    ''' "CLEAR" in any letter case hides the label; any other text is shown as the message. s must
    ''' not be Nothing, because ToUpper is called on it first.
    ''' </summary>
    Private Sub DisplayError(ByRef s As String)

        If (s.ToUpper = "CLEAR") Then
            lblerror.Visible = False
        Else
            lblerror.Visible = True
            lblerror.Text = s
        End If


    End Sub
#End Region

#Region "textchanged"
    ''' <summary>
    ''' Shared handler for the member boxes. It returns at once while mIsInitialising is set, so
    ''' filling the boxes does not recalculate on partly set values. The tens digit of index picks
    ''' the member (0 is the chord, 1 to 3 are the braces) and the units digit picks the field: 1
    ''' depth, 2 width, 3 thickness, 4 yield strength, 6 axial load, 7 in-plane moment, 8
    ''' out-of-plane moment. Val reads the leading number and gives 0 for text that does not start
    ''' with one, so partial entries still recalculate. Indices with no case change nothing but
    ''' still recalculate.
    ''' </summary>
    Private Sub txtIn_TextChanged(index As Short)
        ' used by all text boxes to check value and apply units.
        If mIsInitialising Then Exit Sub

        Select Case index
            Case 1
                ' chord depth
                mH(0) = Val(txtIn_01.Text)
            Case 2
                ' width
                mB(0) = Val(txtIn_02.Text)
            Case 3
                ' thickness, web
                mt(0) = Val(txtIn_03.Text)
            Case 4
                ' yield strength
                mFy(0) = Val(txtIn_04.Text)

                'the steel grade applies to all members. (otherwise different check required)
                txtIn_14.Text = mFy(0)
                ' Writing a brace box raises its TextChanged when the text differs. That stores
                ' mFy(1) to mFy(3) and recalculates once per box before the recalculation at the
                ' end of this call.
                txtIn_24.Text = mFy(0)
                txtIn_34.Text = mFy(0)

            ' Index 5 has no field. Loads below are stored as the entry times 1000, so 12.5
            ' becomes 12500, and moments as the entry times 1 000 000.
            Case 5
                'do nothing

            Case 6
                ' design axial load
                mN_Ed(0) = Val(txtIn_06.Text) * 1000
            Case 7
                ' design moment ip
                mMip_Ed(0) = Val(txtIn_07.Text) * 1000000
            Case 11
                ' brace height mH(1)
                mH(1) = Val(txtIn_11.Text)

            Case 12
                ' diamenter
                mB(1) = Val(txtIn_12.Text)
            Case 13
                ' thickness
                mt(1) = Val(txtIn_13.Text)

            Case 14
                ' yield strength
                mFy(1) = Val(txtIn_14.Text)

            Case 15
                ' angle
                mTheta(1) = Val(txtIn_15.Text)
                ' Angles are entered in degrees and stored in radians. Only values above 90 are
                ' clamped, and the box is rewritten to show 90 (which runs this case again), so the
                ' angle is read back from the box. Zero and negative angles pass through unchanged.
                If mTheta(1) > 90 Then
                    txtIn_15.Text = CStr(90)
                End If
                mTheta(1) = (Math.PI / 180) * Val(txtIn_15.Text)
            Case 16
                ' design load
                mN_Ed(1) = Val(txtIn_16.Text) * 1000
            Case 17
                'design moment
                mMip_Ed(1) = Val(txtIn_17.Text) * 1000000
            Case 18
                'design moment
                mMop_Ed(1) = Val(txtIn_18.Text) * 1000000

            Case 21
                ' brace height mH(2)
                mH(2) = Val(txtIn_21.Text)

            Case 22
                ' diamenter
                mB(2) = Val(txtIn_22.Text)
            Case 23
                ' thickness
                mt(2) = Val(txtIn_23.Text)

            Case 24
                ' yield strength
                mFy(2) = Val(txtIn_24.Text)

            Case 25
                ' angle
                mTheta(2) = Val(txtIn_25.Text)
                ' Same clamp and conversion as for brace 1.
                If mTheta(2) > 90 Then
                    txtIn_25.Text = CStr(90)
                End If
                mTheta(2) = (Math.PI / 180) * Val(txtIn_25.Text)
            Case 26
                ' design load
                mN_Ed(2) = Val(txtIn_26.Text) * 1000
            Case 27
                'design moment
                mMip_Ed(2) = Val(txtIn_27.Text) * 1000000
            Case 28
                'design moment
                mMop_Ed(2) = Val(txtIn_28.Text) * 1000000

            Case 31
                ' brace height mH(3)
                mH(3) = Val(txtIn_31.Text)

            Case 32
                ' diamenter
                mB(3) = Val(txtIn_32.Text)
            Case 33
                ' thickness
                mt(3) = Val(txtIn_33.Text)

            Case 34
                ' yield strength
                mFy(3) = Val(txtIn_34.Text)

            Case 35
                ' angle
                mTheta(3) = Val(txtIn_35.Text)
                ' Same clamp and conversion as for brace 1.
                If mTheta(3) > 90 Then
                    txtIn_35.Text = CStr(90)
                End If
                mTheta(3) = (Math.PI / 180) * Val(txtIn_35.Text)
            Case 36
                ' design load
                mN_Ed(3) = Val(txtIn_36.Text) * 1000
            Case 37
                'design moment
                mMip_Ed(3) = Val(txtIn_37.Text) * 1000000
            Case 38
                'design moment
                mMop_Ed(3) = Val(txtIn_38.Text) * 1000000
        End Select
        Recalculate_All()
    End Sub
    ''' <summary>
    ''' Index 0 sets mTpFlange, index 2 sets mTpWeb and index 1 is ignored. Every call recalculates
    ''' unless the form is initialising.
    ''' </summary>
    Private Sub txtReinforcement_Changed(index As Short)
        If mIsInitialising Then Exit Sub
        Select Case index
            Case 0
                ' chord flange thickening thickness
                mTpFlange = Val(txtReinforcement_0.Text)

            Case 1
                ' chord web thickening thickness
                'do nothing
            Case 2
                mTpWeb = Val(txtReinforcement_2.Text)
        End Select
        Recalculate_All()
    End Sub
    ''' <summary>
    ''' A RadioButton raises CheckedChanged when it is cleared as well as when it is set, so
    ''' switching joint type calls optJoint_Changed twice, once for the old button and once for the
    ''' new one.
    ''' </summary>
    Private Sub optJoint_0_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles optJoint_0.CheckedChanged
        optJoint_Changed(0)
    End Sub
    Private Sub optJoint_1_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles optJoint_1.CheckedChanged
        optJoint_Changed(1)
    End Sub

    Private Sub optJoint_2_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles optJoint_2.CheckedChanged
        optJoint_Changed(2)
    End Sub
    Private Sub optJoint_3_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles optJoint_3.CheckedChanged
        optJoint_Changed(3)
    End Sub
    Private Sub optJoint_4_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles optJoint_4.CheckedChanged
        optJoint_Changed(4)
    End Sub
#End Region


#Region "gap , olap  and other new features"
    Private Sub optBraceType_0_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles optBraceType_0.CheckedChanged
        ' Acts only for the button being set. The button being cleared also raises CheckedChanged,
        ' and without this test it would overwrite the brace type.
        If optBraceType_0.Checked Then
            mIsRHSbrace = True
            mSectionFactor = 1.0#
            SetUp_CHS_RHS()
            Recalculate_All()
        End If
    End Sub

    Private Sub optBraceType_1_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles optBraceType_1.CheckedChanged
        If optBraceType_1.Checked Then
            mIsRHSbrace = False
            ' pi/4, about 0.785, is the area of a circle divided by the area of its enclosing
            ' square.
            mSectionFactor = Math.PI / 4.0#
            SetUp_CHS_RHS()
            Recalculate_All()
        End If
    End Sub
    Private Sub txtIn_gap_Enter() Handles txtIn_gap.Enter
        General1.Got_focus_txt(Me.txtIn_gap)
    End Sub
    Private Sub txtIn_gap_Leave() Handles txtIn_gap.Leave
        General1.Lost_focus_txt(Me.txtIn_gap)
    End Sub

    Private Sub txtIn_gap_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_gap.KeyPress
        General1.KeyPress_TAB(e)

    End Sub
    Private Sub txtIn_gap_TextChanged(sender As Object, e As System.EventArgs) Handles txtIn_gap.TextChanged
        ' mGap must be in the same length unit as mH, because the sketch scales both by
        ' thick_pic_unitchord. This handler has no mIsInitialising check, so it recalculates on
        ' every text change.
        mGap = Val(txtIn_gap.Text)
        Recalculate_All()
    End Sub
    Private Sub txtIn_olap_Enter() Handles txtIn_olap.Enter
        General1.Got_focus_txt(Me.txtIn_olap)
    End Sub
    Private Sub txtIn_olap_Leave() Handles txtIn_olap.Leave
        General1.Lost_focus_txt(Me.txtIn_olap)
    End Sub

    Private Sub txtIn_olap_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_olap.KeyPress
        General1.KeyPress_TAB(e)

    End Sub
    Private Sub txtIn_olap_TextChanged(sender As Object, e As System.EventArgs) Handles txtIn_olap.TextChanged
        ' Percentage of brace 2's footprint, as used for the K-overlap placement in
        ' Draw_geometryBMPsafe.
        mOverlapRatio = Val(txtIn_olap.Text)
        Recalculate_All()
    End Sub
#End Region
#Region "handle input text changes on splititng textigoux."


    Private Sub txtIn_01_Enter() Handles txtIn_01.Enter
        General1.Got_focus_txt(Me.txtIn_01)
    End Sub
    Private Sub txtIn_01_Leave() Handles txtIn_01.Leave
        General1.Lost_focus_txt(Me.txtIn_01)
    End Sub

    Private Sub txtIn_01_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_01.KeyPress
        General1.KeyPress_TAB(e)

    End Sub

    Private Sub txtIn_01_TextChanged(sender As Object, e As System.EventArgs) Handles txtIn_01.TextChanged
        txtIn_TextChanged(1)
    End Sub

    Private Sub txtIn_02_Enter() Handles txtIn_02.Enter
        General1.Got_focus_txt(Me.txtIn_02)
    End Sub
    Private Sub txtIn_02_Leave() Handles txtIn_02.Leave
        General1.Lost_focus_txt(Me.txtIn_02)
    End Sub

    Private Sub txtIn_02_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_02.KeyPress
        General1.KeyPress_TAB(e)

    End Sub

    Private Sub txtIn_02_TextChanged(sender As Object, e As System.EventArgs) Handles txtIn_02.TextChanged
        txtIn_TextChanged(2)
    End Sub

    Private Sub txtIn_03_Enter() Handles txtIn_03.Enter
        General1.Got_focus_txt(Me.txtIn_03)
    End Sub
    Private Sub txtIn_03_Leave() Handles txtIn_03.Leave
        General1.Lost_focus_txt(Me.txtIn_03)
    End Sub

    Private Sub txtIn_03_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_03.KeyPress
        General1.KeyPress_TAB(e)

    End Sub

    Private Sub txtIn_03_TextChanged(sender As Object, e As System.EventArgs) Handles txtIn_03.TextChanged
        txtIn_TextChanged(3)
    End Sub

    Private Sub txtIn_04_Enter() Handles txtIn_04.Enter
        General1.Got_focus_txt(Me.txtIn_04)
    End Sub
    Private Sub txtIn_04_Leave() Handles txtIn_04.Leave
        General1.Lost_focus_txt(Me.txtIn_04)
    End Sub

    Private Sub txtIn_04_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_04.KeyPress
        General1.KeyPress_TAB(e)

    End Sub

    Private Sub txtIn_04_TextChanged(sender As Object, e As System.EventArgs) Handles txtIn_04.TextChanged
        txtIn_TextChanged(4)
    End Sub

    Private Sub txtIn_06_Enter() Handles txtIn_06.Enter
        General1.Got_focus_txt(Me.txtIn_06)
    End Sub
    Private Sub txtIn_06_Leave() Handles txtIn_06.Leave
        General1.Lost_focus_txt(Me.txtIn_06)
    End Sub

    Private Sub txtIn_06_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_06.KeyPress
        General1.KeyPress_TAB(e)

    End Sub

    Private Sub txtIn_06_TextChanged(sender As Object, e As System.EventArgs) Handles txtIn_06.TextChanged
        txtIn_TextChanged(6)
    End Sub

    Private Sub txtIn_07_Enter() Handles txtIn_07.Enter
        General1.Got_focus_txt(Me.txtIn_07)
    End Sub
    Private Sub txtIn_07_Leave() Handles txtIn_07.Leave
        General1.Lost_focus_txt(Me.txtIn_07)
    End Sub

    Private Sub txtIn_07_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_07.KeyPress
        General1.KeyPress_TAB(e)

    End Sub

    Private Sub txtIn_07_TextChanged(sender As Object, e As System.EventArgs) Handles txtIn_07.TextChanged
        txtIn_TextChanged(7)
    End Sub

    Private Sub txtIn_11_Enter() Handles txtIn_11.Enter
        General1.Got_focus_txt(Me.txtIn_11)
    End Sub
    Private Sub txtIn_11_Leave() Handles txtIn_11.Leave
        General1.Lost_focus_txt(Me.txtIn_11)
    End Sub

    Private Sub txtIn_11_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_11.KeyPress
        General1.KeyPress_TAB(e)

    End Sub

    Private Sub txtIn_11_TextChanged(sender As Object, e As System.EventArgs) Handles txtIn_11.TextChanged
        txtIn_TextChanged(11)
    End Sub

    Private Sub txtIn_12_Enter() Handles txtIn_12.Enter
        General1.Got_focus_txt(Me.txtIn_12)
    End Sub
    Private Sub txtIn_12_Leave() Handles txtIn_12.Leave
        General1.Lost_focus_txt(Me.txtIn_12)
    End Sub

    Private Sub txtIn_12_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_12.KeyPress
        General1.KeyPress_TAB(e)

    End Sub

    Private Sub txtIn_12_TextChanged(sender As Object, e As System.EventArgs) Handles txtIn_12.TextChanged
        txtIn_TextChanged(12)
    End Sub

    Private Sub txtIn_13_Enter() Handles txtIn_13.Enter
        General1.Got_focus_txt(Me.txtIn_13)
    End Sub
    Private Sub txtIn_13_Leave() Handles txtIn_13.Leave
        General1.Lost_focus_txt(Me.txtIn_13)
    End Sub

    Private Sub txtIn_13_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_13.KeyPress
        General1.KeyPress_TAB(e)

    End Sub

    Private Sub txtIn_13_TextChanged(sender As Object, e As System.EventArgs) Handles txtIn_13.TextChanged
        txtIn_TextChanged(13)
    End Sub


    Private Sub txtIn_14_Enter() Handles txtIn_14.Enter
        General1.Got_focus_txt(Me.txtIn_14)
    End Sub
    Private Sub txtIn_14_Leave() Handles txtIn_14.Leave
        General1.Lost_focus_txt(Me.txtIn_14)
    End Sub

    Private Sub txtIn_14_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_14.KeyPress
        General1.KeyPress_TAB(e)

    End Sub

    Private Sub txtIn_14_TextChanged(sender As Object, e As System.EventArgs) Handles txtIn_14.TextChanged
        txtIn_TextChanged(14)
    End Sub


    Private Sub txtIn_15_Enter() Handles txtIn_15.Enter
        General1.Got_focus_txt(Me.txtIn_15)
    End Sub
    Private Sub txtIn_15_Leave() Handles txtIn_15.Leave
        General1.Lost_focus_txt(Me.txtIn_15)
    End Sub

#End Region

End Class
