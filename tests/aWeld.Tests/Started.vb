''' <summary>
''' Program.Start adds the data tables to the global dictionaries, which take each key once, so a
''' test run starts the program once; each test then sets the records it reads.
''' </summary>
Public Module Started

    Private Done As Boolean

    Public Sub StartOnce()
        If Done Then Return
        Program.Start()
        Done = True
    End Sub

End Module
