Imports Globals

''' <summary>
''' The strengths of the chosen steel grade.
''' </summary>
Public Class DrawMaterial

    Private bmp As Bitmap
    Private fSize As Integer
    Private g As Graphics

    Public Sub New(bitmap As Bitmap, fontSize As Integer, graphics As Graphics)
        bmp = bitmap
        fSize = fontSize
        g = graphics
    End Sub

    Public Sub DrawMaterialSteel()
    End Sub

End Class
