' The profile form imports these three; none of their members is called.
Public Class AutoSizeFormClass
End Class

Public Module mLittfunctions
End Module

Public Module mTextbox
End Module
