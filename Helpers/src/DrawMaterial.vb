' Draws the current steel grade, MatSteel, on the bitmap handed to the constructor: a bold heading
' with the grade's name and description, then a chart of fyk and fuk against thickness in the
' space below it. The bands come either from one made-up band for User1 or User2 or from the
' grade's fyklist. The first loop builds the two step series, and the second walks the same band
' edges again to write each value above the middle of its band.
Imports Globals
Imports Globals.GlobalWritePrint

''' <summary>
''' The strengths of the chosen steel grade.
''' </summary>
Public Class DrawMaterial

    Private bitmap As Bitmap
    Private fontSize As Integer
    Private g As Graphics

    Public Sub New(bitmap As Bitmap, fontSize As Integer, graphics As Graphics)
        Me.bitmap = bitmap
        Me.fontSize = fontSize
        g = graphics
    End Sub

    ''' <summary>
    ''' A step chart of fyk and fuk over the thickness bands of the grade (each row's t is the upper
    ''' thickness of its band, the rows in rising order); User1 and User2 have one value over all
    ''' thicknesses.
    ''' </summary>
    Public Sub DrawMaterialSteel()
        Dim mat As GlobalMaterial.sMat = GlobalMaterial.MatSteel
        Dim name As String = mat.MatData.Name
        Dim bands As New List(Of GlobalMaterial.sfyk)
        If name = "User1" Or name = "User2" Then
            Dim userBand As GlobalMaterial.sfyk
            ' A user grade gets one band ending at 100 mm, so its chart shows one flat line for
            ' each strength.
            userBand.t = 100
            If name = "User1" Then
                userBand.fyk = mat.User1fyk
                userBand.fuk = mat.User1fuk
            Else
                userBand.fyk = mat.User2fyk
                userBand.fuk = mat.User2fuk
            End If
            bands.Add(userBand)
        ElseIf mat.MatData.fyklist IsNot Nothing Then
            bands.AddRange(mat.MatData.fyklist)
        End If
        Dim y As Single = WriteText(g, name & "   " & mat.MatData.Desc, 6, 4, fontSize, Blackbrush, 0, True).Bottom
        ' With neither a user grade nor a fyklist, only the heading is drawn.
        If bands.Count = 0 Then Exit Sub
        Dim fykSeries As sSeries
        fykSeries.pts = New List(Of PointF)
        fykSeries.pen = RedPen2
        fykSeries.name = "fyk"
        Dim fukSeries As sSeries
        fukSeries.pts = New List(Of PointF)
        fukSeries.pen = BluePen2
        fukSeries.name = "fuk"
        ' Each band adds two points per series, from the previous band's upper thickness to its
        ' own, so two bands at t = 16 (fyk 355) and t = 40 (fyk 345) give (0,355), (16,355),
        ' (16,345), (40,345). The shared x = 16 makes the vertical step.
        Dim t0 As Single = 0
        For Each band In bands
            fykSeries.pts.Add(New PointF(t0, band.fyk))
            fykSeries.pts.Add(New PointF(band.t, band.fyk))
            fukSeries.pts.Add(New PointF(t0, band.fuk))
            fukSeries.pts.Add(New PointF(band.t, band.fuk))
            t0 = band.t
        Next
        Dim series As New List(Of sSeries)
        series.Add(fykSeries)
        series.Add(fukSeries)
        Dim scale As cScale = DrawChart(g, New RectangleF(0, y, bitmap.Width, bitmap.Height - y), series, "t [mm]", "f [MPa]", fontSize)
        ' The fuk label is raised one text line above its level, so it does not sit on the fyk
        ' label where both strengths are close.
        Dim lineHeight As Single = g.MeasureString("0", GetFont(fontSize)).Height
        ' Reset so the label loop walks the same band edges as the point loop.
        t0 = 0
        For Each band In bands
            Dim middle As Single = (scale.ToPoint(t0, 0).X + scale.ToPoint(band.t, 0).X) / 2
            ' Values are passed to the scale negated, the same way the weld capacity and fatigue
            ' charts mark their points.
            WriteText(g, Format(band.fyk, Dec0), middle, scale.ToPoint(0, -band.fyk).Y, fontSize, Redbrush, 1, False, True)
            WriteText(g, Format(band.fuk, Dec0), middle, scale.ToPoint(0, -band.fuk).Y - lineHeight, fontSize, BluebrushDark, 1)
            t0 = band.t
        Next
    End Sub

End Class
