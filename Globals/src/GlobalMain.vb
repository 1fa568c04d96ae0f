''' <summary>
''' Program-wide state: the program record that a project file carries, the decimal separator of
''' the current culture, the shared left-panel width and the folder of the default files.
''' </summary>
Public Module GlobalMain

    <Serializable()>
    Public Structure sMain
        Dim ProgramDatafolder As String
        Dim Demo As Boolean
        Dim ProgName As String
        Dim respProgram As Integer
        Dim FileName As String
    End Structure

    Public Main As sMain
    Public DeciSep As Char
    Public LeftPanel As Integer
    Public DatafolderMain As String

    ''' <summary>
    ''' The profile form reads the program family unqualified; it is the one held in Main.
    ''' </summary>
    Public ReadOnly Property respProgram As Integer
        Get
            Return Main.respProgram
        End Get
    End Property

End Module
