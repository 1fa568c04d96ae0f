' Draws sketches of weld records on the bitmap through the Graphics handed to the constructor.
' Each public method writes its text lines from the top, then gives the space left below to
' DrawJoint. DrawJoint sizes a cScale to the plate, base plate and welds, and calls DrawSide for
' the right and left weld. The welds are described by sSide values built by Fillet and PartPen,
' and WeldSides maps the record's type 0 to 4 onto them. The charts go through DrawChart and read
' weldC1Res, weldC2Res and WeldFatList, while the groove and gap pictures read SetupWeld.
Imports Globals
Imports Globals.GlobalWritePrint

''' <summary>
''' Sketches of one weld record on a bitmap: the weld detail, the weld capacity steps, the fatigue
''' curves, and the groove and gap of the setup dialog.
''' </summary>
Public Class cDrawWeld

    Private bitmap As Bitmap
    Private fontSize As Integer
    Private g As Graphics

    ''' <summary>
    ''' One side of the plate: kind 0 none, 1 fillet (throat a), 2 partial penetration (s, z, angle).
    ''' </summary>
    Private Structure sSide
        ''' <summary>
        ''' A side declared without values has kind 0 and all sizes 0, so Outside and Height give 0
        ''' and DrawSide draws nothing for it. The joint sketches use this for an empty left side.
        ''' </summary>
        Dim kind As Integer
        Dim a, s, z, angle As Single
        Dim name As String
    End Structure

    Public Sub New(bitmap As Bitmap, fontSize As Integer, graphics As Graphics)
        Me.bitmap = bitmap
        Me.fontSize = fontSize
        g = graphics
    End Sub

    ''' <summary>
    ''' The name, when given, prefixes the side's label in the sketch, as "L" and "R" do for type 4.
    ''' </summary>
    Private Function Fillet(a As Single, Optional name As String = "") As sSide
        Dim side As sSide
        side.kind = 1
        side.a = a
        side.name = name
        Return side
    End Function

    Private Function PartPen(s As Single, z As Single, angle As Single, Optional name As String = "") As sSide
        Dim side As sSide
        side.kind = 2
        side.s = s
        side.z = z
        side.angle = angle
        side.name = name
        Return side
    End Function

    ''' <summary>
    ''' Measured on "Xg" so the height covers both a capital and a descender; it spaces the text
    ''' lines and the margins around the sketch.
    ''' </summary>
    Private Function TextHeight() As Single
        Return g.MeasureString("Xg", GetFont(fontSize)).Height
    End Function

    ''' <summary>
    ''' Writes the lines one under the other from x, y and returns the bottom of the last.
    ''' </summary>
    Private Function WriteLines(lines As List(Of String), x As Single, y As Single) As Single
        For Each line In lines
            y = WriteText(g, line, x, y, fontSize).Bottom
        Next
        Return y
    End Function

    ''' <summary>
    ''' The left and right side of the plate for the weld type of the record.
    ''' </summary>
    Private Function WeldSides(weld As GlobalWeld.sWeld) As sSide()
        ' sides(1) is the right side. Types 1 and 3 fill only the right side and leave the left
        ' one empty, and Case Else takes type 4 together with any other value.
        Dim sides(1) As sSide
        Select Case weld.type
            Case 0
                sides(0) = Fillet(weld.aFW)
                sides(1) = Fillet(weld.aFW)
            Case 1
                sides(1) = Fillet(weld.aFW)
            Case 2
                sides(0) = PartPen(weld.s, weld.z, weld.grooveangle)
                sides(1) = PartPen(weld.s, weld.z, weld.grooveangle)
            Case 3
                sides(1) = PartPen(weld.s, weld.z, weld.grooveangle)
            Case Else
                sides(0) = PartPen(weld.s, weld.z, weld.grooveangle, "L")
                sides(1) = Fillet(weld.aFW, "R")
        End Select
        Return sides
    End Function

    Private Function TypeName(weld As GlobalWeld.sWeld) As String
        ' Weldtypes_Double has five entries, so a type outside 0 to 4 throws here before WeldSides
        ' is reached.
        Dim name As String = GlobalWeld.Weldtypes_Double(weld.type)
        If weld.type = 0 Or weld.type = 2 Then name &= " both sides"
        Return name
    End Function

    ''' <summary>
    ''' The plate of thickness t standing on a base plate, with the welds of both sides, their
    ''' dimensions and the gap under the plate, fitted into area.
    ''' </summary>
    Private Sub DrawJoint(area As RectangleF, t As Single, leftSide As sSide, rightSide As sSide, gap As Single, Optional showAngle As Boolean = False)
        ' Room beside the plate is the widest weld reach, but at least 0.4 t. For example, t = 20
        ' with fillets a = 5 reach 7.07, so sideWidth is 8 and the drawing spans ±(10 + 12) = ±22.
        Dim sideWidth As Single = Math.Max(Math.Max(Outside(leftSide), Outside(rightSide)), 0.4! * t)
        ' The plate is drawn at least 1.6 t high and 1.4 times the tallest weld plus gap, so it
        ' always rises above its welds. With t = 20 and fillets a = 5, weldHeight is max(7.07, 20)
        ' = 20 and plateHeight is max(32, 28) = 32.
        Dim weldHeight As Single = Math.Max(Math.Max(Height(leftSide), Height(rightSide)), t) + gap
        Dim plateHeight As Single = Math.Max(1.6! * t, 1.4! * weldHeight)
        Dim baseThickness As Single = 0.5! * t
        Dim lineHeight As Single = TextHeight()
        ' Margins leave room for the t dimension above the plate and for the s, z and gap texts
        ' below the base plate.
        Dim inner As New RectangleF(area.X + 2 * lineHeight, area.Y + 1.8! * lineHeight, area.Width - 4 * lineHeight, area.Height - 5 * lineHeight)
        ' In these coordinates the base plate runs from z = 0 to baseThickness, and the plate from
        ' -plateHeight down to its foot at zPlate.
        Dim scale As New cScale(inner, -(t / 2 + 1.5! * sideWidth), t / 2 + 1.5! * sideWidth, -plateHeight, baseThickness)
        ' A gap lifts only the plate's foot. Fillets still start at z = 0 on the base plate, so
        ' with a gap they bridge it.
        Dim zPlate As Single = -gap
        Dim halfWidth As Single = t / 2 + 1.5! * sideWidth

        ' base plate and plate
        FillRectangle(g, scale.ToRect(-halfWidth, 0, 2 * halfWidth, baseThickness), PlateHatch)
        ' The same rectangle is filled twice, so the diagonal pattern lies over the plate hatch.
        g.FillRectangle(BackDiagonal, scale.ToRect(-halfWidth, 0, 2 * halfWidth, baseThickness))
        Dim plate As New List(Of PointF)
        plate.Add(scale.ToPoint(-t / 2, -plateHeight))
        plate.Add(scale.ToPoint(t / 2, -plateHeight))
        ' A partial penetration side bevels the foot of the plate: the outline leaves the face
        ' Height(side) above the foot and reaches the foot s inside the face. This leaves the
        ' groove that DrawSide fills. The points run from the top left across the top, down the
        ' right face, along the foot and up the left face.
        If rightSide.kind = 2 Then
            plate.Add(scale.ToPoint(t / 2, zPlate - Height(rightSide)))
            plate.Add(scale.ToPoint(t / 2 - rightSide.s, zPlate))
        Else
            plate.Add(scale.ToPoint(t / 2, zPlate))
        End If
        If leftSide.kind = 2 Then
            plate.Add(scale.ToPoint(-t / 2 + leftSide.s, zPlate))
            plate.Add(scale.ToPoint(-t / 2, zPlate - Height(leftSide)))
        Else
            plate.Add(scale.ToPoint(-t / 2, zPlate))
        End If
        FillPolygon(g, plate.ToArray, PlateHatch2)

        ' The welds are drawn after the plate polygon so that their hatch lies over it.
        DrawSide(scale, t, rightSide, 1, zPlate, baseThickness, showAngle)
        DrawSide(scale, t, leftSide, -1, zPlate, baseThickness, showAngle)
        DimLine(g, scale.ToPoint(-t / 2, -plateHeight), scale.ToPoint(t / 2, -plateHeight), -10, "t = " & FormatValue(t) & mm, fontSize)
        If gap > 0 Then
            Dim gapPoint As PointF = scale.ToPoint(0, zPlate / 2)
            g.DrawLine(Pens.Blue, gapPoint.X, gapPoint.Y, gapPoint.X, scale.ToPoint(0, baseThickness).Y + 4)
            WriteText(g, "gap = " & FormatValue(gap) & mm, gapPoint.X, scale.ToPoint(0, baseThickness).Y + 4, fontSize, Brushes.Blue, 1)
        End If
        ' The unpenetrated root is only shown for grooves on both sides that leave material
        ' between them. For example, t = 20 with s = 8 on each side gives root = 4.
        If leftSide.kind = 2 And rightSide.kind = 2 And t - leftSide.s - rightSide.s > 0 Then
            WriteText(g, "root = " & FormatValue(t - leftSide.s - rightSide.s) & mm, scale.ToPoint(0, zPlate).X, scale.ToPoint(0, -plateHeight / 2).Y, fontSize, Blackbrush, 1)
        End If
    End Sub

    ''' <summary>
    ''' How far the weld reaches out from the plate face.
    ''' </summary>
    Private Function Outside(side As sSide) As Single
        Select Case side.kind
            Case 1
                ' A fillet with throat a has legs a·√2 along the base plate and up the face, so a
                ' = 5 reaches 7.07.
                Return CSng(side.a * Math.Sqrt(2))
            Case 2
                Return side.z
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' How far the weld reaches up the plate face; a groove of depth s = 0 is taken as z high.
    ''' </summary>
    Private Function Height(side As sSide) As Single
        Select Case side.kind
            Case 1
                Return CSng(side.a * Math.Sqrt(2))
            Case 2
                If side.s = 0 Then
                    Return side.z
                Else
                    ' The groove face rises s·tan(angle). With s = 8 it rises 8 at 45° and 13.86
                    ' at 60°.
                    Return CSng(side.s * Math.Tan(side.angle * Math.PI / 180))
                End If
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' The weld of one side with its dimensions: direction 1 the right side, -1 the left side.
    ''' </summary>
    Private Sub DrawSide(scale As cScale, t As Single, side As sSide, direction As Integer, zPlate As Single, baseThickness As Single, showAngle As Boolean)
        ' The plate faces lie at ±t/2. Multiplying each y by direction mirrors the same drawing
        ' for the left side.
        Dim face As Single = t / 2
        Dim h As Single = Height(side)
        Dim align As Integer = 0
        ' Align 2 is the value the fatigue chart uses to set a label left of its point, so labels
        ' on the left side extend away from the plate.
        If direction < 0 Then align = 2
        Select Case side.kind
            Case 1
                Dim leg As Single = h
                ' The fillet is a right triangle with one leg along the base plate and one up the
                ' plate face; it is drawn with both hatches.
                FillPolygon(g, scale.ToPoints(direction * face, 0, direction * (face + leg), 0, direction * face, -leg), WeldHatch)
                g.FillPolygon(WeldHatch01, scale.ToPoints(direction * face, 0, direction * (face + leg), 0, direction * face, -leg))
                Dim arrowStart As PointF = scale.ToPoint(direction * face, 0)
                Dim arrowEnd As PointF = scale.ToPoint(direction * (face + leg / 2), -leg / 2)
                Arrow(g, Pens.Black, arrowStart, arrowEnd, False)
                Dim textPoint As PointF = scale.ToPoint(direction * (face + leg * 0.5!), -leg)
                Dim label As String = "a = " & FormatValue(side.a)
                If side.name <> "" Then label = side.name & ": " & label
                WriteText(g, label, textPoint.X + direction * 3, textPoint.Y - TextHeight(), fontSize, Blackbrush, align)
            Case 2
                ' The groove polygon runs from its root s inside the face at the plate's foot, up
                ' to height h on the face, out to z on the base plate, and back to the point below
                ' the root.
                Dim points() As PointF = scale.ToPoints(direction * (face - side.s), zPlate, direction * face, zPlate - h, direction * (face + side.z), 0, direction * (face - side.s), 0)
                FillPolygon(g, points, WeldHatch)
                g.FillPolygon(WeldHatch01, points)
                If side.s > 0 Then
                    ' Both dimension lines run along the base plate's underside. The z line is
                    ' offset one text height further, so its label clears the s label.
                    DimLine(g, scale.ToPoint(direction * (face - side.s), baseThickness), scale.ToPoint(direction * face, baseThickness), 8 * direction, "s=" & FormatValue(side.s), fontSize)
                End If
                If side.z > 0 Then
                    DimLine(g, scale.ToPoint(direction * face, baseThickness), scale.ToPoint(direction * (face + side.z), baseThickness), (10 + TextHeight()) * direction, "z=" & FormatValue(side.z), fontSize)
                End If
                Dim textPoint As PointF = scale.ToPoint(direction * (face + side.z / 2), -h / 2)
                If side.name <> "" Then
                    WriteText(g, side.name, textPoint.X + direction * 6, textPoint.Y - TextHeight(), fontSize, Blackbrush, align, True)
                End If
                If showAngle And side.s > 0 Then
                    Dim centre As PointF = scale.ToPoint(direction * (face - side.s), zPlate)
                    ' The radius is at least 12 pixels, or 0.6 of the groove depth in pixels where
                    ' that is larger.
                    Dim radius As Single = Math.Max(12, side.s * scale.scaleY * 0.6!)
                    Dim startAngle As Single
                    ' DrawArc takes degrees measured clockwise from the positive x axis. The right
                    ' arc spans -angle to 0 and the left one 180 to 180 + angle, mirror images
                    ' about the vertical through each root.
                    If direction > 0 Then
                        startAngle = -side.angle
                    Else
                        startAngle = 180
                    End If
                    Dim angleAlign As Integer = 2
                    If direction < 0 Then angleAlign = 0
                    g.DrawArc(Pens.Blue, centre.X - radius, centre.Y - radius, 2 * radius, 2 * radius, startAngle, side.angle)
                    WriteText(g, ChrW(Greek.alfa) & " = " & FormatValue(side.angle) & ChrW(&HB0), centre.X - direction * 4, centre.Y - radius - TextHeight(), fontSize, Brushes.Blue, angleAlign)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The weld's type, sizes, stresses and utilisation above the sketch of the joint; the gap is
    ''' drawn under fillet welds only.
    ''' </summary>
    Public Sub DrawWeldDetail(weld As GlobalWeld.sWeld, gap As Single)
        Dim lineHeight As Single = TextHeight()
        Dim x As Single = 6
        Dim y As Single = 4
        Dim lines As New List(Of String)
        lines.Add(weld.id & "  -  " & TypeName(weld) & "   " & weld.Mat.MatData.Name)
        Dim sizes As String = "t = " & FormatValue(weld.t) & mm
        ' Types 2 and 3 show only s and z, types 0 and 1 only a, and type 4 shows all three.
        If weld.type <> 2 And weld.type <> 3 Then sizes &= "   a = " & FormatValue(weld.aFW) & mm
        If weld.type >= 2 Then sizes &= "   s = " & FormatValue(weld.s) & mm & "   z = " & FormatValue(weld.z) & mm
        lines.Add(sizes)
        lines.Add(Sig & " = " & FormatValue(weld.Sig) & mpa & "   " & Tau & " = " & FormatValue(weld.Tau) & mpa)
        y = WriteLines(lines, x, y)
        ' Type 4 has a different weld on each side, so the left and right results go in two
        ' columns that both start at the same y.
        If weld.type = 4 Then
            Dim column As Single = bitmap.Width / 2
            WriteText(g, "L: aa = " & FormatValue(weld.aaL) & mm, x, y, fontSize)
            WriteText(g, "R: aa = " & FormatValue(weld.aaR) & mm, column, y, fontSize)
            ' The two aa texts share one line, so y moves on by one text height instead of by a
            ' returned bottom.
            y += lineHeight
            Dim yRight As Single = y
            y = WriteUtilisation(g, "UF 4.1a", weld.UF_EC41aL, x, y, fontSize)
            y = WriteUtilisation(g, "UF 4.1b", weld.UF_EC41bL, x, y, fontSize)
            y = WriteUtilisation(g, "UF 4.2", weld.UF_EC42L, x, y, fontSize)
            yRight = WriteUtilisation(g, "UF 4.1a", weld.UF_EC41aR, column, yRight, fontSize)
            yRight = WriteUtilisation(g, "UF 4.1b", weld.UF_EC41bR, column, yRight, fontSize)
            yRight = WriteUtilisation(g, "UF 4.2", weld.UF_EC42R, column, yRight, fontSize)
        Else
            y = WriteText(g, "aa = " & FormatValue(weld.aa) & mm, x, y, fontSize).Bottom
            y = WriteUtilisation(g, "UF 4.1a", weld.UF_EC41a, x, y, fontSize)
            y = WriteUtilisation(g, "UF 4.1b", weld.UF_EC41b, x, y, fontSize)
            y = WriteUtilisation(g, "UF 4.2", weld.UF_EC42, x, y, fontSize)
        End If
        Dim sides() As sSide = WeldSides(weld)
        Dim filletGap As Single = 0
        If weld.type = 0 Or weld.type = 1 Then filletGap = gap
        DrawJoint(New RectangleF(0, y, bitmap.Width, bitmap.Height - y), weld.t, sides(0), sides(1), filletGap)
    End Sub

    ''' <summary>
    ''' The weld's capacities above the sketch of the weld; when the size is stepped, a chart of
    ''' Fx,Rd and Fz,Rd over the steps of weldC1Res or weldC2Res below it.
    ''' </summary>
    Public Sub DrawWeldCapacity(weld As GlobalWeld.sWeld)
        Dim results As List(Of GlobalWeld.sWeldCap)
        ' Weld number 2 reads weldC2Res; any other number reads weldC1Res.
        If weld.number = 2 Then
            results = GlobalWeld.weldC2Res
        Else
            results = GlobalWeld.weldC1Res
        End If
        ' Only type 1 counts as a fillet here; every other type, 0 included, is labelled and drawn
        ' as partial penetration with s and z.
        Dim isFW As Boolean = weld.type = 1
        Dim typeText As String
        Dim xTitle As String
        If isFW Then
            typeText = "Fillet"
            xTitle = "a [mm]"
        Else
            typeText = "PartPen"
            xTitle = "s [mm]"
        End If
        Dim lines As New List(Of String)
        lines.Add(weld.id & "  -  " & typeText & "   " & weld.Mat.MatData.Name & "   l = " & FormatValue(weld.l) & mm)
        If isFW Then
            lines.Add("a = " & FormatValue(weld.aFW) & mm & "   aa = " & FormatValue(weld.aa) & mm)
        Else
            lines.Add("s = " & FormatValue(weld.s) & mm & "   z = " & FormatValue(weld.z) & mm & "   aa = " & FormatValue(weld.aa) & mm)
        End If
        ' Forces are divided by 1000 for the kN text, and the chart points below use the same
        ' division.
        lines.Add("Fx,Rd = " & FormatValue(weld.Fx / 1000) & kN & "   Fz,Rd = " & FormatValue(weld.Fz / 1000) & kN)
        Dim y As Single = WriteLines(lines, 6, 4)

        ' The chart is shown only when the record is stepped and results exist. The sketch then
        ' takes 42% of the remaining height: with a bitmap 500 high and y = 60, the sketch is
        ' 184.8 high and the chart starts at 244.8.
        Dim showChart As Boolean = weld.nStep AndAlso results IsNot Nothing AndAlso results.Count > 0
        Dim sketchHeight As Single = bitmap.Height - y
        If showChart Then sketchHeight = (bitmap.Height - y) * 0.42!
        Dim none As sSide
        Dim side As sSide
        If isFW Then
            side = Fillet(weld.aFW)
        Else
            side = PartPen(weld.s, weld.z, weld.grooveangle)
        End If
        ' The capacity sketch draws the weld on the right side only, with an empty left side.
        DrawJoint(New RectangleF(0, y, bitmap.Width, sketchHeight), weld.t, none, side, 0)
        If Not showChart Then Exit Sub

        Dim seriesFx As sSeries
        seriesFx.pts = New List(Of PointF)
        seriesFx.pen = RedPen2
        seriesFx.name = "Fx"
        Dim seriesFz As sSeries
        seriesFz.pts = New List(Of PointF)
        seriesFz.pen = BluePen2
        seriesFz.name = "Fz"
        For Each capRes In results
            Dim size As Single = capRes.s
            If isFW Then size = capRes.a
            seriesFx.pts.Add(New PointF(size, capRes.Fx / 1000))
            seriesFz.pts.Add(New PointF(size, capRes.Fz / 1000))
        Next
        Dim series As New List(Of sSeries)
        series.Add(seriesFx)
        series.Add(seriesFz)
        Dim scale As cScale = DrawChart(g, New RectangleF(0, y + sketchHeight, bitmap.Width, bitmap.Height - y - sketchHeight),
                                        series, xTitle, "F,Rd [kN]", fontSize)
        For Each capRes In results
            Dim size As Single = capRes.s
            If isFW Then size = capRes.a
            ' Each step is marked on both curves, with values negated for the scale as in the
            ' material chart.
            Dim point As PointF = scale.ToPoint(size, -capRes.Fx / 1000)
            g.FillEllipse(Blackbrush, point.X - 2, point.Y - 2, 4, 4)
            point = scale.ToPoint(size, -capRes.Fz / 1000)
            g.FillEllipse(Blackbrush, point.X - 2, point.Y - 2, 4, 4)
        Next
    End Sub

    ''' <summary>
    ''' The S-N curves of WeldFatList, the one nearest the weld's thickness in red, with the weld's
    ''' stress range and its log N marked on that curve.
    ''' </summary>
    Public Sub DrawWeldFatigue(weld As GlobalWeld.sWeld)
        Dim lines As New List(Of String)
        lines.Add(weld.id & "  -  fatigue, partial penetration both sides")
        lines.Add("t = " & FormatValue(weld.t) & mm & "   2a = " & FormatValue(weld.root) & mm & "   z = " & FormatValue(weld.z) & mm)
        Dim y As Single = WriteLines(lines, 6, 4)
        Dim series As New List(Of sSeries)
        ' NearestCurve reads Keys(0), so an empty WeldFatList throws here. The same key then picks
        ' the curve drawn in red and the points used for log N.
        Dim key As Integer = NearestCurve(weld.t)
        For Each curve In GlobalWeld.WeldFatList
            Dim curveSeries As sSeries
            curveSeries.pts = New List(Of PointF)
            For Each fatPoint In curve.Value
                curveSeries.pts.Add(New PointF(fatPoint.x, fatPoint.y))
            Next
            curveSeries.name = "t=" & curve.Key
            If curve.Key = key Then
                curveSeries.pen = RedPen2
            Else
                curveSeries.pen = BlackPen1
            End If
            series.Add(curveSeries)
        Next

        ' The record's stress range on the curve of its thickness gives the endurance log N.
        Dim points As List(Of GlobalWeld.sWeldFat) = GlobalWeld.WeldFatList(key)
        ' a range above the curve's top belongs at its top end, one below its foot at the longest life
        Dim logN As Single = points(points.Count - 1).y
        If weld.Sig > points(0).x Then logN = points(0).y
        For i = 1 To points.Count - 1
            Dim previous As GlobalWeld.sWeldFat = points(i - 1)
            Dim current As GlobalWeld.sWeldFat = points(i)
            ' A product of the two differences at or below zero means Sig lies between the two
            ' points or on one of them. For example, previous (100, 6), current (50, 7) and Sig 80
            ' give (-20)(30) ≤ 0 and log N = 6 + 1·(-20)/(-50) = 6.4. Equal x values are skipped
            ' to avoid dividing by zero.
            If (weld.Sig - previous.x) * (weld.Sig - current.x) <= 0 AndAlso previous.x <> current.x Then
                logN = previous.y + (current.y - previous.y) * (weld.Sig - previous.x) / (current.x - previous.x)
                Exit For
            End If
        Next
        Dim scale As cScale = DrawChart(g, New RectangleF(0, y, bitmap.Width, bitmap.Height - y), series, ChrW(&H394) & Sig & " (MPa)", "log N", fontSize, weld.Sig, logN)
        Dim point As PointF = scale.ToPoint(weld.Sig, -logN)
        g.FillEllipse(Redbrush, point.X - 4, point.Y - 4, 8, 8)
        g.DrawEllipse(Pens.Black, point.X - 4, point.Y - 4, 8, 8)
        Dim label As String = "(" & Format(weld.Sig, Dec2) & "; " & Format(logN, Dec2) & ")"
        ' the label goes left of the point where it would pass the picture's right edge
        If point.X + 6 + g.MeasureString(label, GetFont(fontSize)).Width > bitmap.Width Then
            WriteText(g, label, point.X - 6, point.Y - TextHeight(), fontSize, Redbrush, 2)
        Else
            WriteText(g, label, point.X + 6, point.Y - TextHeight(), fontSize, Redbrush)
        End If
    End Sub

    ''' <summary>
    ''' The thickness key of WeldFatList nearest t; the first of two equally near.
    ''' </summary>
    Private Function NearestCurve(t As Single) As Integer
        ' The keys come ascending from the SortedList, and only a strictly nearer key replaces the
        ' best. For t = 18 with keys 16 and 20, the result is 16.
        Dim best As Integer = GlobalWeld.WeldFatList.Keys(0)
        For Each key In GlobalWeld.WeldFatList.Keys
            If Math.Abs(key - t) < Math.Abs(best - t) Then best = key
        Next
        Return best
    End Function

    ''' <summary>
    ''' The groove angles of welds A and B of the setup.
    ''' </summary>
    Public Sub DrawWeldGroove()
        Dim setup As GlobalSetupSteelWeld.sSetupSteel = GlobalSetupSteelWeld.SetupWeld
        ' The groove pictures use a fixed s = 8 and z = 4 with no gap, so only the two setup
        ' angles change them; showAngle adds their arcs.
        DrawWeldAB(PartPen(8, 4, setup.weldA_Grooveangle), PartPen(8, 4, setup.weldB_Grooveangle), 0, 0, True)
    End Sub

    ''' <summary>
    ''' The gaps under the fillet welds A and B of the setup.
    ''' </summary>
    Public Sub DrawWeldGap()
        Dim setup As GlobalSetupSteelWeld.sSetupSteel = GlobalSetupSteelWeld.SetupWeld
        ' Fixed 6 mm fillets, so only the two setup gaps change the picture.
        DrawWeldAB(Fillet(6), Fillet(6), setup.weldA_Gap, setup.weldB_Gap, False)
    End Sub

    ''' <summary>
    ''' Weld A in the left half, weld B in the right, each on a 20 mm plate.
    ''' </summary>
    Private Sub DrawWeldAB(sideA As sSide, sideB As sSide, gapA As Single, gapB As Single, showAngle As Boolean)
        Dim none As sSide
        Dim half As Single = bitmap.Width / 2
        Dim y As Single = WriteText(g, "Weld A", 4, 2, fontSize, Blackbrush, 0, True).Bottom
        WriteText(g, "Weld B", half + 4, 2, fontSize, Blackbrush, 0, True)
        ' Both welds sit on the right of a fixed 20 mm plate, each in its own half of the bitmap.
        DrawJoint(New RectangleF(0, y, half, bitmap.Height - y), 20, none, sideA, gapA, showAngle)
        DrawJoint(New RectangleF(half, y, half, bitmap.Height - y), 20, none, sideB, gapB, showAngle)
    End Sub

End Class
