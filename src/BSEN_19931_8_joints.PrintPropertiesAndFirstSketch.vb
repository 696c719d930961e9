' Prints a joint's computed results onto a page and renders a scaled side view of the chord and
' its braces into a bitmap. PrintJointProperties writes effective breadths, optional section
' properties and capacities in a ten-column grid. It advances a vertical position y that the
' caller passes by reference, so later print steps continue below it. The sketch function picks
' its brace layout from the same mIs_TY, mIs_X, mIs_Kgap, mIs_Kolap and mIs_KT flags and reads mH,
' mTheta, mGap and mOverlapRatio. Both methods rely on these fields being filled before they are
' called.
Option Explicit On
Imports System.Drawing
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Math
Partial Public Class BSEN_19931_8_joints
   Inherits System.Windows.Forms.Form



   ''' <summary>
   ''' Draws text rows starting at y and hands y back moved past the last row; each row adds fn's
   ''' line height for the page's Graphics. Values come from per-brace arrays indexed from 1, with
   ''' index 0 of mSect holding the chord.
   ''' </summary>
   Private Sub PrintJointProperties(ByVal e As PrintPageEventArgs, ByRef y As Single)

      ' Splits the printable width into ten equal columns, whose left edges are x0 to x9. The
      ' quotient is rounded to Integer, so a 650-unit margin gives grid 65 and x4 = x0 + 260.
      Dim grid As Integer = e.MarginBounds.Width / 10
      Dim x0 As Integer = e.MarginBounds.X
      Dim x1 As Single = x0 + grid
      Dim x2 As Single = x0 + 2 * grid
      Dim x3 As Single = x0 + 3 * grid
      Dim x4 As Single = x0 + 4 * grid
      Dim x5 As Single = x0 + 5 * grid
      Dim x6 As Single = x0 + 6 * grid
      Dim x7 As Single = x0 + 7 * grid
      Dim x8 As Single = x0 + 8 * grid
      Dim x9 As Single = x0 + 9 * grid

      Dim fn As New Font("Courier New", 10, _
                         FontStyle.Regular)
      Dim fnB As New Font("Courier New", 10, _
                         FontStyle.Bold)
      Dim lineHeight As Single = fn.GetHeight(e.Graphics)

      Dim layoutRectangle As New SizeF(e.MarginBounds.X, _
                     e.MarginBounds.Y)

      ' Two increments before the heading leave one blank line above it.
      y = y + lineHeight

      y = y + lineHeight
      e.Graphics.DrawString("Effective breadths", fnB, Brushes.Black, _
                            x0, y)

      y = y + lineHeight
      Dim b As Short

      ' Select Case True runs only the first case whose flag expression is True, so the order of
      ' the cases decides which layout prints when more than one flag is set.
      Select Case True

         ' One brace gets one row, with Beff in the first column and Bep in the column starting at
         ' x4.
         Case mIs_TY Or mIs_X

            e.Graphics.DrawString("Brace 1.   Beff " & Format(mBeff(1), "0.0"), fn, Brushes.Black, _
                                 x0, y)
            e.Graphics.DrawString("Bep " & Format(mBep(1), "0.0"), fn, Brushes.Black, _
                                x4, y)
            y = y + lineHeight

         ' Two braces, each with its own Beff and Bep row.
         Case mIs_Kgap
            e.Graphics.DrawString("Brace 1.   Beff " & Format(mBeff(1), "0.0"), fn, Brushes.Black, _
                                 x0, y)
            e.Graphics.DrawString("Bep " & Format(mBep(1), "0.0"), fn, Brushes.Black, _
                                 x4, y)
            y = y + lineHeight

            e.Graphics.DrawString("Brace 2.   Beff " & Format(mBeff(2), "0.0"), fn, Brushes.Black, _
                                 x0, y)
            e.Graphics.DrawString("Bep " & Format(mBep(2), "0.0"), fn, Brushes.Black, _
                                x4, y)

         ' Only the single Be(ov) value is printed, with no per-brace rows.
         Case mIs_Kolap
            e.Graphics.DrawString(" Be(ov) " & Format(mBe_ov, "0.0"), fn, Brushes.Black, _
                                 x0, y)
            y = y + lineHeight
         ' Three braces, with rows for indices 1 to 3.
         Case mIs_KT

            e.Graphics.DrawString("Brace 1.   Beff " & Format(mBeff(1), "0.0"), fn, Brushes.Black, _
                                 x0, y)
            e.Graphics.DrawString("Bep " & Format(mBep(1), "0.0"), fn, Brushes.Black, _
                                x4, y)
            y = y + lineHeight

            e.Graphics.DrawString("Brace 2.   Beff " & Format(mBeff(2), "0.0"), fn, Brushes.Black, _
                                 x0, y)
            e.Graphics.DrawString("Bep " & Format(mBep(2), "0.0"), fn, Brushes.Black, _
                                x4, y)
            y = y + lineHeight

            e.Graphics.DrawString("Brace 3.   Beff " & Format(mBeff(3), "0.0"), fn, Brushes.Black, _
                                 x0, y)
            e.Graphics.DrawString("Bep " & Format(mBep(3), "0.0"), fn, Brushes.Black, _
                                x4, y)
         Case Else
            MsgBox("fall through, Print_Output, brace2")
      End Select

      y = y + 2 * lineHeight

      ' The section table is printed only when mIsRHSbrace is True. In-plane values go at x3 and
      ' out-of-plane values at x6. Wpl is divided by 1000 to match the x10^3 header, so 45600
      ' prints as 45.60. The chord row shows only its area and Wpl_1.
      If mIsRHSbrace Then

         e.Graphics.DrawString("Section properties", fnB, Brushes.Black, _
                                x0, y)
         y = y + lineHeight

         e.Graphics.DrawString("In plane", fn, Brushes.Black, _
                             x3, y)
         e.Graphics.DrawString("Out of plane", fn, Brushes.Black, _
                             x6, y)
         y = y + lineHeight


         e.Graphics.DrawString("Area", fn, Brushes.Black, _
                             x2, y)
         e.Graphics.DrawString("Wpl", fn, Brushes.Black, _
                             x3, y)
         e.Graphics.DrawString("Wpl", fn, Brushes.Black, _
                             x6, y)
         y = y + lineHeight
         e.Graphics.DrawString("x10^3", fn, Brushes.Black, _
                             x3, y)
         e.Graphics.DrawString("x10^3", fn, Brushes.Black, _
                             x6, y)

         y = y + lineHeight

         e.Graphics.DrawString("Chord", fn, Brushes.Black, _
                             x0, y)
         e.Graphics.DrawString(mSect(0).Area.ToString("0"), fn, Brushes.Black, _
                             x2, y)
         e.Graphics.DrawString((mSect(0).Wpl_1 / 1000).ToString("0.00"), fn, Brushes.Black, _
                             x3, y)

         y = y + lineHeight

         Dim Brace As Short
         For Brace = 1 To mNumBraces
            e.Graphics.DrawString("Brace " & Brace, fn, Brushes.Black, _
                                x0, y)
            e.Graphics.DrawString(mSect(Brace).Area.ToString("0"), fn, Brushes.Black, _
                                x2, y)
            e.Graphics.DrawString((mSect(Brace).Wpl_1 / 1000).ToString("0.00"), fn, Brushes.Black, _
                                x3, y)
            e.Graphics.DrawString((mSect(Brace).Wpl_2 / 1000).ToString("0.00"), fn, Brushes.Black, _
                                x6, y)
            y = y + lineHeight

         Next Brace

      End If

      y = y + 2 * lineHeight
      e.Graphics.DrawString("Joint capacities", fnB, Brushes.Black, _
                            x0, y)
      e.Graphics.DrawString("Criterion", fn, Brushes.Black, _
                          x4, y)
      y = y + lineHeight

      ' Prints one axial resistance per brace, scaled by mcvP, with the governing criterion text
      ' from mN_Rd_case beside it.
      For b = 1 To mNumBraces
         e.Graphics.DrawString("N" & b & ".Rd    = " & Format(mN_Rd(b) * mcvP, "0.0  kN"), fn, Brushes.Black, x0, y)
         e.Graphics.DrawString(mN_Rd_case(b), fn, Brushes.Black, x4, y)
         y = y + lineHeight
      Next b

      ' Moment capacities are printed only when mIs_TY or mIs_X is True; every other layout skips
      ' this block.
      Select Case True
         Case mIs_TY Or mIs_X

            For b = 1 To mNumBraces
               ' In-plane and out-of-plane moments each get their own row per brace, scaled by
               ' mcvM.
               e.Graphics.DrawString("Mip." & b & ".Rd = " & Format(mMip_Rd(b) * mcvM, "0.0  kNm"), fn, Brushes.Black, _
                                 x0, y)
               e.Graphics.DrawString(mMip_Rd_case(b), fn, Brushes.Black, x4, y)
               y = y + lineHeight
               e.Graphics.DrawString("Mop." & b & ".Rd = " & Format(mMop_Rd(b) * mcvM, "0.0  kNm"), fn, Brushes.Black, _
                                x0, y)
               e.Graphics.DrawString(mMop_Rd_case(b), fn, Brushes.Black, x4, y)
               y = y + lineHeight
            Next b

      End Select

      ' The fonts are disposed after the final spacing, and y keeps the end position for the
      ' caller.
      y = y + 2 * lineHeight
      fn.Dispose()
      fnB.Dispose()
   End Sub


   ''' <summary>
   ''' Returns a new wid by hgt bitmap showing the chord as a horizontal band and each brace as a
   ''' filled parallelogram standing on the chord's top face, with white 8-2-2-2 dashed axis lines.
   ''' The Graphics, pens, brushes and fonts created here are disposed before returning, and the
   ''' caller receives the bitmap.
   ''' </summary>
   Private Function Draw_geometryBMP_original(ByVal wid As Single, _
                                              ByVal hgt As Single) _
                                              As Bitmap

      Dim mBMP As New Bitmap(CInt(wid), _
                             CInt(hgt), _
                             Imaging.PixelFormat.Format32bppPArgb)
      Dim g As Graphics = Graphics.FromImage(mBMP)
      g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
      g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
      g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

      Dim pl As Long
      Dim pt As Long
      Dim pl2 As Long, pt2 As Long
      Dim pl3 As Long, pt3 As Long
      Dim i As Short

      Dim pDGrey As New Pen(Color.DarkSlateGray, 1)
      Dim pBLACK As New Pen(Color.Black, 1)
      Dim pWhite As New Pen(Color.White, 1)
      Dim dashValues() As Single = {8, 2, 2, 2}
      Dim pWhiteDash As New Pen(Color.White, 1)
      pWhiteDash.DashPattern = dashValues

      Dim fntArial10 As New Font("Arial", 10, FontStyle.Regular)
      Dim fntArial10b As New Font("Arial", 10, FontStyle.Bold)
      Dim fntArial12b As New Font("Arial", 12, FontStyle.Bold)


      Dim br1 As New SolidBrush(Color.DarkSlateGray)
      Dim br2 As New SolidBrush(Color.Gray)
      Dim brDarkBlue As New SolidBrush(Color.DarkBlue)
      Dim brDarkRed As New SolidBrush(Color.DarkRed)
      Dim brWhite As New SolidBrush(Color.White)

      Dim R1, R2, Rline As Rectangle
      Dim tX As Long, tY As Long


      Dim L As Long, D As Long, e As Long, t As Long, GAP As Long
      Dim tGAP As Long


      Dim tLX As Long, tLY As Long


      Dim mPoBR(3) As Point
      Dim mPochordBR(3) As Point
      Dim mLine(1) As Point

      ' Placement uses picPlot's size rather than wid and hgt. The origin moves to half of
      ' picPlot's width and two thirds of its height, so every later coordinate is relative to the
      ' chord's centreline there.
      pl = picPlot.Width
      pt = picPlot.Height

      g.TranslateTransform(pl / 2, 2 / 3 * pt)

      ' The scale makes the chord depth mH(0) always draw at 3/20 of hgt. With hgt 400, Hch is 60
      ' and the band spans y from -30 to 30.
      Dim scl As Double = 3 / 20 * hgt / mH(0)
      Dim Hch As Long = scl * mH(0)

      R1.Height = scl * mH(0)
      R1.Width = 0.8 * pl
      R1.X = (-R1.Width) / 2
      R1.Y = (-R1.Height) / 2
      g.FillRectangle(br1, R1)

      ' Centres the label under the band, with its top at R1.Height, which is half a band depth
      ' below the lower face.
      tX = -1 / 2 * g.MeasureString("Chord", fntArial10).Width
      tY = R1.Height

      g.DrawString("Chord", fntArial10b, Brushes.Black, tX, tY)

      mLine(0).X = (-R1.Width) / 2
      mLine(0).Y = 0
      mLine(1).X = R1.Width / 2
      mLine(1).Y = 0
      g.DrawLine(pWhiteDash, mLine(0), mLine(1))

      ' tLX is the drawn length of every brace and axis line. tLY is how far below the chord's top
      ' face each axis line starts.
      tLX = 0.3 * hgt 'fudge
      tLY = 0.9 * Hch 'fudge


      ' In the three-brace layout, brace 3 is centred on the origin and braces 1 and 2 sit to its
      ' left and right, each separated from it by the scaled gap.
      If mIs_KT Then

         i = 3
         Dim Hbr As Long = scl * mH(i)
         pl = 0

         ' A brace of drawn depth Hbr meeting the face at angle mTheta (radians) leaves a
         ' footprint Hbr/sin(theta) long. pl2 is half of that, and D keeps brace 3's
         ' half-footprint for placing the outer braces. For Hbr 40 at 30 degrees, pl2 is 40.
         pl2 = 1 / 2 * Hbr / Sin(mTheta(i))
         D = pl2
         ' The corners go in this order: footprint start on the top face, then up the brace by tLX
         ' along theta, then across the brace by Hbr, then the footprint end. This order gives
         ' FillPolygon a parallelogram.
         mPoBR(0).X = -(pl + pl2)
         mPoBR(0).Y = (-Hch) / 2
         mPoBR(1).X = mPoBR(0).X - tLX * Cos(mTheta(i))
         mPoBR(1).Y = mPoBR(0).Y - tLX * Sin(mTheta(i))
         mPoBR(2).X = mPoBR(1).X + Hbr * Cos(PI / 2 - mTheta(i))
         mPoBR(2).Y = mPoBR(1).Y - Hbr * Sin(PI / 2 - mTheta(i))
         mPoBR(3).X = mPoBR(0).X + 2 * pl2
         mPoBR(3).Y = mPoBR(0).Y

         ' Any exception while drawing one brace is caught and discarded, so the remaining braces
         ' are still drawn.
         Try
            g.FillPolygon(brDarkRed, mPoBR)

            tX = (mPoBR(1).X + mPoBR(3).X) / 2
            tY = (mPoBR(0).Y + mPoBR(2).Y) / 2
            g.DrawString(i, fntArial10b, Brushes.White, tX, tY)

            pl = 0
            ' The axis line starts tLY below the top face and tLY/tan(theta) right of the
            ' footprint centre. Extended upward along theta, it crosses the top face exactly at
            ' the footprint centre and runs up the middle of the brace.
            mLine(0).X = pl + tLY / Tan(mTheta(i))
            mLine(0).Y = (-Hch) / 2 + tLY
            mLine(1).X = mLine(0).X - tLX * Cos(mTheta(i))
            mLine(1).Y = mLine(0).Y - tLX * Sin(mTheta(i))

            g.DrawLine(pWhiteDash, mLine(0), mLine(1))
         Catch ex As Exception

         End Try

         i = 1
         Hbr = scl * mH(i)
         pl2 = 1 / 2 * Hbr / Sin(mTheta(i))

         ' Brace 1's right footprint edge lands at -(D + scl*mGap), leaving the scaled gap between
         ' it and brace 3's left edge at -D. With D 40, scaled gap 10 and pl2 40, pl is 90 and the
         ' footprint spans -130 to -50.
         pl = D + scl * mGap + pl2

         mPoBR(0).X = -(pl + pl2)
         mPoBR(0).Y = (-Hch) / 2
         mPoBR(1).X = mPoBR(0).X - tLX * Cos(mTheta(i))
         mPoBR(1).Y = mPoBR(0).Y - tLX * Sin(mTheta(i))
         mPoBR(2).X = mPoBR(1).X + Hbr * Cos(PI / 2 - mTheta(i))
         mPoBR(2).Y = mPoBR(1).Y - Hbr * Sin(PI / 2 - mTheta(i))
         mPoBR(3).X = mPoBR(0).X + 2 * pl2
         mPoBR(3).Y = mPoBR(0).Y

         Try
            g.FillPolygon(br2, mPoBR)

            tX = (mPoBR(1).X + mPoBR(3).X) / 2
            tY = (mPoBR(0).Y + mPoBR(2).Y) / 2
            g.DrawString(i, fntArial10b, Brushes.White, tX, tY)

            ' Negating pl anchors the axis at brace 1's footprint centre on the left side.
            pl = -pl
            mLine(0).X = pl + tLY / Tan(mTheta(i))
            mLine(0).Y = (-Hch) / 2 + tLY
            mLine(1).X = mLine(0).X - tLX * Cos(mTheta(i))
            mLine(1).Y = mLine(0).Y - tLX * Sin(mTheta(i))

            g.DrawLine(pWhiteDash, mLine(0), mLine(1))
         Catch ex As Exception

         End Try

         i = 2
         Hbr = scl * mH(i)
         pl2 = 1 / 2 * Hbr / Sin(mTheta(i))

         pl = D + scl * mGap + pl2

         ' Brace 2 mirrors brace 1: its footprint starts at D + scl*mGap, right of brace 3.
         ' Because it leans the other way, the x steps along theta are added instead of
         ' subtracted.
         mPoBR(0).X = pl - pl2
         mPoBR(0).Y = (-Hch) / 2
         mPoBR(1).X = mPoBR(0).X + tLX * Cos(mTheta(i))
         mPoBR(1).Y = mPoBR(0).Y - tLX * Sin(mTheta(i))
         mPoBR(2).X = mPoBR(1).X + Hbr * Cos(PI / 2 - mTheta(i))
         mPoBR(2).Y = mPoBR(1).Y + Hbr * Sin(PI / 2 - mTheta(i))
         mPoBR(3).X = mPoBR(0).X + 2 * pl2
         mPoBR(3).Y = mPoBR(0).Y

         Try
            g.FillPolygon(brDarkBlue, mPoBR)

            tX = (mPoBR(0).X + mPoBR(2).X) / 2
            tY = -(Hch - mPoBR(1).Y) / 2
            g.DrawString(i, fntArial10b, Brushes.White, tX, tY)

            pl = mPoBR(0).X + pl2
            mLine(0).X = pl - tLY / Tan(mTheta(i))
            mLine(0).Y = (-Hch) / 2 + tLY
            mLine(1).X = mLine(0).X + tLX * Cos(mTheta(i))
            mLine(1).Y = mLine(0).Y - tLX * Sin(mTheta(i))

            g.DrawLine(pWhiteDash, mLine(0), mLine(1))
         Catch ex As Exception

         End Try


      Else
         ' In the two-brace layouts, brace 1's footprint ends at the origin and brace 2's starts
         ' at pl. Here pl2 is the whole footprint, not half of it.
         If mIs_Kgap Or mIs_Kolap Then
            i = 2
            Dim Hbr As Long = scl * mH(i)
            pl2 = Hbr / Sin(mTheta(i))

            If mIs_Kgap Then
               pl = scl * mGap
            Else
               ' For overlap, brace 2 starts left of the origin by mOverlapRatio percent of its
               ' footprint. A ratio of 25 with pl2 80 gives pl -20, so it overlaps brace 1 by 20.
               pl = -mOverlapRatio / 100 * pl2
            End If

            mPoBR(0).X = pl
            mPoBR(0).Y = (-Hch) / 2
            mPoBR(1).X = mPoBR(0).X + tLX * Cos(mTheta(i))
            mPoBR(1).Y = mPoBR(0).Y - tLX * Sin(mTheta(i))
            mPoBR(2).X = mPoBR(1).X + Hbr * Cos(PI / 2 - mTheta(i))
            mPoBR(2).Y = mPoBR(1).Y + Hbr * Sin(PI / 2 - mTheta(i))
            mPoBR(3).X = mPoBR(0).X + pl2
            mPoBR(3).Y = mPoBR(0).Y

            Try
               g.FillPolygon(brDarkBlue, mPoBR)

               tX = (mPoBR(0).X + mPoBR(2).X) / 2
               tY = -(Hch - mPoBR(1).Y) / 2
               If mIs_Kolap Then
                  g.DrawString(i, fntArial10b, Brushes.White, tX, tY)
               Else
                  g.DrawString(i, fntArial10b, brWhite, tX, tY)
               End If

               ' Anchors the axis at the middle of brace 2's footprint.
               pl = mPoBR(0).X + pl2 / 2
               mLine(0).X = pl - tLY / Tan(mTheta(i))
               mLine(0).Y = (-Hch) / 2 + tLY
               mLine(1).X = mLine(0).X + tLX * Cos(mTheta(i))
               mLine(1).Y = mLine(0).Y - tLX * Sin(mTheta(i))

               g.DrawLine(pWhiteDash, mLine(0), mLine(1))
            Catch ex As Exception

            End Try
         End If


         ' Brace 1 is drawn in every layout except mIs_KT, and it is the only brace when neither K
         ' flag is set. Its footprint runs from -pl2 to 0 on the top face.
         i = 1
         Dim Lbr As Long = scl * mH(i)
         pl2 = Lbr / Sin(mTheta(i))

         mPochordBR(0).X = 0
         mPochordBR(0).Y = (-Hch) / 2
         mPochordBR(1).X = mPochordBR(0).X - pl2
         mPochordBR(1).Y = mPochordBR(0).Y
         mPochordBR(2).X = mPochordBR(1).X - tLX * Cos(mTheta(i))
         mPochordBR(2).Y = mPochordBR(1).Y - tLX * Sin(mTheta(i))
         mPochordBR(3).X = mPochordBR(2).X + Lbr * Cos(PI / 2 - mTheta(i))
         mPochordBR(3).Y = mPochordBR(2).Y - Lbr * Sin(PI / 2 - mTheta(i))

         Try
            g.FillPolygon(br2, mPochordBR)

            tX = (mPochordBR(0).X + mPochordBR(2).X) / 2
            tY = (mPochordBR(1).Y + mPochordBR(3).Y) / 2

            If mIs_Kolap Then
               g.DrawString(i, fntArial10b, Brushes.White, tX, tY)
            Else
               g.DrawString(i, fntArial10b, brWhite, tX, tY)
            End If


            ' Brace 1's footprint centre is at -pl2/2, which is where its axis line meets the top
            ' face.
            pl = -1 / 2 * pl2
            mLine(0).X = pl + tLY / Tan(mTheta(i))
            mLine(0).Y = (-Hch) / 2 + tLY
            mLine(1).X = mLine(0).X - tLX * Cos(mTheta(i))
            mLine(1).Y = mLine(0).Y - tLX * Sin(mTheta(i))

            g.DrawLine(pWhiteDash, mLine(0), mLine(1))
         Catch ex As Exception

         End Try
      End If

      pDGrey.Dispose()
      pBLACK.Dispose()
      pWhite.Dispose()
      pWhiteDash.Dispose()
      fntArial10.Dispose()
      fntArial10b.Dispose()
      fntArial12b.Dispose()
      br1.Dispose()
      br2.Dispose()
      brDarkBlue.Dispose()
      brDarkRed.Dispose()
      brWhite.Dispose()
      g.Dispose()

      Return mBMP
   End Function

End Class
