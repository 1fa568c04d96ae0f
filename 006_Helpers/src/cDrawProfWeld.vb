Imports Globals
Imports Globals.GlobalWritePrint

''' <summary>
''' The section of the weld joint with its seams and stress points.
''' </summary>
Public Class cDrawProfWeld

    Private bmp As Bitmap
    Private fSize As Integer
    Private g As Graphics

    Public Sub New(bitmap As Bitmap, fontSize As Integer, graphics As Graphics)
        bmp = bitmap
        fSize = If(fontSize > 0, fontSize, 8)
        g = graphics
    End Sub

    ''' <summary>
    ''' The outline of prof with the seam rectangles of prof.RectWeld, the check points of
    ''' prof.weldPoint with their utilisation and the stress points of prof.stressPoint.
    ''' </summary>
    Public Sub DrawProfileWeld(prof As GlobalProfile.sProf, weld1 As GlobalWeld.sWeld, weld2 As GlobalWeld.sWeld)
        Dim lh As Single = g.MeasureString("Xg", GetFont(fSize)).Height
        Dim y As Single = WriteText(g, prof.Name & "   " & prof.NameMat, 6, 4, fSize, Blackbrush, 0, True).Bottom
        y = WriteText(g, "Weld 1: " & WeldText(weld1), 6, y, fSize).Bottom
        y = WriteText(g, "Weld 2: " & WeldText(weld2), 6, y, fSize).Bottom
        Dim path As Drawing2D.GraphicsPath = ProfilePath(prof)
        Dim bb As RectangleF = path.GetBounds()
        If prof.RectWeld IsNot Nothing Then
            For Each r In prof.RectWeld
                If r.b > 0 And r.h > 0 Then bb = RectangleF.Union(bb, New RectangleF(r.y, r.z, r.b, r.h))
            Next
        End If
        If bb.Width <= 0 Or bb.Height <= 0 Then Exit Sub
        Dim area As New RectangleF(2 * lh, y + 2 * lh, bmp.Width * 0.6! - 3 * lh, bmp.Height - y - 4 * lh)
        Dim sc As New cScale(area, bb.Left, bb.Right, bb.Top, bb.Bottom)
        ShapeFill(g, path, sc, ProfColor(prof))
        If prof.RectWeld IsNot Nothing Then
            For Each r In prof.RectWeld
                Dim pr As RectangleF = sc.ToRect(r.y, r.z, r.b, r.h)
                If pr.Width > 0 And pr.Height > 0 Then
                    pr.Inflate(Math.Max(0, 1.5! - pr.Width / 2), Math.Max(0, 1.5! - pr.Height / 2))
                    FillRectangle(g, pr, WeldHatch01, Pens.Red)
                End If
            Next
        End If
        If prof.stressPoint IsNot Nothing Then
            For Each s In prof.stressPoint
                Dim p As PointF = sc.ToPoint(s.yy, s.zz)
                g.FillEllipse(BluebrushDark, p.X - 3, p.Y - 3, 6, 6)
                If s.UF_EC41a > 0 Then WriteText(g, Format(Math.Max(s.UF_EC41a, Math.Max(s.UF_EC41b, s.UF_EC42)), Dec2), p.X, p.Y + 4, fSize, BluebrushDark, 1)
            Next
        End If
        If prof.weldPoint Is Nothing Then Exit Sub
        Dim yy As Single = y
        For i As Integer = 0 To prof.weldPoint.Count - 1
            Dim w As GlobalWeld.sWeld = prof.weldPoint(i)
            Dim p As PointF = sc.ToPoint(w.yy, w.zz)
            Dim uf As Single = Math.Max(w.UF_EC41a, Math.Max(w.UF_EC41b, w.UF_EC42))
            g.FillEllipse(If(uf <= 1, Greenbrush, Redbrush), p.X - 4, p.Y - 4, 8, 8)
            g.DrawEllipse(Pens.Black, p.X - 4, p.Y - 4, 8, 8)
            WriteText(g, CStr(i + 1), p.X + 5, p.Y - lh, fSize, Blackbrush, 0, True)
            Dim x As Single = bmp.Width * 0.62!
            yy = WriteText(g, "Point " & (i + 1), x, yy + lh / 2, fSize, Blackbrush, 0, True).Bottom
            yy = WriteUtilisation(g, "UF 4.1a", w.UF_EC41a, x, yy, fSize)
            yy = WriteUtilisation(g, "UF 4.1b", w.UF_EC41b, x, yy, fSize)
            yy = WriteUtilisation(g, "UF 4.2", w.UF_EC42, x, yy, fSize)
        Next
    End Sub

    Private Function WeldText(w As GlobalWeld.sWeld) As String
        Dim i As Integer = Math.Max(0, Math.Min(w.type, GlobalWeld.Weldtypes_Joint.Length - 1))
        Dim s As String = GlobalWeld.Weldtypes_Joint(i) & If(i = 0 Or i = 2, " both sides", "")
        If i < 2 Then Return s & ",  a = " & FormatValue(w.aFW) & mm
        Return s & ",  s = " & FormatValue(w.s) & mm & ",  z = " & FormatValue(w.z) & mm
    End Function

End Class
