Imports Globals
Imports Globals.GlobalWritePrint

''' <summary>
''' The strengths of the chosen steel grade.
''' </summary>
Public Class DrawMaterial

    Private bmp As Bitmap
    Private fSize As Integer
    Private g As Graphics

    Public Sub New(bitmap As Bitmap, fontSize As Integer, graphics As Graphics)
        bmp = bitmap
        fSize = If(fontSize > 0, fontSize, 8)
        g = graphics
    End Sub

    ''' <summary>
    ''' A step chart of fyk and fuk over the thickness bands of the grade (each row's t is the upper
    ''' thickness of its band); User1 and User2 have one value over all thicknesses.
    ''' </summary>
    Public Sub DrawMaterialSteel()
        Dim m As GlobalMaterial.sMat = GlobalMaterial.MatSteel
        Dim name As String = If(m.MatData.Name, "")
        Dim bands As New List(Of GlobalMaterial.sfyk)
        Dim band As GlobalMaterial.sfyk
        If name = "User1" Or name = "User2" Then
            band.t = 100
            band.fyk = If(name = "User1", m.User1fyk, m.User2fyk)
            band.fuk = If(name = "User1", m.User1fuk, m.User2fuk)
            bands.Add(band)
        ElseIf m.MatData.fyklist IsNot Nothing Then
            bands.AddRange(m.MatData.fyklist.OrderBy(Function(f) f.t))
        End If
        Dim y As Single = WriteText(g, name & "   " & m.MatData.Desc, 6, 4, fSize, Blackbrush, 0, True).Bottom
        If bands.Count = 0 Then Exit Sub
        Dim fy As New sSeries With {.pts = New List(Of PointF), .pen = RedPen2, .name = "fyk"}
        Dim fu As New sSeries With {.pts = New List(Of PointF), .pen = BluePen2, .name = "fuk"}
        Dim t0 As Single = 0
        For Each band In bands
            fy.pts.Add(New PointF(t0, band.fyk)) : fy.pts.Add(New PointF(band.t, band.fyk))
            fu.pts.Add(New PointF(t0, band.fuk)) : fu.pts.Add(New PointF(band.t, band.fuk))
            t0 = band.t
        Next
        Dim sc As cScale = DrawChart(g, New RectangleF(0, y, bmp.Width, bmp.Height - y), New List(Of sSeries) From {fy, fu},
                                 "t [mm]", "f [MPa]", fSize)
        t0 = 0
        For Each band In bands
            Dim px As Single = (sc.ToPoint(t0, 0).X + sc.ToPoint(band.t, 0).X) / 2
            WriteText(g, Format(band.fyk, Dec0), px, sc.ToPoint(0, -band.fyk).Y, fSize, Redbrush, 1, False, True)
            WriteText(g, Format(band.fuk, Dec0), px, sc.ToPoint(0, -band.fuk).Y - g.MeasureString("0", GetFont(fSize)).Height, fSize, BluebrushDark, 1)
            t0 = band.t
        Next
    End Sub

End Class
