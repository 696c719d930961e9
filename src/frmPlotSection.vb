Option Explicit On

Imports System.Drawing.Drawing2D

''' <summary>Draws a section's outline to scale with its main dimensions.</summary>
Public Class frmPlotSection

    Private mS As cSectionProperties

    Public Property SectionObject As cSectionProperties
        Get
            Return mS
        End Get
        Set(value As cSectionProperties)
            mS = value
            picSection.Invalidate()
        End Set
    End Property

    Private Sub picSection_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSection.Resize
        picSection.Invalidate()
    End Sub

    Private Sub picSection_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picSection.Paint
        ' Nothing is drawn without a section or with a depth of zero or less, which also keeps the
        ' scale below from dividing by a zero depth.
        If mS Is Nothing OrElse mS.Depth <= 0 Then Exit Sub
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias
        Dim D As Double = mS.Depth, tw As Double = mS.tweb
        Dim B1 As Double = mS.Bflange1, B2 As Double = mS.Bflange2
        Dim T1 As Double = mS.Tflange1, T2 As Double = mS.Tflange2
        Dim B As Double = Math.Max(B1, B2)
        ' A circle is as wide as it is deep, so its diameter sets both directions of the scale.
        If mS.Shape = "O" Then B = D

        ' One scale for both directions, leaving room for the dimension text.
        Dim margin As Single = 60
        ' The smaller of the two ratios fits the whole section. For example, a 400 by 300 box with
        ' B = 200 and D = 400 gives 280/200 = 1.4 and 180/400 = 0.45, so sc = 0.45.
        Dim sc As Double = Math.Min((picSection.ClientSize.Width - 2 * margin) / B, (picSection.ClientSize.Height - 2 * margin) / D)
        ' If the box is narrower than both margins, sc is zero or negative, and drawing would
        ' invert the shape.
        If sc <= 0 Then Exit Sub
        ' This centres the section. With the numbers above, x0 = (400 - 90) / 2 = 155 and y0 =
        ' (300 - 180) / 2 = 60.
        Dim x0 As Single = CSng((picSection.ClientSize.Width - B * sc) / 2)
        Dim y0 As Single = CSng((picSection.ClientSize.Height - D * sc) / 2)
        ' A point of the section (x across from the left, y down from the top, mm) on screen.
        Dim P = Function(x As Double, y As Double) New PointF(CSng(x0 + x * sc), CSng(y0 + y * sc))

        ' Alternate fill leaves the inner rectangle or ellipse of the hollow shapes unfilled, so
        ' they show as a wall around a hole.
        Dim path As New GraphicsPath(FillMode.Alternate)
        Select Case mS.Shape
            Case "I"
                ' c puts the web on the centre line, so flanges of different widths stay centred
                ' on it.
                Dim c As Double = B / 2
                path.AddPolygon(New PointF() {P(c - B1 / 2, 0), P(c + B1 / 2, 0), P(c + B1 / 2, T1), P(c + tw / 2, T1),
                    P(c + tw / 2, D - T2), P(c + B2 / 2, D - T2), P(c + B2 / 2, D), P(c - B2 / 2, D), P(c - B2 / 2, D - T2),
                    P(c - tw / 2, D - T2), P(c - tw / 2, T1), P(c - B1 / 2, T1)})
            Case "["
                ' The web lies along the left edge, and both flanges run to the right from it.
                path.AddPolygon(New PointF() {P(0, 0), P(B1, 0), P(B1, T1), P(tw, T1), P(tw, D - T2), P(B2, D - T2), P(B2, D), P(0, D)})
            Case "[]"
                path.AddRectangle(New RectangleF(P(0, 0), New SizeF(CSng(B * sc), CSng(D * sc))))
                path.AddRectangle(New RectangleF(P(tw, tw), New SizeF(CSng((B - 2 * tw) * sc), CSng((D - 2 * tw) * sc))))
            Case "O"
                path.AddEllipse(New RectangleF(P(0, 0), New SizeF(CSng(D * sc), CSng(D * sc))))
                path.AddEllipse(New RectangleF(P(tw, tw), New SizeF(CSng((D - 2 * tw) * sc), CSng((D - 2 * tw) * sc))))
            Case "L"
                ' Both legs use T1 as their thickness, with the vertical leg on the left and the
                ' horizontal leg along the bottom.
                path.AddPolygon(New PointF() {P(0, 0), P(T1, 0), P(T1, D - T1), P(B1, D - T1), P(B1, D), P(0, D)})
        End Select
        g.FillPath(Brushes.LightSteelBlue, path)
        g.DrawPath(Pens.Black, path)

        ' Main dimensions: depth on the left, width below, thicknesses on the right.
        Dim f As Font = Me.Font
        ' The thickness labels start 8 pixels to the right of the drawn section.
        Dim right As Single = CSng(x0 + B * sc + 8)
        g.DrawLine(Pens.Gray, x0 - 20, y0, x0 - 20, CSng(y0 + D * sc))
        g.DrawString("D = " & Format(D, "0.0"), f, Brushes.Black, 2, CSng(y0 + D * sc / 2))
        If mS.Shape <> "O" Then
            g.DrawLine(Pens.Gray, x0, CSng(y0 + D * sc + 15), CSng(x0 + B * sc), CSng(y0 + D * sc + 15))
            g.DrawString("B = " & Format(B1, "0.0"), f, Brushes.Black, CSng(x0 + B * sc / 2 - 30), CSng(y0 + D * sc + 20))
        End If
        Select Case mS.Shape
            Case "I", "["
                g.DrawString("tf = " & Format(T1, "0.0"), f, Brushes.Black, right, y0)
                g.DrawString("tw = " & Format(tw, "0.0"), f, Brushes.Black, right, CSng(y0 + D * sc / 2))
                If mS.IsSingleSymmetricI Then
                    ' The bottom flange values appear only when IsSingleSymmetricI is true, and
                    ' they sit below the width label.
                    g.DrawString("B bot = " & Format(B2, "0.0") & "  tf bot = " & Format(T2, "0.0"), f, Brushes.Black, right - 60, CSng(y0 + D * sc + 35))
                End If
            Case Else
                g.DrawString("t = " & Format(tw, "0.0"), f, Brushes.Black, right, CSng(y0 + D * sc / 2))
        End Select
        g.DrawString(mS.UserDescription, f, Brushes.Black, 4, 4)
    End Sub

End Class
