Imports Globals

''' <summary>
''' Sketches of one weld record on a bitmap: the weld detail, the weld capacity steps, the fatigue
''' curves, and the groove and gap of the setup dialog.
''' </summary>
Public Class cDrawWeld

    Private bmp As Bitmap
    Private fSize As Integer
    Private g As Graphics

    Public Sub New(bitmap As Bitmap, fontSize As Integer, graphics As Graphics)
        bmp = bitmap
        fSize = fontSize
        g = graphics
    End Sub

    Public Sub DrawWeldDetail(weld As GlobalWeld.sWeld, gap As Single)
    End Sub

    Public Sub DrawWeldCapacity(weld As GlobalWeld.sWeld)
    End Sub

    Public Sub DrawWeldFatigue(weld As GlobalWeld.sWeld)
    End Sub

    Public Sub DrawWeldGroove()
    End Sub

    Public Sub DrawWeldGap()
    End Sub

End Class
