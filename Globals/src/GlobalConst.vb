''' <summary>
''' Imported by the profile form; no constant of its own is read yet.
''' </summary>
Public Module GlobalConst

End Module
