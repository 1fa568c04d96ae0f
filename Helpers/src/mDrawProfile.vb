' Builds the outline of a section as a GraphicsPath in section coordinates, choosing the geometry
' by Id range. DrawProfile scales that outline into the left part of a bitmap, fills it, adds the
' b and h dimensions and the axes through ey and ez, and then draws a label box on the right. The
' label box is offset by drag amounts kept in shared global state. Arc and RoundRect supply
' rounded corners, RectPath handles sections given as rectangle lists, and DimensionRecords
' formats the dimension values that the print page also uses. DrawProfile leaves OrigoX, OrigoY
' and mTextBox changed for its caller.
Imports System.Drawing.Drawing2D
Imports Globals
Imports Globals.GlobalWritePrint

''' <summary>
''' The cross-section of every section type of the profile dialog, scaled to the bitmap.
''' </summary>
Public Module mDrawProfile

    ''' <summary>
    ''' Draws the section with its width, height and axes on the left of the bitmap, and the box
    ''' with its name and dimensions on the right, where the profile dialog drags it.
    ''' </summary>
    Public Sub DrawProfile(prof As GlobalProfile.sProf, bitmap As Bitmap, fontSize As Integer, g As Graphics)
        Dim font As Font = GetFont(fontSize)
        Dim lineHeight As Single = g.MeasureString("Xg", font).Height
        Dim path As GraphicsPath = ProfilePath(prof)
        Dim bounds As RectangleF = path.GetBounds()
        ' An empty or flat path ends the drawing before anything is painted, and the label state
        ' is left as it was.
        If bounds.Width <= 0 Or bounds.Height <= 0 Then Exit Sub
        ' The drawing area leaves 4 line heights on the left, 3 on top and 3 at the bottom, and
        ' ends at 62% of the bitmap width; with a 1000 by 600 bitmap and 20-pixel lines it is (80,
        ' 60, 520, 480).
        Dim area As New RectangleF(4 * lineHeight, 3 * lineHeight, bitmap.Width * 0.62! - 5 * lineHeight, bitmap.Height - 6 * lineHeight)
        Dim scale As New cScale(area, bounds.Left, bounds.Right, bounds.Top, bounds.Bottom)
        ShapeFill(g, path, scale, ProfColor(prof))
        ' main dimensions
        Dim h As Single = bounds.Height
        ' b and h are the extents of the whole path, so for plated sections (Id 401–415) h
        ' includes the plate thickness.
        Dim b As Single = bounds.Width
        DimLine(g, scale.ToPoint(bounds.Left, bounds.Top), scale.ToPoint(bounds.Right, bounds.Top), -lineHeight * 0.8!, "b = " & FormatValue(b) & mm, fontSize)
        DimLine(g, scale.ToPoint(bounds.Right, bounds.Top), scale.ToPoint(bounds.Right, bounds.Bottom), -lineHeight * 0.8!, "h = " & FormatValue(h) & mm, fontSize)
        Dim axis As New Pen(Color.Gray, 1)
        axis.DashStyle = DashStyle.DashDot
        ' Axes are drawn only when ez is positive and inside the section's depth; an ez of 0 means
        ' no axes.
        If prof.ez > 0 And prof.ez <= bounds.Bottom Then
            ' an angle's ey is measured from its heel, the other sections' from the centre line
            Dim ey As Single = prof.ey
            ' Angles are drawn with their heel at -width/2, so ey is shifted from there; width 100
            ' and ey 28 give y = -50 + 28 = -22.
            If prof.Id >= 160 And prof.Id < 170 Then ey = bounds.Left + prof.ey
            Dim centre As PointF = scale.ToPoint(ey, prof.ez)
            ' The y axis runs from one line height left of the area to one line height past the
            ' section's right edge.
            g.DrawLine(axis, area.X - lineHeight, centre.Y, scale.ToPoint(bounds.Right, 0).X + lineHeight, centre.Y)
            g.DrawLine(axis, centre.X, area.Y - lineHeight, centre.X, area.Bottom + lineHeight)
            WriteText(g, "y", area.X - lineHeight, centre.Y, fontSize, Brushes.Gray, 2, False, True)
            WriteText(g, "z", centre.X, area.Bottom + lineHeight, fontSize, Brushes.Gray, 1)
        End If
        ' the label, moved by the drag of the profile dialog
        OrigoX = scale.ToPoint(0, 0).X
        OrigoY = scale.ToPoint(0, 0).Y
        ' A pending drag in mTextX/mTextY is added to the stored offset and then cleared, so each
        ' drag moves the box once however often the bitmap is redrawn.
        GlobalVariables.mTextBox.dx += GlobalVariables.mTextX
        GlobalVariables.mTextBox.dy += GlobalVariables.mTextY
        GlobalVariables.mTextX = 0
        GlobalVariables.mTextY = 0
        Dim lines As List(Of String) = LabelLines(prof)
        Dim width As Single = 0
        ' The box is as wide as the widest label line, measured with the same font it is written
        ' in.
        For i As Integer = 0 To lines.Count - 1
            Dim lineWidth As Single = g.MeasureString(lines(i), font).Width
            If lineWidth > width Then width = lineWidth
        Next
        ' The label starts at 64% of the bitmap width, just right of the drawing area, plus the
        ' accumulated drag offset.
        Dim left As Single = bitmap.Width * 0.64! + GlobalVariables.mTextBox.dx
        Dim top As Single = 2 * lineHeight + GlobalVariables.mTextBox.dy
        ' The box has 3 pixels of padding left and right and 2 above and below the lines.
        Dim box As New RectangleF(left - 3, top - 2, width + 6, lines.Count * lineHeight + 4)
        ' An alpha of 230 leaves the box nearly opaque, so lines of the drawing under it are only
        ' faintly visible.
        g.FillRectangle(New SolidBrush(Color.FromArgb(230, Color.White)), box)
        g.DrawRectangle(Pens.Gray, box.X, box.Y, box.Width, box.Height)
        For i As Integer = 0 To lines.Count - 1
            WriteText(g, lines(i), left, top + i * lineHeight, fontSize, Blackbrush, 0, i = 0)
        Next
        ' LabelLines always returns at least the name line, so lines(0) exists here.
        GlobalVariables.mTextBox.text = lines(0)
        GlobalVariables.mTextBox.x = box.X - OrigoX
        GlobalVariables.mTextBox.y = box.Y - OrigoY
        GlobalVariables.mTextBox.rect = New Rectangle(CInt(box.X - OrigoX), CInt(box.Y - OrigoY), CInt(box.Width), CInt(box.Height))
    End Sub

    ''' <summary>
    ''' Returns the name (an empty line when it is Nothing), one line per dimension record with a
    ''' symbol, and an area line when Ax is positive.
    ''' </summary>
    Private Function LabelLines(prof As GlobalProfile.sProf) As List(Of String)
        Dim lines As New List(Of String)
        If prof.Name Is Nothing Then
            lines.Add("")
        Else
            lines.Add(prof.Name)
        End If
        If prof.dimRecord IsNot Nothing Then
            For Each record In DimensionRecords(prof)
                ' most symbols carry their own "="
                Dim symbol As String = Trim(record.Symbol)
                ' "b" becomes "b =", while "tw=" is left alone; records whose Symbol is empty are
                ' skipped by the test on the original value below.
                If Not symbol.EndsWith("=") Then symbol = symbol & " ="
                If record.Symbol <> "" Then lines.Add(symbol & " " & record.Value & " " & Trim(record.Unit))
            Next
        End If
        If prof.Ax > 0 Then lines.Add("A = " & FormatValue(prof.Ax) & mm2)
        Return lines
    End Function

    ''' <summary>
    ''' The dimensions as written beside the drawing and on the print page: the welded sections
    ''' keep theirs in inp, which is written as the dialog's boxes show it, in mm.
    ''' </summary>
    Friend Function DimensionRecords(prof As GlobalProfile.sProf) As List(Of sProfRecord)
        ' Expects dimRecord to be set; LabelLines checks this before calling.
        Dim records As New List(Of sProfRecord)
        For Each record In prof.dimRecord
            Dim shown As sProfRecord = record
            ' For welded sections (Id 200–299) an empty Value is filled from inp with one decimal,
            ' so an inp of 12.5 shows as "12.5 mm".
            If shown.Value = "" And prof.Id >= 200 And prof.Id < 300 Then
                shown.Value = Format(shown.inp, "#0.0")
                shown.Unit = " mm"
            End If
            records.Add(shown)
        Next
        Return records
    End Function

    ''' <summary>
    ''' The fill of the section, by the hundred of its Id.
    ''' </summary>
    Friend Function ProfColor(prof As GlobalProfile.sProf) As Brush
        ' Cases are tried in order, so Id 250 gets Prof200Color, and every Id of 400 or more,
        ' plates included, gets Prof400Color.
        Select Case prof.Id
            Case Is < 200
                Return Prof100Color
            Case Is < 300
                Return Prof200Color
            Case Is < 400
                Return Prof300Color
            Case Else
                Return Prof400Color
        End Select
    End Function

    ''' <summary>
    ''' Fills and outlines the path, scaled from section coordinates to pixels.
    ''' </summary>
    Friend Sub ShapeFill(g As Graphics, path As GraphicsPath, sc As cScale, br As Brush)
        ' Works on a clone, so the caller's path stays in section coordinates; the matrix only
        ' scales by scaleY and scaleZ and shifts by the offsets, with no rotation.
        Dim shape As GraphicsPath = CType(path.Clone(), GraphicsPath)
        shape.Transform(New Matrix(sc.scaleY, 0, 0, sc.scaleZ, sc.offsetX, sc.offsetY))
        g.FillPath(br, shape)
        g.DrawPath(Pens.Black, shape)
    End Sub

    ' points of an arc around (cy, cz), angles in degrees, z pointing down
    Private Sub Arc(points As List(Of PointF), cy As Single, cz As Single, radius As Single, startAngle As Single, endAngle As Single)
        ' A zero or negative radius collapses the arc to one sharp corner point at its centre.
        If radius <= 0 Then
            points.Add(New PointF(cy, cz))
        Else
            ' Adds nine points including both ends; the angle may decrease, which walks the arc
            ' the other way. With z down, centre (10, 5), radius 2 and angles 270 to 180 run from
            ' (10, 3) to (8, 5).
            For i As Integer = 0 To 8
                Dim angle As Double = (startAngle + (endAngle - startAngle) * i / 8) * Math.PI / 180
                points.Add(New PointF(CSng(cy + radius * Math.Cos(angle)), CSng(cz + radius * Math.Sin(angle))))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Corners in path order are top-right, bottom-right, bottom-left, top-left, each a quarter arc
    ''' whose centre is radius in from both edges.
    ''' </summary>
    Private Function RoundRect(y As Single, z As Single, b As Single, h As Single, radius As Single) As PointF()
        Dim points As New List(Of PointF)
        Arc(points, y + b - radius, z + radius, radius, 270, 360)
        Arc(points, y + b - radius, z + h - radius, radius, 0, 90)
        Arc(points, y + radius, z + h - radius, radius, 90, 180)
        Arc(points, y + radius, z + radius, radius, 180, 270)
        Return points.ToArray
    End Function

    ''' <summary>
    ''' The outline in section coordinates: y to the right from the centre line, z down from the top
    ''' (or the coordinates of the section's rectangle list).
    ''' </summary>
    Friend Function ProfilePath(prof As GlobalProfile.sProf) As GraphicsPath
        ' Alternate filling makes the inner polygon or ellipse of the hollow sections (141–144,
        ' 151–154, 310) a hole.
        Dim path As New GraphicsPath(FillMode.Alternate)
        Dim points As New List(Of PointF)
        With prof
            ' the readers leave some of these 0 for some section types
            Dim b1 As Single = .b
            If .b1 > 0 Then b1 = .b1
            Dim b2 As Single = b1
            If .b2 > 0 Then b2 = .b2
            Dim tf1 As Single = .tf
            If .tf1 > 0 Then tf1 = .tf1
            Dim tf2 As Single = tf1
            If .tf2 > 0 Then tf2 = .tf2
            Dim tw As Single = .t
            If .tw > 0 Then tw = .tw
            Dim t As Single = tw
            If .t > 0 Then t = .t
            Dim r As Single = .r
            If .r1 > 0 Then r = .r1
            Dim d As Single = .h
            If .d > 0 Then d = .d
            Select Case .Id
                Case 101 To 105, 200 To 202
                    If .Id >= 200 AndAlso .Rect IsNot Nothing AndAlso .Rect.Count > 0 Then Return RectPath(.Rect)
                    If .Id >= 200 Then r = 0
                    points.Add(New PointF(-b1 / 2, 0))
                    points.Add(New PointF(b1 / 2, 0))
                    points.Add(New PointF(b1 / 2, tf1))
                    ' The root fillet runs from the underside of the flange into the web; tw 10, r
                    ' 15 and tf1 20 put the centre at (20, 35), start at (20, 20) and end at (5,
                    ' 35).
                    Arc(points, tw / 2 + r, tf1 + r, r, 270, 180)
                    Arc(points, tw / 2 + r, .h - tf2 - r, r, 180, 90)
                    points.Add(New PointF(b2 / 2, .h - tf2))
                    points.Add(New PointF(b2 / 2, .h))
                    points.Add(New PointF(-b2 / 2, .h))
                    points.Add(New PointF(-b2 / 2, .h - tf2))
                    Arc(points, -tw / 2 - r, .h - tf2 - r, r, 90, 0)
                    Arc(points, -tw / 2 - r, tf1 + r, r, 0, -90)
                    points.Add(New PointF(-b1 / 2, tf1))
                ' The channel has its web at the left edge y0 and both flanges running right with
                ' the same thickness tf1.
                Case 131 To 135
                    Dim y0 As Single = -b1 / 2
                    points.Add(New PointF(y0, 0))
                    points.Add(New PointF(b1 / 2, 0))
                    points.Add(New PointF(b1 / 2, tf1))
                    Arc(points, y0 + tw + r, tf1 + r, r, 270, 180)
                    Arc(points, y0 + tw + r, .h - tf1 - r, r, 180, 90)
                    points.Add(New PointF(b1 / 2, .h - tf1))
                    points.Add(New PointF(b1 / 2, .h))
                    points.Add(New PointF(y0, .h))
                ' The outer corner radius is r, or 2t when r is 0, and the inner radius is t less
                ' and never below 0; t = 5 with no r gives 10 and 5.
                Case 141 To 144
                    Dim outer As Single = 2 * t
                    If r > 0 Then outer = r
                    path.AddPolygon(RoundRect(-b1 / 2, 0, b1, .h, outer))
                    path.AddPolygon(RoundRect(-b1 / 2 + t, t, b1 - 2 * t, .h - 2 * t, Math.Max(outer - t, 0)))
                    Return path
                Case 151 To 154, 310
                    path.AddEllipse(-d / 2, 0, d, d)
                    ' The bore is added only when the wall is thinner than the radius; otherwise
                    ' the circle stays solid, and Id 303 is always solid.
                    If t > 0 And t < d / 2 Then path.AddEllipse(-d / 2 + t, t, d - 2 * t, d - 2 * t)
                    Return path
                Case 303
                    path.AddEllipse(-d / 2, 0, d, d)
                    Return path
                ' The angle has its vertical leg of thickness tw on the left and its horizontal
                ' leg of thickness tf2 at the bottom, with a root fillet but no toe rounding.
                Case 160 To 169
                    Dim width As Single = b1
                    If .b > 0 Then width = .b
                    Dim y0 As Single = -width / 2
                    points.Add(New PointF(y0, 0))
                    points.Add(New PointF(y0 + tw, 0))
                    Arc(points, y0 + tw + r, .h - tf2 - r, r, 180, 90)
                    points.Add(New PointF(width / 2, .h - tf2))
                    points.Add(New PointF(width / 2, .h))
                    points.Add(New PointF(y0, .h))
                Case 401 To 409
                    ' The plate lies above z = 0, from -plt to 0, centred on width plb; the
                    ' stiffener hangs below it from z = 0.
                    path.AddRectangle(New RectangleF(-.plb / 2, -.plt, .plb, .plt))
                    Dim stiffWeb As Single = .sttw
                    Dim stiffHeight As Single = .sth
                    Dim y0 As Single = -stiffWeb / 2
                    ' Stiffener forms: an L (IdStiff 160–169) with flange sttf, falling back to
                    ' the web thickness; a bulb when stc is positive; otherwise a flat bar.
                    If .IdStiff >= 160 And .IdStiff < 170 Then
                        Dim stiffFlange As Single = stiffWeb
                        If .sttf > 0 Then stiffFlange = .sttf
                        points.Add(New PointF(y0, 0))
                        points.Add(New PointF(y0 + stiffWeb, 0))
                        points.Add(New PointF(y0 + stiffWeb, stiffHeight - stiffFlange))
                        points.Add(New PointF(y0 + .stb, stiffHeight - stiffFlange))
                        points.Add(New PointF(y0 + .stb, stiffHeight))
                        points.Add(New PointF(y0, stiffHeight))
                    ElseIf .stc > 0 Then
                        points.Add(New PointF(y0, 0))
                        points.Add(New PointF(y0 + stiffWeb, 0))
                        points.Add(New PointF(y0 + stiffWeb, stiffHeight - .stc))
                        ' The bulb is a half circle of radius stc/3, centred stc/3 above the
                        ' bottom, with its right edge at the larger of stb and stiffWeb + stc/3
                        ' measured from y0; it runs from its top, at stiffHeight - 2stc/3, down to
                        ' the bottom edge.
                        Arc(points, y0 + Math.Max(.stb, stiffWeb + .stc / 3) - .stc / 3, stiffHeight - .stc / 3, .stc / 3, -90, 90)
                        points.Add(New PointF(y0, stiffHeight))
                    Else
                        points.Add(New PointF(y0, 0))
                        points.Add(New PointF(y0 + stiffWeb, 0))
                        points.Add(New PointF(y0 + stiffWeb, stiffHeight))
                        points.Add(New PointF(y0, stiffHeight))
                    End If
                    ' The plate and the stiffener only touch along z = 0, so Alternate filling
                    ' leaves both solid.
                    path.AddPolygon(points.ToArray)
                    Return path
                Case 410 To 415
                    ' This path replaces the Alternate one and fills with Winding, so overlapping
                    ' rectangles stay solid; the plate is still drawn when the list is Nothing.
                    path = RectPath(.Rect)
                    path.AddRectangle(New RectangleF(-.plb / 2, -.plt, .plb, .plt))
                    Return path
                Case Else
                    ' Any other Id uses its rectangle list if it has one, and otherwise a solid b
                    ' by h rectangle centred on the centre line.
                    If .Rect IsNot Nothing AndAlso .Rect.Count > 0 Then Return RectPath(.Rect)
                    Dim width As Single = b1
                    If .b > 0 Then width = .b
                    path.AddRectangle(New RectangleF(-width / 2, 0, width, .h))
                    Return path
            End Select
        End With
        ' Reached only by the I, channel and angle cases, which collect points instead of
        ' returning early.
        path.AddPolygon(points.ToArray)
        Return path
    End Function

    Private Function RectPath(rects As List(Of GlobalProfile.sRect)) As GraphicsPath
        ' Winding filling keeps overlaps filled; rectangles with no width or height are skipped,
        ' and an empty result has zero bounds, so DrawProfile draws nothing.
        Dim path As New GraphicsPath(FillMode.Winding)
        If rects Is Nothing Then Return path
        For Each record In rects
            If record.b > 0 And record.h > 0 Then path.AddRectangle(New RectangleF(record.y, record.z, record.b, record.h))
        Next
        Return path
    End Function

End Module
