''' <summary>
''' Saves and loads the program's global state with BinaryFormatter. A weld project file holds Main,
''' the setup, the steel material, the weld records, the joint and the section data as consecutive
''' objects in one stream, so the reads in OpenFileWeld must follow the writes in SaveFileWeld
''' object for object and type for type. Savefile and Openfile simply forward to the weld format. A
''' smaller format stores only the section list ProfListSteel, and both its save and its open update
''' the shared recent-files list. No method here catches exceptions, so I/O and deserialization
''' errors reach the caller.
''' </summary>
Public Module GlobalFile


    Public Sub Savefile(ByVal Filename As String)


        SaveFileWeld(Filename)

    End Sub
    Public Sub Openfile(ByVal Filename As String)

        OpenFileWeld(Filename)

    End Sub

    Public Sub SaveFileStipla(ByVal Filename As String)

        Dim bformatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter

        Using fstream As New System.IO.FileStream(Filename, System.IO.FileMode.OpenOrCreate)

            ' Writes eight objects with weldD1 and weldD2 before weldC1 and weldC2, and without
            ' weldDF, weldJ1, weldJ2 or the section data, so this layout differs from the one
            ' SaveFileWeld writes.
            bformatter.Serialize(fstream, Main)
            bformatter.Serialize(fstream, SetupWeld)
            bformatter.Serialize(fstream, MatSteel)

            bformatter.Serialize(fstream, weldD1)
            bformatter.Serialize(fstream, weldD2)
            bformatter.Serialize(fstream, weldC1)
            bformatter.Serialize(fstream, weldC2)
            bformatter.Serialize(fstream, weldJoint)


        End Using

    End Sub
    Public Sub SaveFileWeld(ByVal Filename As String)

        Dim bformatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter

        Using fstream As New System.IO.FileStream(Filename, System.IO.FileMode.OpenOrCreate)
            ' Set before Main is serialized, so the stored Main already carries the path it was
            ' saved under.
            Main.FileName = Filename

            bformatter.Serialize(fstream, Main)
            bformatter.Serialize(fstream, SetupWeld)
            bformatter.Serialize(fstream, MatSteel)

            bformatter.Serialize(fstream, weldC1)
            bformatter.Serialize(fstream, weldC2)
            bformatter.Serialize(fstream, weldD1)
            bformatter.Serialize(fstream, weldD2)
            bformatter.Serialize(fstream, weldDF)
            bformatter.Serialize(fstream, weldJoint)
            bformatter.Serialize(fstream, weldJ1)
            bformatter.Serialize(fstream, weldJ2)
            bformatter.Serialize(fstream, ProfWeld)
            bformatter.Serialize(fstream, ProfListSteel)

        End Using

    End Sub
    Public Sub OpenFileWeld(ByVal Filename As String)


        Dim bformatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter

        Using fstream As New System.IO.FileStream(Filename, System.IO.FileMode.Open)

            ' The data folder and the trial switch are this run's own, not the saving machine's.
            Dim running As sMain = Main
            ' Each Deserialize call consumes the next object in the stream, so this sequence of
            ' reads mirrors the write order in SaveFileWeld exactly.
            Main = CType(bformatter.Deserialize(fstream), sMain)
            Main.ProgramDatafolder = running.ProgramDatafolder
            Main.Demo = running.Demo
            SetupWeld = CType(bformatter.Deserialize(fstream), sSetupSteel)
            MatSteel = CType(bformatter.Deserialize(fstream), sMat)

            weldC1 = CType(bformatter.Deserialize(fstream), sWeld)
            weldC2 = CType(bformatter.Deserialize(fstream), sWeld)
            weldD1 = CType(bformatter.Deserialize(fstream), sWeld)
            weldD2 = CType(bformatter.Deserialize(fstream), sWeld)
            weldDF = CType(bformatter.Deserialize(fstream), sWeld)
            weldJoint = CType(bformatter.Deserialize(fstream), sWeldJoint)

            weldJ1 = CType(bformatter.Deserialize(fstream), sWeld)
            weldJ2 = CType(bformatter.Deserialize(fstream), sWeld)

            ProfWeld = CType(bformatter.Deserialize(fstream), sProf)
            ProfListSteel = CType(bformatter.Deserialize(fstream), List(Of sProf))

        End Using

        ' Assigned only after every read has succeeded, because an exception leaves the method
        ' before this line.
        Main.FileName = Filename


    End Sub

    ''' <summary>
    ''' A section file is the section list ProfListSteel at a path the user picks; the paths last
    ''' used, newest first, fill the recent-files items of the section dialog.
    ''' </summary>
    Public FileNamePathSection As String
    ''' <summary>
    ''' Has no size limit and holds each path at most once, because AddRecentFileSection removes a
    ''' path before inserting it again.
    ''' </summary>
    Public RecentFilesSection As New List(Of String)

    Public Sub SaveFileSection(ByVal Filename As String)
        Dim bformatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        ' FileMode.Create replaces any existing file, so the stream holds nothing but the new
        ' list.
        Using fstream As New System.IO.FileStream(Filename, System.IO.FileMode.Create)
            bformatter.Serialize(fstream, ProfListSteel)
        End Using
        ' Reached only after a successful write, so a failed save never enters the recent list.
        AddRecentFileSection(Filename)
    End Sub

    Public Sub OpenFileSection(ByVal Filename As String)
        Dim bformatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Using fstream As New System.IO.FileStream(Filename, System.IO.FileMode.Open)
            ProfListSteel = CType(bformatter.Deserialize(fstream), List(Of sProf))
        End Using
        AddRecentFileSection(Filename)
    End Sub

    Private Sub AddRecentFileSection(ByVal Filename As String)
        FileNamePathSection = Filename
        ' Remove then Insert moves an existing path to the front without duplicating it, e.g. [a,
        ' b, c] after opening b becomes [b, a, c], and a new path d gives [d, a, b, c].
        RecentFilesSection.Remove(Filename)
        RecentFilesSection.Insert(0, Filename)
    End Sub

End Module
