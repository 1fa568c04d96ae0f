Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO

''' <summary>
''' Module-wide state for steel sections: the catalogue dictionaries filled by the Read routines,
''' the user's section lists, and default sections per group. Because sProf is a Structure, every
''' assignment or dictionary Add stores a copy of the scalar fields, but the List fields in that
''' copy still point at the same list objects as the original.
''' </summary>
Public Module GlobalProfile

    ''' <summary>
    ''' Section class of a part under load; the class fields hold 1 to 4.
    ''' </summary>
    Public Enum ENumScN
        Class_1 = 1
        Class_2 = 2
        Class_3 = 3
        Class_4 = 4
    End Enum

    ''' <summary>
    ''' Not filled by any routine in this module.
    ''' </summary>
    Public ProfData As New Dictionary(Of String, sProf)

    ''' <summary>
    ''' Catalogue dictionaries keyed by section name. ReadProfHI fills 101 to 104 according to the
    ''' Id column, and ReadProfINP puts every row into 105. A duplicate name makes Add throw, which
    ''' ends the reading of that file.
    ''' </summary>
    Public ProfData101 As New Dictionary(Of String, sProf)
    Public ProfData102 As New Dictionary(Of String, sProf)
    Public ProfData103 As New Dictionary(Of String, sProf)
    Public ProfData104 As New Dictionary(Of String, sProf)
    Public ProfData105 As New Dictionary(Of String, sProf)

    ''' <summary>
    ''' Filled by ReadProfU from rows whose Id is 131 or 132.
    ''' </summary>
    Public ProfData131 As New Dictionary(Of String, sProf)  'U
    Public ProfData132 As New Dictionary(Of String, sProf)  'U edge

    ''' <summary>
    ''' Filled by ReadProfRHS from Id 141 to 144; rows with any other Id are parsed but dropped.
    ''' </summary>
    Public ProfData141 As New Dictionary(Of String, sProf)  'SHS
    Public ProfData142 As New Dictionary(Of String, sProf)  'SHS edge
    Public ProfData143 As New Dictionary(Of String, sProf)  'CHS
    Public ProfData144 As New Dictionary(Of String, sProf)  'CHS edge

    ''' <summary>
    ''' ReadProfTubeH fills 151 and ReadProfTubeC fills 152.
    ''' </summary>
    Public ProfData151 As New Dictionary(Of String, sProf)  'TubeRound
    Public ProfData152 As New Dictionary(Of String, sProf)  'TubeRound edge

    ''' <summary>
    ''' ReadProfL fills 161 and 162, ReadProfLship_ISO fills 163, ReadProfLship_JIS fills 164 and
    ''' ReadProfBF fills 165.
    ''' </summary>
    Public ProfData161 As New Dictionary(Of String, sProf)  '>=60  A
    Public ProfData162 As New Dictionary(Of String, sProf)  '>=60  B
    Public ProfData163 As New Dictionary(Of String, sProf)  'Lship ISO 
    Public ProfData164 As New Dictionary(Of String, sProf)  'Lship JIS
    Public ProfData165 As New Dictionary(Of String, sProf)  'bf manual

    Public ProfList As New List(Of sProf)
    Public ProfListbu As New List(Of sProf)

    ''' <summary>
    ''' User's steel section list: seeded by StartProfListSteel, replaced wholesale by
    ''' ReadProfListSteel or OpenProfListSteel, and written back by SaveProfListSteel.
    ''' </summary>
    Public ProfListSteel As New List(Of sProf)
    Public ProfListSteelbu As New List(Of sProf)

    Public ProfListTimber As New List(Of sProf)
    Public ProfListTimberbu As New List(Of sProf)

    ''' <summary>
    ''' Working sections; StartProfiles gives Prof, ProfBu and ProfWeld empty lists so later code
    ''' can Add to them.
    ''' </summary>
    Public Prof As New sProf
    Public ProfBu As New sProf
    Public ProfOpen As New sProf
    Public ProfWeld As New sProf


    ''' <summary>
    ''' Default section of each group, set at the end of a reader: Prof110 by ReadProfHI, Prof130 by
    ''' ReadProfU, Prof140 by ReadProfRHS, Prof150 by ReadProfTubeH and Prof160 by ReadProfL.
    ''' </summary>
    Public Prof100 As New sProf
    Public Prof110 As New sProf
    Public Prof130 As New sProf
    Public Prof140 As New sProf
    Public Prof150 As New sProf
    Public Prof160 As New sProf

    Public ProfThicknessData() As Single = New Single() {1, 1.25, 1.5, 2, 2.5, 3}

    Public sProfRecord As New List(Of sProfRecord)

    Public Prof180Data As New Dictionary(Of String, sProf)
    Public Prof180Names As New List(Of String)

    Public Prof181Data As New Dictionary(Of String, sProf)
    Public Prof181Names As New List(Of String)

    ''' <summary>
    ''' Declared without New, but as Structure variables they still hold a default value; every List
    ''' field in them is Nothing until assigned.
    ''' </summary>
    Public Prof190 As sProf
    Public Prof191 As sProf
    Public Prof192 As sProf
    Public Prof193 As sProf
    Public Prof194 As sProf
    Public Prof195 As sProf
    Public ProfGable As sProf
    Public ProfEdgebeam As sProf

    ''' <summary>
    ''' Replaces ProfListSteel with the list saved by SaveProfListSteel. The folder string is joined
    ''' directly to the file name, so it must end with a path separator. On any failure, such as a
    ''' missing file, unreadable data or an object that is not a List(Of sProf), a message box is
    ''' shown and the previous list stays in place, because the assignment only runs after
    ''' Deserialize returns.
    ''' </summary>
    Public Sub ReadProfListSteel()
        Dim filename As String = GlobalMain.Main.ProgramDatafolder & "ProfListSteel.dat"
        Dim formatter As New BinaryFormatter
        Try
            Using stream As New FileStream(filename, FileMode.Open)
                ' Deserialize returns Object, and the implicit conversion to List(Of sProf) relies on
                ' late binding. A wrong type raises InvalidCastException, which the Catch handles.
                ProfListSteel = formatter.Deserialize(stream)
            End Using
        Catch ex As Exception
            MessageBox.Show(" Error in " & filename & " ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern as ReadProfListSteel, for the timber list and its own file.
    ''' </summary>
    Public Sub ReadProfListTimber()
        Dim filename As String = GlobalMain.Main.ProgramDatafolder & "ProfListTimber.dat"
        Dim formatter As New BinaryFormatter
        Try
            Using stream As New FileStream(filename, FileMode.Open)
                ProfListTimber = formatter.Deserialize(stream)
            End Using
        Catch ex As Exception
            MessageBox.Show(" Error in " & filename & " ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        End Try
        Exit Sub

    End Sub
    ''' <summary>
    ''' Serialises the whole ProfListSteel to the program data folder. Every type reachable from
    ''' sProf must carry the Serializable attribute for this to succeed; otherwise the Catch shows
    ''' the message and the file may be left partly written.
    ''' </summary>
    Public Sub SaveProfListSteel()

        Dim filename As String = GlobalMain.Main.ProgramDatafolder & "ProfListSteel.dat"
        'Save changes to disc
        Try
            Using stream As New FileStream(filename, FileMode.OpenOrCreate)
                Dim formatter As New BinaryFormatter
                formatter.Serialize(stream, ProfListSteel)
            End Using
        Catch ex As Exception
            MessageBox.Show(" Error in " & filename & " ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        End Try
    End Sub

    ''' <summary>
    ''' sProf is a Structure whose List fields start as Nothing, so this allocates empty lists for
    ''' the working and default variables before anything Adds to them. Assigning a field of a
    ''' module-level Structure variable changes only that variable, not the dictionary copy it came
    ''' from. If this runs after the Read routines, Prof110 to Prof160 lose their filled dimRecord
    ''' lists, while the catalogue entries keep theirs.
    ''' </summary>
    Public Sub StartProfiles()
        Prof.dimRecord = New List(Of sProfRecord)
        Prof.propRecord = New List(Of sProfRecord)
        Prof.effRecord = New List(Of sProfRecord)
        Prof.capRecord = New List(Of sProfRecord)
        Prof.iRect = New List(Of sRect)
        Prof.Rect = New List(Of sRect)
        Prof.RectN = New List(Of sRect)
        Prof.RectMy1 = New List(Of sRect)
        Prof.RectMy2 = New List(Of sRect)
        Prof.RectMz = New List(Of sRect)
        Prof.RectEff = New List(Of sRect)
        Prof.RectWeld = New List(Of sRect)
        Prof.stressPoint = New List(Of sStress)

        Prof110.dimRecord = New List(Of sProfRecord)
        Prof110.propRecord = New List(Of sProfRecord)
        Prof110.effRecord = New List(Of sProfRecord)
        Prof110.capRecord = New List(Of sProfRecord)
        Prof110.iRect = New List(Of sRect)
        Prof110.Rect = New List(Of sRect)
        Prof110.RectN = New List(Of sRect)
        Prof110.RectMy1 = New List(Of sRect)
        Prof110.RectMy2 = New List(Of sRect)
        Prof110.RectMz = New List(Of sRect)
        Prof110.RectEff = New List(Of sRect)
        Prof110.RectWeld = New List(Of sRect)
        Prof110.stressPoint = New List(Of sStress)

        Prof130.dimRecord = New List(Of sProfRecord)
        Prof130.propRecord = New List(Of sProfRecord)
        Prof130.effRecord = New List(Of sProfRecord)
        Prof130.capRecord = New List(Of sProfRecord)
        Prof130.iRect = New List(Of sRect)
        Prof130.Rect = New List(Of sRect)
        Prof130.RectN = New List(Of sRect)
        Prof130.RectMy1 = New List(Of sRect)
        Prof130.RectMy2 = New List(Of sRect)
        Prof130.RectMz = New List(Of sRect)
        Prof130.RectEff = New List(Of sRect)
        Prof130.RectWeld = New List(Of sRect)
        Prof130.stressPoint = New List(Of sStress)

        Prof140.dimRecord = New List(Of sProfRecord)
        Prof140.propRecord = New List(Of sProfRecord)
        Prof140.effRecord = New List(Of sProfRecord)
        Prof140.capRecord = New List(Of sProfRecord)
        Prof140.iRect = New List(Of sRect)
        Prof140.Rect = New List(Of sRect)
        Prof140.RectN = New List(Of sRect)
        Prof140.RectMy1 = New List(Of sRect)
        Prof140.RectMy2 = New List(Of sRect)
        Prof140.RectMz = New List(Of sRect)
        Prof140.RectEff = New List(Of sRect)
        Prof140.RectWeld = New List(Of sRect)
        Prof140.stressPoint = New List(Of sStress)

        Prof150.dimRecord = New List(Of sProfRecord)
        Prof150.propRecord = New List(Of sProfRecord)
        Prof150.effRecord = New List(Of sProfRecord)
        Prof150.capRecord = New List(Of sProfRecord)
        Prof150.iRect = New List(Of sRect)
        Prof150.Rect = New List(Of sRect)
        Prof150.RectN = New List(Of sRect)
        Prof150.RectMy1 = New List(Of sRect)
        Prof150.RectMy2 = New List(Of sRect)
        Prof150.RectMz = New List(Of sRect)
        Prof150.RectEff = New List(Of sRect)
        Prof150.RectWeld = New List(Of sRect)
        Prof150.stressPoint = New List(Of sStress)

        Prof160.dimRecord = New List(Of sProfRecord)
        Prof160.propRecord = New List(Of sProfRecord)
        Prof160.effRecord = New List(Of sProfRecord)
        Prof160.capRecord = New List(Of sProfRecord)
        Prof160.iRect = New List(Of sRect)
        Prof160.Rect = New List(Of sRect)
        Prof160.RectN = New List(Of sRect)
        Prof160.RectMy1 = New List(Of sRect)
        Prof160.RectMy2 = New List(Of sRect)
        Prof160.RectMz = New List(Of sRect)
        Prof160.RectEff = New List(Of sRect)
        Prof160.RectWeld = New List(Of sRect)
        Prof160.stressPoint = New List(Of sStress)

        ProfBu.dimRecord = New List(Of sProfRecord)
        ProfBu.propRecord = New List(Of sProfRecord)
        ProfBu.effRecord = New List(Of sProfRecord)
        ProfBu.capRecord = New List(Of sProfRecord)
        ProfBu.iRect = New List(Of sRect)
        ProfBu.Rect = New List(Of sRect)
        ProfBu.RectN = New List(Of sRect)
        ProfBu.RectMy1 = New List(Of sRect)
        ProfBu.RectMy2 = New List(Of sRect)
        ProfBu.RectMz = New List(Of sRect)
        ProfBu.RectEff = New List(Of sRect)
        ProfBu.RectWeld = New List(Of sRect)
        ProfBu.stressPoint = New List(Of sStress)

        ' ProfWeld only gets the three lists used for rectangles, weld rectangles and stress
        ' points.
        ProfWeld.Rect = New List(Of sRect)
        ProfWeld.RectWeld = New List(Of sRect)
        ProfWeld.stressPoint = New List(Of sStress)


    End Sub

    ''' <summary>
    ''' Runs the four start routines in a fixed order.
    ''' </summary>
    Public Sub StartProfSteel()

        StartProf100()
        StartProf200()
        StartProf300()
        StartProf400()

    End Sub
    ''' <summary>
    ''' Loads the seven main catalogues in this order. Each reader except INP and TubeC ends by
    ''' choosing a default section, and ReadProfHI, ReadProfU and ReadProfRHS look theirs up by
    ''' name, which throws if that section was not loaded. ReadProfBF and the two Lship readers are
    ''' not called from here.
    ''' </summary>
    Public Sub ReadProfilesSteel()

        ReadProfHI()
        ReadProfINP()
        ReadProfU()
        ReadProfRHS()
        ReadProfTubeH()
        ReadProfTubeC()
        ReadProfL()

    End Sub

    ''' <summary>
    ''' Reads the U-channel catalogue. It skips four header lines, keeps rows whose third column is
    ''' "S", and stores them in ProfData131 or ProfData132 according to Id. The file read and the
    ''' header removal sit outside the Try, so a missing file or fewer than four lines reach the
    ''' caller. Inside the Try, a short row, an unparsable number or a duplicate name stops the loop
    ''' and shows a single message.
    ''' </summary>
    Public Sub ReadProfU()
        Dim ind As Integer
        Dim strProf As New List(Of String)
        ' This local shadows the module-level Prof. One value is reused for every row, so a field
        ' not assigned for a row keeps the value of the previous parsed row.
        Dim Prof As New sProf

        Dim filename As String = GlobalMain.Main.ProgramDatafolder & "Prof_U.csv"
        Dim lines() As String = File.ReadAllLines(filename)
        strProf = lines.ToList
        strProf.RemoveRange(0, 4)
        Dim separators() As Char = New Char() {";"c}
        '
        ind = 0
        Try
            While ind < strProf.Count
                ' New lists are allocated per row because Add copies the Structure but not the
                ' lists it refers to. Reusing the same list objects would make every stored
                ' section share one dimRecord.
                Prof.dimRecord = New List(Of sProfRecord)
                Prof.propRecord = New List(Of sProfRecord)
                Prof.effRecord = New List(Of sProfRecord)
                Prof.capRecord = New List(Of sProfRecord)
                Prof.iRect = New List(Of sRect)
                Prof.Rect = New List(Of sRect)
                Prof.RectN = New List(Of sRect)
                Prof.RectMy1 = New List(Of sRect)
                Prof.RectMy2 = New List(Of sRect)
                Prof.RectMz = New List(Of sRect)
                Prof.RectEff = New List(Of sRect)
                Prof.RectWeld = New List(Of sRect)
                Prof.stressPoint = New List(Of sStress)

                ' A plain split on ';' with no quoting, so a name containing a semicolon shifts
                ' every later column.
                Dim s() As String = strProf(ind).Split(separators)
                If s(2) = "S" Then
                    Prof.Name = s(0)
                    Prof.Id = s(1)
                    Prof.respCopehole = True
                    ' h and b1 go through CSng, which parses with the current culture, while the
                    ' remaining columns go through convertDecimal.
                    Prof.h = CSng(s(3))
                    Prof.b1 = CSng(s(4))
                    Prof.b2 = Prof.b1
                    Prof.tw = convertDecimal(s(5))
                    Prof.tf1 = convertDecimal(s(6))
                    Prof.tf2 = Prof.tf1
                    Prof.r1 = convertDecimal(s(7))
                    Prof.r2 = convertDecimal(s(8))
                    ' Scale factors: eccentricities ×10, areas ×100, section moduli ×1000, Iy, Iz
                    ' and Ix ×10000, and Iw ×1,000,000,000. For example, a value of 32.2 in column
                    ' 11 becomes Ax = 3220.
                    Prof.et = 10 * convertDecimal(s(9))
                    Prof.es = 10 * convertDecimal(s(10))
                    Prof.Ax = 100 * convertDecimal(s(11))
                    Prof.f = convertDecimal(s(12))
                    Prof.Iy = 10000 * convertDecimal(s(13))
                    Prof.Wely1 = 1000 * convertDecimal(s(14))
                    Prof.Wply = 1000 * convertDecimal(s(15))
                    Prof.Az = 100 * convertDecimal(s(16))
                    Prof.Iz = 10000 * convertDecimal(s(17))
                    Prof.Welz1 = 1000 * convertDecimal(s(18))
                    Prof.Wplz = 1000 * convertDecimal(s(19))
                    Prof.Ix = 10000 * convertDecimal(s(20))
                    Prof.Iw = 1000000 * 1000 * convertDecimal(s(21))

                    ' Every U section gets buckling curve "c" about both axes.
                    Prof.bucklingCurveY = "c"
                    Prof.bucklingCurveZ = "c"

                    'add dimension record of the Profile to the list 
                    Dim record As New sProfRecord
                    ' Display lines in fixed order: h, b, tw, tf, r, ey and S. The "#0" format
                    ' rounds to whole millimetres, so 200.4 shows as "200 mm"; r2 and es are not
                    ' displayed.
                    record.Symbol = "h = "
                    record.Value = Format(Prof.h, "#0") & " mm"
                    Prof.dimRecord.Add(record)
                    record.Symbol = "b = "
                    record.Value = Format(Prof.b1, "#0") & " mm"
                    Prof.dimRecord.Add(record)
                    record.Symbol = "tw = "
                    record.Value = Format(Prof.tw, "#0.0") & " mm"
                    Prof.dimRecord.Add(record)
                    record.Symbol = "tf = "
                    record.Value = Format(Prof.tf1, "#0.0") & " mm"
                    Prof.dimRecord.Add(record)
                    record.Symbol = "r = "
                    record.Value = Format(Prof.r1, "#0.0") & " mm"
                    Prof.dimRecord.Add(record)
                    record.Symbol = "ey = "
                    record.Value = Format(Prof.et, "#0.0") & " mm"
                    Prof.dimRecord.Add(record)
                    record.Symbol = "S ="
                    record.Value = Format(Prof.f, "#0.000") & " m2/m"
                    Prof.dimRecord.Add(record)
                    ' Id is an Integer filled from the text column. A row with any Id other than
                    ' 131 or 132 is parsed but never stored.
                    Select Case Prof.Id
                        Case 131
                            Prof.IdGr = 130
                            Prof.IdCc = 13
                            ProfData131.Add(Prof.Name, Prof)
                        Case 132
                            Prof.IdGr = 130
                            Prof.IdCc = 13
                            ProfData132.Add(Prof.Name, Prof)

                    End Select
                End If
                ind = ind + 1
            End While

        Catch ex As Exception

            MsgBox(" Error in Profile file ")

        End Try
        ' Runs after the Try, so if "UPE 200" was not loaded, for example because an earlier row
        ' error stopped the loop, Item throws KeyNotFoundException to the caller.
        Prof130 = ProfData131.Item("UPE 200")
    End Sub

    ''' <summary>
    ''' Reads the flat-bar catalogue into ProfData165 and replaces each bar by a two-rectangle
    ''' model: a web strip of width sttw and a wider rectangle at its top, sized so the total area
    ''' equals the file's area. From that model it derives centroid offsets, second moments and a
    ''' torsion value.
    ''' </summary>
    Public Sub ReadProfBF()
        Dim ind As Integer
        ' Reused for all rows like the other readers. RectEff, RectWeld and stressPoint are never
        ' allocated here, so they stay Nothing in the stored entries.
        Dim Prof As New sProf
        'file name 
        Dim filename As String = GlobalMain.Main.ProgramDatafolder & "Prof_BF.csv"
        Dim lines() As String = File.ReadAllLines(filename)
        Dim list As Integer
        Dim strProf As New List(Of String)

        strProf = lines.ToList
        list = strProf.Capacity
        strProf.RemoveRange(0, 4)
        Dim separators() As Char = New Char() {";"c}

        '
        ind = 0
        Try
            While ind < strProf.Count
                Prof.dimRecord = New List(Of sProfRecord)
                Prof.propRecord = New List(Of sProfRecord)
                Prof.effRecord = New List(Of sProfRecord)
                Prof.capRecord = New List(Of sProfRecord)
                Prof.iRect = New List(Of sRect)
                Prof.Rect = New List(Of sRect)
                Prof.RectN = New List(Of sRect)
                Prof.RectMy1 = New List(Of sRect)
                Prof.RectMy2 = New List(Of sRect)
                Prof.RectMz = New List(Of sRect)
                Dim s() As String = strProf(ind).Split(separators)
                If s(2) = "S" Then
                    Prof.Name = s(0)
                    Prof.Id = s(1)
                    Prof.IdStiff = s(1)
                    ' Column 3 is the height, 4 is stc, 5 the web thickness, 6 the radius, 7 the
                    ' area and 8 stF, all used without scaling.
                    Prof.sth = convertDecimal(s(3))
                    Prof.stc = convertDecimal(s(4))
                    Prof.sttw = convertDecimal(s(5))
                    Prof.str = convertDecimal(s(6))
                    Prof.stax = convertDecimal(s(7))
                    Prof.stF = convertDecimal(s(8))

                    ' Provisional value; stb is overwritten with z1 further down.
                    Prof.stb = Prof.stc + Prof.sttw
                    ' Weld effectiv area 
                    Dim a As Single = Prof.stc
                    Dim b2 As Single = Prof.sttw
                    Dim r As Single = Prof.str

                    Dim z1 As Single
                    Dim y1 As Single
                    Dim hw As Single
                    Dim ax As Single

                    ax = Prof.stax
                    ' z1 is the top rectangle's width. y1 is the height chosen so that a web strip
                    ' over the full height plus the extra width (z1 - b2)·y1 equals the file area.
                    ' Example: sth 200, b2 10, stc 20, str 10, stax 2400 give z1 = 25.5 and y1 =
                    ' 400/15.5 = 25.81.
                    z1 = (a + b2 - 0.45 * r)
                    y1 = (ax - Prof.sth * b2) / (z1 - b2)
                    ' hw is the web height below the top rectangle, 174.19 in the example.
                    hw = Prof.sth - y1
                    Dim z3 As Single
                    z3 = z1 - b2
                    Dim ye As Single
                    Dim ze As Single
                    ' ze is the sideways offset of the top rectangle's centre from the web's
                    ' centre line, (z1 - b2)/2 = 7.75 in the example, when both share one side
                    ' edge.
                    ye = Prof.sth - y1 / 2
                    ze = (z1 / 2 - b2 / 2)

                    Dim hwt As Single
                    Dim af As Single
                    Dim area As Single
                    hwt = hw / b2
                    ' af is the web strip area and area is the top rectangle. In the example these
                    ' are 1741.9 and 658.1.
                    af = b2 * hw
                    area = y1 * z1
                    Dim Iz1 As Single
                    Iz1 = 0.08333333333333333 * area * z1 * z1 + ze * ze * area / (1 + area / af)
                    ' By construction af + area equals the file's area again: b2·(sth - y1) +
                    ' y1·z1 = b2·sth + y1·(z1 - b2).
                    ax = af + area
                    Dim mp As Single

                    mp = ax * 7850 / 1000000.0
                    Dim ze1 As Single
                    Dim ze2 As Single
                    Dim ye2 As Single

                    ' ze2 is the centroid height above the web foot, found from the area-weighted
                    ' rectangle centres. In the example this is (658.1·187.1 + 151,710)/2400 ≈
                    ' 114.5.
                    ze2 = (z1 * y1 * (Prof.sth - y1 / 2) + hw * hw / 2 * b2) / ax
                    ' ye2 is the sideways centroid offset from the web centre line, area·ze/ax ≈
                    ' 2.13 in the example.
                    ye2 = z1 * y1 * ze / ax
                    ' ze1 is the second moment about the horizontal centroidal axis: each
                    ' rectangle's own bh³/12 term plus its area times the squared distance to ze2.
                    ze1 = (((z1 * y1 ^ 3) + (b2 * hw ^ 3)) / 12) + (z1 * y1 * (Prof.sth - y1 / 2 - ze2) ^ 2) + (hw * b2 * (hw / 2 - ze2) ^ 2)
                    Dim y2 As Single
                    y2 = (((y1 * z1 ^ 3) + (hw * b2 ^ 3)) / 12) + (z1 * y1 * (ze - ye2) ^ 2) + (hw * b2 * ye2 ^ 2)
                    ' The value kept for y2 is the top rectangle's own z1² term plus
                    ' ze²·area·af/ax, because area/(1 + area/af) equals area·af/ax. That is the
                    ' parallel-axis term of the two rectangles about their common centroid; the
                    ' web's own b2³ term is not included.
                    y2 = 0.08333333333333333 * area * z1 * z1 + ze * ze * area / (1 + area / af)
                    Dim y As Single
                    Dim ay As Single
                    ' Sum of both second moments plus ax times the squared centroid distance from
                    ' the web foot on the web centre line. It is stored in stip.
                    y = ze1 + y2 + ax * (ye2 * ye2 + ze2 * ze2)

                    ay = (z1 * y1 ^ 3 + hw * b2 ^ 3) / 3
                    ' The value kept for ay is the constant-based term for the top rectangle plus
                    ' hw·b2³/3 for the web strip; the first assignment is replaced.
                    ay = 0.0231 * area ^ 4 / ((z1 * y1 ^ 3 + y1 * z1 ^ 3) / 12)
                    ay = ay + hw * b2 ^ 3 / 3

                    ' Stores the model: stb becomes z1, staf the top rectangle, staw the web, stey
                    ' and stez the centroid offsets, steyfl = ze, stiy = ze1, stiz = y2, stit = ay
                    ' and stip = y.
                    Prof.sthw = hw
                    Prof.stb = z1
                    Prof.stax = ax
                    Prof.staf = area
                    Prof.staw = af
                    Prof.stey = ye2
                    Prof.stez = ze2
                    Prof.steyfl = ze
                    Prof.stiy = ze1
                    Prof.stiz = y2
                    Prof.stit = ay
                    Prof.stip = y
                    ' The dictionary key gets height and thickness appended, for example "…
                    ' 200x10". Single values are turned into text with the current culture, so 7.5
                    ' may appear as "7,5".
                    Prof.Name = Prof.Name & " " & Prof.sth & "x" & Prof.sttw
                    ProfData165.Add(Prof.Name, Prof)


                End If

                ind = ind + 1
            End While

        Catch ex As Exception

            MsgBox(" Error in Profile file ")

        End Try

    End Sub

    ''' <summary>
    ''' Reads the I/H catalogue. Unlike the U and RHS readers it has no status column, so every row
    ''' is parsed; rows with Id 101 to 104 are stored and any other Id is dropped. Columns 7, 11,
    ''' 13, 17 and 21 are not read.
    ''' </summary>
    Public Sub ReadProfHI()
        Dim ind As Integer
        Dim strProf As New List(Of String)
        Dim Prof As New sProf

        Dim filename As String = GlobalMain.Main.ProgramDatafolder & "Prof_HI.csv"
        Dim lines() As String = File.ReadAllLines(filename)
        strProf = lines.ToList
        strProf.RemoveRange(0, 4)
        Dim separators() As Char = New Char() {";"c}
        '
        ind = 0
        Try
            While ind < strProf.Count
                Prof.dimRecord = New List(Of sProfRecord)
                Prof.propRecord = New List(Of sProfRecord)
                Prof.effRecord = New List(Of sProfRecord)
                Prof.capRecord = New List(Of sProfRecord)
                Prof.iRect = New List(Of sRect)
                Prof.Rect = New List(Of sRect)
                Prof.RectN = New List(Of sRect)
                Prof.RectMy1 = New List(Of sRect)
                Prof.RectMy2 = New List(Of sRect)
                Prof.RectMz = New List(Of sRect)
                Prof.RectEff = New List(Of sRect)
                Prof.RectWeld = New List(Of sRect)
                Prof.stressPoint = New List(Of sStress)

                Dim s() As String = strProf(ind).Split(separators)
                Prof.Name = s(0)
                Prof.Id = s(1)
                Prof.respCopehole = True
                ' Ax and Az are taken as in the file. Iy and Iz are multiplied by 1,000,000, the
                ' moduli and Ix by 1000, and Iw by 1,000,000, so a file Iy of 36.92 becomes
                ' 36,920,000.
                Prof.h = convertDecimal(s(2))
                Prof.b1 = convertDecimal(s(3))
                ' Both flanges are taken as equal. r2 is never assigned in this reader, so it
                ' stays 0.
                Prof.b2 = Prof.b1
                Prof.tw = convertDecimal(s(4))
                Prof.tf1 = convertDecimal(s(5))
                Prof.tf2 = Prof.tf1
                Prof.r1 = convertDecimal(s(6))
                Prof.f = convertDecimal(s(8))
                Prof.Ax = convertDecimal(s(9))
                Prof.Az = convertDecimal(s(10))
                Prof.Iy = 1000000 * convertDecimal(s(12))
                Prof.Wely1 = 1000 * convertDecimal(s(14))
                Prof.Wply = 1000 * convertDecimal(s(15))
                Prof.Iz = 1000000 * convertDecimal(s(16))
                Prof.Welz1 = 1000 * convertDecimal(s(18))
                Prof.Wplz = 1000 * convertDecimal(s(19))
                Prof.Ix = 1000 * convertDecimal(s(20))
                Prof.Iw = 1000000 * convertDecimal(s(22))
                Dim record As New sProfRecord
                ' Same display lines as the U reader except that ey is left out.
                record.Symbol = "h ="
                record.Value = Format(Prof.h, "#0") & " mm"
                Prof.dimRecord.Add(record)
                record.Symbol = "b ="
                record.Value = Format(Prof.b1, "#0") & " mm"
                Prof.dimRecord.Add(record)
                record.Symbol = "tw ="
                record.Value = Format(Prof.tw, "#0.0") & " mm"
                Prof.dimRecord.Add(record)
                record.Symbol = "tf ="
                record.Value = Format(Prof.tf1, "#0.0") & " mm"
                Prof.dimRecord.Add(record)
                record.Symbol = "r ="
                record.Value = Format(Prof.r1, "#0.0") & " mm"
                Prof.dimRecord.Add(record)
                record.Symbol = "S ="
                record.Value = Format(Prof.f, "#0.000") & " m2/m"
                Prof.dimRecord.Add(record)


                ' Taller than wide selects curves "a"/"b", otherwise "b"/"c". For example, h 300
                ' and b 150 give "a" about y, while h 190 and b 200 give "b" about y and "c" about
                ' z.
                If Prof.h > Prof.b1 Then Prof.bucklingCurveY = "a" : Prof.bucklingCurveZ = "b" Else Prof.bucklingCurveY = "b" : Prof.bucklingCurveZ = "c"
                ' Id 101 goes to group 100; Id 102 to 104 go to group 110. All four get IdCc 10.
                Select Case Prof.Id
                    Case 101
                        Prof.IdGr = 100
                        Prof.IdCc = 10
                        ProfData101.Add(Prof.Name, Prof)
                    Case 102
                        Prof.IdGr = 110
                        Prof.IdCc = 10
                        ProfData102.Add(Prof.Name, Prof)
                    Case 103
                        Prof.IdGr = 110
                        Prof.IdCc = 10
                        ProfData103.Add(Prof.Name, Prof)
                    Case 104
                        Prof.IdGr = 110
                        Prof.IdCc = 10
                        ProfData104.Add(Prof.Name, Prof)

                End Select

                ind = ind + 1
            End While

        Catch ex As Exception

            MsgBox(" Error in Profile Database file ")

        End Try
        ' The default Prof110 comes from ProfData101 and throws KeyNotFoundException if "HEA 200"
        ' is absent.
        Prof110 = ProfData101.Item("HEA 200")
    End Sub

    ''' <summary>
    ''' Reads the second I-section catalogue. Every row goes into ProfData105 whatever its Id,
    ''' always with group 110 and IdCc 10.
    ''' </summary>
    Public Sub ReadProfINP()
        Dim ind As Integer
        Dim strProf As New List(Of String)
        Dim Prof As New sProf

        Dim filename As String = GlobalMain.Main.ProgramDatafolder & "Prof_INP.csv"
        Dim lines() As String = File.ReadAllLines(filename)
        strProf = lines.ToList
        strProf.RemoveRange(0, 4)
        Dim separators() As Char = New Char() {";"c}
        '
        ind = 0
        Try
            While ind < strProf.Count
                Prof.dimRecord = New List(Of sProfRecord)
                Prof.propRecord = New List(Of sProfRecord)
                Prof.effRecord = New List(Of sProfRecord)
                Prof.capRecord = New List(Of sProfRecord)
                Prof.iRect = New List(Of sRect)
                Prof.Rect = New List(Of sRect)
                Prof.RectN = New List(Of sRect)
                Prof.RectMy1 = New List(Of sRect)
                Prof.RectMy2 = New List(Of sRect)
                Prof.RectMz = New List(Of sRect)
                Prof.RectEff = New List(Of sRect)
                Prof.RectWeld = New List(Of sRect)
                Prof.stressPoint = New List(Of sStress)

                Dim s() As String = strProf(ind).Split(separators)
                Prof.Name = s(0)
                Prof.Id = s(1)
                Prof.respCopehole = True
                Prof.h = convertDecimal(s(2))
                Prof.b1 = convertDecimal(s(3))
                Prof.b2 = Prof.b1
                Prof.tw = convertDecimal(s(4))
                Prof.tf1 = convertDecimal(s(5))
                Prof.tf2 = Prof.tf1
                Prof.r1 = convertDecimal(s(6))
                Prof.r2 = convertDecimal(s(7))
                ' Areas ×100, Iy and Iz ×1,000,000, moduli and Ix ×1000, and Iw ×1,000,000,000.
                ' These factors differ from ReadProfHI, so each file's columns must match its own
                ' reader.
                Prof.Ax = 100 * convertDecimal(s(8))
                Prof.f = convertDecimal(s(9))
                Prof.Iy = 1000000 * convertDecimal(s(10))
                Prof.Wely1 = 1000 * convertDecimal(s(11))
                Prof.Wply = 1000 * convertDecimal(s(12))
                Prof.Az = 100 * convertDecimal(s(13))
                Prof.Iz = 1000000 * convertDecimal(s(14))
                Prof.Welz1 = 1000 * convertDecimal(s(15))
                Prof.Wplz = 1000 * convertDecimal(s(16))
                Prof.Ix = 1000 * convertDecimal(s(17))
                Prof.Iw = 1000000 * 1000 * convertDecimal(s(18))
                Dim record As New sProfRecord
                record.Symbol = "h ="
                record.Value = Format(Prof.h, "#0") & " mm"
                Prof.dimRecord.Add(record)
                record.Symbol = "b ="
                record.Value = Format(Prof.b1, "#0") & " mm"
                Prof.dimRecord.Add(record)
                record.Symbol = "tw ="
                record.Value = Format(Prof.tw, "#0.0") & " mm"
                Prof.dimRecord.Add(record)
                record.Symbol = "tf ="
                record.Value = Format(Prof.tf1, "#0.0") & " mm"
                Prof.dimRecord.Add(record)
                record.Symbol = "r ="
                record.Value = Format(Prof.r1, "#0.0") & " mm"
                Prof.dimRecord.Add(record)
                record.Symbol = "S ="
                record.Value = Format(Prof.f, "#0.000") & " m2/m"
                Prof.dimRecord.Add(record)

                ' Same curve rule as in ReadProfHI.
                If Prof.h > Prof.b1 Then Prof.bucklingCurveY = "a" : Prof.bucklingCurveZ = "b" Else Prof.bucklingCurveY = "b" : Prof.bucklingCurveZ = "c"

                Prof.IdGr = 110
                Prof.IdCc = 10
                ProfData105.Add(Prof.Name, Prof)

                ind = ind + 1
            End While

        Catch ex As Exception

            MsgBox(" Error in Profile Database file ")

        End Try
    End Sub

    ''' <summary>
    ''' Reads the angle catalogue. It skips seven header lines, takes the status from the fourth
    ''' column, and reads dimensions from columns 6 to 8, so columns 2, 4 and 5 are ignored. Only Id
    ''' 161 and 162 are stored.
    ''' </summary>
    Public Sub ReadProfL()
        Dim ind As Integer
        Dim strProf As New List(Of String)
        Dim separators() As Char
        Dim s() As String

        Dim Prof As New sProf
        'file name 
        Dim filename As String = GlobalMain.Main.ProgramDatafolder & "Prof_L.csv"
        Dim lines() As String = File.ReadAllLines(filename)
        Dim list As Integer
        strProf = lines.ToList
        list = strProf.Capacity
        strProf.RemoveRange(0, 7)
        separators = New Char() {";"c}

        '
        ind = 0
        Try
            While ind < strProf.Count
                Prof.dimRecord = New List(Of sProfRecord)
                Prof.propRecord = New List(Of sProfRecord)
                Prof.effRecord = New List(Of sProfRecord)
                Prof.capRecord = New List(Of sProfRecord)
                Prof.iRect = New List(Of sRect)
                Prof.Rect = New List(Of sRect)
                Prof.RectN = New List(Of sRect)
                Prof.RectMy1 = New List(Of sRect)
                Prof.RectMy2 = New List(Of sRect)
                Prof.RectMz = New List(Of sRect)
                Prof.RectEff = New List(Of sRect)
                Prof.RectWeld = New List(Of sRect)
                Prof.stressPoint = New List(Of sStress)

                s = strProf(ind).Split(separators)
                If s(3) = "S" Then
                    Prof.Name = s(0)
                    Prof.Id = s(1)
                    Prof.IdStiff = s(1)
                    Prof.respCopehole = False

                    Prof.h = convertDecimal(s(6))
                    Prof.b = convertDecimal(s(7))
                    ' A single leg thickness goes into tw and tf2, tf1 is zero, and r2 is taken as
                    ' half of r1.
                    Prof.tw = convertDecimal(s(8))
                    Prof.tf1 = 0
                    Prof.tf2 = Prof.tw
                    Prof.r1 = convertDecimal(s(9))
                    Prof.r2 = Prof.r1 / 2
                    ' Ax, cy and cz are taken unscaled, while Iy, Iz, Iu and Iv are multiplied by
                    ' 10000.
                    Prof.Ax = convertDecimal(s(10))
                    Prof.cy = convertDecimal(s(11))
                    Prof.cz = convertDecimal(s(12))
                    Prof.Iy = 10000 * convertDecimal(s(18))
                    Prof.Iz = 10000 * convertDecimal(s(19))
                    Prof.Iu = 10000 * convertDecimal(s(20))
                    Prof.Iv = 10000 * convertDecimal(s(21))

                    ' ez is the distance from the centroid to the far edge. For example, h 100 and
                    ' cz 28.2 give 71.8.
                    Prof.ez = Prof.h - Prof.cz
                    ' The key gets h, b and thickness appended, so 100, 100 and 10 produce "…
                    ' 100x100x10". This must be unique, or Add throws and reading stops.
                    Prof.Name = Prof.Name & " " & Prof.h & "x" & Prof.b & "x" & Prof.tw

                    ' Every angle gets IdCc 15. Rows whose Id is neither 161 nor 162 are parsed
                    ' but never stored.
                    Prof.IdCc = 15
                    If Prof.Id = 161 Then
                        Prof.IdGr = 160
                        ProfData161.Add(Prof.Name, Prof)
                    ElseIf Prof.Id = 162 Then
                        Prof.IdGr = 160
                        ProfData162.Add(Prof.Name, Prof)
                    End If

                End If

                ind = ind + 1
            End While

        Catch ex As Exception

            MsgBox(" Error in Profile file ")

        End Try
        ' Takes the 41st entry in the dictionary's enumeration. With fewer entries,
        ' ElementAtOrDefault returns a default sProf with an empty name and Nothing lists rather
        ' than throwing.
        Prof160 = ProfData161.Values.ElementAtOrDefault(40)

    End Sub
    ''' <summary>
    ''' Reads the ISO ship-section catalogue into ProfData163 with group 162. Area ×100, cz ×10 and
    ''' Iy ×10000 are read. cy, Iz, Iw and the tf1/tf2 pair are never set by this reader, so they
    ''' stay zero; thickness goes into tf.
    ''' </summary>
    Public Sub ReadProfLship_ISO()
        Dim ind As Integer
        Dim strProf As New List(Of String)
        Dim separators() As Char
        Dim s() As String
        Dim Prof As New sProf
        'file name 
        Dim filename As String = GlobalMain.Main.ProgramDatafolder & "Prof_LShip_ISO.csv"
        Dim lines() As String = File.ReadAllLines(filename)
        Dim list As Integer

        strProf = lines.ToList
        list = strProf.Capacity
        strProf.RemoveRange(0, 4)

        separators = New Char() {";"c}

        '
        ind = 0
        Try
            While ind < strProf.Count
                Prof.dimRecord = New List(Of sProfRecord)
                Prof.propRecord = New List(Of sProfRecord)
                Prof.effRecord = New List(Of sProfRecord)
                Prof.capRecord = New List(Of sProfRecord)
                Prof.iRect = New List(Of sRect)
                Prof.Rect = New List(Of sRect)
                Prof.RectN = New List(Of sRect)
                Prof.RectMy1 = New List(Of sRect)
                Prof.RectMy2 = New List(Of sRect)
                Prof.RectMz = New List(Of sRect)
                Prof.RectEff = New List(Of sRect)
                Prof.RectWeld = New List(Of sRect)
                Prof.stressPoint = New List(Of sStress)

                s = strProf(ind).Split(separators)
                If s(2) = "S" Then
                    Prof.Name = s(0)
                    Prof.Id = s(1)
                    Prof.IdStiff = s(1)

                    Prof.h = convertDecimal(s(3))
                    Prof.b = convertDecimal(s(4))
                    Prof.tw = convertDecimal(s(5))
                    Prof.tf = convertDecimal(s(6))
                    Prof.r1 = convertDecimal(s(7))
                    Prof.r2 = Prof.r1 / 2
                    Prof.Ax = 100 * convertDecimal(s(8))
                    ' cz is scaled by 10, so a file value of 14.2 becomes cz = 142 and, with h
                    ' 200, ez = 58.
                    Prof.cz = 10 * convertDecimal(s(9))
                    Prof.Iy = 10000 * convertDecimal(s(10))

                    Prof.ez = Prof.h - Prof.cz
                    ' Four dimensions are appended to the key, for example "… 200x90x10x12" for h,
                    ' b, tw and tf.
                    Prof.Name = Prof.Name & " " & Prof.h & "x" & Prof.b & "x" & Prof.tw & "x" & Prof.tf

                    Prof.IdGr = 162
                    Prof.IdCc = 15
                    ProfData163.Add(Prof.Name, Prof)

                End If

                ind = ind + 1
            End While

        Catch ex As Exception

            MsgBox(" Error in Profile file ")

        End Try

    End Sub
    ''' <summary>
    ''' Same as the ISO reader but stored in ProfData164 with group 164. It also reads cy (×10) and
    ''' Iz and Iw (×10000) from columns 10 to 13.
    ''' </summary>
    Public Sub ReadProfLship_JIS()
        Dim ind As Integer
        Dim strProf As New List(Of String)
        Dim separators() As Char
        Dim s() As String
        Dim Prof As New sProf
        'file name 
        Dim filename As String = GlobalMain.Main.ProgramDatafolder & "Prof_LShip_JIS.csv"
        Dim lines() As String = File.ReadAllLines(filename)
        Dim list As Integer

        strProf = lines.ToList
        list = strProf.Capacity
        strProf.RemoveRange(0, 4)

        separators = New Char() {";"c}

        '
        ind = 0
        Try
            While ind < strProf.Count
                Prof.dimRecord = New List(Of sProfRecord)
                Prof.propRecord = New List(Of sProfRecord)
                Prof.effRecord = New List(Of sProfRecord)
                Prof.capRecord = New List(Of sProfRecord)
                Prof.iRect = New List(Of sRect)
                Prof.Rect = New List(Of sRect)
                Prof.RectN = New List(Of sRect)
                Prof.RectMy1 = New List(Of sRect)
                Prof.RectMy2 = New List(Of sRect)
                Prof.RectMz = New List(Of sRect)
                Prof.RectEff = New List(Of sRect)
                Prof.RectWeld = New List(Of sRect)
                Prof.stressPoint = New List(Of sStress)

                s = strProf(ind).Split(separators)
                If s(2) = "S" Then
                    Prof.Name = s(0)
                    Prof.Id = s(1)
                    Prof.IdStiff = s(1)


                    Prof.h = convertDecimal(s(3))
                    Prof.b = convertDecimal(s(4))
                    Prof.tw = convertDecimal(s(5))
                    Prof.tf = convertDecimal(s(6))
                    Prof.r1 = convertDecimal(s(7))
                    Prof.r2 = Prof.r1 / 2
                    Prof.Ax = 100 * convertDecimal(s(8))
                    Prof.cz = 10 * convertDecimal(s(9))
                    Prof.cy = 10 * convertDecimal(s(10))
                    Prof.Iy = 10000 * convertDecimal(s(11))
                    Prof.Iz = 10000 * convertDecimal(s(12))
                    Prof.Iw = 10000 * convertDecimal(s(13))

                    Prof.ez = Prof.h - Prof.cz
                    Prof.Name = Prof.Name & " " & Prof.h & "x" & Prof.b & "x" & Prof.tw & "x" & Prof.tf

                    Prof.IdGr = 164
                    Prof.IdCc = 15
                    ProfData164.Add(Prof.Name, Prof)

                End If

                ind = ind + 1
            End While

        Catch ex As Exception

            MsgBox(" Error in Profile file ")

        End Try

    End Sub
    ''' <summary>
    ''' Builds square and rectangular hollow sections from h, b and t alone. Every property is
    ''' computed from a box with rounded outer corners of radius r and inner corners of radius s1,
    ''' rather than read from the file. Rows are filtered by the "S" column and stored in
    ''' ProfData141 to 144 by Id.
    ''' </summary>
    Public Sub ReadProfRHS()
        Dim ind As Integer
        Dim h, s0, d, t, r, s1 As Single
        Dim iw, ix, iz1, iy1, wely, welz, wply, wplz, sf, ax As Single
        Dim Ayt, a, tw, tm, Ikl As Single
        Dim z1, y1, z2, y2 As Single
        Dim ize, izl As Single
        Dim strProf As New List(Of String)
        Dim filename As String

        filename = GlobalMain.Main.ProgramDatafolder & "Prof_RHS.csv"
        Dim lines() As String = File.ReadAllLines(filename)

        Dim Prof As New sProf
        strProf = lines.ToList
        strProf.RemoveRange(0, 4)
        Dim separators() As Char = New Char() {";"c}
        '
        ind = 0
        Try
            While ind < strProf.Count
                Prof.dimRecord = New List(Of sProfRecord)
                Prof.propRecord = New List(Of sProfRecord)
                Prof.effRecord = New List(Of sProfRecord)
                Prof.capRecord = New List(Of sProfRecord)
                Prof.iRect = New List(Of sRect)
                Prof.Rect = New List(Of sRect)
                Prof.RectN = New List(Of sRect)
                Prof.RectMy1 = New List(Of sRect)
                Prof.RectMy2 = New List(Of sRect)
                Prof.RectMz = New List(Of sRect)
                Prof.RectEff = New List(Of sRect)
                Prof.RectWeld = New List(Of sRect)
                Prof.stressPoint = New List(Of sStress)

                Dim sText() As String = strProf(ind).Split(separators)
                If sText(2) = "S" Then
                    Prof.Name = sText(0)
                    Prof.Id = sText(1)
                    ' h and d are parsed with CSng (current culture) and t with convertDecimal.
                    h = CSng(sText(3))
                    d = CSng(sText(4))
                    t = convertDecimal(sText(5))
                    ' Corner radii depend on Id and thickness. Id 140 or 141 use r = 1.5t and s1 =
                    ' t. Otherwise t ≤ 6 gives 2t and t, t ≤ 10 gives 2.5t and 1.5t, and thicker
                    ' walls give 3t and 2t. For example, t = 8 with Id 143 gives r = 20 and s1 =
                    ' 12.
                    If Prof.Id = 140 Or Prof.Id = 141 Then
                        r = 1.5 * t
                        s1 = t
                    Else
                        If t <= 6 Then
                            r = 2 * t
                            s1 = t
                        ElseIf t <= 10 Then
                            r = 2.5 * t
                            s1 = 1.5 * t
                        Else
                            r = 3 * t
                            s1 = 2 * t
                        End If
                    End If

                    ' tm is the mean corner radius. a is the area enclosed by the wall mid-line
                    ' and s0 is that mid-line's length. For h = d = 200, t = 10 and Id 141: r =
                    ' 15, s1 = 10, tm = 12.5, a ≈ 35966 and s0 ≈ 738.5.
                    tm = (r + s1) / 2
                    a = (d - t) * (h - t) - tm ^ 2 * (4 - 3.141593F)
                    s0 = 2 * ((d - t) + (h - t)) - 2 * tm * (4 - 3.141593F)
                    tw = 2 * a * t / s0
                    ' Ayt and Ikl are the areas of the outer and inner corner spandrels, each a
                    ' square minus a quarter circle: (1 - π/4)·r², so 48.3 and 21.5 in the
                    ' example.
                    Ayt = (1 - 3.141593F / 4) * r ^ 2
                    Ikl = (1 - 3.141593F / 4) * s1 ^ 2
                    ' The inertias and plastic moduli take the square-cornered box, subtract four
                    ' outer spandrels and add back four inner ones. Each spandrel contributes its
                    ' own term plus area times its centroid distance squared.
                    z1 = h / 2 - 0.22336765F * r 'abstand y schwerpunkt von outer corner
                    z2 = (h - 2 * t) / 2 - 0.22336765F * s1
                    y1 = d / 2 - 0.22336765F * r
                    y2 = (d - 2 * t) / 2 - 0.22336765F * s1
                    ize = 0.007545044024785341 * r ^ 4  ' izel2 der kreissegmente vom schwerpunkt
                    izl = 0.007545044024785341 * s1 ^ 4
                    ' Outer perimeter in metres per metre length: 2(h + d) minus 8r of straight
                    ' edge plus 2πr of arc. In the example this is 0.002·(400 - 60 + 47.1) ≈
                    ' 0.774.
                    sf = 0.002 * (h + d - 4 * r + 3.141593F * r)
                    ' Square-cornered wall area minus the corner rounding (4 - π)(r² - s1²),
                    ' divided by 100. In the example 7600 - 107.3 = 7492.7 becomes 74.93, and it
                    ' is multiplied back by 100 when stored.
                    ax = (2 * t * (d + h - 2 * t) - (4 - 3.141593F) * (r ^ 2 - s1 ^ 2)) / 100
                    ' iz1 uses h³ and so is bending about the axis across the height; it is stored
                    ' as Iy. iy1 uses d³ and is stored as Iz. Both are divided by 10000 here and
                    ' multiplied back on storage.
                    iz1 = d * h ^ 3 - (d - 2 * t) * (h - 2 * t) ^ 3
                    iz1 = iz1 / 12 - 4 * (ize + Ayt * z1 ^ 2) + 4 * (izl + Ikl * z2 ^ 2)
                    iz1 = iz1 / 10000.0
                    iy1 = h * d ^ 3 - (h - 2 * t) * (d - 2 * t) ^ 3
                    iy1 = iy1 / 12 - 4 * (ize + Ayt * y1 ^ 2) + 4 * (izl + Ikl * y2 ^ 2)
                    iy1 = iy1 / 10000.0
                    wely = 2 * iz1 / h * 10
                    welz = 2 * iy1 / d * 10
                    ' Plastic modulus: d·h²/4 of the solid box minus the same for the hole,
                    ' corrected by spandrel area times centroid distance.
                    wply = d * h ^ 2 / 4 - (d - 2 * t) * (h - 2 * t) ^ 2 / 4
                    wply = wply - 4 * Ayt * z1 + 4 * Ikl * z2
                    wply = wply / 1000
                    wplz = h * d ^ 2 / 4 - (h - 2 * t) * (d - 2 * t) ^ 2 / 4
                    wplz = wplz - 4 * Ayt * y1 + 4 * Ikl * y2
                    wplz = wplz / 1000
                    ' Because 2·tw·a = 4a²t/s0, ix is t³·s0/3 plus the closed-section term
                    ' 4a²t/s0, divided by 10000. About 7031 in the example, and it is
                    ' multiplied back on storage.
                    ix = (t ^ 3 * s0 / 3 + 2 * tw * a) / 10000
                    iw = 10 * (ix / (t + tw / t))

                    Prof.h = h
                    Prof.b = d
                    Prof.b1 = d
                    Prof.b2 = d
                    Prof.t = t
                    Prof.tw = t
                    Prof.tf1 = t
                    Prof.tf2 = t
                    Prof.r1 = s1
                    Prof.r2 = r
                    Prof.f = sf
                    Prof.Ax = ax * 100
                    ' Shear areas are the two walls parallel to each axis, excluding the corners:
                    ' 2(d - 2t)·t, which is 3600 in the example.
                    Prof.Ay = 2 * (d - 2 * t) * t
                    Prof.Az = 2 * (h - 2 * t) * t
                    Prof.Iy = iz1 * 10000
                    Prof.Wely1 = wely * 1000
                    Prof.Wply = wply * 1000
                    Prof.Iz = iy1 * 10000
                    Prof.Welz1 = welz * 1000
                    Prof.Wplz = wplz * 1000
                    Prof.Ix = ix * 10000

                    Prof.ezel = Prof.h / 2
                    Prof.IdGr = 140
                    Prof.IdCc = 14
                    Prof.respCopehole = False

                    'add dimension record of the Profile to the list 
                    Select Case Prof.Id
                        Case 141
                            Prof.bucklingCurveY = "a"
                            Prof.bucklingCurveZ = "a"
                            ProfData141.Add(Prof.Name, Prof)
                        Case 142
                            Prof.bucklingCurveY = "a"
                            Prof.bucklingCurveZ = "a"
                            ProfData142.Add(Prof.Name, Prof)
                        Case 143
                            Prof.bucklingCurveY = "c"
                            Prof.bucklingCurveZ = "c"
                            ProfData143.Add(Prof.Name, Prof)
                        Case 144
                            Prof.bucklingCurveY = "c"
                            Prof.bucklingCurveZ = "c"
                            ProfData144.Add(Prof.Name, Prof)
                    End Select

                    Dim record As New sProfRecord
                    record.Symbol = "h = "
                    record.Value = Format(Prof.h, "#0") & " mm"
                    Prof.dimRecord.Add(record)
                    record.Symbol = "b = "
                    record.Value = Format(Prof.b, "#0") & " mm"
                    Prof.dimRecord.Add(record)
                    record.Symbol = "t = "
                    record.Value = Format(Prof.t, "#0.0") & " mm"
                    Prof.dimRecord.Add(record)
                    record.Symbol = "ro = "
                    record.Value = Format(Prof.r2, "#0.0") & " mm"
                    Prof.dimRecord.Add(record)
                    record.Symbol = "S ="
                    record.Value = Format(Prof.f, "#0.000") & " m2/m"
                    Prof.dimRecord.Add(record)
                End If

                ind = ind + 1
            End While

        Catch ex As Exception

            MsgBox(" Error in Profile file ")

        End Try
        ' The default is looked up by the file's name unchanged, since this reader appends no
        ' dimensions. It throws if that section is absent.
        Prof140 = ProfData141.Item("SHSh 200x200x10")

    End Sub

    ''' <summary>
    ''' Reads round tubes into ProfData152 with group 151 and curve "c". Properties come from
    ''' diameter and wall thickness alone. Only the record lists and stressPoint are allocated, so
    ''' the rectangle lists of these entries are Nothing.
    ''' </summary>
    Public Sub ReadProfTubeC()
        Dim ind As Integer
        Dim d, t, di As Single
        Dim strProf As New List(Of String)
        Dim filename As String
        filename = GlobalMain.Main.ProgramDatafolder & "Prof_TubeC.csv"
        Dim lines() As String = File.ReadAllLines(filename)
        Dim Prof As New sProf
        strProf = lines.ToList
        strProf.RemoveRange(0, 4)
        Dim separators() As Char = New Char() {";"c}
        '
        ind = 0
        Try
            While ind < strProf.Count
                Prof.dimRecord = New List(Of sProfRecord)
                Prof.propRecord = New List(Of sProfRecord)
                Prof.effRecord = New List(Of sProfRecord)
                Prof.capRecord = New List(Of sProfRecord)
                Prof.stressPoint = New List(Of sStress)

                Dim sText() As String = strProf(ind).Split(separators)
                If sText(2) = "S" Then
                    Prof.Name = sText(0)
                    Prof.Id = sText(1)
                    Prof.respCopehole = False

                    d = convertDecimal(sText(3))
                    t = convertDecimal(sText(4))
                    ' Inner diameter from the wall. For d 100 and t 5: di = 90, Ax ≈ 1492, Iy ≈
                    ' 1.69e6, Wel ≈ 33,760, Wpl ≈ 45,170 and f ≈ 0.314.
                    di = d - 2 * t
                    ' One decimal is appended to the key, for example "… 100.0x5.0", so two rows
                    ' that round to the same text collide.
                    Prof.Name = Prof.Name & " " & Format(d, "#0.0") & "x" & Format(t, "#0.0")
                    Prof.d = d
                    Prof.t = t
                    Prof.tw = t
                    Prof.f = 3.141593F * d / 1000.0
                    Prof.Ax = 3.141593F * (d ^ 2 - di ^ 2) / 4
                    Prof.Ay = Prof.Ax / 2
                    Prof.Az = Prof.Ay
                    Prof.Iy = 3.141593F * (d ^ 4 - di ^ 4) / 64
                    Prof.Iz = Prof.Iy
                    Prof.Wely1 = 2 * Prof.Iy / d
                    Prof.Welz1 = Prof.Wely1
                    Prof.Wply = (d ^ 3 - di ^ 3) / 6
                    Prof.Wplz = Prof.Wply
                    ' Polar second moment of a ring, 2·Iy, is used as the torsion value.
                    Prof.Ix = 2 * Prof.Iy
                    Prof.ezel = Prof.d / 2

                    Prof.IdGr = 151
                    Prof.IdCc = 14
                    Prof.bucklingCurveY = "c"
                    Prof.bucklingCurveZ = "c"
                    ProfData152.Add(Prof.Name, Prof)

                    'add dimension record of the Profile to the list 
                    Dim record As New sProfRecord
                    record.Symbol = "D = "
                    record.Value = Format(Prof.d, "#0.0") & " mm"
                    Prof.dimRecord.Add(record)
                    record.Symbol = "t = "
                    record.Value = Format(Prof.t, "#0.0") & " mm"
                    Prof.dimRecord.Add(record)
                    record.Symbol = "S ="
                    record.Value = Format(Prof.f, "#0.000") & " m2/m"
                    Prof.dimRecord.Add(record)


                End If

                ind = ind + 1
            End While

        Catch ex As Exception

            MsgBox(" Error in MaterialData file ")

        End Try

    End Sub
    ''' <summary>
    ''' Same ring formulas as ReadProfTubeC, but these go into ProfData151 with group 150 and curve
    ''' "a". tw is not set and no S line is added; RectWeld is allocated here, but the other
    ''' rectangle lists are not.
    ''' </summary>
    Public Sub ReadProfTubeH()
        Dim ind As Integer
        Dim d, t, di As Single
        Dim strProf As New List(Of String)
        Dim filename As String
        filename = GlobalMain.Main.ProgramDatafolder & "Prof_TubeH.csv"
        Dim lines() As String = File.ReadAllLines(filename)
        Dim Prof As New sProf
        strProf = lines.ToList
        strProf.RemoveRange(0, 4)
        Dim separators() As Char = New Char() {";"c}
        '
        ind = 0
        Try
            While ind < strProf.Count
                Prof.dimRecord = New List(Of sProfRecord)
                Prof.propRecord = New List(Of sProfRecord)
                Prof.effRecord = New List(Of sProfRecord)
                Prof.capRecord = New List(Of sProfRecord)
                Prof.RectWeld = New List(Of sRect)
                Prof.stressPoint = New List(Of sStress)

                Dim sText() As String = strProf(ind).Split(separators)
                If sText(2) = "S" Then
                    Prof.Name = sText(0)
                    Prof.Id = sText(1)
                    Prof.respCopehole = False

                    d = convertDecimal(sText(3))
                    t = convertDecimal(sText(4))
                    di = d - 2 * t
                    Prof.Name = Prof.Name & " " & Format(d, "#0.0") & "x" & Format(t, "#0.0")
                    Prof.d = d
                    Prof.t = t
                    Prof.f = 3.141593F * d / 1000.0
                    Prof.Ax = 3.141593F * (d ^ 2 - di ^ 2) / 4
                    Prof.Ay = Prof.Ax / 2
                    Prof.Az = Prof.Ay
                    Prof.Iy = 3.141593F * (d ^ 4 - di ^ 4) / 64
                    Prof.Iz = Prof.Iy
                    Prof.Wely1 = 2 * Prof.Iy / d
                    Prof.Welz1 = Prof.Wely1
                    Prof.Wply = (d ^ 3 - di ^ 3) / 6
                    Prof.Wplz = Prof.Wply
                    Prof.Ix = 2 * Prof.Iy
                    Prof.ezel = Prof.d / 2

                    Prof.IdGr = 150
                    Prof.IdCc = 14
                    Prof.bucklingCurveY = "a"
                    Prof.bucklingCurveZ = "a"

                    'add dimension record of the Profile to the list 
                    Dim record As New sProfRecord
                    record.Symbol = "D = "
                    record.Value = Format(Prof.d, "#0.0") & " mm"
                    Prof.dimRecord.Add(record)
                    record.Symbol = "t = "
                    record.Value = Format(Prof.t, "#0.0") & " mm"
                    Prof.dimRecord.Add(record)
                    ProfData151.Add(Prof.Name, Prof)

                End If

                ind = ind + 1
            End While

        Catch ex As Exception

            MsgBox(" Error in Profile file ")

        End Try
        ' The 71st entry in enumeration order, or a default sProf when there are fewer.
        Prof150 = ProfData151.Values.ElementAtOrDefault(70)

    End Sub

    ''' <summary>
    ''' Seeds the user's steel list with three sections passed through CalcMaterialProf1: the third
    ''' ProfData101 entry, the seventh ProfData104 entry and Prof201. The catalogues must already be
    ''' loaded. The list is not cleared, so each call appends three more.
    ''' </summary>
    Public Sub StartProfListSteel()
        Dim Prof As New sProf

        '1
        Prof = ProfData101.Values.ElementAtOrDefault(2)
        Prof = CalcMaterialProf1(Prof)
        ProfListSteel.Add(Prof)
        '2
        Prof = ProfData104.Values.ElementAtOrDefault(6)
        Prof = CalcMaterialProf1(Prof)
        ProfListSteel.Add(Prof)
        '3
        Prof = Prof201
        Prof = CalcMaterialProf1(Prof)
        ProfListSteel.Add(Prof)
    End Sub
    ''' <summary>
    ''' Reads from GlobalMain.DatafolderMain rather than the program data folder and has no Try, so
    ''' a missing or unreadable file throws to the caller.
    ''' </summary>
    Public Sub OpenProfListSteel()
        Dim filename As String = GlobalMain.DatafolderMain & "ProfListSteel.dat"
        Dim formatter As New BinaryFormatter
        Using stream As New FileStream(filename, FileMode.Open)
            ProfListSteel = formatter.Deserialize(stream)
        End Using
        Exit Sub
    End Sub

    ''' <summary>
    ''' Positioned rectangle with a check flag, like sRect without Number. It is not Serializable.
    ''' </summary>
    Public Structure sBup1
        Public b As Single
        Public h As Single
        Public y As Single
        Public z As Single
        Public Check As Boolean

    End Structure

    ''' <summary>
    ''' Serializable so that lists of sections can go through BinaryFormatter. As a value type,
    ''' copies share their List fields, so changing the contents of a list in one copy is visible in
    ''' all copies.
    ''' </summary>
    <Serializable()>
    Public Structure sProf
        'User properties
        Public respEff As Integer
        Public respShow As Integer 'Select the magin between 0 and 2 
        ''' <summary>
        ''' Symbol/value display lines such as "h =" / "300 mm", filled by the readers.
        ''' </summary>
        Public dimRecord As List(Of sProfRecord)
        Public propRecord As List(Of sProfRecord)
        Public effRecord As List(Of sProfRecord)
        Public capRecord As List(Of sProfRecord)
        Public Name As String
        Public NameStiff As String
        Public NameMat As String
        Public NameStiffMat As String

        ''' <summary>
        ''' Id is the catalogue code from column 1, and it selects the dictionary. IdGr values set
        ''' here are 100, 110, 130, 140, 150, 151, 160, 162 and 164; IdCc values are 10, 13, 14 and
        ''' 15.
        ''' </summary>
        Public Id As Integer
        Public IdGr As Integer
        Public IdCc As Integer
        Public IdStiff As Integer
        Public Rotate As Boolean
        ''' <summary>
        ''' Set True by the I, INP and U readers and False by the angle, RHS and tube readers.
        ''' </summary>
        Public respCopehole As Boolean

        Public Standard As String

        Public Used As Boolean
        'Profile properties
        Public g As Single 'Weight per section length [KN/m]
        ''' <summary>
        ''' The readers store the outer surface per metre here, shown as "S = … m2/m"; for example,
        ''' tubes get π·d/1000.
        ''' </summary>
        Public f As Single 'Cross section area per section length [M2/m]
        'Material properties
        Public Mat As sMat
        Public MatName As String
        Public MatDesc As String
        Public fyk As Single 'Yield strength 
        Public fuk As Single 'Ultimate tensile  strengt 
        Public epsilon As Single
        Public betaweld As Single
        Public gm0 As Single
        Public neta As Single
        Public shearfactor As Single

        Public b As Single     'Width of cross section [mm]
        Public b1 As Single     'Width of cross section [mm]
        Public b2 As Single     'Width of cross section [mm]
        Public h As Single     'Hight of cross section [mm]
        Public a As Single     'Throat of weld [mm]
        Public d As Single     'Diameter [mm]
        Public tw As Single
        Public t As Single     'Thickness of web or tube [mm]
        Public tf As Single
        Public tf1 As Single     'Thickness of flange [mm]
        Public tf2 As Single
        Public et As Single     'Excentricity top
        Public es As Single     'Excentricity bottom
        Public c As Single
        ''' <summary>
        ''' The angle reader takes cy and cz unscaled, and the Lship readers multiply them by 10.
        ''' </summary>
        Public cy As Single     'Distance from center of gravity to Yc axis [mm]
        Public cz As Single     'Distance from center of gravity to Zc axis [mm]
        Public cu As Single
        Public eu As Single     'Excentricity u-axis [mm]
        Public cv As Single
        Public ev As Single     'Excentricity v-axis [mm]
        Public tana As Single     'tan(a) angel of web
        Public r As Single     'Weld leg size [mm]
        ''' <summary>
        ''' For RHS, r1 holds the inner corner radius s1 and r2 the outer radius r. For angles, r2
        ''' is half of r1.
        ''' </summary>
        Public r1 As Single     'Rad of circle curve [mm]
        Public r2 As Single     'Rad of circle curve [mm]
        Public tmax As Single
        Public rw1o As Single
        Public rw1i As Single
        Public rw2o As Single
        Public rw2i As Single
        Public plb As Single ' Steel cross section plate buckle assessment flange
        Public plbe As Single ' Steel cross section plate buckle assessment flange
        Public plt As Single 'Steel cross section plate tension field assessment web
        ''' <summary>
        ''' The st fields are filled by ReadProfBF, and IdStiff is set by the angle, flat-bar and
        ''' Lship readers.
        ''' </summary>
        Public sth As Single    'Hight of cross section joint connection [mm]
        Public sthw As Single    'Web hight of cross section joint connection [mm]
        Public stb As Single
        Public sta As Single
        Public sttw As Single     'Web thickness of cross sectiion joint connection [mm]
        Public sttf As Single
        Public str As Single     'Radius between 
        Public str1 As Single     'Radius between flange and web
        Public str2 As Single     'Radius between flange and web
        Public stey As Single    ' Distance from conection center to center  of gravity of joint
        Public steyfl As Single    ' Distance from Centerpoint to the center of flange
        Public stez As Single
        Public stc As Single     'Loaction of the web measured from the side of the cross section
        Public stcy As Single
        Public stcz As Single
        Public stslh As Single    ' distance from beam end to shorting line
        ''' <summary>
        ''' ReadProfBF first loads the file area here, then replaces it with the two-rectangle area,
        ''' which equals it.
        ''' </summary>
        Public stax As Single    'Cross sectional area of joint connection [mm2]
        Public staw As Single
        Public staf As Single
        Public stg As Single     'Weight of joint connection per unit length [KN/M]
        Public stF As Single     'Applied shear foce [KN]
        Public stiy As Single    'Second moment of area of X-axis  for joint connection [mm4]
        Public stiz As Single
        Public stit As Single    'St venant second moment of area of joint connection [mm4]
        Public stip As Single    'Warping coefficent of joint connection [mm6]
        Public stiw As Single    'Warping coefficent of flange [mm6]
        Public se As Single     'Slenderness ratio
        Public ae As Single      'Reduction factor
        Public zp As Single      'Plastic section factor [mm3]
        Public wep As Single     'Elastic section modulus [mm3]
        Public wes As Single     'Elastic section modulus effective area [mm3]

        Public ProfName As String    ' reference properties
        Public FullName As String    ' reference properties
        Public tnom As Single     'Nominal thickness [mm]
        Public tdim As Single     ' [mm]
        Public bo As Single
        Public bu As Single
        Public deln As Single
        Public Omlott As Single
        Public bp As Single
        Public bpu As Single
        Public Vagor As Integer
        Public Tackbr As Single
        Public Ixs As Single
        Public MRs As Single
        Public RRs As Single
        Public Ixb As Single
        Public MRb As Single
        Public RRb As Single
        Public egt As Single
        Public bufl As Single
        Public buw As Single
        Public bugl As Single
        Public bojn As Single
        Public reak As Single
        Public skru As Single
        Public Aeff As Single
        Public dx As Single
        Public hhh As Single     ' [mm]
        Public b111 As Single    ' Effective cross section [mm] (EC3)
        Public b222 As Single     ' Effective cross section [mm] (EC3)
        Public c22 As Single
        Public bbb As Single
        Public bb As Single     ' [mm]
        Public bt As Single     ' [mm]
        Public k As Single
        Public sa As Single
        Public hsa As Single
        Public bsa As Single

        'Steel effective area
        Public Tunn As List(Of sTunn)

        Public respTunnthick As Boolean
        ''' <summary>
        ''' The readers give each stored section empty rectangle lists. The tube and flat-bar
        ''' readers leave some of them Nothing.
        ''' </summary>
        Public iRect As List(Of sRect)
        Public Rect As List(Of sRect)
        Public RectN As List(Of sRect)
        Public RectMy1 As List(Of sRect)
        Public RectMy2 As List(Of sRect)
        Public RectMz As List(Of sRect)
        Public RectEff As List(Of sRect)
        Public RectWeld As List(Of sRect)

        Public ymin As Single
        Public ymax As Single
        Public zmin As Single
        Public zmax As Single
        Public bmax As Single
        Public hmax As Single
        Public wmax As Single
        Public hw As Single
        Public cw As Single
        Public cf1 As Single
        Public cf2 As Single
        Public ScWy As Single
        Public ScWz As Single
        Public ScF1y As Integer
        Public ScF2y As Integer
        Public ScF1z As Integer
        Public ScF2z As Integer
        Public ScW As Integer
        Public ScWypos As Integer
        Public ScWyneg As Integer
        Public ScN As Integer
        Public ScMypos As Integer
        Public ScMyneg As Integer
        Public ScMz As Integer

        'Gross properties
        Public ey As Single
        Public eys As Single
        ''' <summary>
        ''' The angle and Lship readers set ez to h - cz.
        ''' </summary>
        Public ez As Single
        Public ezs As Single
        Public eyel As Single
        Public eypl As Single
        ''' <summary>
        ''' Set to h/2 for RHS and d/2 for tubes.
        ''' </summary>
        Public ezel As Single
        Public ezpl As Single
        Public ezeffN As Single
        Public ezeffMy1 As Single
        Public ezeffMy2 As Single
        Public eyeffMz As Single
        Public Ax As Single
        Public Axeff As Single
        Public Ay As Single
        Public Az As Single
        ''' <summary>
        ''' Stored as Double, although the readers compute them in Single arithmetic.
        ''' </summary>
        Public Iy As Double
        Public IyeffMy1 As Double
        Public IyeffMy2 As Double
        Public Izeff As Double
        Public Iz As Double
        Public Iu As Double
        Public Iv As Double
        Public Iyz As Double
        Public I1 As Double
        Public I2 As Double
        Public alfa As Single
        ''' <summary>
        ''' RHS stores its torsion value at the 1/10000 scale computed there, while the tubes store
        ''' 2·Iy.
        ''' </summary>
        Public Ix As Double
        Public Iw As Double
        Public Wt As Single
        Public Ww As Single
        Public Wypos As Single
        Public Wyneg As Single
        Public Wely1 As Single
        Public Wely2 As Single
        Public WelyMin As Single
        Public Weffypos As Single
        Public Weffyneg As Single
        Public Weffy1pos As Single
        Public Weffy2pos As Single
        Public Weffy1neg As Single
        Public Weffy2neg As Single
        Public Weffz As Single
        Public Wply As Single
        Public Welz1 As Single
        Public Welz3 As Single
        Public WelzMin As Single
        Public Wplz As Single


        'Weld properties
        Public Ax_Weld As Single
        Public Ay_Weld As Single
        Public Az_Weld As Single
        Public Iy_Weld As Double
        Public Iz_Weld As Double
        Public ey_weld As Single
        Public ez_weld As Single
        Public Wely1_weld As Single
        Public Wely2_weld As Single
        Public weldlength1 As Single
        Public weldlength2 As Single
        Public stressPoint As List(Of sStress)
        Public weldPoint As List(Of sWeld)
        ''' <summary>
        ''' "a", "b" or "c", set by the I, U, RHS and tube readers. Angles, flat bars and Lship
        ''' sections never set them, so they stay Nothing.
        ''' </summary>
        Public bucklingCurveY As String
        Public bucklingCurveZ As String

        Public NtRd As Single
        Public NcRd As Single
        Public MyRdpos As Single
        Public MyRdneg As Single
        Public MzRd As Single
        Public VzRd As Single
        Public VyRd As Single
        Public VplzRd As Single
        Public VplyRd As Single

    End Structure

    ''' <summary>
    ''' Not Serializable, so it cannot be part of anything SaveProfListSteel writes.
    ''' </summary>
    Public Structure sProfEff
        'Reductions
        Public eyEff As Single
        Public ezEff As Single
        Public AxEff As Single
        Public IyEff As Single
        Public IzEff As Single
    End Structure
    ''' <summary>
    ''' Serializable because sProf holds lists of it.
    ''' </summary>
    <Serializable()>
    Public Structure sRect
        Public b As Single
        Public h As Single
        Public y As Single
        Public z As Single
        Public Check As Boolean
        Public Number As Integer
    End Structure
    ''' <summary>
    ''' Serializable because sProf holds lists of it in stressPoint.
    ''' </summary>
    <Serializable()>
    Public Structure sStress
        Public id As String
        Public yy As Single
        Public zz As Single
        Public dir As String
        Public welda As Single
        Public N As Single
        Public V As Single
        Public SigN As Single
        Public SigMy As Single
        Public SigMz As Single
        Public Tauy As Single
        Public Tauz As Single
        Public Sigv As Single
        Public Tauv As Single
        Public Taup As Single
        Public SigvM As Single
        Public UF_EC41a As Single
        Public UF_EC41b As Single
        Public UF_EC42 As Single
    End Structure
    ''' <summary>
    ''' Serializable because sProf holds a list of it in Tunn.
    ''' </summary>
    <Serializable()>
    Public Structure sTunn
        Public y As Single
        Public z As Single
        Public t As Single
    End Structure
End Module
