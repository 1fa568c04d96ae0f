Imports System.IO

Public Module GlobalWeld

    ''' <summary>
    ''' Module-wide integer that StartWeld sets to 10.
    ''' </summary>
    Public weld As Integer

    ''' <summary>
    ''' Serializable lets sWeld values go through .NET binary serialization, which only succeeds if
    ''' GlobalMaterial.sMat is serializable too.
    ''' </summary>
    <Serializable>
    Public Structure sWeld

        Dim id As String
        Dim Mat As GlobalMaterial.sMat
        Dim MatName As String
        Dim fyk, fuk, betaweld, grooveangle As Single
        Dim number As Integer
        Dim respInactive As Boolean
        Dim respSimplified As Boolean
        Dim type As Integer

        Dim note As String
        'Spannung ki 
        Dim Sig, Tau, t As Single

        'Krafte weld
        Dim Fx, Fy, Fz, FxL, FyL, FzL, FxR, FyR, FzR As Single
        'Plate Koordinaten 
        Dim yy, zz As Single
        'pos 0 = Single, pos 1= root, pos 2= rechts
        Dim pos As String
        'Spannungen weld
        Dim N, V, SigN, SigMy, SigMz, Tauy, Tauz As Single

        Dim aFW, zFW, hFW As Single
        Dim a_start, a_end, a_step, l, betalongweld As Single
        Dim alfaFW, betaFW As Single
        Dim s, z, h, root As Single

        Dim s_start, s_end, z_start, s_step As Single
        Dim nStep As Boolean
        Dim respStep As Integer

        Dim alfa, alfaPP, beta, betaL, betaR, betaPP As Single
        Dim alfa1, alfa2, alfa3, alfa4, aa As Single
        Dim aaL, aaR As Single
        Dim p As Single
        Dim Sigv, Tauv, Taup As Single
        Dim SigvL, TauvL, TaupL As Single
        Dim SigvR, TauvR, TaupR As Single

        Dim Taupy, Taupz, SigvM, SigvML, SigvMR As Single

        Dim Ax, AxL, AxR As Single
        Dim g As Single
        Dim Fwed, FwedL, FwedR, Fwrd, FwrdL, FwrdR As Single
        Dim Result As Boolean
        Dim UF_EC41a, UF_EC41b, UF_EC42 As Single
        Dim UF_EC41aL, UF_EC41bL, UF_EC42L As Single
        Dim UF_EC41aR, UF_EC41bR, UF_EC42R As Single
        Dim UF_EC61, UF_EC62 As Single
        Dim UF_DNV As Single
    End Structure

    ''' <summary>
    ''' One point of a fatigue curve: ReadWeldDataFatigue puts a data row's first-column value in y
    ''' and the value from that row's curve column in x.
    ''' </summary>
    <Serializable>
    Public Structure sWeldFat
        Dim x As Single
        Dim y As Single
    End Structure

    <Serializable>
    Public Structure sWeldCap

        Dim a, s, z, ax As Single
        Dim Fx, Fz As Single
    End Structure

    <Serializable>
    Public Structure sWeldJoint

        Dim id As String
        Dim My As Single
        ' stress resultingy
        Dim N As Single
        Dim Vz As Single
        Dim Mz As Single
        Dim Vy As Single
        Dim respSimplified As Boolean
        Dim respCopehole As Boolean
        Dim respEndweld As Boolean
        Dim Copehole As Single
    End Structure

    Public weldFat_50 As sWeldFat
    Public WeldFatList3D(,,) As Single
    Public WeldFatList2D(,) As Single
    Public Fatpl50(,) As Single
    Public Fatpl25(,) As Single
    Public Fatpl12(,) As Single
    Public Fatpl06(,) As Single

    Public WeldFatList50 As List(Of GlobalWeld.sWeldFat) = New List(Of GlobalWeld.sWeldFat)
    Public WeldFatList25 As List(Of GlobalWeld.sWeldFat) = New List(Of GlobalWeld.sWeldFat)
    Public WeldFatList12 As List(Of GlobalWeld.sWeldFat) = New List(Of GlobalWeld.sWeldFat)
    Public WeldFatList06 As List(Of GlobalWeld.sWeldFat) = New List(Of GlobalWeld.sWeldFat)
    ''' <summary>
    ''' Filled by ReadWeldDataFatigue, keyed by each curve column's header value converted to
    ''' Integer (rounding to nearest even, so 22.5 becomes 22); SortedList keeps keys ascending, and
    ''' a repeated key makes Add throw ArgumentException.
    ''' </summary>
    Public WeldFatList As SortedList(Of Integer, List(Of sWeldFat)) = New SortedList(Of Integer, List(Of sWeldFat))

    Public WeldFatListAll As List(Of List(Of SortedList(Of Single, GlobalWeld.sWeldFat))) = New List(Of List(Of SortedList(Of Single, GlobalWeld.sWeldFat)))
    Public weldC1, weldC2 As sWeld
    Public weldC1Res As List(Of sWeldCap) = New List(Of GlobalWeld.sWeldCap)
    Public weldC2Res As List(Of sWeldCap) = New List(Of GlobalWeld.sWeldCap)

    Public weldD1, weldD2, weldDF As sWeld
    Public weldJoint As sWeldJoint
    Public weldJ1, weldJ2 As sWeld

    'Weldtypes index
    Public Weldtypes_Double() As String = {"Fillet", "Fillet", "PartPen", "PartPen", "PartPen+Fillet"}
    ''' <summary>
    ''' Each weld type array is read by position, and a position past its last entry throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Weldtypes_Single() As String = {"Fillet", "PartPen"}
    Public Weldtypes_Joint() As String = {"Fillet", "Fillet", "PartPen", "PartPen"}
    Public Weld02types() As String = {"None", "PartPen+PartPen", "PartPen"}

    ''' <summary>
    ''' Reads Weld_DNV_FatigueData.csv from the program data folder and adds one point list per
    ''' curve column to WeldFatList; WeldFatList is not cleared here, so a second call meets keys
    ''' already present and throws.
    ''' </summary>
    Public Sub ReadWeldDataFatigue()
        Dim i, j As Integer
        Dim path3 As String = GlobalMain.Main.ProgramDatafolder & "Weld_DNV_FatigueData.csv"

        ' A missing file throws FileNotFoundException, and an empty file makes mlist(0) throw.
        Dim mlist As List(Of String) = File.ReadAllLines(path3).ToList

        ' Fields are split on semicolons; the first line's field count fixes the matrix width, so
        ' no later line may have more fields than the first.
        Dim mString = mlist(0).Split(";")
        Dim mValues(,) As Single

        ' The row count equals the line count; ReDim Preserve on the still unallocated array only
        ' allocates it.
        ReDim Preserve mValues(mlist.Count() - 1, mString.Count() - 1)
        For i = 0 To mlist.Count() - 1
            mString = mlist(i).Split(";")

            For j = 0 To mString.Count() - 1
                mValues(i, j) = convertDecimal(mString(j))
            Next

        Next

        Dim NumberCurves As Single = mValues.GetLength(1)
        Dim DataCount = mValues.GetLength(0)

        ' The same variable serves every point because sWeldFat is a structure: each c.Add stores
        ' a copy, so later writes leave earlier points unchanged.
        Dim DWeldS50 As New GlobalWeld.sWeldFat

        ' Worked example: with 3 lines of 4 fields, DataCount is 3 and the width is 4, so j runs 1
        ' to 3 and i runs 1 to 2; curve j then gets the points x = mValues(1,j), y = mValues(1,0)
        ' and x = mValues(2,j), y = mValues(2,0), keyed by mValues(0,j).
        For j = 1 To NumberCurves - 1

            Dim c As New List(Of GlobalWeld.sWeldFat)
            For i = 1 To DataCount - 1
                DWeldS50.y = mValues(i, 0)
                DWeldS50.x = mValues(i, j)
                c.Add(DWeldS50)
            Next
            WeldFatList.Add(mValues(0, j), c)

        Next

        ' These reads need a curve keyed 22 with at least two points and a matrix with at least 46
        ' rows, or they throw.
        NumberCurves = WeldFatList(22).Item(1).x
        Dim curveY As Single = WeldFatList(22).Item(1).y
        NumberCurves = WeldFatList(22).Count

        NumberCurves = mValues(45, 1)

    End Sub

    ''' <summary>
    ''' Writes fixed starting values into the module's weld records; they are module-level structure
    ''' fields, so writes land in place and any field not named keeps what it held, its default
    ''' False, 0 or Nothing on the first call.
    ''' </summary>
    Public Sub StartWeld()

        weld = 10
        weldC1.type = 1
        weldC1.id = "Flange weld"
        weldC1.number = 1
        weldC1.respInactive = True
        weldC1.respSimplified = False
        weldC1.note = ""
        weldC1.aFW = 5.0
        weldC1.s = 20
        weldC1.z = 6.0
        weldC1.a_start = 4
        weldC1.a_end = 4
        weldC1.a_step = 1
        weldC1.s_start = 4
        weldC1.s_end = 10
        weldC1.z_start = 2
        weldC1.l = 100
        weldC1.respStep = 0
        weldC1.t = 20
        ' Mat takes whatever MatSteel holds when this line runs, so MatSteel has to be set up
        ' before StartWeld.
        weldC1.Mat = MatSteel

        weldC2.type = 3
        weldC2.id = "Web weld"
        weldC2.number = 2
        weldC2.respInactive = False
        weldC2.respSimplified = False
        weldC2.note = ""
        weldC2.aFW = 5.0
        weldC2.s = 10
        weldC2.z = 6.0
        weldC2.a_start = 4
        weldC2.a_end = 4
        weldC2.a_step = 1
        weldC2.s_start = 4
        weldC2.s_end = 10
        weldC2.z_start = 2
        weldC2.l = 100
        weldC2.respStep = 1
        weldC2.t = 20
        weldC2.Mat = MatSteel


        weldD1.number = 1
        weldD1.type = 0
        weldD1.id = "Flange weld"
        weldD1.respInactive = False
        weldD1.respSimplified = False
        weldD1.note = ""
        weldD1.t = 40
        weldD1.Sig = 200
        weldD1.Tau = 0
        weldD1.aFW = 16.0
        weldD1.s = 17
        weldD1.z = 8.0
        weldD1.Mat = MatSteel

        weldD2.number = 2
        weldD2.type = 2
        weldD2.id = "Flange weld"
        weldD2.respInactive = False
        weldD2.respSimplified = False
        weldD2.note = ""
        weldD2.t = 45
        weldD2.Sig = 200
        weldD2.Tau = 100
        weldD2.aFW = 5.0
        weldD2.s = 20
        weldD2.z = 6.0
        weldD2.Mat = MatSteel

        ' weldDF is given neither respInactive nor aFW, so both keep their current values, False
        ' and 0 after start-up.
        weldDF.number = 3
        weldDF.type = 2
        weldDF.id = "Flange weld"
        weldDF.respSimplified = False
        weldDF.note = ""
        weldDF.t = 40
        weldDF.Sig = 200
        weldDF.Tau = 0
        weldDF.s = 17
        weldDF.z = 8.0
        weldDF.Mat = MatSteel

        weldJoint.id = "Section Joint"
        'stress resultingy
        weldJoint.N = 280
        weldJoint.My = 40
        weldJoint.Vz = 130
        weldJoint.Mz = 0
        weldJoint.Vy = 0
        weldJoint.respSimplified = False
        weldJoint.respCopehole = False
        weldJoint.respEndweld = True
        weldJoint.Copehole = 20

        ' weldJ1 and weldJ2 get no Mat or t here, so those keep earlier values, their defaults
        ' after start-up.
        weldJ1.type = 0
        weldJ1.id = "Flange weld"
        weldJ1.number = 1
        weldJ1.respInactive = True
        weldJ1.respSimplified = False
        weldJ1.note = "weld 1"
        weldJ1.aFW = 6
        weldJ1.s = 10
        weldJ1.z = 6

        weldJ2.type = 0
        weldJ2.id = "Flange weld"
        weldJ2.number = 2
        weldJ2.respInactive = True
        weldJ2.respSimplified = False
        weldJ2.note = "weld 2"
        weldJ2.aFW = 3
        weldJ2.s = 20
        weldJ2.z = 6

    End Sub

End Module
