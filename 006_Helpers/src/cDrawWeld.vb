Imports Globals
Imports Globals.GlobalWritePrint

''' <summary>
''' Sketches of one weld record on a bitmap: the weld detail, the weld capacity steps, the fatigue
''' curves, and the groove and gap of the setup dialog.
''' </summary>
Public Class cDrawWeld

    Private bmp As Bitmap
    Private fSize As Integer
    Private g As Graphics

    ' one side of the plate: kind 0 none, 1 fillet (throat a), 2 partial penetration (s, z, angle)
    Private Structure sSide
        Dim kind As Integer
        Dim a, s, z, ang As Single
        Dim name As String
    End Structure

    Public Sub New(bitmap As Bitmap, fontSize As Integer, graphics As Graphics)
        bmp = bitmap
        fSize = If(fontSize > 0, fontSize, 8)
        g = graphics
    End Sub

    Private Function Fillet(a As Single, Optional name As String = "") As sSide
        Dim sd As sSide
        sd.kind = 1 : sd.a = a : sd.name = name
        Return sd
    End Function

    Private Function PartPen(s As Single, z As Single, ang As Single, Optional name As String = "") As sSide
        Dim sd As sSide
        sd.kind = 2 : sd.s = s : sd.z = z : sd.ang = If(ang > 0 And ang < 90, ang, 45) : sd.name = name
        Return sd
    End Function

    Private Function LineH() As Single
        Return g.MeasureString("Xg", GetFont(fSize)).Height
    End Function

    Private Function TextLines(lines As IEnumerable(Of String), x As Single, y As Single) As Single
        For Each s In lines
            y = WriteText(g, s, x, y, fSize).Bottom
        Next
        Return y
    End Function

    Private Function WeldSides(weld As GlobalWeld.sWeld) As sSide()
        Dim ang As Single = If(weld.grooveangle > 0, weld.grooveangle, 45)
        Dim none As sSide
        Select Case weld.type
            Case 0 : Return {Fillet(weld.aFW), Fillet(weld.aFW)}
            Case 1 : Return {none, Fillet(weld.aFW)}
            Case 2 : Return {PartPen(weld.s, weld.z, ang), PartPen(weld.s, weld.z, ang)}
            Case 3 : Return {none, PartPen(weld.s, weld.z, ang)}
            Case Else : Return {PartPen(weld.s, weld.z, ang, "L"), Fillet(weld.aFW, "R")}
        End Select
    End Function

    Private Function TypeName(weld As GlobalWeld.sWeld) As String
        Dim i As Integer = Math.Max(0, Math.Min(weld.type, GlobalWeld.Weldtypes_Double.Length - 1))
        Return GlobalWeld.Weldtypes_Double(i) & If(weld.type = 0 Or weld.type = 2, " both sides", "")
    End Function

    ''' <summary>
    ''' The plate of thickness t standing on a base plate, with the welds of both sides, their
    ''' dimensions and the gap under the plate, fitted into area.
    ''' </summary>
    Private Sub DrawJoint(area As RectangleF, t As Single, sL As sSide, sR As sSide, gap As Single, Optional showAngle As Boolean = False)
        If t <= 0 Then t = 10
        gap = Math.Max(0, gap)
        Dim ext As Single = Math.Max(Math.Max(Outside(sL), Outside(sR)), 0.4! * t)
        Dim up As Single = Math.Max(Math.Max(Height(sL), Height(sR)), t) + gap
        Dim H As Single = Math.Max(1.6! * t, 1.4! * up)
        Dim tb As Single = 0.5! * t
        Dim lh As Single = LineH()
        Dim inner As New RectangleF(area.X + 2 * lh, area.Y + 1.8! * lh, area.Width - 4 * lh, area.Height - 5 * lh)
        Dim sc As New cScale(inner, -(t / 2 + 1.5! * ext), t / 2 + 1.5! * ext, -H, tb)
        Dim zb As Single = -gap
        Dim w As Single = t / 2 + 1.5! * ext
        ' base plate and plate
        FillRectangle(g, sc.ToRect(-w, 0, 2 * w, tb), PlateHatch)
        g.FillRectangle(BackDiagonal, sc.ToRect(-w, 0, 2 * w, tb))
        Dim pl As New List(Of PointF) From {sc.ToPoint(-t / 2, -H), sc.ToPoint(t / 2, -H)}
        If sR.kind = 2 Then
            pl.Add(sc.ToPoint(t / 2, zb - Height(sR))) : pl.Add(sc.ToPoint(t / 2 - sR.s, zb))
        Else
            pl.Add(sc.ToPoint(t / 2, zb))
        End If
        If sL.kind = 2 Then
            pl.Add(sc.ToPoint(-t / 2 + sL.s, zb)) : pl.Add(sc.ToPoint(-t / 2, zb - Height(sL)))
        Else
            pl.Add(sc.ToPoint(-t / 2, zb))
        End If
        FillPolygon(g, pl.ToArray, PlateHatch2)
        DrawSide(sc, t, sR, 1, zb, tb, showAngle)
        DrawSide(sc, t, sL, -1, zb, tb, showAngle)
        DimLine(g, sc.ToPoint(-t / 2, -H), sc.ToPoint(t / 2, -H), -10, "t = " & FormatValue(t) & mm, fSize)
        If gap > 0 Then
            Dim gp As PointF = sc.ToPoint(0, zb / 2)
            g.DrawLine(Pens.Blue, gp.X, gp.Y, gp.X, sc.ToPoint(0, tb).Y + 4)
            WriteText(g, "gap = " & FormatValue(gap) & mm, gp.X, sc.ToPoint(0, tb).Y + 4, fSize, Brushes.Blue, 1)
        End If
        If sL.kind = 2 And sR.kind = 2 AndAlso t - sL.s - sR.s > 0 Then
            WriteText(g, "root = " & FormatValue(t - sL.s - sR.s) & mm, sc.ToPoint(0, zb).X, sc.ToPoint(0, -H / 2).Y, fSize, Blackbrush, 1)
        End If
    End Sub

    Private Function Outside(sd As sSide) As Single
        Return If(sd.kind = 1, sd.a * Math.Sqrt(2), If(sd.kind = 2, sd.z, 0))
    End Function

    Private Function Height(sd As sSide) As Single
        If sd.kind = 1 Then Return CSng(sd.a * Math.Sqrt(2))
        If sd.kind = 2 Then Return If(sd.s = 0, sd.z, CSng(sd.s * Math.Tan(sd.ang * Math.PI / 180)))
        Return 0
    End Function

    ' dir 1 right side, -1 left side
    Private Sub DrawSide(sc As cScale, t As Single, sd As sSide, dir As Integer, zb As Single, tb As Single, showAngle As Boolean)
        Dim f As Single = t / 2
        Dim h As Single = Height(sd)
        Select Case sd.kind
            Case 1
                Dim leg As Single = h
                FillPolygon(g, sc.ToPoints(dir * f, 0, dir * (f + leg), 0, dir * f, -leg), WeldHatch)
                g.FillPolygon(WeldHatch01, sc.ToPoints(dir * f, 0, dir * (f + leg), 0, dir * f, -leg))
                Dim a0 As PointF = sc.ToPoint(dir * f, 0), a1 As PointF = sc.ToPoint(dir * (f + leg / 2), -leg / 2)
                Arrow(g, Pens.Black, a0, a1, False)
                Dim ta As PointF = sc.ToPoint(dir * (f + leg * 0.5!), -leg)
                WriteText(g, sd.name & If(sd.name <> "", ": ", "") & "a = " & FormatValue(sd.a), ta.X + dir * 3, ta.Y - LineH(), fSize, Blackbrush, If(dir > 0, 0, 2))
            Case 2
                Dim pp() As PointF = sc.ToPoints(dir * (f - sd.s), zb, dir * f, zb - h, dir * (f + sd.z), 0, dir * (f - sd.s), 0)
                FillPolygon(g, pp, WeldHatch)
                g.FillPolygon(WeldHatch01, pp)
                If sd.s > 0 Then DimLine(g, sc.ToPoint(dir * (f - sd.s), tb), sc.ToPoint(dir * f, tb), 8 * dir, "s=" & FormatValue(sd.s), fSize)
                If sd.z > 0 Then DimLine(g, sc.ToPoint(dir * f, tb), sc.ToPoint(dir * (f + sd.z), tb), (10 + LineH()) * dir, "z=" & FormatValue(sd.z), fSize)
                Dim tp As PointF = sc.ToPoint(dir * (f + sd.z / 2), -h / 2)
                If sd.name <> "" Then WriteText(g, sd.name, tp.X + dir * 6, tp.Y - LineH(), fSize, Blackbrush, If(dir > 0, 0, 2), True)
                If showAngle And sd.s > 0 Then
                    Dim c As PointF = sc.ToPoint(dir * (f - sd.s), zb)
                    Dim r As Single = Math.Max(12, sd.s * sc.scaleY * 0.6!)
                    Dim st As Single = If(dir > 0, -sd.ang, 180)
                    g.DrawArc(Pens.Blue, c.X - r, c.Y - r, 2 * r, 2 * r, st, sd.ang)
                    WriteText(g, ChrW(Greek.alfa) & " = " & FormatValue(sd.ang) & ChrW(&HB0), c.X - dir * 4, c.Y - r - LineH(), fSize, Brushes.Blue, If(dir > 0, 2, 0))
                End If
        End Select
    End Sub

    Public Sub DrawWeldDetail(weld As GlobalWeld.sWeld, gap As Single)
        Dim lh As Single = LineH()
        Dim x As Single = 6, y As Single = 4
        Dim lines As New List(Of String)
        lines.Add(weld.id & "  -  " & TypeName(weld) & "   " & weld.Mat.MatData.Name)
        Dim sz As String = "t = " & FormatValue(weld.t) & mm
        If weld.type <> 2 And weld.type <> 3 Then sz &= "   a = " & FormatValue(weld.aFW) & mm
        If weld.type >= 2 Then sz &= "   s = " & FormatValue(weld.s) & mm & "   z = " & FormatValue(weld.z) & mm
        lines.Add(sz)
        lines.Add(Sig & " = " & FormatValue(weld.Sig) & mpa & "   " & Tau & " = " & FormatValue(weld.Tau) & mpa)
        y = TextLines(lines, x, y)
        If weld.type = 4 Then
            Dim col As Single = bmp.Width / 2
            WriteText(g, "L: aa = " & FormatValue(weld.aaL) & mm, x, y, fSize)
            WriteText(g, "R: aa = " & FormatValue(weld.aaR) & mm, col, y, fSize)
            y += lh
            Dim y2 As Single = y
            y = WriteUtilisation(g, "UF 4.1a", weld.UF_EC41aL, x, y, fSize)
            y = WriteUtilisation(g, "UF 4.1b", weld.UF_EC41bL, x, y, fSize)
            y = WriteUtilisation(g, "UF 4.2", weld.UF_EC42L, x, y, fSize)
            y2 = WriteUtilisation(g, "UF 4.1a", weld.UF_EC41aR, col, y2, fSize)
            y2 = WriteUtilisation(g, "UF 4.1b", weld.UF_EC41bR, col, y2, fSize)
            y2 = WriteUtilisation(g, "UF 4.2", weld.UF_EC42R, col, y2, fSize)
        Else
            y = WriteText(g, "aa = " & FormatValue(weld.aa) & mm, x, y, fSize).Bottom
            y = WriteUtilisation(g, "UF 4.1a", weld.UF_EC41a, x, y, fSize)
            y = WriteUtilisation(g, "UF 4.1b", weld.UF_EC41b, x, y, fSize)
            y = WriteUtilisation(g, "UF 4.2", weld.UF_EC42, x, y, fSize)
        End If
        Dim sides() As sSide = WeldSides(weld)
        Dim g0 As Single = If(weld.type = 0 Or weld.type = 1, gap, 0)
        DrawJoint(New RectangleF(0, y, bmp.Width, bmp.Height - y), weld.t, sides(0), sides(1), g0)
    End Sub

    Public Sub DrawWeldCapacity(weld As GlobalWeld.sWeld)
        Dim res As List(Of GlobalWeld.sWeldCap) = If(weld.number = 2, GlobalWeld.weldC2Res, GlobalWeld.weldC1Res)
        Dim isFW As Boolean = weld.type = 1
        Dim lines As New List(Of String)
        lines.Add(weld.id & "  -  " & If(isFW, "Fillet", "PartPen") & "   " & weld.Mat.MatData.Name & "   l = " & FormatValue(weld.l) & mm)
        If isFW Then
            lines.Add("a = " & FormatValue(weld.aFW) & mm & "   aa = " & FormatValue(weld.aa) & mm)
        Else
            lines.Add("s = " & FormatValue(weld.s) & mm & "   z = " & FormatValue(weld.z) & mm & "   aa = " & FormatValue(weld.aa) & mm)
        End If
        lines.Add("Fx,Rd = " & FormatValue(weld.Fx / 1000) & kN & "   Fz,Rd = " & FormatValue(weld.Fz / 1000) & kN)
        Dim y As Single = TextLines(lines, 6, 4)
        Dim showChart As Boolean = weld.nStep AndAlso res IsNot Nothing AndAlso res.Count > 0
        Dim hSketch As Single = If(showChart, (bmp.Height - y) * 0.42!, bmp.Height - y)
        Dim none As sSide
        Dim sd As sSide = If(isFW, Fillet(weld.aFW), PartPen(weld.s, weld.z, weld.grooveangle))
        Dim t As Single = If(weld.t > 0, weld.t, 2 * Math.Max(weld.aFW, weld.s))
        DrawJoint(New RectangleF(0, y, bmp.Width, hSketch), t, none, sd, 0)
        If Not showChart Then Exit Sub
        Dim fx As New sSeries With {.pts = New List(Of PointF), .pen = RedPen2, .name = "Fx"}
        Dim fz As New sSeries With {.pts = New List(Of PointF), .pen = BluePen2, .name = "Fz"}
        For Each c In res
            Dim xv As Single = If(isFW, c.a, c.s)
            fx.pts.Add(New PointF(xv, c.Fx / 1000))
            fz.pts.Add(New PointF(xv, c.Fz / 1000))
        Next
        Dim sc As cScale = DrawChart(g, New RectangleF(0, y + hSketch, bmp.Width, bmp.Height - y - hSketch),
                                 New List(Of sSeries) From {fx, fz}, If(isFW, "a [mm]", "s [mm]"), "F,Rd [kN]", fSize)
        For Each c In res
            Dim xv As Single = If(isFW, c.a, c.s)
            For Each v In {c.Fx, c.Fz}
                Dim p As PointF = sc.ToPoint(xv, -v / 1000)
                g.FillEllipse(Blackbrush, p.X - 2, p.Y - 2, 4, 4)
            Next
        Next
    End Sub

    Public Sub DrawWeldFatigue(weld As GlobalWeld.sWeld)
        Dim y As Single = TextLines({weld.id & "  -  fatigue, partial penetration both sides",
                                     "t = " & FormatValue(weld.t) & mm & "   2a = " & FormatValue(weld.root) & mm & "   z = " & FormatValue(weld.z) & mm}, 6, 4)
        Dim series As New List(Of sSeries)
        Dim key As Integer = NearestCurve(weld.t)
        For Each kv In GlobalWeld.WeldFatList
            Dim s As New sSeries With {.pts = kv.Value.Select(Function(q) New PointF(q.x, q.y)).ToList, .name = "t=" & kv.Key,
                                       .pen = If(kv.Key = key, RedPen2, BlackPen1)}
            series.Add(s)
        Next
        If series.Count = 0 Then Exit Sub
        ' The record's stress range on the curve of its thickness gives the endurance log N.
        Dim pts As List(Of GlobalWeld.sWeldFat) = GlobalWeld.WeldFatList(key)
        ' a range above the curve's top belongs at its top end, one below its foot at the longest life
        Dim logN As Single = pts(pts.Count - 1).y
        If weld.Sig > pts(0).x Then logN = pts(0).y
        For i = 1 To pts.Count - 1
            Dim a As GlobalWeld.sWeldFat = pts(i - 1), b As GlobalWeld.sWeldFat = pts(i)
            If (weld.Sig - a.x) * (weld.Sig - b.x) <= 0 AndAlso a.x <> b.x Then
                logN = a.y + (b.y - a.y) * (weld.Sig - a.x) / (b.x - a.x)
                Exit For
            End If
        Next
        Dim pt As New PointF(weld.Sig, logN)
        Dim sc As cScale = DrawChart(g, New RectangleF(0, y, bmp.Width, bmp.Height - y), series, ChrW(&H394) & Sig & " (MPa)", "log N", fSize, pt.X, pt.Y)
        Dim p As PointF = sc.ToPoint(pt.X, -pt.Y)
        g.FillEllipse(Redbrush, p.X - 4, p.Y - 4, 8, 8)
        g.DrawEllipse(Pens.Black, p.X - 4, p.Y - 4, 8, 8)
        Dim label As String = "(" & Format(pt.X, Dec2) & "; " & Format(pt.Y, Dec2) & ")"
        ' the label goes left of the point where it would pass the picture's right edge
        If p.X + 6 + g.MeasureString(label, GetFont(fSize)).Width > bmp.Width Then
            WriteText(g, label, p.X - 6, p.Y - LineH(), fSize, Redbrush, 2)
        Else
            WriteText(g, label, p.X + 6, p.Y - LineH(), fSize, Redbrush)
        End If
    End Sub

    Private Function NearestCurve(t As Single) As Integer
        Dim best As Integer = Integer.MinValue
        For Each k In GlobalWeld.WeldFatList.Keys
            If best = Integer.MinValue OrElse Math.Abs(k - t) < Math.Abs(best - t) Then best = k
        Next
        Return best
    End Function

    Public Sub DrawWeldGroove()
        Dim sw As GlobalSetupSteelWeld.sSetupSteel = GlobalSetupSteelWeld.SetupWeld
        DrawWeldAB(PartPen(8, 4, sw.weldA_Grooveangle), PartPen(8, 4, sw.weldB_Grooveangle), 0, 0, True)
    End Sub

    Public Sub DrawWeldGap()
        Dim sw As GlobalSetupSteelWeld.sSetupSteel = GlobalSetupSteelWeld.SetupWeld
        DrawWeldAB(Fillet(6), Fillet(6), sw.weldA_Gap, sw.weldB_Gap, False)
    End Sub

    ''' <summary>
    ''' Weld A in the left half, weld B in the right, each on a 20 mm plate.
    ''' </summary>
    Private Sub DrawWeldAB(sideA As sSide, sideB As sSide, gapA As Single, gapB As Single, showAngle As Boolean)
        Dim none As sSide
        Dim half As Single = bmp.Width / 2
        Dim y As Single = WriteText(g, "Weld A", 4, 2, fSize, Blackbrush, 0, True).Bottom
        WriteText(g, "Weld B", half + 4, 2, fSize, Blackbrush, 0, True)
        DrawJoint(New RectangleF(0, y, half, bmp.Height - y), 20, none, sideA, gapA, showAngle)
        DrawJoint(New RectangleF(half, y, half, bmp.Height - y), 20, none, sideB, gapB, showAngle)
    End Sub

End Class
