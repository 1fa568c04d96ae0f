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

        ''' <summary>
        ''' The pixel of the model point y, z.
        ''' </summary>
        Public Function ToPoint(y As Single, z As Single) As PointF
            Return New PointF(offsetX + y * scaleY, offsetY + z * scaleZ)
        End Function

        ''' <summary>
        ''' The pixels of the model points given as y, z pairs.
        ''' </summary>
        Public Function ToPoints(ParamArray yz() As Single) As PointF()
            Dim points((yz.Length \ 2) - 1) As PointF
            For i As Integer = 0 To points.Length - 1
                points(i) = ToPoint(yz(2 * i), yz(2 * i + 1))
            Next
            Return points
        End Function

        ''' <summary>
        ''' The pixel rectangle of the model rectangle y, z (top left), b wide and h high.
        ''' </summary>
        Public Function ToRect(y As Single, z As Single, b As Single, h As Single) As RectangleF
            Return New RectangleF(offsetX + y * scaleY, offsetY + z * scaleZ, b * scaleY, h * scaleZ)
        End Function
    End Class

    Private fonts As New Dictionary(Of String, Font)

    ''' <summary>
    ''' Arial of the given size, regular or bold, made once and kept.
    ''' </summary>
    Friend Function GetFont(size As Single, Optional bold As Boolean = False) As Font
        Dim key As String = size & bold
        If Not fonts.ContainsKey(key) Then
            Dim style As FontStyle = FontStyle.Regular
            If bold Then
                style = FontStyle.Bold
            End If
            fonts(key) = New Font("Arial", size, style)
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
        Dim font As Font = GetFont(size, bold)
        Dim textSize As SizeF = g.MeasureString(s, font)
        Dim left As Single = x
        If align = 1 Then
            left = x - textSize.Width / 2
        ElseIf align = 2 Then
            left = x - textSize.Width
        End If
        Dim top As Single = y
        If vCenter Then
            top = y - textSize.Height / 2
        End If
        If br Is Nothing Then
            br = Blackbrush
        End If
        g.DrawString(s, font, br, left, top)
        Return New RectangleF(left, top, textSize.Width, textSize.Height)
    End Function

    ''' <summary>
    ''' A line from a to b with a filled head at b, and at a too if both.
    ''' </summary>
    Friend Sub Arrow(g As Graphics, pen As Pen, a As PointF, b As PointF, Optional both As Boolean = True)
        Dim length As Single = CSng(Math.Sqrt((b.X - a.X) ^ 2 + (b.Y - a.Y) ^ 2))
        g.DrawLine(pen, a, b)
        If length < 1 Then Exit Sub
        Dim unitX As Single = (b.X - a.X) / length
        Dim unitY As Single = (b.Y - a.Y) / length
        Dim headLength As Single = Math.Min(7, length / 3)
        ArrowHead(g, pen, b, unitX, unitY, headLength)
        If both Then
            ArrowHead(g, pen, a, -unitX, -unitY, headLength)
        End If
    End Sub

    Private Sub ArrowHead(g As Graphics, pen As Pen, point As PointF, unitX As Single, unitY As Single, headLength As Single)
        Dim corners(2) As PointF
        corners(0) = point
        corners(1) = New PointF(point.X - headLength * unitX + headLength * 0.35! * unitY, point.Y - headLength * unitY - headLength * 0.35! * unitX)
        corners(2) = New PointF(point.X - headLength * unitX - headLength * 0.35! * unitY, point.Y - headLength * unitY + headLength * 0.35! * unitX)
        g.FillPolygon(New SolidBrush(pen.Color), corners)
    End Sub

    ''' <summary>
    ''' Dimension between a and b (pixels), shifted sideways by off pixels, with extension lines and
    ''' the text in the middle (vertical dimensions write the text beside the line).
    ''' </summary>
    Friend Sub DimLine(g As Graphics, a As PointF, b As PointF, off As Single, s As String, size As Single)
        Dim length As Single = CSng(Math.Sqrt((b.X - a.X) ^ 2 + (b.Y - a.Y) ^ 2))
        If length < 0.5 Then Exit Sub
        Dim shiftX As Single = -(b.Y - a.Y) / length * off
        Dim shiftY As Single = (b.X - a.X) / length * off
        Dim startPoint As New PointF(a.X + shiftX, a.Y + shiftY)
        Dim endPoint As New PointF(b.X + shiftX, b.Y + shiftY)
        If off <> 0 Then
            g.DrawLine(Pens.Gray, a, startPoint)
            g.DrawLine(Pens.Gray, b, endPoint)
        End If
        Arrow(g, Pens.Black, startPoint, endPoint)
        Dim middle As New PointF((startPoint.X + endPoint.X) / 2, (startPoint.Y + endPoint.Y) / 2)
        If Math.Abs(b.X - a.X) >= Math.Abs(b.Y - a.Y) Then
            Dim textSize As SizeF = g.MeasureString(s, GetFont(size))
            Dim top As Single
            If shiftY > 0 Then
                top = middle.Y + 1
            Else
                top = middle.Y - textSize.Height - 1
            End If
            WriteText(g, s, middle.X, top, size, Blackbrush, 1)
        Else
            If shiftX > 0 Then
                WriteText(g, s, middle.X + 3, middle.Y, size, Blackbrush, 0, False, True)
            Else
                WriteText(g, s, middle.X - 3, middle.Y, size, Blackbrush, 2, False, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the polygon and draws its outline (black unless pen is given).
    ''' </summary>
    Friend Sub FillPolygon(g As Graphics, pts() As PointF, br As Brush, Optional pen As Pen = Nothing)
        If pen Is Nothing Then
            pen = Pens.Black
        End If
        g.FillPolygon(br, pts)
        g.DrawPolygon(pen, pts)
    End Sub

    ''' <summary>
    ''' Fills the rectangle and draws its outline (black unless pen is given).
    ''' </summary>
    Friend Sub FillRectangle(g As Graphics, r As RectangleF, br As Brush, Optional pen As Pen = Nothing)
        If pen Is Nothing Then
            pen = Pens.Black
        End If
        g.FillRectangle(br, r)
        g.DrawRectangle(pen, r.X, r.Y, r.Width, r.Height)
    End Sub

    ''' <summary>
    ''' The value with up to two decimals.
    ''' </summary>
    Friend Function FormatValue(v As Single) As String
        Return Format(v, "0.##")
    End Function

    ''' <summary>
    ''' One utilisation line "name = 0.85 ≤ 1 OK" in green, or "> 1 not OK" in red.
    ''' </summary>
    Friend Function WriteUtilisation(g As Graphics, name As String, uf As Single, x As Single, y As Single, size As Single) As Single
        Dim text As String = name & " = " & Format(uf, Dec2)
        Dim rect As RectangleF
        If uf <= 1 Then
            text = text & " " & ChrW(Greek.smaller) & " 1  OK"
            rect = WriteText(g, text, x, y, size, Brushes.DarkGreen, 0, False)
        Else
            text = text & " > 1  not OK"
            rect = WriteText(g, text, x, y, size, Brushes.Crimson, 0, True)
        End If
        Return rect.Bottom
    End Function

    ''' <summary>
    ''' One line of a chart: its points in chart values, its pen and its name.
    ''' </summary>
    Friend Structure sSeries
        Dim pts As List(Of PointF)
        Dim pen As Pen
        Dim name As String
    End Structure

    ''' <summary>
    ''' A step of 1, 2, 2.5 or 5 times a power of ten that divides range into about n parts.
    ''' </summary>
    Friend Function NiceStep(range As Single, n As Integer) As Single
        Dim roughStep As Double = range / n
        Dim power As Double = 10 ^ Math.Floor(Math.Log10(roughStep))
        Dim factors() As Double = {1.0, 2.0, 2.5, 5.0, 10.0}
        For i As Integer = 0 To factors.Length - 1
            If factors(i) * power >= roughStep Then Return CSng(factors(i) * power)
        Next
        Return CSng(10 * power)
    End Function

    ''' <summary>
    ''' Axes with grid and ticks over the range of all series (x and y from 0 unless a point is
    ''' negative), each series as a polyline with its name at its last point. Returns a scale from
    ''' chart values to pixels (ToPoint(x, -y) gives the pixel of x, y).
    ''' </summary>
    Friend Function DrawChart(g As Graphics, area As RectangleF, series As List(Of sSeries), xTitle As String,
                          yTitle As String, size As Single, Optional xMax As Single = 0, Optional yMax As Single = 0) As cScale
        Dim x0 As Single = 0
        Dim x1 As Single = xMax
        Dim y0 As Single = 0
        Dim y1 As Single = yMax
        For Each curve In series
            For Each point In curve.pts
                x0 = Math.Min(x0, point.X)
                y0 = Math.Min(y0, point.Y)
                x1 = Math.Max(x1, point.X)
                y1 = Math.Max(y1, point.Y)
            Next
        Next
        If x1 <= x0 Then x1 = x0 + 1
        If y1 <= y0 Then y1 = y0 + 1
        Dim dx As Single = NiceStep(x1 - x0, 6)
        Dim dy As Single = NiceStep(y1 - y0, 5)
        x1 = CSng(Math.Ceiling(x1 / dx) * dx)
        y1 = CSng(Math.Ceiling(y1 * 1.001 / dy) * dy)
        x0 = CSng(Math.Floor(x0 / dx) * dx)
        y0 = CSng(Math.Floor(y0 / dy) * dy)
        Dim lineHeight As Single = g.MeasureString("0", GetFont(size)).Height
        Dim plot As New RectangleF(area.X + 5 * lineHeight, area.Y + 1.5! * lineHeight, area.Width - 6.5! * lineHeight, area.Height - 4 * lineHeight)
        Dim scale As New cScale(plot, x0, x1, -y1, -y0)
        Dim factorX As Single = plot.Width / (x1 - x0)
        Dim factorY As Single = plot.Height / (y1 - y0)
        Dim grid As New Pen(Color.Gainsboro, 1)
        Dim i As Integer
        For i = 0 To CInt((x1 - x0) / dx)
            Dim x As Single = x0 + i * dx
            Dim pixelX As Single = plot.X + (x - x0) * factorX
            g.DrawLine(grid, pixelX, plot.Y, pixelX, plot.Bottom)
            WriteText(g, Format(x, "0.###"), pixelX, plot.Bottom + 2, size, Blackbrush, 1)
        Next
        For i = 0 To CInt((y1 - y0) / dy)
            Dim y As Single = y0 + i * dy
            Dim pixelY As Single = plot.Bottom - (y - y0) * factorY
            g.DrawLine(grid, plot.X, pixelY, plot.Right, pixelY)
            WriteText(g, Format(y, "0.###"), plot.X - 3, pixelY, size, Blackbrush, 2, False, True)
        Next
        g.DrawRectangle(Pens.Black, plot.X, plot.Y, plot.Width, plot.Height)
        WriteText(g, xTitle, plot.Right, plot.Bottom + lineHeight + 2, size, Blackbrush, 2)
        WriteText(g, yTitle, plot.X, plot.Y - lineHeight - 2, size, Blackbrush, 1)
        For Each curve In series
            If curve.pts.Count > 0 Then
                Dim points(curve.pts.Count - 1) As PointF
                For i = 0 To curve.pts.Count - 1
                    Dim pixelX As Single = plot.X + (curve.pts(i).X - x0) * factorX
                    Dim pixelY As Single = plot.Bottom - (curve.pts(i).Y - y0) * factorY
                    points(i) = New PointF(pixelX, pixelY)
                Next
                If points.Length > 1 Then
                    g.DrawLines(curve.pen, points)
                Else
                    g.FillEllipse(New SolidBrush(curve.pen.Color), points(0).X - 3, points(0).Y - 3, 6, 6)
                End If
                Dim last As PointF = points(points.Length - 1)
                If curve.name <> "" Then
                    WriteText(g, curve.name, last.X + 2, last.Y, size, New SolidBrush(curve.pen.Color), 0, False, True)
                End If
            End If
        Next
        ' from now on the scale is that of the chart values
        scale.scaleY = factorX
        scale.offsetX = plot.X - x0 * factorX
        scale.scaleZ = factorY
        scale.offsetY = plot.Bottom + y0 * factorY
        Return scale
    End Function

End Module
