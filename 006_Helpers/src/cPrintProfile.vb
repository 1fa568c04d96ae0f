Imports System.Drawing.Printing
Imports Globals
Imports Globals.GlobalWritePrint

''' <summary>
''' One printed page for GlobalProfile.Prof.
''' </summary>
Public Class cPrintProfile

    Private ev As PrintPageEventArgs

    Public Sub New(e As PrintPageEventArgs)
        ev = e
    End Sub

    ''' <summary>
    ''' Heading, the section drawing and the lists of dimensions and properties.
    ''' </summary>
    Public Sub PrintSection()
        Dim g As Graphics = ev.Graphics
        Dim prof As GlobalProfile.sProf = GlobalProfile.Prof
        Dim m As Rectangle = ev.MarginBounds
        Dim y As Single = Txt(g, prof.Name, m.X, m.Y, 14, Blackbrush, 0, True).Bottom
        Dim mat As String = If(prof.NameMat <> "", prof.NameMat, prof.Mat.MatData.Name)
        y = Txt(g, "Material: " & mat & If(prof.fyk > 0, "   fyk = " & Fmt(prof.fyk) & mpa, ""), m.X, y + 4, 10).Bottom + 6
        g.DrawLine(Pens.Black, m.X, y, m.Right, y)
        ' the drawing at twice the page resolution; the screen's label box is kept
        Dim keep As smText = GlobalVariables.mTextBox
        Dim ox As Single = OrigoX, oy As Single = OrigoY
        Dim ph As Integer = CInt(m.Height * 0.42)
        Using bmp As New Bitmap(2 * m.Width, 2 * ph), gb As Graphics = Graphics.FromImage(bmp)
            gb.Clear(Color.White)
            gb.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            DrawProfile(prof, bmp, 16, gb)
            g.DrawImage(bmp, New RectangleF(m.X, y + 6, m.Width, ph))
        End Using
        GlobalVariables.mTextBox = keep
        OrigoX = ox : OrigoY = oy
        y += ph + 12
        List(g, "Dimensions", prof.dimRecord, m.X, y, m.Width / 2 - 10)
        List(g, "Properties", prof.propRecord, m.X + m.Width / 2, y, m.Width / 2)
        ev.HasMorePages = False
    End Sub

    Private Function List(g As Graphics, title As String, recs As List(Of sProfRecord), x As Single, y As Single, w As Single) As Single
        y = Txt(g, title, x, y, 10, Blackbrush, 0, True).Bottom + 2
        If recs Is Nothing Then Return y
        For Each r In recs
            If y > ev.MarginBounds.Bottom - 12 Then Exit For
            Txt(g, r.Symbol, x, y, 8)
            Txt(g, r.Value, x + w * 0.42!, y, 8, Blackbrush, 2)
            Txt(g, r.Unit, x + w * 0.45!, y, 8)
            Txt(g, r.Comment, x + w * 0.6!, y, 7, Brushes.DimGray) : y += Fnt(8).GetHeight(g)
        Next
        Return y
    End Function

End Class
