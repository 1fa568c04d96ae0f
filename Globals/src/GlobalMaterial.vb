' Holds the material tables and the current material selections as module-level globals.
' ReadMaterialSteelData parses the steel CSV in the program data folder into MatSteelData.
' StartMaterialSteel depends on that dictionary already being filled, because it picks a default
' entry from it by position and then seeds Ek, dens and two user grades. SaveMaterialSteel and
' ReadMaterialSteel store and restore MatSteel alone as a binary file beside the CSV. Reading and
' writing failures are caught and reported in a message box rather than thrown.
Imports System.Windows.Forms

Public Module GlobalMaterial

    ''' <summary>
    ''' Serializable is required so that BinaryFormatter can write these structures inside the
    ''' project and material files.
    ''' </summary>
    <Serializable()>
    Public Structure sfyk
        ''' <summary>
        ''' One entry of a grade's thickness table, parsed from a CSV field written as t/fyk/fuk.
        ''' </summary>
        Dim t As Single
        Dim fyk As Single
        Dim fuk As Single
    End Structure

    <Serializable()>
    Public Structure sMatDat
        Dim Name As String
        Dim Desc As String
        ''' <summary>
        ''' Filled by ReadMaterialSteelData with one sfyk per field until the 0/0/0 terminator.
        ''' </summary>
        Dim fyklist As List(Of sfyk)

        Dim dens As Single
        Dim fyk As Single
        Dim fuk As Single
        Dim [Type] As String  'Steel, Timber, Concete

        Dim fmk As Single  'Timber
        Dim fc0k As Single  'Timber
        Dim fc90k As Single  'Timber
        Dim fvk As Single  'Timber
        Dim E0 As Single  'Timber
        Dim E05 As Single  'Timber
        Dim s_fac As Single 'Safety factor

    End Structure


    <Serializable()>
    Public Structure sMat

        Dim MatData As sMatDat
        Dim Ek As Double


        Dim dens As Single

        Dim fyk As Single                           'Nicht nötig
        Dim fuk As Single                           'Nicht nötig



        Dim User1Name As String
        Dim User1Desc As String
        Dim User1fyk As Single
        Dim User1fuk As Single

        Dim User2Name As String
        Dim User2Desc As String
        Dim User2fyk As Single
        Dim User2fuk As Single

        Dim User1fmk As Single
        Dim User1fc0k As Single
        Dim User1fc90k As Single
        Dim User1fvk As Single
        Dim User1E0 As Single
        Dim User1E05 As Single
        Dim User1s_fac As Single
        Dim User1dens As Single

    End Structure

    ''' <summary>
    ''' Keyed by the rebuilt sMatDat.Name, either User1, User2 or "name / desc"; this module fills
    ''' only MatSteelData.
    ''' </summary>
    Public MatSteelData As New Dictionary(Of String, sMatDat)
    Public MatTimberData As New Dictionary(Of String, sMatDat)
    Public MatConcreteData As New Dictionary(Of String, sMatDat)

    Public MatSteel As sMat = New sMat()
    Public MatSteelBu As sMat = New sMat()

    Public MatSteelWeldJoint As sMat = New sMat()
    Public MatSteelWeldJointBu As sMat = New sMat()
    Public MatSteelWeldCapacity As sMat = New sMat()
    Public MatSteelWeldCapacityBu As sMat = New sMat()


    Public MatTimber As sMat = New sMat()
    Public MatTimberBu As sMat = New sMat()

    Public MatConcrete As sMat = New sMat
    Public MatConcreteBu As sMat = New sMat

    Public Sub ReadMaterialSteelData()
        Dim i, ii As Integer
        Dim Liste As New List(Of String)
        Dim Data() As String
        Dim Data2() As String

        Dim s_file As String = Main.ProgramDatafolder + "MaterialSteelData.csv"

        Try
            Liste = IO.File.ReadAllLines(s_file).ToList

        Catch ex As Exception
            MessageBox.Show(" Error in " + s_file + " ", "Weld",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        End Try
        ' Drops three header lines; Math.Min keeps this from throwing when the file held fewer
        ' lines, or none because the read failed above.
        Liste.RemoveRange(0, Math.Min(3, Liste.Count))   'Header entfernen


        i = 0

        Try

            Do While i < Liste.Count

                Dim mat As sMatDat
                Dim fyk As sfyk
                mat.fyklist = New List(Of sfyk)

                Dim Trenner As String = ";"
                Data = Liste(i).Split(CChar(Trenner))

                mat = New sMatDat
                mat.fyklist = New List(Of sfyk)

                mat.Name = Data(0)
                mat.Desc = Data(1)
                ' Any name containing User1 or User2 is reduced to exactly that key, so a second
                ' such line is a duplicate key for the Add below.
                If mat.Name.Contains("User1") Then
                    mat.Name = "User1"
                ElseIf mat.Name.Contains("User2") Then
                    mat.Name = "User2"
                Else
                    mat.Name = mat.Name + " / " + mat.Desc
                End If

                ii = 0
                ' Reads triples from field 2 onward until the 0/0/0 sentinel, e.g.
                ' "X;D;40/235/360;0/0/0" yields name "X / D" with one entry t=40, fyk=235,
                ' fuk=360. A line without the sentinel runs past the end of Data and throws.
                Do While Not Data(2 + ii) = "0/0/0"
                    Data2 = Nothing
                    Data2 = Data(2 + ii).Split(CChar("/"))
                    fyk = New sfyk
                    fyk.t = CSng(Data2(0))
                    fyk.fyk = CSng(Data2(1))
                    fyk.fuk = CSng(Data2(2))
                    mat.fyklist.Add(fyk)
                    ii += 1
                Loop

                ' Dictionary.Add throws on a repeated name; the catch below then ends the whole
                ' load, and only the lines before it stay in MatSteelData.
                MatSteelData.Add(mat.Name, mat)
                i += 1
            Loop
        Catch ex As Exception
            MessageBox.Show(" Error in " + s_file + " ", "Weld",
                           MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        End Try



    End Sub
    Public Sub StartMaterialSteel()

        If Main.Demo = True Then
            ' Picks the entry by position among the dictionary values, so ReadMaterialSteelData
            ' must have run and supplied enough lines for the index used.
            MatSteel.MatData = MatSteelData.Values(0)
        Else
            MatSteel.MatData = MatSteelData.Values(2)
        End If
        MatSteel.Ek = 210000.0
        MatSteel.dens = 7850.0
        MatSteel.User1Name = "User1"
        MatSteel.User1Desc = "Mat1"
        MatSteel.User1fyk = 355
        MatSteel.User1fuk = 440
        MatSteel.User2Name = "User2"
        MatSteel.User2Desc = "Mat2"
        MatSteel.User2fyk = 420
        MatSteel.User2fuk = 500


        ' Assigning a structure copies its fields, so later edits to MatSteel's own fields do not
        ' reach MatSteelWeldJoint, although both still share the same fyklist object inside
        ' MatData.
        MatSteelWeldJoint = MatSteel

    End Sub

    Public Sub SaveMaterialSteel()

        Dim Filename As String = Main.ProgramDatafolder & "MaterialSteel.dat"

        Try
            Using fstream As New System.IO.FileStream(Filename, System.IO.FileMode.OpenOrCreate)
                Dim bformatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter

                ' Stores only MatSteel; the grade table in MatSteelData is always rebuilt from the
                ' CSV instead.
                bformatter.Serialize(fstream, MatSteel)

            End Using

        Catch ex As Exception
            MessageBox.Show(" Error in " + Filename + " ", "Weld",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        End Try

    End Sub

    Public Sub ReadMaterialSteel()

        Dim Filename As String

        Try
            Filename = Main.ProgramDatafolder & "MaterialSteel.dat"

            Using fstream As New System.IO.FileStream(Filename, System.IO.FileMode.Open)
                Dim bformatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
                ' MatSteel is replaced only once deserialization succeeds, so on any failure it
                ' keeps its previous value.
                MatSteel = CType(bformatter.Deserialize(fstream), sMat)
            End Using
        Catch ex As Exception
            MessageBox.Show(" Error in " + Filename + " ", "Weld",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        End Try

    End Sub

End Module
