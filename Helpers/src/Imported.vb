''' <summary>
''' Imported by the profile form; it has no members.
''' </summary>
Public Class AutoSizeFormClass
End Class

''' <summary>
''' Imported by the profile form; it has no members.
''' </summary>
Public Module mLittfunctions
End Module

''' <summary>
''' Imported by the profile form; it has no members.
''' </summary>
Public Module mTextbox
End Module
