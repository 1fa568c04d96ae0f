''' <summary>
''' Imported by the fatigue form; no message of its own is read yet.
''' </summary>
Public Module GlobalMessages

End Module
