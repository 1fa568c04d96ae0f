Imports System.Drawing.Drawing2D
Imports Helpers
Imports Globals

''' <summary>
''' Draws two weld details side by side in a split container, with Pic1 in the left panel and Pic2
''' in the right, each rendered into its own bitmap sized to its panel. DrawWeld draws
''' GlobalWeld.weldD1 with the A gap on the left and weldD2 with the B gap on the right, both
''' through cDrawWeld. If weldD2 is flagged respInactive, the right side is left plain white. The
''' form's Paint event and either picture's SizeChanged call DrawWeld, and all of these are ignored
''' while Initializing is True. Moving the splitter records the left panel's width in
''' GlobalMain.LeftPanel.
''' </summary>
Public Class frmWeldDetailPic
    Private Initializing As Boolean = True
    Public Sub New()

        ' This call is required by the designer.
        Initializing = True
        InitializeComponent()
        ' The first drawing uses the designer panel sizes, 319 x 399 on the left and 322 x 399 on
        ' the right, because the splitter has not yet been centred.
        DrawWeld()
        ' Add any initialization after the InitializeComponent() call.
        Initializing = False
        ' This runs after Initializing is cleared, so the panel resize it causes redraws both
        ' pictures at their new sizes. For example, a 653-pixel-wide form gives CInt(326.5) = 326,
        ' since CInt rounds halves to even.
        SplitContainer1.SplitterDistance = CInt(0.5 * Me.Width)
    End Sub
    Public Sub DrawWeld()
        Pic1.Dock = DockStyle.Fill
        If Pic1.Width <= 0 OrElse Pic1.Height <= 0 Then Exit Sub
        Dim bmp As New Bitmap(Pic1.Width, Pic1.Height)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.Clear(Color.White)
        gr.InterpolationMode = InterpolationMode.HighQualityBicubic
        gr.PixelOffsetMode = PixelOffsetMode.HighQuality
        gr.CompositingQuality = CompositingQuality.GammaCorrected
        gr.CompositingMode = CompositingMode.SourceOver
        gr.SmoothingMode = SmoothingMode.AntiAlias
        '
        GlobalWritePrint.FontSize = 9

        ' The left detail is drawn at font size 9, while the right uses 10, which is the value the
        ' shared global keeps afterward.
        Dim cDraw As New cDrawWeld(bmp, GlobalWritePrint.FontSize, gr)

        ' weldD1 is always drawn, because the left side has no respInactive check.
        Call cDraw.DrawWeldDetail(GlobalWeld.weldD1, GlobalSetupSteelWeld.SetupWeld.weldA_Gap)
        '
        gr.Dispose()

        ReleaseImage(Pic1)
        Pic1.Image = bmp
        '
        'SecondPage
        Pic2.Dock = DockStyle.Fill

        ' The second bitmap is sized on its own, because the two panels can differ in width after
        ' the splitter moves.
        If Pic2.Width <= 0 OrElse Pic2.Height <= 0 Then Exit Sub
        Dim bmp2 As New Bitmap(Pic2.Width, Pic2.Height)
        Dim gr2 As Graphics = Graphics.FromImage(bmp2)

        gr2.Clear(Color.White)
        gr2.InterpolationMode = InterpolationMode.HighQualityBicubic
        gr2.PixelOffsetMode = PixelOffsetMode.HighQuality
        gr2.CompositingQuality = CompositingQuality.GammaCorrected
        gr2.CompositingMode = CompositingMode.SourceOver
        gr2.SmoothingMode = SmoothingMode.AntiAlias
        '
        GlobalWritePrint.FontSize = 10
        '
        If Not GlobalWeld.weldD2.respInactive Then
            ' When weldD2 is inactive, bmp2 is never drawn on but is still assigned to Pic2, so
            ' the right panel shows blank white.
            Dim cDraw2 As New cDrawWeld(bmp2, GlobalWritePrint.FontSize, gr2)
            Call cDraw2.DrawWeldDetail(GlobalWeld.weldD2, GlobalSetupSteelWeld.SetupWeld.weldB_Gap)
        End If
        '
        gr2.Dispose()
        '
        ReleaseImage(Pic2)
        Pic2.Image = bmp2

    End Sub

    Private Sub pic2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Pic1_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Resizing either picture rebuilds both bitmaps, since DrawWeld always redraws the pair.
    ''' </summary>
    Private Sub Pic1_SizeChanged(sender As Object, e As EventArgs) Handles Pic1.SizeChanged
        If Initializing Then Exit Sub
        '
        Call DrawWeld()
    End Sub

    Private Sub Pic1_Paint(sender As Object, e As PaintEventArgs) Handles Pic1.Paint

    End Sub

    Private Sub Pic1_Click_1(sender As Object, e As EventArgs) Handles Pic1.Click

    End Sub

    Private Sub Pic1_GotFocus(sender As Object, e As EventArgs) Handles Pic1.GotFocus

    End Sub

    Private Sub frmWeldPic_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        If Initializing Then Exit Sub
        ' Every repaint of the form creates two new bitmaps and reassigns them.
        Call DrawWeld()
    End Sub

    Private Sub SplitContainer1_Panel2_Paint(sender As Object, e As PaintEventArgs) Handles SplitContainer1.Panel2.Paint

    End Sub

    Private Sub SplitContainer1_Panel1_Paint(sender As Object, e As PaintEventArgs) Handles SplitContainer1.Panel1.Paint

    End Sub

    Private Sub Pic2_Click_1(sender As Object, e As EventArgs) Handles Pic2.Click

    End Sub

    Private Sub Pic2_Paint(sender As Object, e As PaintEventArgs) Handles Pic2.Paint

    End Sub

    Private Sub Pic2_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Pic2.PreviewKeyDown

    End Sub

    Private Sub Pic2_SizeChanged(sender As Object, e As EventArgs) Handles Pic2.SizeChanged
        If Initializing Then Exit Sub
        '
        Call DrawWeld()
    End Sub

    Private Sub Pic1_PaddingChanged(sender As Object, e As EventArgs) Handles Pic1.PaddingChanged

    End Sub

    Private Sub SplitContainer1_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        ' The left panel's width is stored in a shared global that this form never reads back.
        GlobalMain.LeftPanel = SplitContainer1.Panel1.Width
    End Sub
End Class
