Imports Globals.GlobalProfile
Imports Globals.GlobalMaterial
Imports Globals.GlobalVariables
Imports Globals.GlobalSetupSteelWeld
Imports Helpers

Public Module mCalcProf300

    ''' <summary>
    ''' Sets prof.ScW from the ratio d/t, compared with limits of 50, 70 and 90 times epsilon
    ''' squared. Each test includes its limit, so a ratio equal to a limit stays in the lower class.
    ''' For example, d = 100 and t = 2 give 50, which with epsilon = 1 is class 1.
    ''' </summary>
    Public Sub CalcSectionClass310(ByRef prof As Globals.GlobalProfile.sProf)
        Dim temp As Single
        Dim ua, ub, uc, ud As Single

        ' With t = 0 the Single division gives infinity, or NaN when d is also 0. Every comparison
        ' below then fails, so the class ends up as 4.
        temp = prof.d / prof.t
        If temp <= 50 * prof.epsilon ^ 2 Then
            prof.ScW = 1
        ElseIf temp <= 70 * prof.epsilon ^ 2 Then
            prof.ScW = 2
        ElseIf temp <= 90 * prof.epsilon ^ 2 Then
            prof.ScW = 3
        Else
            prof.ScW = 4
        End If

    End Sub

    ''' <summary>
    ''' Fills the name, outline and gross section properties in mm for the bar, tube and rail shapes
    ''' chosen by prof.Id, reading b, h, d and t already on prof. An Id outside the listed cases
    ''' leaves prof unchanged.
    ''' </summary>
    Public Sub CalcProf300(ByRef prof As Globals.GlobalProfile.sProf)

        Dim rRect As sRect

        Select Case prof.Id

            Case 301, 302
                'Rectangular  'Fb, Sq:  b,h 2) Square
                prof.Rect.Clear()
                rRect.b = prof.b
                rRect.h = prof.h
                rRect.y = -prof.b / 2
                rRect.z = 0

                prof.Rect.Add(rRect)

                If prof.Id = 301 Then
                    prof.Name = "Fb " & prof.h & "x" & prof.b
                Else
                    ' The square's name repeats b; the properties below are still computed from b
                    ' and h.
                    prof.Name = "Sq " & prof.b & "x" & prof.b
                End If

                prof.bmax = prof.b
                prof.hmax = prof.h

                prof.Ax = prof.h * prof.b
                prof.Ay = prof.Ax
                prof.Az = prof.Ax
                ' Ix is taken as h·b³/3, while Iy and Iz are the usual b·h³/12 and h·b³/12.
                prof.Ix = prof.h * prof.b ^ 3 / 3
                prof.Iy = prof.b * prof.h ^ 3 / 12
                prof.Iz = prof.h * prof.b ^ 3 / 12
                prof.Wely1 = prof.b * prof.h ^ 2 / 6
                prof.Welz1 = prof.h * prof.b ^ 2 / 6
                ' The plastic moduli use /4 against /6 for the elastic ones, a ratio of 1.5. With
                ' b = 20 and h = 100, Wel,y = 33,333 mm³ and Wpl,y = 50,000 mm³.
                prof.Wply = prof.b * prof.h ^ 2 / 4
                prof.Wplz = prof.h * prof.b ^ 2 / 4
                ' Dividing an area in mm² by 10^6 gives m², so multiplying by a density per m³
                ' gives mass per metre. f is the perimeter in mm divided by 1000, giving surface
                ' in m² per metre; b = 20 and h = 100 give 0.24.
                prof.g = prof.Ax * MatSteel.dens / 1000000
                prof.f = 2 * (prof.b + prof.h) / 1000

            Case 303  'Roundsection
                prof.hmax = prof.d
                prof.bmax = prof.d

                prof.Name = "Rb D" & prof.d
                ' For a round bar, Ix is the polar moment πd⁴/32, twice Iy. With d = 20: Ax =
                ' 314.2 mm², Wel = 785.4 mm³ and Wpl = d³/6 = 1333.3 mm³.
                prof.Ax = System.Math.PI * prof.d ^ 2 / 4
                prof.Ay = prof.Ax
                prof.Az = prof.Ax
                prof.Ix = System.Math.PI * prof.d ^ 4 / 32
                prof.Iy = System.Math.PI * prof.d ^ 4 / 64
                prof.Iz = prof.Iy
                prof.Wely1 = prof.Iy / (prof.d / 2)
                prof.Welz1 = prof.Wely1
                prof.Wply = prof.d ^ 3 / 6
                prof.Wplz = prof.Wply
                prof.g = prof.Ax * MatSteel.dens / 1000000
                prof.f = System.Math.PI * prof.d / 1000

            Case 310  'Tube
                ' i is the inner diameter and cc the centre-line diameter. Both are only
                ' meaningful while d > 2t; otherwise i drops to zero or below.
                Dim i As Single = prof.d - 2 * prof.t
                Dim cc As Single = prof.d - prof.t    'Center line

                prof.Name = "Tube " & prof.d & "x" & prof.t
                prof.bmax = prof.d
                prof.hmax = prof.d

                prof.Ax = System.Math.PI * (prof.d ^ 2 - i ^ 2) / 4
                prof.Ay = prof.Ax / 2
                prof.Az = prof.Ay
                ' This form, built on the mean diameter, equals the annulus polar moment π(d⁴ −
                ' i⁴)/32. With d = 100 and t = 10: cc = 90, so Ix = π·90·10·(2025 + 25) ≈ 5.796E+6
                ' mm⁴, the same as π(1E+8 − 4.096E+7)/32. Ax ≈ 2827 mm².
                prof.Ix = System.Math.PI * cc * prof.t * ((cc / 2) ^ 2 + prof.t * prof.t / 4)
                prof.Iy = System.Math.PI * (prof.d ^ 4 - i ^ 4) / 64
                prof.Iz = prof.Iy
                prof.Wely1 = prof.Iy / (prof.d / 2)
                prof.Welz1 = prof.Wely1
                ' The plastic modulus is the solid value d³/6 minus that of the hole, i³/6.
                prof.Wply = (prof.d ^ 3 - i ^ 3) / 6
                prof.Wplz = prof.Wply

                prof.g = prof.Ax * MatSteel.dens / 1000000
                prof.f = System.Math.PI * prof.d / 1000

            Case 320  'Edge protection rail
                ' Fixed outline of 300 wide, 20 thick plates at z = 0 and z = 580, joined by a 10
                ' × 560 web running from y = -10 to 0, for a total height of 600. Only the
                ' rectangles and extents are set here; no input dimension is read.
                prof.Rect.Clear()
                rRect.b = 300
                rRect.h = 20
                rRect.y = -150
                rRect.z = 0
                prof.Rect.Add(rRect)

                rRect.b = 10
                rRect.h = 560
                rRect.y = -10
                rRect.z = 20
                prof.Rect.Add(rRect)

                rRect.b = 300
                rRect.h = 20
                rRect.y = -150
                rRect.z = 580
                prof.Rect.Add(rRect)

                prof.hmax = 600
                prof.bmax = 300
                prof.ymax = 150
                prof.ymin = -150
                prof.zmax = 600
                prof.zmin = 0


        End Select

    End Sub

    ''' <summary>
    ''' Copies user-entered properties from dimRecord by position, 0 to 10 in the order Ax, Ay, Az,
    ''' Ix, Iy, Iz, Iw, Wel,y, Wel,z, Wpl,y, Wpl,z. The list must hold at least 11 entries in that
    ''' order, or the indexing throws.
    ''' </summary>
    Public Sub ConvertProf300(ByRef prof As Globals.GlobalProfile.sProf)

        prof.Ax = prof.dimRecord(0).inp
        prof.Ay = prof.dimRecord(1).inp
        prof.Az = prof.dimRecord(2).inp
        prof.Ix = prof.dimRecord(3).inp
        prof.Iy = prof.dimRecord(4).inp
        prof.Iz = prof.dimRecord(5).inp
        prof.Iw = prof.dimRecord(6).inp
        prof.Wely1 = prof.dimRecord(7).inp
        prof.Welz1 = prof.dimRecord(8).inp
        prof.Wply = prof.dimRecord(9).inp
        prof.Wplz = prof.dimRecord(10).inp

    End Sub

    ''' <summary>
    ''' With mm² and N/mm², dividing by 1000 gives kN and dividing by 10^6 gives kNm. Shear uses
    ''' fyk/√3, and Vy is further divided by SetupSteel.shearFactor. The partial factor comes from
    ''' prof.gm0. Example: Ax = 2827, fyk = 355 and gm0 = 1.0 give NtRd ≈ 1003.6 kN, and NcRd is the
    ''' same value.
    ''' </summary>
    Public Sub CalcCapacity300(ByRef prof As Globals.GlobalProfile.sProf)
        Dim ud, ue As Single
        Dim ua, ub, uc, uf As Single

        'Parameter
        'Normalforce
        'Nt,Rd
        prof.NtRd = prof.Ax * prof.fyk / prof.gm0 / 1000
        'Nc,Rd
        prof.NcRd = prof.Ax * prof.fyk / prof.gm0 / 1000
        'Moment
        prof.MyRdpos = prof.Wply * prof.fyk / 1000000 / prof.gm0
        'Neg
        prof.MyRdneg = prof.Wyneg * prof.fyk / 1000000 / prof.gm0
        'ShearForce
        prof.VzRd = prof.Az * (prof.fyk / Math.Sqrt(3.0#)) / prof.gm0 / 1000
        'Vy,Rd
        prof.VyRd = prof.Ay * (prof.fyk / Math.Sqrt(3.0#)) / prof.gm0 / 1000 / SetupSteel.shearFactor

    End Sub

    ''' <summary>
    ''' Rebuilds propRecord with weight, surface and section properties, and capRecord with
    ''' material, classes and resistances. Both lists are cleared first, so repeated calls replace
    ''' them. It reads results, so it must run after CalcProf300 and CalcCapacity300.
    ''' </summary>
    Public Sub PrepareWriteProf300(ByRef prof As Globals.GlobalProfile.sProf)

        prof.propRecord.Clear()
        Dim wRecord As sProfRecord

        'g
        wRecord.Symbol = "g = "
        wRecord.Value = Format(prof.g, "#0.0") & " kg/m"


        prof.propRecord.Add(wRecord)

        'S
        wRecord.Symbol = "S = "
        wRecord.Value = Format(prof.f, "#0.000") & "m2/m"
        prof.propRecord.Add(wRecord)

        'Ax
        wRecord.Symbol = "Ax = "
        wRecord.Value = Format(prof.Ax, "#0") & " mm2"
        prof.propRecord.Add(wRecord)

        'Ay
        wRecord.Symbol = "Ay = "
        wRecord.Value = Format(prof.Ay, "#0") & " mm2"
        prof.propRecord.Add(wRecord)

        'Az
        wRecord.Symbol = "Az = "
        wRecord.Value = Format(prof.Az, "#0") & " mm2"
        prof.propRecord.Add(wRecord)

        'Ix
        wRecord.Symbol = "Ix = "
        ' "0.000E+0" prints three decimals in scientific form, so 5,796,238 shows as "5.796E+6".
        ' "#0" rounds to a whole number.
        wRecord.Value = Format(prof.Ix, "0.000E+0") & " mm4"
        prof.propRecord.Add(wRecord)
        'Iy
        wRecord.Symbol = "Iy = "
        wRecord.Value = Format(prof.Iy, "0.000E+0") & " mm4"
        prof.propRecord.Add(wRecord)

        'Iz
        wRecord.Symbol = "Iz = "
        wRecord.Value = Format(prof.Iz, "0.000E+0") & " mm4"
        prof.propRecord.Add(wRecord)


        'Wel,y
        wRecord.Symbol = "Wel,y = "
        wRecord.Value = Format(prof.Wely1, "0.000E+0") & " mm3"
        prof.propRecord.Add(wRecord)

        'Wel,z
        wRecord.Symbol = "Wel,z = "
        wRecord.Value = Format(prof.Welz1, "0.000E+0") & " mm3"
        prof.propRecord.Add(wRecord)

        'Wpl,y
        wRecord.Symbol = "Wpl,y = "
        wRecord.Value = Format(prof.Wply, "0.000E+0") & " mm3"
        prof.propRecord.Add(wRecord)

        'Wpl,z
        wRecord.Symbol = "Wpl,z = "
        wRecord.Value = Format(prof.Wplz, "0.000E+0") & " mm3"
        prof.propRecord.Add(wRecord)


        prof.capRecord.Clear()

        wRecord.Symbol = "Material: "
        wRecord.Value = prof.MatName
        prof.capRecord.Add(wRecord)

        'SectionClass
        wRecord.Symbol = "Secton Class N:"
        ' The classes shown are ScN and ScMypos; the ScW set by CalcSectionClass310 is not listed.
        wRecord.Value = Format(prof.ScN, "#0")
        prof.capRecord.Add(wRecord)

        'SectionClass
        wRecord.Symbol = "Secton Class My:"
        wRecord.Value = Format(prof.ScMypos, "#0")
        prof.capRecord.Add(wRecord)

        'My,Rd
        wRecord.Symbol = "My,Rd ="
        ' Printed as whole numbers without units; CalcCapacity300 computes them in kNm and kN.
        wRecord.Value = Format(prof.MyRdpos, "#0")
        prof.capRecord.Add(wRecord)

        'Vz,Rd
        wRecord.Symbol = "Vzrd ="
        wRecord.Value = Format(prof.VzRd, "#0")
        prof.capRecord.Add(wRecord)

    End Sub

End Module
