''' <summary>
''' Holds shared spacing values for drawing, which other code must set before use.
''' </summary>
Public Module GlobalDrawing

    Public Gap11 As Single
    Public Gap12 As Single
    Public Gap15 As Single
    Public Gap20 As Single

End Module
