Imports System.Drawing.Drawing2D
Imports Globals
Imports Globals.GlobalWritePrint

''' <summary>
''' Drawing routines shared by the classes of Helpers: scaling, text, dimension lines, fills,
''' utilisation text and a simple x-y chart.
''' </summary>
Friend Module mDrawTools

    ''' <summary>
    ''' Fits the model box (y0 to y1, z0 to z1) into the pixel area, z pointing down.
    ''' </summary>
    Friend Class cScale
        Public scaleY As Single
        Public scaleZ As Single
        Public offsetX As Single
        Public offsetY As Single

        Public Sub New(area As RectangleF, y0 As Single, y1 As Single, z0 As Single, z1 As Single)
            Dim width As Single = Math.Max(y1 - y0, 0.001!)
            Dim height As Single = Math.Max(z1 - z0, 0.001!)
            scaleY = Math.Min(area.Width / width, area.Height / height)
            offsetX = area.X + (area.Width - width * scaleY) / 2 - y0 * scaleY
            offsetY = area.Y + (area.Height - height * scaleY) / 2 - z0 * scaleY
            scaleZ = scaleY
        End Sub

        Public Function ToPoint(y As Single, z As Single) As PointF
            Return New PointF(offsetX + y * scaleY, offsetY + z * scaleZ)
        End Function

        Public Function ToPoints(ParamArray yz() As Single) As PointF()
            Dim points((yz.Length \ 2) - 1) As PointF
            For i As Integer = 0 To points.Length - 1
                points(i) = ToPoint(yz(2 * i), yz(2 * i + 1))
            Next
            Return points
        End Function

        Public Function ToRect(y As Single, z As Single, b As Single, h As Single) As RectangleF
            Return New RectangleF(offsetX + y * scaleY, offsetY + z * scaleZ, b * scaleY, h * scaleZ)
        End Function
    End Class

    Private fonts As New Dictionary(Of String, Font)

    Friend Function GetFont(size As Single, Optional bold As Boolean = False) As Font
        If size <= 0 Then size = 8
        Dim key As String = size & bold
        If Not fonts.ContainsKey(key) Then
            fonts(key) = New Font("Arial", size, If(bold, FontStyle.Bold, FontStyle.Regular))
        End If
        Return fonts(key)
    End Function

    ''' <summary>
    ''' Writes text with its anchor: align 0 left, 1 centre, 2 right; the point is the top of the
    ''' text unless vCenter. Returns the rectangle used.
    ''' </summary>
    Friend Function WriteText(g As Graphics, s As String, x As Single, y As Single, size As Single,
                        Optional br As Brush = Nothing, Optional align As Integer = 0,
                        Optional bold As Boolean = False, Optional vCenter As Boolean = False) As RectangleF
        Dim f As Font = GetFont(size, bold)
        Dim sz As SizeF = g.MeasureString(s, f)
        Dim x0 As Single = x - If(align = 1, sz.Width / 2, If(align = 2, sz.Width, 0))
        Dim y0 As Single = y - If(vCenter, sz.Height / 2, 0)
        g.DrawString(s, f, If(br, Blackbrush), x0, y0)
        Return New RectangleF(x0, y0, sz.Width, sz.Height)
    End Function

    Friend Sub Arrow(g As Graphics, pen As Pen, a As PointF, b As PointF, Optional both As Boolean = True)
        Dim len As Single = CSng(Math.Sqrt((b.X - a.X) ^ 2 + (b.Y - a.Y) ^ 2))
        g.DrawLine(pen, a, b)
        If len < 1 Then Exit Sub
        Dim ux As Single = (b.X - a.X) / len, uy As Single = (b.Y - a.Y) / len
        Dim k As Single = Math.Min(7, len / 3)
        Head(g, pen, b, ux, uy, k)
        If both Then Head(g, pen, a, -ux, -uy, k)
    End Sub

    Private Sub Head(g As Graphics, pen As Pen, p As PointF, ux As Single, uy As Single, k As Single)
        Dim tri() As PointF = {p, New PointF(p.X - k * ux + k * 0.35! * uy, p.Y - k * uy - k * 0.35! * ux),
                               New PointF(p.X - k * ux - k * 0.35! * uy, p.Y - k * uy + k * 0.35! * ux)}
        g.FillPolygon(New SolidBrush(pen.Color), tri)
    End Sub

    ''' <summary>
    ''' Dimension between a and b (pixels), shifted sideways by off pixels, with extension lines and
    ''' the text in the middle (vertical dimensions write the text beside the line).
    ''' </summary>
    Friend Sub DimLine(g As Graphics, a As PointF, b As PointF, off As Single, s As String, size As Single)
        Dim len As Single = CSng(Math.Sqrt((b.X - a.X) ^ 2 + (b.Y - a.Y) ^ 2))
        If len < 0.5 Then Exit Sub
        Dim nx As Single = -(b.Y - a.Y) / len * off, ny As Single = (b.X - a.X) / len * off
        Dim a1 As New PointF(a.X + nx, a.Y + ny), b1 As New PointF(b.X + nx, b.Y + ny)
        If off <> 0 Then
            g.DrawLine(Pens.Gray, a, a1)
            g.DrawLine(Pens.Gray, b, b1)
        End If
        Arrow(g, Pens.Black, a1, b1)
        Dim m As New PointF((a1.X + b1.X) / 2, (a1.Y + b1.Y) / 2)
        If Math.Abs(b.X - a.X) >= Math.Abs(b.Y - a.Y) Then
            Dim sz As SizeF = g.MeasureString(s, GetFont(size))
            WriteText(g, s, m.X, If(ny > 0, m.Y + 1, m.Y - sz.Height - 1), size, Blackbrush, 1)
        Else
            WriteText(g, s, m.X + If(nx > 0, 3, -3), m.Y, size, Blackbrush, If(nx > 0, 0, 2), False, True)
        End If
    End Sub

    Friend Sub FillPolygon(g As Graphics, pts() As PointF, br As Brush, Optional pen As Pen = Nothing)
        g.FillPolygon(br, pts)
        g.DrawPolygon(If(pen, Pens.Black), pts)
    End Sub

    Friend Sub FillRectangle(g As Graphics, r As RectangleF, br As Brush, Optional pen As Pen = Nothing)
        If r.Width <= 0 OrElse r.Height <= 0 Then Exit Sub
        g.FillRectangle(br, r)
        g.DrawRectangle(If(pen, Pens.Black), r.X, r.Y, r.Width, r.Height)
    End Sub

    Friend Function FormatValue(v As Single) As String
        Return Format(v, "0.##")
    End Function

    ''' <summary>
    ''' One utilisation line "name = 0.85 ≤ 1 OK" in green, or "> 1 not OK" in red.
    ''' </summary>
    Friend Function WriteUtilisation(g As Graphics, name As String, uf As Single, x As Single, y As Single, size As Single) As Single
        Dim ok As Boolean = uf <= 1
        Dim s As String = name & " = " & Format(uf, Dec2) & If(ok, " " & ChrW(Greek.smaller) & " 1  OK", " > 1  not OK")
        Dim r As RectangleF = WriteText(g, s, x, y, size, If(ok, Brushes.DarkGreen, Brushes.Crimson), 0, Not ok)
        Return r.Bottom
    End Function

    Friend Structure sSeries
        Dim pts As List(Of PointF)
        Dim pen As Pen
        Dim name As String
    End Structure

    Friend Function NiceStep(range As Single, n As Integer) As Single
        If range <= 0 Then Return 1
        Dim raw As Double = range / n
        Dim p As Double = 10 ^ Math.Floor(Math.Log10(raw))
        For Each m In {1.0, 2.0, 2.5, 5.0, 10.0}
            If m * p >= raw Then Return CSng(m * p)
        Next
        Return CSng(10 * p)
    End Function

    ''' <summary>
    ''' Axes with grid and ticks over the range of all series (x and y from 0 unless a point is
    ''' negative), each series as a polyline with its name at its last point. Returns a scale from
    ''' chart values to pixels (P(x, -y) gives the pixel of x, y).
    ''' </summary>
    Friend Function DrawChart(g As Graphics, area As RectangleF, series As List(Of sSeries), xTitle As String,
                          yTitle As String, size As Single, Optional xMax As Single = 0, Optional yMax As Single = 0) As cScale
        Dim x0 As Single = 0, x1 As Single = xMax, y0 As Single = 0, y1 As Single = yMax
        For Each s In series
            For Each p In s.pts
                x0 = Math.Min(x0, p.X) : y0 = Math.Min(y0, p.Y)
                x1 = Math.Max(x1, p.X) : y1 = Math.Max(y1, p.Y)
            Next
        Next
        If x1 <= x0 Then x1 = x0 + 1
        If y1 <= y0 Then y1 = y0 + 1
        Dim dx As Single = NiceStep(x1 - x0, 6), dy As Single = NiceStep(y1 - y0, 5)
        x1 = CSng(Math.Ceiling(x1 / dx) * dx) : y1 = CSng(Math.Ceiling(y1 * 1.001 / dy) * dy)
        x0 = CSng(Math.Floor(x0 / dx) * dx) : y0 = CSng(Math.Floor(y0 / dy) * dy)
        Dim lh As Single = g.MeasureString("0", GetFont(size)).Height
        Dim plot As New RectangleF(area.X + 5 * lh, area.Y + 1.5! * lh, area.Width - 6.5! * lh, area.Height - 4 * lh)
        Dim sc As New cScale(plot, x0, x1, -y1, -y0)
        Dim kx As Single = plot.Width / (x1 - x0), ky As Single = plot.Height / (y1 - y0)
        Dim px = Function(x As Single) plot.X + (x - x0) * kx
        Dim py = Function(y As Single) plot.Bottom - (y - y0) * ky
        Dim grid As New Pen(Color.Gainsboro, 1)
        Dim i As Integer
        For i = 0 To CInt((x1 - x0) / dx)
            Dim x As Single = x0 + i * dx
            g.DrawLine(grid, px(x), plot.Y, px(x), plot.Bottom)
            WriteText(g, Format(x, "0.###"), px(x), plot.Bottom + 2, size, Blackbrush, 1)
        Next
        For i = 0 To CInt((y1 - y0) / dy)
            Dim y As Single = y0 + i * dy
            g.DrawLine(grid, plot.X, py(y), plot.Right, py(y))
            WriteText(g, Format(y, "0.###"), plot.X - 3, py(y), size, Blackbrush, 2, False, True)
        Next
        g.DrawRectangle(Pens.Black, plot.X, plot.Y, plot.Width, plot.Height)
        WriteText(g, xTitle, plot.Right, plot.Bottom + lh + 2, size, Blackbrush, 2)
        WriteText(g, yTitle, plot.X, plot.Y - lh - 2, size, Blackbrush, 1)
        For Each s In series
            If s.pts.Count = 0 Then Continue For
            Dim pp() As PointF = s.pts.Select(Function(p) New PointF(px(p.X), py(p.Y))).ToArray
            If pp.Length > 1 Then g.DrawLines(s.pen, pp) Else g.FillEllipse(New SolidBrush(s.pen.Color), pp(0).X - 3, pp(0).Y - 3, 6, 6)
            If s.name <> "" Then WriteText(g, s.name, pp.Last.X + 2, pp.Last.Y, size, New SolidBrush(s.pen.Color), 0, False, True)
        Next
        ' scale of values: P(x, -y)
        sc.scaleY = kx
        sc.offsetX = plot.X - x0 * kx
        sc.scaleZ = ky
        sc.offsetY = plot.Bottom + y0 * ky
        Return sc
    End Function

End Module
