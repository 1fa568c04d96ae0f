Imports Globals
Imports Globals.GlobalWritePrint

''' <summary>
''' The section of the weld joint with its seams and stress points.
''' </summary>
Public Class cDrawProfWeld

    Private bitmap As Bitmap
    Private fontSize As Integer
    Private g As Graphics

    Public Sub New(bitmap As Bitmap, fontSize As Integer, graphics As Graphics)
        Me.bitmap = bitmap
        Me.fontSize = fontSize
        g = graphics
    End Sub

    ''' <summary>
    ''' The outline of prof with the seam rectangles of prof.RectWeld, the check points of
    ''' prof.weldPoint with their utilisation and the stress points of prof.stressPoint.
    ''' </summary>
    Public Sub DrawProfileWeld(prof As GlobalProfile.sProf, weld1 As GlobalWeld.sWeld, weld2 As GlobalWeld.sWeld)
        Dim lineHeight As Single = g.MeasureString("Xg", GetFont(fontSize)).Height
        Dim y As Single = WriteText(g, prof.Name & "   " & prof.NameMat, 6, 4, fontSize, Blackbrush, 0, True).Bottom
        y = WriteText(g, "Weld 1: " & WeldText(weld1), 6, y, fontSize).Bottom
        y = WriteText(g, "Weld 2: " & WeldText(weld2), 6, y, fontSize).Bottom

        ' the outline and the seams together are fitted into the left part of the picture
        Dim path As Drawing2D.GraphicsPath = ProfilePath(prof)
        Dim bounds As RectangleF = path.GetBounds()
        If prof.RectWeld IsNot Nothing Then
            For Each rect In prof.RectWeld
                If rect.b > 0 And rect.h > 0 Then
                    bounds = RectangleF.Union(bounds, New RectangleF(rect.y, rect.z, rect.b, rect.h))
                End If
            Next
        End If
        If bounds.Width <= 0 Or bounds.Height <= 0 Then Exit Sub
        Dim area As New RectangleF(2 * lineHeight, y + 2 * lineHeight, bitmap.Width * 0.6! - 3 * lineHeight, bitmap.Height - y - 4 * lineHeight)
        Dim scale As New cScale(area, bounds.Left, bounds.Right, bounds.Top, bounds.Bottom)
        ShapeFill(g, path, scale, ProfColor(prof))

        ' seams thinner than 3 pixels are widened to 3 pixels
        If prof.RectWeld IsNot Nothing Then
            For Each rect In prof.RectWeld
                Dim pixelRect As RectangleF = scale.ToRect(rect.y, rect.z, rect.b, rect.h)
                If pixelRect.Width > 0 And pixelRect.Height > 0 Then
                    pixelRect.Inflate(Math.Max(0, 1.5! - pixelRect.Width / 2), Math.Max(0, 1.5! - pixelRect.Height / 2))
                    FillRectangle(g, pixelRect, WeldHatch01, Pens.Red)
                End If
            Next
        End If
        If prof.stressPoint IsNot Nothing Then
            For Each stress In prof.stressPoint
                Dim point As PointF = scale.ToPoint(stress.yy, stress.zz)
                g.FillEllipse(BluebrushDark, point.X - 3, point.Y - 3, 6, 6)
                If stress.UF_EC41a > 0 Then
                    Dim uf As Single = Math.Max(stress.UF_EC41a, Math.Max(stress.UF_EC41b, stress.UF_EC42))
                    WriteText(g, Format(uf, Dec2), point.X, point.Y + 4, fontSize, BluebrushDark, 1)
                End If
            Next
        End If
        If prof.weldPoint Is Nothing Then Exit Sub

        ' each check point numbered on the section, its utilisation in the column on the right
        Dim x As Single = bitmap.Width * 0.62!
        Dim yColumn As Single = y
        For i As Integer = 0 To prof.weldPoint.Count - 1
            Dim checkPoint As GlobalWeld.sWeld = prof.weldPoint(i)
            Dim point As PointF = scale.ToPoint(checkPoint.yy, checkPoint.zz)
            Dim uf As Single = Math.Max(checkPoint.UF_EC41a, Math.Max(checkPoint.UF_EC41b, checkPoint.UF_EC42))
            Dim brush As Brush = Redbrush
            If uf <= 1 Then brush = Greenbrush
            g.FillEllipse(brush, point.X - 4, point.Y - 4, 8, 8)
            g.DrawEllipse(Pens.Black, point.X - 4, point.Y - 4, 8, 8)
            WriteText(g, CStr(i + 1), point.X + 5, point.Y - lineHeight, fontSize, Blackbrush, 0, True)
            yColumn = WriteText(g, "Point " & (i + 1), x, yColumn + lineHeight / 2, fontSize, Blackbrush, 0, True).Bottom
            yColumn = WriteUtilisation(g, "UF 4.1a", checkPoint.UF_EC41a, x, yColumn, fontSize)
            yColumn = WriteUtilisation(g, "UF 4.1b", checkPoint.UF_EC41b, x, yColumn, fontSize)
            yColumn = WriteUtilisation(g, "UF 4.2", checkPoint.UF_EC42, x, yColumn, fontSize)
        Next
    End Sub

    ''' <summary>
    ''' The weld's type with a for the fillet types, s and z for the partial penetration types.
    ''' </summary>
    Private Function WeldText(weld As GlobalWeld.sWeld) As String
        Dim text As String = GlobalWeld.Weldtypes_Joint(weld.type)
        If weld.type = 0 Or weld.type = 2 Then text &= " both sides"
        If weld.type < 2 Then
            Return text & ",  a = " & FormatValue(weld.aFW) & mm
        Else
            Return text & ",  s = " & FormatValue(weld.s) & mm & ",  z = " & FormatValue(weld.z) & mm
        End If
    End Function

End Class
