Partial Public Class BSEN_19931_8_joints
    Inherits System.Windows.Forms.Form

    'variables updated from clsJoints

#Region "Draw Functions"
    Private Function Draw_geometryBMP(
                            ByVal wid As Single,
                            ByVal hgt As Single) As System.Drawing.Bitmap

        Dim bmp As New System.Drawing.Bitmap(CInt(wid), CInt(hgt), Imaging.PixelFormat.Format32bppPArgb)

        Dim grp As Drawing.Graphics = Drawing.Graphics.FromImage(bmp)

        grp.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        'Type.SmoothingMode smoothing modes improve appearance of curves and lines
        grp.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        grp.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

        Dim myXbox As Long
        Dim myYbox As Long
        Dim myPenGridLine As New System.Drawing.Pen(Drawing.Color.DarkSlateGray, 1)
        Dim myPenOutline As New System.Drawing.Pen(Drawing.Color.Black, 1)
        Dim myPenWhite As New System.Drawing.Pen(Drawing.Color.White, 1)
        Dim dashSamples() As Single = {8, 2, 2, 2}
        Dim myPenHidden As New System.Drawing.Pen(Drawing.Color.White, 1)
        ' Dash and gap lengths are multiples of the pen width, giving a long-dash, short-dash
        ' centre line pattern.
        myPenHidden.DashPattern = dashSamples

        Dim myFontNormal As System.Drawing.Font =
            New System.Drawing.Font("Arial", 10, FontStyle.Regular)
        Dim myFontBold As System.Drawing.Font =
                New System.Drawing.Font("Arial", 10, FontStyle.Bold)
        Dim myFontBoldTitle As System.Drawing.Font =
        New System.Drawing.Font("Arial", 12, FontStyle.Bold)
        Dim myBrushDarkSlateGray As New SolidBrush(Drawing.Color.DarkSlateGray)
        Dim myBrushDarkGray As New SolidBrush(Drawing.Color.Gray)
        Dim myBrushDarkBlue As New SolidBrush(Drawing.Color.DarkBlue)
        Dim myBrushDarkRed As New SolidBrush(Drawing.Color.DarkRed)
        Dim myBrushWhite As New SolidBrush(Drawing.Color.White)

        Dim myLength2 As Long
        Dim mySeparation As Long 'gap between members
        Dim myXoffset As Long
        Dim myWidthTxt As Long
        Dim myHeightTxt As Long
        Dim myLength3 As Long
        Dim myYoffset As Long
        Dim rect As Rectangle
        Dim pts(3) As Point
        Dim ptsH(3) As Point
        Dim ptsW(1) As Point

        ' The origin is set from picPlot's size, not from wid and hgt, so the sketch is centred
        ' only when the two match.
        myXbox = picPlot.Width
        myYbox = picPlot.Height
        'Translation
        grp.TranslateTransform(myXbox / 2, 2 / 3 * myYbox)

        ' Scale from model units to pixels so the chord height mH(0) fills 15% of the bitmap
        ' height. For example, hgt 400 and mH(0) 200 give 0.3 px per unit and a 60 px chord. mH(0)
        ' must be non-zero: zero makes this infinite, and the conversion to Long below throws
        ' outside any Try.
        Dim myUnityLen As Double = 0.15 * hgt / mH(0)
        Dim myMainMemberLen As Long = myUnityLen * mH(0)
        rect.Height = myUnityLen * mH(0)
        rect.Width = 0.8 * myXbox 'make drawing 80% of width and centralize
        ' Negative half sizes centre the chord on the origin, so its top face is at y =
        ' -rect.Height/2, where every brace toe is placed.
        rect.X = (0 - rect.Width) / 2
        rect.Y = (0 - rect.Height) / 2
        grp.FillRectangle(myBrushDarkSlateGray, rect)

        'Draw label
        myWidthTxt = -0.5 * grp.MeasureString("Chord", myFontBold).Width
        ' Puts the label half a chord height below the chord's lower face.
        myHeightTxt = rect.Height
        grp.DrawString("Chord", myFontBold, Drawing.Brushes.Black, myWidthTxt, myHeightTxt)

        'draw centreline
        ptsW(0).X = (0 - rect.Width) / 2
        ptsW(0).Y = 0
        ptsW(1).X = rect.Width / 2
        ptsW(1).Y = 0

        grp.DrawLine(myPenHidden, ptsW(0), ptsW(1))

        'membrs in centre - sticks out 30% 
        myLength3 = 0.3 * hgt
        'Vertical offset of the brace centrelines = 90% of chord width
        myYoffset = 0.9 * myMainMemberLen
        Dim myLength As Long 'length of member
        Dim myIndex As Short

        ' Branch order decides which sketch wins when several flags are set: KT first, then
        ' K-overlap, then K-gap, then T/Y and X.
        If mIs_KT Then
            'Member 3  = left chord - in tension
            myIndex = 3
            'offset(from centre)  depends on gap size and length of joint
            myLength = myUnityLen * mH(myIndex)
            ' Member 3 is centred on x = 0. mySeparation keeps its half footprint so members 1 and
            ' 2 can be placed either side of it.
            myXoffset = 0
            ' Half the brace footprint on the chord face: a brace of width myLength at angle theta
            ' cuts the face over myLength/sin(theta). For example, myLength 30 at pi/3 gives
            ' 0.5*30/0.866 = 17.3, stored as 17. A zero angle makes this infinite, and the Long
            ' conversion throws outside the Try.
            myLength2 = 0.5 * myLength / Math.Sin(mTheta(myIndex))
            'depends on horizontal width
            mySeparation = myLength2
            pts(0).X = 0 - (myXoffset + myLength2)
            pts(0).Y = (0 - myMainMemberLen) / 2
            'square
            pts(1).X = pts(0).X - myLength3 * Math.Cos(mTheta(myIndex))
            ' GDI+ y grows downward, so subtracting moves up off the chord face. mTheta is taken
            ' in radians, as Math.Sin and Math.Cos expect.
            pts(1).Y = pts(0).Y - myLength3 * Math.Sin(mTheta(myIndex))
            'Member 2
            pts(2).X = pts(1).X + myLength * Math.Cos(Math.PI / 2 - mTheta(myIndex))
            ' cos(pi/2 - theta) = sin(theta) and sin(pi/2 - theta) = cos(theta), so this steps
            ' across the brace width, perpendicular to its axis.
            pts(2).Y = pts(1).Y - myLength * Math.Sin(Math.PI / 2 - mTheta(myIndex))
            'Last point is double length of member 1

            pts(3).X = pts(0).X + 2 * myLength2
            ' Closing the polygon on the chord face makes the footprint myLength/sin(theta) long,
            ' which is the brace width measured along the chord.
            pts(3).Y = pts(0).Y
            'Draw using point arrays
            Try
           
            'brace
            grp.FillPolygon(myBrushDarkRed, pts)
            'brace number
            myWidthTxt = (pts(1).X + pts(3).X) / 2
            myHeightTxt = (pts(0).Y + pts(2).Y) / 2
            grp.DrawString(CStr(myIndex), myFontBold, Drawing.Brushes.White, myWidthTxt, myHeightTxt)
            'Centre line
            'for Kgap or Kov
            myXoffset = 0
            'Centreline
            'depends on horizontal width
            ptsW(0).X = myXoffset + myYoffset / Math.Tan(mTheta(myIndex))
            ' The centre line starts 0.9 chord heights below the top face (0.4 of a chord height
            ' below the chord axis) and runs up the brace axis, so it crosses the chord too.
            ' Moving myYoffset down the axis shifts x by myYoffset/tan(theta).
            ptsW(0).Y = (0 - myMainMemberLen) / 2 + myYoffset
            'on centre line of brace
            ptsW(1).X = ptsW(0).X - myLength3 * Math.Cos(mTheta(myIndex))
            ptsW(1).Y = ptsW(0).Y - myLength3 * Math.Sin(mTheta(myIndex))
            ' An exception anywhere in this Try is swallowed: the rest of this brace is skipped,
            ' but the next member is still drawn.
            grp.DrawLine(myPenHidden, ptsW(0), ptsW(1))
            Catch ex As Exception
                'do nothing
            End Try
            'Member 1 = left diag - in compression
            myIndex = 1
            'offset(from centre)  depends on gap size and length of joint
            myLength = myUnityLen * mH(myIndex)
            myLength2 = 0.5 * myLength / Math.Sin(mTheta(myIndex))
            'depends on horizontal width
            myXoffset = mySeparation + myUnityLen * mGap + myLength2
            pts(0).X = 0 - (myXoffset + myLength2)
            pts(0).Y = (0 - myMainMemberLen) / 2
            'square
            pts(1).X = pts(0).X - myLength3 * Math.Cos(mTheta(myIndex))
            pts(1).Y = pts(0).Y - myLength3 * Math.Sin(mTheta(myIndex))
            'Member 2
            pts(2).X = pts(1).X + myLength * Math.Cos(Math.PI / 2 - mTheta(myIndex))
            pts(2).Y = pts(1).Y - myLength * Math.Sin(Math.PI / 2 - mTheta(myIndex))
            'Last point is double length of member 1

            pts(3).X = pts(0).X + 2 * myLength2
            pts(3).Y = pts(0).Y
            'Draw using point arrays
            Try
            'brace
            grp.FillPolygon(myBrushDarkGray, pts)
            'brace number
            myWidthTxt = (pts(1).X + pts(3).X) / 2
            myHeightTxt = (pts(0).Y + pts(2).Y) / 2
            grp.DrawString(CStr(myIndex), myFontBold, Drawing.Brushes.White, myWidthTxt, myHeightTxt)
            'Centre line
            myXoffset = 0 - myXoffset
            'Centreline
            'depends on horizontal width
            ptsW(0).X = myXoffset + myYoffset / Math.Tan(mTheta(myIndex))
            ptsW(0).Y = (0 - myMainMemberLen) / 2 + myYoffset
            'on centre line of brace
            ptsW(1).X = ptsW(0).X - myLength3 * Math.Cos(mTheta(myIndex))
            ptsW(1).Y = ptsW(0).Y - myLength3 * Math.Sin(mTheta(myIndex))
            grp.DrawLine(myPenHidden, ptsW(0), ptsW(1))
            Catch ex As Exception
                'do nothing
            End Try
            'Member 2 = right diag - in compression
            myIndex = 2
            'offset(from centre)  depends on gap size and length of joint
            myLength = myUnityLen * mH(myIndex)
            myLength2 = 0.5 * myLength / Math.Sin(mTheta(myIndex))
            'depends on horizontal width
            myXoffset = mySeparation + myUnityLen * mGap + myLength2
            ' Mirror of member 1: the left toe starts the scaled gap to the right of member 3's
            ' right toe.
            pts(0).X = myXoffset - myLength2
            pts(0).Y = (0 - myMainMemberLen) / 2
            'square
            pts(1).X = pts(0).X + myLength3 * Math.Cos(mTheta(myIndex))
            pts(1).Y = pts(0).Y - myLength3 * Math.Sin(mTheta(myIndex))
            'Member 2
            pts(2).X = pts(1).X + myLength * Math.Cos(Math.PI / 2 - mTheta(myIndex))
            ' Plus instead of minus because this brace leans right, so the step across its width
            ' goes down and to the right.
            pts(2).Y = pts(1).Y + myLength * Math.Sin(Math.PI / 2 - mTheta(myIndex))
            'Last point is double length of member 1
            pts(3).X = pts(0).X + 2 * myLength2
            pts(3).Y = pts(0).Y
            'Draw using point arrays
            Try
            'brace
            grp.FillPolygon(myBrushDarkBlue, pts)
            'brace number
            myWidthTxt = (pts(0).X + pts(2).X) / 2
            myHeightTxt = (0 - (myMainMemberLen - pts(1).Y)) / 2
            grp.DrawString(CStr(myIndex), myFontBold, Drawing.Brushes.White, myWidthTxt, myHeightTxt)
            'Centre line
            'for Kgap or Kov
            myXoffset = pts(0).X + myLength2
            'Centreline
            'depends on horizontal width
            ptsW(0).X = myXoffset - myYoffset / Math.Tan(mTheta(myIndex))
            ptsW(0).Y = (0 - myMainMemberLen) / 2 + myYoffset
            'on centre line of brace
            ptsW(1).X = ptsW(0).X + myLength3 * Math.Cos(mTheta(myIndex))
            ptsW(1).Y = ptsW(0).Y - myLength3 * Math.Sin(mTheta(myIndex))
            grp.DrawLine(myPenHidden, ptsW(0), ptsW(1))
            Catch ex As Exception
                'do nothing
            End Try
        ElseIf mIs_Kolap Then
            'Member 1 = top chord - in compression - cut member
            'offset(from centre)  depends on gap size and length of joint
            myIndex = 1
            myLength = myUnityLen * mH(myIndex)
            ' Here myLength2 is the full footprint, not half, so member 1's toe spans -myLength2
            ' to 0 and ends at the origin.
            myLength2 = myLength / Math.Sin(mTheta(myIndex))
            ptsH(0).X = 0
            ptsH(0).Y = (0 - myMainMemberLen) / 2
            'set box
            ptsH(1).X = ptsH(0).X - myLength2
            'needs to allow for End PLate thickness see reduceChordLen as PSMs leave cut Chord long by half end plate t
            ptsH(1).Y = ptsH(0).Y
            'square
            ptsH(2).X = ptsH(1).X - myLength3 * Math.Cos(mTheta(myIndex))
            ptsH(2).Y = ptsH(1).Y - myLength3 * Math.Sin(mTheta(myIndex))
            'square - at full length = width radius.
            ptsH(3).X = ptsH(2).X + myLength * Math.Cos(Math.PI / 2 - mTheta(myIndex))
            ptsH(3).Y = ptsH(2).Y - myLength * Math.Sin(Math.PI / 2 - mTheta(myIndex))

            Try
            'draw box and then write off as outside drawing area
            grp.FillPolygon(myBrushDarkGray, ptsH)
            'brace number
            myWidthTxt = (ptsH(0).X + ptsH(2).X) / 2
            myHeightTxt = (ptsH(1).Y + ptsH(3).Y) / 2
            If mIs_Kolap = True Then
                grp.DrawString(CStr(myIndex), myFontBold, Drawing.Brushes.White, myWidthTxt, myHeightTxt)
            Else
                grp.DrawString(CStr(myIndex), myFontBold, myBrushWhite, myWidthTxt, myHeightTxt)
            End If

            'Centreline
            'depends on horizontal width
            myXoffset = (0 - myLength2) / 2
            'on centre line of brace
            ptsW(0).X = myXoffset + myYoffset / Math.Tan(mTheta(myIndex))
            ' The centre line starts from the footprint centre at -myLength2/2.
            ptsW(0).Y = (0 - myMainMemberLen) / 2 + myYoffset
            'offset from centre line of brace...
            ptsW(1).X = ptsW(0).X - myLength3 * Math.Cos(mTheta(myIndex))
            ptsW(1).Y = ptsW(0).Y - myLength3 * Math.Sin(mTheta(myIndex))
            grp.DrawLine(myPenHidden, ptsW(0), ptsW(1))
            Catch ex As Exception
                'do nothing
            End Try
            'for Kolap; cut length = brace width + gap
            'end offset = cut length/ sinTheta X overlap%

            'Member 2 = left diag - in tension; overlap computed
            myIndex = 2
            'offset(from centre)  depends on gap size and length of joint
            myLength = myUnityLen * mH(myIndex)
            ' Member 2 is drawn after member 1, so where the toes overlap, the blue brace paints
            ' over the gray one.
            myLength2 = myLength / Math.Sin(mTheta(myIndex))
            ' A set gap flag wins even inside the overlap branch, so with both flags set the brace
            ' is placed at the gap, not the overlap.
            If mIs_Kgap Then
                myXoffset = myUnityLen * mGap
            Else
                'overlap in %
                myXoffset = -mOverlapRatio / 100 * myLength2
            End If
            'end offset = cut length/ sinTheta X overlap%

            pts(0).X = myXoffset
            ' Overlap example: mOverlapRatio 50 and myLength2 40 put the toe at -20, so half of
            ' member 2's footprint lies inside member 1's.
            pts(0).Y = (0 - myMainMemberLen) / 2
            'square
            pts(1).X = pts(0).X + myLength3 * Math.Cos(mTheta(myIndex))
            pts(1).Y = pts(0).Y - myLength3 * Math.Sin(mTheta(myIndex))
            'Member 2
            pts(2).X = pts(1).X + myLength * Math.Cos(Math.PI / 2 - mTheta(myIndex))
            pts(2).Y = pts(1).Y + myLength * Math.Sin(Math.PI / 2 - mTheta(myIndex))
            'Last point is double length of member 1

            pts(3).X = pts(0).X + myLength2
            pts(3).Y = pts(0).Y
            'Draw using point arrays
            Try
                'brace
                grp.FillPolygon(myBrushDarkBlue, pts)
                'brace number
                myWidthTxt = (pts(0).X + pts(2).X) / 2
                myHeightTxt = (0 - (myMainMemberLen - pts(1).Y)) / 2
                If mIs_Kolap = True Then
                    grp.DrawString(CStr(myIndex), myFontBold, Drawing.Brushes.White, myWidthTxt, myHeightTxt)
                Else
                    grp.DrawString(CStr(myIndex), myFontBold, myBrushWhite, myWidthTxt, myHeightTxt)
                End If
                'Centre line
                'for Kgap or Kov
                myXoffset = pts(0).X + myLength2 / 2
                'Centreline
                'depends on horizontal width
                ptsW(0).X = myXoffset - myYoffset / Math.Tan(mTheta(myIndex))
                ptsW(0).Y = (0 - myMainMemberLen) / 2 + myYoffset
                'on centre line of brace
                ptsW(1).X = ptsW(0).X + myLength3 * Math.Cos(mTheta(myIndex))
                ptsW(1).Y = ptsW(0).Y - myLength3 * Math.Sin(mTheta(myIndex))
                grp.DrawLine(myPenHidden, ptsW(0), ptsW(1))
            Catch ex As Exception
                'do nothing
            End Try


        ElseIf mIs_Kgap Then

            'Member 1 = top chord - in compression - cut member
            'offset(from centre)  depends on gap size and length of joint
            myIndex = 1
            myLength = myUnityLen * mH(myIndex)
            myLength2 = myLength / Math.Sin(mTheta(myIndex))
            ptsH(0).X = 0
            ptsH(0).Y = (0 - myMainMemberLen) / 2
            'set box
            ptsH(1).X = ptsH(0).X - myLength2
            'needs to allow for End PLate thickness see reduceChordLen as PSMs leave cut Chord long by half end plate t
            ptsH(1).Y = ptsH(0).Y
            'square
            ptsH(2).X = ptsH(1).X - myLength3 * Math.Cos(mTheta(myIndex))
            ptsH(2).Y = ptsH(1).Y - myLength3 * Math.Sin(mTheta(myIndex))
            'square - at full length = width radius.
            ptsH(3).X = ptsH(2).X + myLength * Math.Cos(Math.PI / 2 - mTheta(myIndex))
            ptsH(3).Y = ptsH(2).Y - myLength * Math.Sin(Math.PI / 2 - mTheta(myIndex))
            'Draw using point arrays
            Try
            'brace
            grp.FillPolygon(myBrushDarkGray, ptsH)
            'brace number
            myWidthTxt = (ptsH(0).X + ptsH(2).X) / 2
            myHeightTxt = (ptsH(1).Y + ptsH(3).Y) / 2
            If mIs_Kolap = True Then
                grp.DrawString(CStr(myIndex), myFontBold, Drawing.Brushes.White, myWidthTxt, myHeightTxt)
            Else
                grp.DrawString(CStr(myIndex), myFontBold, myBrushWhite, myWidthTxt, myHeightTxt)
            End If

            'Centreline
            'depends on horizontal width
            myXoffset = (0 - myLength2) / 2
            'on centre line of brace
            ptsW(0).X = myXoffset + myYoffset / Math.Tan(mTheta(myIndex))
            ptsW(0).Y = (0 - myMainMemberLen) / 2 + myYoffset
            'offset from centre line of brace...
            ptsW(1).X = ptsW(0).X - myLength3 * Math.Cos(mTheta(myIndex))
            ptsW(1).Y = ptsW(0).Y - myLength3 * Math.Sin(mTheta(myIndex))
            grp.DrawLine(myPenHidden, ptsW(0), ptsW(1))
            Catch ex As Exception
                'do nothing
            End Try
            'for Kolap; cut length = brace width + gap
            'end offset = cut length/ sinTheta X overlap%

            'Member 2 = left diag - in tension; overlap computed
            myIndex = 2
            'offset(from centre)  depends on gap size and length of joint
            myLength = myUnityLen * mH(myIndex)
            myLength2 = myLength / Math.Sin(mTheta(myIndex))
            If mIs_Kgap = True Then
                ' Gap example: mGap 20 at 0.3 px per unit puts member 2's toe 6 px right of member
                ' 1's toe end at x = 0.
                myXoffset = myUnityLen * mGap
            Else
                'overlap in %
                myXoffset = -mOverlapRatio / 100 * myLength2
            End If
            'end offset = cut length/ sinTheta X overlap%

            pts(0).X = myXoffset
            pts(0).Y = (0 - myMainMemberLen) / 2
            'square
            pts(1).X = pts(0).X + myLength3 * Math.Cos(mTheta(myIndex))
            pts(1).Y = pts(0).Y - myLength3 * Math.Sin(mTheta(myIndex))
            'Member 2
            pts(2).X = pts(1).X + myLength * Math.Cos(Math.PI / 2 - mTheta(myIndex))
            pts(2).Y = pts(1).Y + myLength * Math.Sin(Math.PI / 2 - mTheta(myIndex))
            'Last point is double length of member 1
            pts(3).X = pts(0).X + myLength2
            pts(3).Y = pts(0).Y
            'Draw using point arrays
            Try
                'brace
                grp.FillPolygon(myBrushDarkBlue, pts)
                'brace number
                myWidthTxt = (pts(0).X + pts(2).X) / 2
                myHeightTxt = (0 - (myMainMemberLen - pts(1).Y)) / 2
                If mIs_Kolap = True Then
                    grp.DrawString(CStr(myIndex), myFontBold, Drawing.Brushes.White, myWidthTxt, myHeightTxt)
                Else
                    grp.DrawString(CStr(myIndex), myFontBold, myBrushWhite, myWidthTxt, myHeightTxt)
                End If
                'Centre line
                'for Kgap or Kov
                myXoffset = pts(0).X + myLength2 / 2
                'Centreline
                'depends on horizontal width
                ptsW(0).X = myXoffset - myYoffset / Math.Tan(mTheta(myIndex))
                ptsW(0).Y = (0 - myMainMemberLen) / 2 + myYoffset
                'on centre line of brace
                ptsW(1).X = ptsW(0).X + myLength3 * Math.Cos(mTheta(myIndex))
                ptsW(1).Y = ptsW(0).Y - myLength3 * Math.Sin(mTheta(myIndex))
                grp.DrawLine(myPenHidden, ptsW(0), ptsW(1))
            Catch ex As Exception
                'do nothing
            End Try
        ElseIf mIs_TY OrElse mIs_X Then
            'Both draw a single T or Y joint

            'Member 1 = top chord - in compression - cut member
            'offset(from centre)  depends on gap size and length of joint
            myIndex = 1
            ' X joints use this same sketch: only brace 1 is drawn, with its toe ending at the
            ' origin.
            myLength = myUnityLen * mH(myIndex)
            myLength2 = myLength / Math.Sin(mTheta(myIndex))
            ptsH(0).X = 0
            ptsH(0).Y = (0 - myMainMemberLen) / 2
            'set box
            ptsH(1).X = ptsH(0).X - myLength2
            'needs to allow for End PLate thickness see reduceChordLen as PSMs leave cut Chord long by half end plate t
            ptsH(1).Y = ptsH(0).Y
            'square
            ptsH(2).X = ptsH(1).X - myLength3 * Math.Cos(mTheta(myIndex))
            ptsH(2).Y = ptsH(1).Y - myLength3 * Math.Sin(mTheta(myIndex))
            'square - at full length = width radius.
            ptsH(3).X = ptsH(2).X + myLength * Math.Cos(Math.PI / 2 - mTheta(myIndex))
            ptsH(3).Y = ptsH(2).Y - myLength * Math.Sin(Math.PI / 2 - mTheta(myIndex))

            Try
            'draw box and then write off as outside drawing area
            grp.FillPolygon(myBrushDarkGray, ptsH)
            'brace number
            myWidthTxt = (ptsH(0).X + ptsH(2).X) / 2
            myHeightTxt = (ptsH(1).Y + ptsH(3).Y) / 2
            If mIs_Kolap = True Then
                grp.DrawString(CStr(myIndex), myFontBold, Drawing.Brushes.White, myWidthTxt, myHeightTxt)
            Else
                grp.DrawString(CStr(myIndex), myFontBold, myBrushWhite, myWidthTxt, myHeightTxt)
            End If

            'Centreline
            'depends on horizontal width
            myXoffset = (0 - myLength2) / 2
            'on centre line of brace
            ptsW(0).X = myXoffset + myYoffset / Math.Tan(mTheta(myIndex))
            ptsW(0).Y = (0 - myMainMemberLen) / 2 + myYoffset
            'offset from centre line of brace...
            ptsW(1).X = ptsW(0).X - myLength3 * Math.Cos(mTheta(myIndex))
            ptsW(1).Y = ptsW(0).Y - myLength3 * Math.Sin(mTheta(myIndex))
            grp.DrawLine(myPenHidden, ptsW(0), ptsW(1))
            Catch ex As Exception
                'do nothing
            End Try
        Else
            ' With no flag set, only the chord and its centre line are drawn, and the bitmap is
            ' still returned.
            MsgBox("Fall through in select case in bitmap, mIs_TY etc.", MsgBoxStyle.Critical)
        End If

        myPenGridLine.Dispose()
        myPenOutline.Dispose()
        myPenWhite.Dispose()
        myPenHidden.Dispose()
        myFontNormal.Dispose()
        myFontBold.Dispose()
        myFontBoldTitle.Dispose()
        myBrushDarkSlateGray.Dispose()
        myBrushDarkGray.Dispose()
        myBrushDarkBlue.Dispose()
        myBrushDarkRed.Dispose()
        myBrushWhite.Dispose()
        grp.Dispose()

        Return bmp
    End Function

#End Region

End Class
