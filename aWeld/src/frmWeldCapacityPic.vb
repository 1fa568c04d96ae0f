Imports System.Drawing
Imports System.Windows.Forms
Imports Globals
Imports Helpers
Public Class frmWeldCapacityPic
    Sub new
        ' This call is required by the designer.
        Initializing = True

        Me.InitializeComponent()
        ' Called directly, not through a handler, so both panels get images at their designer
        ' sizes. The resizes caused by Dock = Fill inside DrawWeld are ignored while Initializing
        ' is True.
        DrawWeld()
        Initializing = False
        ' Runs after the flag is cleared, so the panel resize it causes redraws through the
        ' SizeChanged handlers. The Double is converted to Integer, so a width of 636 gives 318.
        SplitContainer1.SplitterDistance = 0.5 * Me.Width
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Rebuilds both images from the current GlobalWeld data: each picture is docked to fill its
    ''' panel and gets a new white bitmap of that size, drawn by cDrawWeld. A picture with no width
    ''' or height, as in a minimized window, ends the redraw, since the Bitmap constructor rejects a
    ''' zero dimension.
    ''' </summary>
    Sub DrawWeld()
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
        ' FontSize is shared global state, reset to 9 before each cDrawWeld is built.
        GlobalWritePrint.FontSize = 9
        Dim cDrawWeld As New cDrawWeld(bitmap_area, GlobalWritePrint.FontSize, gr_area)
        cDrawWeld.DrawWeldCapacity(GlobalWeld.weldC1)

        gr_area.Dispose()
        ReleaseImage(Pic1)
        Pic1.Image = bitmap_area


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
        GlobalWritePrint.FontSize = 9
        ' An inactive second weld is not drawn, which leaves Pic2 showing a blank white bitmap.
        If Not GlobalWeld.weldC2.respInactive Then
            Dim cDrawWeld1 As New cDrawWeld(bitmap_area1, GlobalWritePrint.FontSize, gr_area1)
            cDrawWeld1.DrawWeldCapacity(GlobalWeld.weldC2)
        End If

        gr_area1.Dispose()
        ReleaseImage(Pic2)
        Pic2.Image = bitmap_area1
    End Sub

    Private Sub SplitContainer1_Panel2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Panel2.Paint

    End Sub

    Private Sub Pic1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic1.Click
        if Initializing Then exit Sub
        DrawWeld

    End Sub

    Private Sub Pic1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic1.SizeChanged
        if Initializing Then exit Sub
        DrawWeld

    End Sub

    ''' <summary>
    ''' Initializing stays True while the controls are built and the first DrawWeld runs, so the
    ''' handlers return early during construction.
    ''' </summary>
    Private Initializing As Boolean

    ''' <summary>
    ''' Moving the splitter resizes both pictures, so one move can run DrawWeld twice, and each call
    ''' redraws both panels.
    ''' </summary>
    Private Sub Pic2_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic2.SizeChanged
        if Initializing Then exit Sub
        DrawWeld
    End Sub

    Private Sub frmWeldCapacityPic_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        if Initializing Then exit Sub
        DrawWeld
    End Sub


    Private Sub SplitContainer1_Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Panel1.Paint

    End Sub

    ''' <summary>
    ''' Records the left panel's width, not SplitterDistance, in the shared GlobalMain.LeftPanel.
    ''' </summary>
    Private Sub SplitContainer1_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        GlobalMain.LeftPanel = SplitContainer1.Panel1.Width
    End Sub
End Class
