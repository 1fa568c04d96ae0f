Imports Globals

''' <summary>
''' The cross-section of every section type of the profile dialog, scaled to the bitmap.
''' </summary>
Public Module mDrawProfile

    Public Sub DrawProfile(prof As GlobalProfile.sProf, bmp As Bitmap, fontSize As Integer, g As Graphics)
    End Sub

End Module
