Imports System.IO

''' <summary>
''' Shared setup state for the beam: SetupData holds one row per country from SetupData.csv, and
''' Setup holds the user's current choices, which are saved to and restored from Setup.dat.
''' ReadSetupData should run before StartSetup, since StartSetup picks its country from SetupData.
''' </summary>
Public Module GlobalSetupBeam

#Region "Variables"

    Public Setup As sSetup = New sSetup
    Public SetupBU As sSetup = New sSetup
    ''' <summary>
    ''' Keyed by CountryName and filled only by ReadSetupData, so it stays empty until that has run.
    ''' </summary>
    Public SetupData As Dictionary(Of String, sSetupData) = New Dictionary(Of String, sSetupData)
    Public LoadList As ArrayList = New ArrayList
    Public LoadCombList As ArrayList = New ArrayList
    ''' <summary>
    ''' Declared without New, but as a structure it already exists with every field zero or Nothing.
    ''' StartSetup sets only its moving-load factors, so its lists and other fields keep those
    ''' defaults.
    ''' </summary>
    Public LoadCombMoveSetup As sSetup
    Public LoadCombMoveSetupBu As sSetup
    Public PsiValues() As String = {"0.1", "0.2", "0.3", "0.4", "0.5", "0.6", "0.7", "0.8", "0.9", "1.0"}

    Public SLSValues() As String = {"6.14", "6.15", "6.16"}

    Public EqMoveULS As String
    Public EqMoveSLS As String
    Public EqMoveFLS As String

    Public Eq610 As String
    Public Eq610a As String
    Public Eq610b As String
    Public Eq614 As String

    Public Eq615 As String
    Public EqULSa As String
    Public EqULSb As String
    Public EqSLS As String
    <Serializable()>
    Public Structure sLoadList
        Public name As String
        Public Equation1 As String
        Public Equation2 As String
        Public LfG As Single
        Public LfQ1 As Single
        Public LfQ2 As Single
    End Structure

    Public Sub StartSetup()

        With Setup
            ' Takes the second value the dictionary enumerates, not the first. With fewer than two
            ' entries, ElementAtOrDefault returns an empty sSetupData with no name and zero
            ' factors.
            .Country = SetupData.Values.ElementAtOrDefault(1)

            .GammaG = 1.35
            .GammaQ = 1.5
            .Xi = 0.85

            .respCC = 0
            .CC1 = 0.9
            .CC2 = 1
            .CC3 = 1.1

            .respENSLS = 1

            .respQ1Psi0 = 3
            .respQ1Psi1 = 3
            .respQ1Psi2 = 3

            .respQ2Psi0 = 3
            .respQ2Psi2 = 3

            .respCC = 3

            .LfULSaG = 1.3
            .LfULSaQ1 = 1
            .LfULSaQ2 = 1

            .LfULSbG = 0.7
            .LfULSbQ1 = 1
            .LfULSbQ2 = 1.3

            .LfSLSG = 1
            .LfSLSQ1 = 1
            .LfSLSQ2 = 1

            .deflimit = 300

            ' StartSetup overwrites these fields, so calling it after ReadSetup discards the
            ' loaded values, including the combinations, which are replaced here by fresh empty
            ' lists.
            .LoadCombENuls = New List(Of sLoadList)
            .LoadCombENsls = New List(Of sLoadList)
            .LoadCombLRFDuls = New List(Of sLoadList)
            .LoadCombLRFDsls = New List(Of sLoadList)

        End With

        ' LoadCombMoveSetup is a module field of structure type, so With changes it in place.
        ' Every ULS, SLS and FLS factor is set to 1 except the P factors, which get 1.2.
        With LoadCombMoveSetup

            .LfULSDL = 1
            .LfULSP = 1.2
            .LfULSQ1 = 1
            .LfULSQ2 = 1
            .LfSLSDL = 1
            .LfSLSP = 1.2
            .LfSLSQ1 = 1
            .LfSLSQ2 = 1
            .LfFLSDL = 1
            .LfFLSP = 1.2
            .LfFLSQ1 = 1
            .LfFLSQ2 = 1

        End With

    End Sub

    <Serializable()>
    Public Structure sSetup

        Public Country As sSetupData
        Public CountryName As String
        Public CountryCode As Integer
        Public GammaG As Single
        Public GammaQ As Single
        Public Xi As Single
        Public respCC As Integer
        Public CC1 As Single
        Public CC2 As Single
        Public CC3 As Single

        Public GammaGinf As Single
        Public respQ1Psi0 As Integer
        Public respQ1Psi1 As Integer
        Public respQ1Psi2 As Integer
        Public respQ2Psi0 As Integer
        Public respQ2Psi2 As Integer
        Public Q1Psi0 As Single
        Public Q1Psi1 As Single
        Public Q1Psi2 As Single
        Public Q2Psi0 As Single
        Public Q2Psi2 As Single
        Public respENSLS As Integer
        Public respENcountry As Integer
        Public deflimit As Single
        Public LoadCombENuls As List(Of sLoadList)
        Public LoadCombENsls As List(Of sLoadList)
        Public LoadCombLRFDuls As List(Of sLoadList)
        Public LoadCombLRFDsls As List(Of sLoadList)

        Public Eq610a As String
        Public Eq610b As String
        Public Eq614a As String

        Public LfG As Single
        Public LfQ1 As Single
        Public LfQ2 As Single

        Public LfULSaG As Single
        Public LfULSaQ1 As Single
        Public LfULSaQ2 As Single

        Public LfULSbG As Single
        Public LfULSbQ1 As Single
        Public LfULSbQ2 As Single

        Public LfSLSG As Single
        Public LfSLSQ1 As Single
        Public LfSLSQ2 As Single

        Public LfSLSDL As Single
        Public LfSLSP As Single
        Public LfULSDL As Single
        Public LfULSP As Single
        Public LfULSQ1 As Single
        Public LfULSQ2 As Single
        Public LfFLSDL As Single
        Public LfFLSP As Single
        Public LfFLSQ1 As Single
        Public LfFLSQ2 As Single

    End Structure

    <Serializable()>
    Public Structure sSetupData

        Public CountryName As String
        Public CountryCode As Integer
        Public GammaG As Single
        Public GammaQ As Single
        Public Xi As Single
        Public respCC As Integer
        Public CC1 As Single
        Public CC2 As Single
        Public CC3 As Single

    End Structure

    Public Sub SaveSetup()

        Dim fsearch As String = GlobalMain.Main.ProgramDatafolder + "Setup.dat"

        Try
            ' FileMode.Create replaces an existing Setup.dat. XmlSerializer writes the public
            ' fields of Setup, including the nested Country and the four load-combination lists,
            ' and any error only shows a message box.
            Using writer As New System.IO.FileStream(fsearch, IO.FileMode.Create)
                Dim Formatter As New System.Xml.Serialization.XmlSerializer(GetType(sSetup))
                Formatter.Serialize(writer, Setup)
            End Using

        Catch ex As Exception
            MsgBox(" Problem to save file ")

        End Try

    End Sub

    Public Sub ReadSetupData()
        Dim FSearch As String = GlobalMain.Main.ProgramDatafolder + "SetupData.csv"
        Dim MyList As List(Of String)
        Try
            ' If the file cannot be read, the message is shown and MyList stays Nothing, which the
            ' check below turns into an early return with SetupData unchanged.
            MyList = File.ReadAllLines(FSearch).ToList

        Catch ex As Exception
            MsgBox(" SetupDatafile not found ")

        End Try

        If MyList Is Nothing Then Return

        ' The first four lines are dropped, so data rows start at the fifth line of the file.
        MyList.RemoveRange(0, 4)
        Dim MyStr As String()
        Dim SetupDatatemp As New sSetupData
        Try
            For i = 0 To MyList.Count - 1
                ' Each row is split on semicolons. For example, X;1;1.35;1.5;0.85;0;0.9;1;1.1
                ' gives name X, code 1, GammaG 1.35, GammaQ 1.5, Xi 0.85, respCC 0, and CC1 to CC3
                ' of 0.9, 1 and 1.1.
                MyStr = MyList(i).Split(CChar(";"))

                SetupDatatemp.CountryName = MyStr(0)
                SetupDatatemp.CountryCode = CInt(MyStr(1))
                SetupDatatemp.GammaG = CSng(convertDecimal(MyStr(2)))
                SetupDatatemp.GammaQ = CSng(convertDecimal(MyStr(3)))
                SetupDatatemp.Xi = CSng(convertDecimal(MyStr(4)))
                SetupDatatemp.respCC = CInt(convertDecimal(MyStr(5)))
                SetupDatatemp.CC1 = CSng(convertDecimal(MyStr(6)))
                SetupDatatemp.CC2 = CSng(convertDecimal(MyStr(7)))
                SetupDatatemp.CC3 = CSng(convertDecimal(MyStr(8)))
                ' Add stores a copy of the structure, so reusing SetupDatatemp for the next row
                ' does not change rows already added. A duplicate country name, a short row or an
                ' unparsable number throws, and the single outer Try ends the loop there, keeping
                ' only the rows read before it.
                SetupData.Add(SetupDatatemp.CountryName, SetupDatatemp)
            Next

        Catch ex As Exception
            MsgBox(" Error in SetupData file ")

        End Try

    End Sub

    Public Sub ReadSetup()

        Dim fsearch As String = GlobalMain.Main.ProgramDatafolder + "Setup.dat"

        Try
            Dim Formatter As New System.Xml.Serialization.XmlSerializer(GetType(sSetup))
            Using reader As New System.IO.FileStream(fsearch, IO.FileMode.Open)
                Dim temp As Object = Formatter.Deserialize(reader)
                ' Deserialize replaces the whole Setup, country and lists included. If the file is
                ' missing or unreadable, the Catch shows a message and Setup keeps whatever it held
                ' before, such as StartSetup's defaults.
                Setup = If(temp Is Nothing, New sSetup, CType(temp, sSetup))
            End Using

        Catch ex As Exception
            MsgBox(" Problem to read file ")

        End Try

    End Sub

#End Region

End Module
