Imports System.Drawing.Drawing2D
Imports Globals
Imports Globals.GlobalWritePrint

''' <summary>
''' The cross-section of every section type of the profile dialog, scaled to the bitmap.
''' </summary>
Public Module mDrawProfile

    Public Sub DrawProfile(prof As GlobalProfile.sProf, bmp As Bitmap, fontSize As Integer, g As Graphics)
        If fontSize <= 0 Then fontSize = 8
        Dim lh As Single = g.MeasureString("Xg", GetFont(fontSize)).Height
        Dim path As GraphicsPath = ProfilePath(prof)
        Dim bb As RectangleF = path.GetBounds()
        If bb.Width <= 0 Or bb.Height <= 0 Then Exit Sub
        Dim area As New RectangleF(4 * lh, 3 * lh, bmp.Width * 0.62! - 5 * lh, bmp.Height - 6 * lh)
        Dim sc As New cScale(area, bb.Left, bb.Right, bb.Top, bb.Bottom)
        ShapeFill(g, path, sc, ProfColor(prof))
        ' main dimensions
        Dim h As Single = bb.Height, b As Single = bb.Width
        DimLine(g, sc.ToPoint(bb.Left, bb.Top), sc.ToPoint(bb.Right, bb.Top), -lh * 0.8!, "b = " & FormatValue(b) & mm, fontSize)
        DimLine(g, sc.ToPoint(bb.Right, bb.Top), sc.ToPoint(bb.Right, bb.Bottom), -lh * 0.8!, "h = " & FormatValue(h) & mm, fontSize)
        Dim axis As New Pen(Color.Gray, 1) With {.DashStyle = DashStyle.DashDot}
        If prof.ez > 0 And prof.ez <= bb.Bottom Then
            ' an angle's ey is measured from its heel, the other sections' from the centre line
            Dim ey As Single = prof.ey
            If prof.Id >= 160 And prof.Id < 170 Then ey = bb.Left + prof.ey
            Dim c As PointF = sc.ToPoint(ey, prof.ez)
            g.DrawLine(axis, area.X - lh, c.Y, sc.ToPoint(bb.Right, 0).X + lh, c.Y)
            g.DrawLine(axis, c.X, area.Y - lh, c.X, area.Bottom + lh)
            WriteText(g, "y", area.X - lh, c.Y, fontSize, Brushes.Gray, 2, False, True)
            WriteText(g, "z", c.X, area.Bottom + lh, fontSize, Brushes.Gray, 1)
        End If
        ' the label, moved by the drag of the profile dialog
        OrigoX = sc.ToPoint(0, 0).X
        OrigoY = sc.ToPoint(0, 0).Y
        GlobalVariables.mTextBox.dx += GlobalVariables.mTextX
        GlobalVariables.mTextBox.dy += GlobalVariables.mTextY
        GlobalVariables.mTextX = 0
        GlobalVariables.mTextY = 0
        Dim lines As List(Of String) = LabelLines(prof)
        Dim w As Single = lines.Max(Function(s) g.MeasureString(s, GetFont(fontSize)).Width)
        Dim x0 As Single = bmp.Width * 0.64! + GlobalVariables.mTextBox.dx
        Dim y0 As Single = 2 * lh + GlobalVariables.mTextBox.dy
        Dim box As New RectangleF(x0 - 3, y0 - 2, w + 6, lines.Count * lh + 4)
        g.FillRectangle(New SolidBrush(Color.FromArgb(230, Color.White)), box)
        g.DrawRectangle(Pens.Gray, box.X, box.Y, box.Width, box.Height)
        For i As Integer = 0 To lines.Count - 1
            WriteText(g, lines(i), x0, y0 + i * lh, fontSize, Blackbrush, 0, i = 0)
        Next
        GlobalVariables.mTextBox.text = lines(0)
        GlobalVariables.mTextBox.x = box.X - OrigoX
        GlobalVariables.mTextBox.y = box.Y - OrigoY
        GlobalVariables.mTextBox.rect = New Rectangle(CInt(box.X - OrigoX), CInt(box.Y - OrigoY), CInt(box.Width), CInt(box.Height))
    End Sub

    Private Function LabelLines(prof As GlobalProfile.sProf) As List(Of String)
        Dim l As New List(Of String) From {If(prof.Name, "")}
        If prof.dimRecord IsNot Nothing Then
            For Each r In prof.dimRecord
                If r.Symbol <> "" Then l.Add(r.Symbol & " = " & r.Value & " " & Trim(r.Unit))
            Next
        End If
        If prof.Ax > 0 Then l.Add("A = " & FormatValue(prof.Ax) & mm2)
        Return l
    End Function

    Friend Function ProfColor(prof As GlobalProfile.sProf) As Brush
        Select Case prof.Id
            Case Is < 200 : Return Prof100Color
            Case Is < 300 : Return Prof200Color
            Case Is < 400 : Return Prof300Color
            Case Else : Return Prof400Color
        End Select
    End Function

    Friend Sub ShapeFill(g As Graphics, path As GraphicsPath, sc As cScale, br As Brush)
        Dim p As GraphicsPath = CType(path.Clone(), GraphicsPath)
        p.Transform(New Matrix(sc.scaleY, 0, 0, sc.scaleZ, sc.offsetX, sc.offsetY))
        g.FillPath(br, p)
        g.DrawPath(Pens.Black, p)
    End Sub

    ' points of an arc around (cy, cz), angles in degrees, z pointing down
    Private Sub Arc(l As List(Of PointF), cy As Single, cz As Single, r As Single, a0 As Single, a1 As Single)
        If r <= 0 Then l.Add(New PointF(cy, cz)) : Exit Sub
        For i As Integer = 0 To 8
            Dim a As Double = (a0 + (a1 - a0) * i / 8) * Math.PI / 180
            l.Add(New PointF(CSng(cy + r * Math.Cos(a)), CSng(cz + r * Math.Sin(a))))
        Next
    End Sub

    Private Function RoundRect(y As Single, z As Single, b As Single, h As Single, r As Single) As PointF()
        r = Math.Max(0, Math.Min(r, Math.Min(b, h) / 2))
        Dim l As New List(Of PointF)
        Arc(l, y + b - r, z + r, r, 270, 360)
        Arc(l, y + b - r, z + h - r, r, 0, 90)
        Arc(l, y + r, z + h - r, r, 90, 180)
        Arc(l, y + r, z + r, r, 180, 270)
        Return l.ToArray
    End Function

    ''' <summary>
    ''' The outline in section coordinates: y to the right from the centre line, z down from the top
    ''' (or the coordinates of the section's rectangle list).
    ''' </summary>
    Friend Function ProfilePath(prof As GlobalProfile.sProf) As GraphicsPath
        Dim p As New GraphicsPath(FillMode.Alternate)
        Dim l As New List(Of PointF)
        With prof
            Dim b1 As Single = If(.b1 > 0, .b1, .b), b2 As Single = If(.b2 > 0, .b2, b1)
            Dim tf1 As Single = If(.tf1 > 0, .tf1, .tf), tf2 As Single = If(.tf2 > 0, .tf2, tf1)
            Dim tw As Single = If(.tw > 0, .tw, .t)
            Dim t As Single = If(.t > 0, .t, tw)
            Dim r As Single = If(.r1 > 0, .r1, .r)
            Dim d As Single = If(.d > 0, .d, .h)
            Select Case .Id
                Case 101 To 105, 200 To 202
                    If .Id >= 200 AndAlso .Rect IsNot Nothing AndAlso .Rect.Count > 0 Then Return RectPath(.Rect)
                    If .Id >= 200 Then r = 0
                    l.AddRange({New PointF(-b1 / 2, 0), New PointF(b1 / 2, 0), New PointF(b1 / 2, tf1)})
                    Arc(l, tw / 2 + r, tf1 + r, r, 270, 180)
                    Arc(l, tw / 2 + r, .h - tf2 - r, r, 180, 90)
                    l.AddRange({New PointF(b2 / 2, .h - tf2), New PointF(b2 / 2, .h), New PointF(-b2 / 2, .h), New PointF(-b2 / 2, .h - tf2)})
                    Arc(l, -tw / 2 - r, .h - tf2 - r, r, 90, 0)
                    Arc(l, -tw / 2 - r, tf1 + r, r, 0, -90)
                    l.Add(New PointF(-b1 / 2, tf1))
                Case 131 To 135
                    Dim y0 As Single = -b1 / 2
                    l.AddRange({New PointF(y0, 0), New PointF(b1 / 2, 0), New PointF(b1 / 2, tf1)})
                    Arc(l, y0 + tw + r, tf1 + r, r, 270, 180)
                    Arc(l, y0 + tw + r, .h - tf1 - r, r, 180, 90)
                    l.AddRange({New PointF(b1 / 2, .h - tf1), New PointF(b1 / 2, .h), New PointF(y0, .h)})
                Case 141 To 144
                    Dim ro As Single = If(r > 0, r, 2 * t)
                    p.AddPolygon(RoundRect(-b1 / 2, 0, b1, .h, ro))
                    p.AddPolygon(RoundRect(-b1 / 2 + t, t, b1 - 2 * t, .h - 2 * t, Math.Max(ro - t, 0)))
                    Return p
                Case 151 To 154, 310
                    p.AddEllipse(-d / 2, 0, d, d)
                    If t > 0 And t < d / 2 Then p.AddEllipse(-d / 2 + t, t, d - 2 * t, d - 2 * t)
                    Return p
                Case 303
                    p.AddEllipse(-d / 2, 0, d, d)
                    Return p
                Case 160 To 169
                    Dim bb As Single = If(.b > 0, .b, b1)
                    Dim y0 As Single = -bb / 2
                    l.AddRange({New PointF(y0, 0), New PointF(y0 + tw, 0)})
                    Arc(l, y0 + tw + r, .h - tf2 - r, r, 180, 90)
                    l.AddRange({New PointF(bb / 2, .h - tf2), New PointF(bb / 2, .h), New PointF(y0, .h)})
                Case 401 To 409
                    p.AddRectangle(New RectangleF(-.plb / 2, -.plt, .plb, .plt))
                    Dim sw As Single = .sttw, sh As Single = .sth, y0 As Single = -sw / 2
                    If .IdStiff >= 160 And .IdStiff < 170 Then
                        Dim sf As Single = If(.sttf > 0, .sttf, sw)
                        l.AddRange({New PointF(y0, 0), New PointF(y0 + sw, 0), New PointF(y0 + sw, sh - sf),
                                    New PointF(y0 + .stb, sh - sf), New PointF(y0 + .stb, sh), New PointF(y0, sh)})
                    ElseIf .stc > 0 Then
                        l.AddRange({New PointF(y0, 0), New PointF(y0 + sw, 0), New PointF(y0 + sw, sh - .stc)})
                        Arc(l, y0 + Math.Max(.stb, sw + .stc / 3) - .stc / 3, sh - .stc / 3, .stc / 3, -90, 90)
                        l.Add(New PointF(y0, sh))
                    Else
                        l.AddRange({New PointF(y0, 0), New PointF(y0 + sw, 0), New PointF(y0 + sw, sh), New PointF(y0, sh)})
                    End If
                    p.AddPolygon(l.ToArray)
                    Return p
                Case 410 To 415
                    p = RectPath(.Rect)
                    p.AddRectangle(New RectangleF(-.plb / 2, -.plt, .plb, .plt))
                    Return p
                Case Else
                    If .Rect IsNot Nothing AndAlso .Rect.Count > 0 Then Return RectPath(.Rect)
                    Dim bb As Single = If(.b > 0, .b, b1)
                    p.AddRectangle(New RectangleF(-bb / 2, 0, bb, .h))
                    Return p
            End Select
        End With
        If l.Count > 2 Then p.AddPolygon(l.ToArray)
        Return p
    End Function

    Private Function RectPath(rects As List(Of GlobalProfile.sRect)) As GraphicsPath
        Dim p As New GraphicsPath(FillMode.Winding)
        If rects Is Nothing Then Return p
        For Each r In rects
            If r.b > 0 And r.h > 0 Then p.AddRectangle(New RectangleF(r.y, r.z, r.b, r.h))
        Next
        Return p
    End Function

End Module
