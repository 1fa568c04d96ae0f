Imports System.Drawing.Drawing2D
Imports Helpers
Imports Globals

''' <summary>
''' Renders a weld joint profile into an off-screen bitmap and shows it in a picture box that fills
''' the borderless form. DrawPic builds a white bitmap at the box's current size and sets smoothing
''' options on it. It hands the bitmap to cDrawProfWeld along with GlobalProfile.ProfWeld, weldJ1
''' and weldJ2, then swaps the bitmap into the box. The form's Paint event triggers a redraw, and so
''' does the box's SizeChanged once Initializing has been cleared at the end of the constructor.
''' </summary>
Public Class frmWeldJointPic
    Private Initializing As Boolean = True
    Public Sub New()

        ' This call is required by the designer.
        Initializing = True
        InitializeComponent()
        ' The first drawing uses the designer size of 800 x 450, because the form has not been
        ' shown or laid out yet.
        DrawPic()
        ' Add any initialization after the InitializeComponent() call.
        Initializing = False

    End Sub

    Private Sub frmWeldJointPic_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Sub DrawPic()
        '
        pic1.Dock = DockStyle.Fill
        '
        If pic1.Width <= 0 OrElse pic1.Height <= 0 Then Exit Sub
        Dim bmp As New Bitmap(pic1.Width, pic1.Height)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.Clear(Color.White)
        gr.InterpolationMode = InterpolationMode.HighQualityBicubic
        gr.PixelOffsetMode = PixelOffsetMode.HighQuality
        gr.CompositingQuality = CompositingQuality.GammaCorrected
        gr.CompositingMode = CompositingMode.SourceOver
        gr.SmoothingMode = SmoothingMode.AntiAlias
        '
        GlobalWritePrint.FontSize = 10

        ' The font size is written to the shared GlobalWritePrint before this call, so it remains
        ' 10 for any code that reads it afterward.
        Dim cDraw As New cDrawProfWeld(bmp, GlobalWritePrint.FontSize, gr)
        Call cDraw.DrawProfileWeld(GlobalProfile.ProfWeld, GlobalWeld.weldJ1, GlobalWeld.weldJ2)
        '
        gr.Dispose()

        ReleaseImage(pic1)
        pic1.Image = bmp
    End Sub

    Private Sub pic1_Click(sender As Object, e As EventArgs) Handles pic1.Click

    End Sub

    Private Sub pic1_Resize(sender As Object, e As EventArgs) Handles pic1.Resize

    End Sub

    Private Sub pic1_SizeChanged(sender As Object, e As EventArgs) Handles pic1.SizeChanged
        ' This skips the redraws raised while InitializeComponent lays out the box, since the
        ' constructor draws once itself.
        If Initializing Then Exit Sub
        '
        Call DrawPic()
    End Sub

    Private Sub frmWeldJointPic_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Call DrawPic()
    End Sub
End Class
