Imports Globals

''' <summary>
''' The section of the weld joint with its seams and stress points.
''' </summary>
Public Class cDrawProfWeld

    Private bmp As Bitmap
    Private fSize As Integer
    Private g As Graphics

    Public Sub New(bitmap As Bitmap, fontSize As Integer, graphics As Graphics)
        bmp = bitmap
        fSize = fontSize
        g = graphics
    End Sub

    Public Sub DrawProfileWeld(prof As GlobalProfile.sProf, weld1 As GlobalWeld.sWeld, weld2 As GlobalWeld.sWeld)
    End Sub

End Class
