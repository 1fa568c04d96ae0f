Imports System.Windows.Forms
Imports Globals
Imports Helpers
Public Class frmWeldFatiguePic
    Sub New()

        ' This call is required by the designer.
        Initializing = True
        ' Both lines set the same flag. While it is True, DrawPic returns at once, so the call
        ' below draws nothing.
        Initializing = True
        Me.InitializeComponent()
        Call DrawPic
        ' Once the flag clears, setting the splitter to half the form width (742 gives 371)
        ' resizes both docked pictures, and their SizeChanged handlers draw the first images.
        Initializing = False
        ' Add any initialization after the InitializeComponent() call.
        SplitContainer1.SplitterDistance = 0.5 * Me.Width

    End Sub

    Private Sub SplitContainer1_Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Panel1.Paint

    End Sub

    Private Sub SplitContainer1_Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Panel2.Paint

    End Sub

    Private Sub Pic1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic1.Click

    End Sub

    Private Sub SplitContainer1_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer1.SplitterMoved

    End Sub

    Private Sub Pic2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic2.Click

    End Sub
    ''' <summary>
    ''' Draws the fatigue chart of GlobalWeld.weldDF into Pic2 and its detail sketch into Pic1. Each
    ''' goes on a new white bitmap sized to the filled picture and drawn through its own cDrawWeld.
    ''' A picture with no width or height, as in a minimized window, ends the redraw, since the
    ''' Bitmap constructor rejects a zero dimension.
    ''' </summary>
    Sub DrawPic
        if Initializing Then exit Sub
        Pic2.Dock = DockStyle.Fill
        If Pic2.Width <= 0 OrElse Pic2.Height <= 0 Then Exit Sub
        Dim bitmap_area1 As Bitmap = New Bitmap(Pic2.Width, Pic2.Height)
        Dim gr_area1 As Graphics = Graphics.FromImage(bitmap_area1)
        gr_area1.Clear(Color.White)
        gr_area1.InterpolationMode =
            Drawing2D.InterpolationMode.HighQualityBicubic
        gr_area1.PixelOffsetMode =
            Drawing2D.PixelOffsetMode.HighQuality
        gr_area1.CompositingQuality =
            Drawing2D.CompositingQuality.GammaCorrected
        gr_area1.CompositingMode = Drawing2D.CompositingMode.SourceOver
        gr_area1.SmoothingMode =
            Drawing2D.SmoothingMode.AntiAlias
        ' FontSize is a shared global, reset to 9 before each cDrawWeld is built.
        GlobalWritePrint.FontSize = 9
        Dim cDrawWeld2 As New cDrawWeld(bitmap_area1, GlobalWritePrint.FontSize, gr_area1)
        cDrawWeld2.DrawWeldFatigue(GlobalWeld.weldDF)
        ' The Graphics is released once drawing ends, and the bitmap stays in use as Pic2's image.
        gr_area1.Dispose()
        ReleaseImage(Pic2)
        Pic2.Image = bitmap_area1

        Pic1.Dock = DockStyle.Fill
        If Pic1.Width <= 0 OrElse Pic1.Height <= 0 Then Exit Sub
        Dim bitmap_area As Bitmap = New Bitmap(Pic1.Width, Pic1.Height)

        Dim gr_area As Graphics = Graphics.FromImage(bitmap_area)
        gr_area.Clear(Color.White)
        gr_area.InterpolationMode =
            Drawing2D.InterpolationMode.HighQualityBicubic
        gr_area.PixelOffsetMode =
            Drawing2D.PixelOffsetMode.HighQuality
        gr_area.CompositingQuality =
            Drawing2D.CompositingQuality.GammaCorrected
        gr_area.CompositingMode = Drawing2D.CompositingMode.SourceOver
        gr_area.SmoothingMode =
            Drawing2D.SmoothingMode.AntiAlias
        GlobalWritePrint.FontSize = 9


        Dim cDrawWeld3 As New cDrawWeld(bitmap_area, GlobalWritePrint.FontSize, gr_area)
        ' The detail sketch reads the same weldDF as the fatigue chart, so both panels show one
        ' weld.
        cDrawWeld3.DrawWeldDetail(GlobalWeld.weldDF, 0.0!)

        gr_area.Dispose()
        ReleaseImage(Pic1)
        Pic1.Image = bitmap_area


    End Sub


    ''' <summary>
    ''' Any repaint of the form rebuilds both images, not only a resize.
    ''' </summary>
    Private Sub frmWeldDetailFatiguePic_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        if Initializing Then exit Sub
        DrawPic
    End Sub

    Private Sub Pic1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic1.SizeChanged
        if Initializing Then exit Sub
        DrawPic
    End Sub


    ''' <summary>
    ''' False by default, and True only from the start of the constructor until after its DrawPic
    ''' call.
    ''' </summary>
    Private Initializing As Boolean

    Private Sub Pic2_StyleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic2.StyleChanged

    End Sub

    Private Sub Pic2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Pic2.Paint

    End Sub

    ''' <summary>
    ''' A splitter move resizes both pictures, so DrawPic can run once for each, and a single call
    ''' always redraws both.
    ''' </summary>
    Private Sub Pic2_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic2.SizeChanged
        if Initializing Then exit Sub
        DrawPic
    End Sub

End Class
