''' <summary>
''' Shared weld and steel setup: SetupSteelData holds the partial factors of each country, in the
''' order of the setup dialog's flags, and SetupWeld/SetupSteel the current choices, which are
''' saved to and restored from SetupWeld.dat. StartSetupWeld fills the table and the defaults.
''' </summary>
Public Module GlobalSetupSteelWeld

    <Serializable()>
    Public Structure sSetupSteelData
        Public CountryName As String
        Public gm0 As Single
        Public gm2 As Single
    End Structure

    <Serializable()>
    Public Structure sSetupSteel
        Public CountryName As String
        Public Country As sSetupSteelData
        Public gm0 As Single
        Public gm2 As Single
        Public respbetaweld As Boolean
        Public betaweld As Single
        Public resplongweld As Boolean
        Public weldA_Grooveangle As Single
        Public weldA_Gap As Single
        Public weldA_sFactor As Single
        Public weldA_zFactor As Single
        Public weldA_aFactor As Single
        Public weldB_Grooveangle As Single
        Public weldB_Gap As Single
        Public weldB_sFactor As Single
        Public weldB_zFactor As Single
        Public weldB_aFactor As Single
        Public shearFactor As Single
        Public respFlangebuck As Boolean
        Public respWebbuck As Boolean
    End Structure

    Public SetupWeld As sSetupSteel = New sSetupSteel
    Public SetupSteel As sSetupSteel = New sSetupSteel
    Public SetupSteelData As Dictionary(Of String, sSetupSteelData) = New Dictionary(Of String, sSetupSteelData)

    ''' <summary>
    ''' gamma M0 (EN 1993-1-1) and gamma M2 (EN 1993-1-8) of the recommended values and of the
    ''' national annexes, in the order of the flags: Europe, Norway, Sweden, Denmark, Finland, UK,
    ''' Germany, Norsok, User.
    ''' </summary>
    Public Sub StartSetupWeld()
        Dim names() As String = {"Europe", "Norway", "Sweden", "Denmark", "Finland", "UK", "Germany", "Norsok", "User"}
        Dim gm0() As Single = {1.0, 1.05, 1.0, 1.1, 1.0, 1.0, 1.0, 1.15, 1.0}
        Dim gm2() As Single = {1.25, 1.25, 1.2, 1.35, 1.25, 1.25, 1.25, 1.3, 1.25}
        Dim data As New sSetupSteelData
        SetupSteelData.Clear()
        For i = 0 To names.Length - 1
            data.CountryName = names(i)
            data.gm0 = gm0(i)
            data.gm2 = gm2(i)
            SetupSteelData.Add(names(i), data)
        Next

        With SetupWeld
            .Country = SetupSteelData.Values(0)
            .CountryName = .Country.CountryName
            .gm0 = .Country.gm0
            .gm2 = .Country.gm2
            .respbetaweld = False
            .betaweld = 0.9
            .resplongweld = True
            .weldA_Grooveangle = 45
            .weldA_Gap = 0
            .weldA_sFactor = 0.3
            .weldA_zFactor = 0.3
            .weldA_aFactor = 0.5
            .weldB_Grooveangle = 45
            .weldB_Gap = 0
            .weldB_sFactor = 0.3
            .weldB_zFactor = 0.3
            .weldB_aFactor = 0.5
            .shearFactor = 1.0
        End With
        SetupSteel = SetupWeld

    End Sub

    ''' <summary>
    ''' Bound to "Save as Default" of the setup dialog; FileMode.Create replaces an earlier file.
    ''' </summary>
    Public Sub SaveSetupWeld()

        Dim fsearch As String = GlobalMain.Main.ProgramDatafolder + "SetupWeld.dat"

        Try
            Using writer As New System.IO.FileStream(fsearch, IO.FileMode.Create)
                Dim Formatter As New System.Xml.Serialization.XmlSerializer(GetType(sSetupSteel))
                Formatter.Serialize(writer, SetupWeld)
            End Using

        Catch ex As Exception
            MsgBox(" Problem to save file ")

        End Try

    End Sub

    ''' <summary>
    ''' Reads a saved setup back; without one, SetupWeld keeps the defaults of StartSetupWeld.
    ''' </summary>
    Public Sub ReadSetupWeld()

        Dim fsearch As String = GlobalMain.Main.ProgramDatafolder + "SetupWeld.dat"
        If Not IO.File.Exists(fsearch) Then Return

        Try
            Dim Formatter As New System.Xml.Serialization.XmlSerializer(GetType(sSetupSteel))
            Using reader As New System.IO.FileStream(fsearch, IO.FileMode.Open)
                SetupWeld = CType(Formatter.Deserialize(reader), sSetupSteel)
            End Using
            ' The dialog stores only CountryName, gm0 and gm2; the section code reads Country.gm0.
            With SetupWeld
                .Country.CountryName = .CountryName
                .Country.gm0 = .gm0
                .Country.gm2 = .gm2
            End With
            SetupSteel = SetupWeld

        Catch ex As Exception
            MsgBox(" Problem to read file ")

        End Try

    End Sub

End Module
