' Prints the current profile on one page. The page holds a bold heading with the name, a material
' line, a rule and a picture of the section, with two columns below listing dimensions and
' properties. The constructor keeps the page event arguments, and PrintSection draws on them.
' DrawProfile changes the shared label box and the drawing origin, so PrintSection saves them
' before the call and restores them after it.
Imports System.Drawing.Printing
Imports Globals
Imports Globals.GlobalWritePrint

''' <summary>
''' One printed page for GlobalProfile.Prof.
''' </summary>
Public Class cPrintProfile

    Private printPage As PrintPageEventArgs

    Public Sub New(e As PrintPageEventArgs)
        printPage = e
    End Sub

    ''' <summary>
    ''' Heading, the section drawing and the lists of dimensions and properties.
    ''' </summary>
    Public Sub PrintSection()
        Dim g As Graphics = printPage.Graphics
        Dim prof As GlobalProfile.sProf = GlobalProfile.Prof
        Dim margin As Rectangle = printPage.MarginBounds
        ' WriteText returns the rectangle it wrote into, and its Bottom becomes the running y for
        ' the next line down the page.
        Dim y As Single = WriteText(g, prof.Name, margin.X, margin.Y, 14, Blackbrush, 0, True).Bottom
        Dim material As String
        ' A material name stored on the profile wins; otherwise the name comes from the material
        ' record.
        If prof.NameMat <> "" Then
            material = prof.NameMat
        Else
            material = prof.Mat.MatData.Name
        End If
        Dim text As String = "Material: " & material
        If prof.fyk > 0 Then
            text = text & "   fyk = " & FormatValue(prof.fyk) & mpa
        End If
        y = WriteText(g, text, margin.X, y + 4, 10).Bottom + 6
        g.DrawLine(Pens.Black, margin.X, y, margin.Right, y)
        ' the drawing at twice the page resolution; the screen's label box is kept
        Dim savedTextBox As smText = GlobalVariables.mTextBox
        Dim savedOrigoX As Single = OrigoX
        Dim savedOrigoY As Single = OrigoY
        ' The picture takes 42% of the printable height; a 900-high margin gives a picture 378
        ' units high.
        Dim pictureHeight As Integer = CInt(margin.Height * 0.42)
        ' The bitmap has twice the pixels in each direction, and DrawImage squeezes it into
        ' margin.Width by pictureHeight; for a 650 by 900 margin the bitmap is 1300 by 756.
        Using bmp As New Bitmap(2 * margin.Width, 2 * pictureHeight), gr As Graphics = Graphics.FromImage(bmp)
            gr.Clear(Color.White)
            gr.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            DrawProfile(prof, bmp, 16, gr)
            g.DrawImage(bmp, New RectangleF(margin.X, y + 6, margin.Width, pictureHeight))
        End Using
        ' Restoring these keeps the screen's label position and origin as the dialog left them,
        ' because DrawProfile rewrites both.
        GlobalVariables.mTextBox = savedTextBox
        OrigoX = savedOrigoX
        OrigoY = savedOrigoY
        y += pictureHeight + 12
        ' Both columns start at the same y; the left one is half the width less a 10-unit gap, and
        ' the right one starts at the middle.
        List(g, "Dimensions", DimensionRecords(prof), margin.X, y, margin.Width / 2 - 10)
        List(g, "Properties", prof.propRecord, margin.X + margin.Width / 2, y, margin.Width / 2)
        ' The whole profile fits on one page, so printing stops here.
        printPage.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Writes the title bold and then one row per record: symbol, then value at 42% of the column
    ''' width, unit at 45% and comment at 60% in smaller grey text. Returns the y below the last
    ''' row, or just below the title when records is Nothing.
    ''' </summary>
    Private Function List(g As Graphics, title As String, records As List(Of sProfRecord), x As Single, y As Single, width As Single) As Single
        y = WriteText(g, title, x, y, 10, Blackbrush, 0, True).Bottom + 2
        If records Is Nothing Then Return y
        For Each record In records
            ' Rows that would come within 12 units of the bottom margin are dropped, not carried
            ' to another page.
            If y > printPage.MarginBounds.Bottom - 12 Then Exit For
            WriteText(g, record.Symbol, x, y, 8)
            WriteText(g, record.Value, x + width * 0.42!, y, 8, Blackbrush, 2)
            WriteText(g, record.Unit, x + width * 0.45!, y, 8)
            WriteText(g, record.Comment, x + width * 0.6!, y, 7, Brushes.DimGray)
            y += GetFont(8).GetHeight(g)
        Next
        Return y
    End Function

End Class
