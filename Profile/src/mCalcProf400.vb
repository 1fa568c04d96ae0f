Imports Globals.GlobalProfile
Imports Globals.GlobalMaterial
Imports Globals.GlobalVariables
Imports Globals.GlobalSetupSteelWeld
Imports Globals
Imports Helpers

Module mCalcProf400

    ''' <summary>
    ''' Uses the same formulas as CalcCapacity300, but takes the partial factor from
    ''' SetupSteel.Country.gm0 instead of prof.gm0. Changing the country setup therefore changes
    ''' these results without touching prof.
    ''' </summary>
    Public Sub CalcCapacity400(ByRef prof As Globals.GlobalProfile.sProf)
        Dim ud, ue As Single
        Dim ua, ub, uc, uf As Single

        'Parameter
        'Normalforce
        'Nt,Rd
        prof.NtRd = prof.Ax * prof.fyk / SetupSteel.Country.gm0 / 1000
        'Nc,Rd
        prof.NcRd = prof.Ax * prof.fyk / SetupSteel.Country.gm0 / 1000

        'Moment
        prof.MyRdpos = prof.Wply * prof.fyk / 1000000 / SetupSteel.Country.gm0
        'Neg
        prof.MyRdneg = prof.Wyneg * prof.fyk / 1000000 / SetupSteel.Country.gm0
        'ShearForce
        prof.VzRd = prof.Az * (prof.fyk / Math.Sqrt(3.0#)) / SetupSteel.Country.gm0 / 1000
        'Vy,Rd
        prof.VyRd = prof.Ay * (prof.fyk / Math.Sqrt(3.0#)) / SetupSteel.Country.gm0 / 1000 / SetupSteel.shearFactor

    End Sub

    ''' <summary>
    ''' Reads stiffener dimensions from dimRecord by position: h, b, tw, tf and a for 410, and h, b,
    ''' tw and tf for 411. It then builds the name. plb and plt must already be set, because the 410
    ''' name includes them. Other Ids leave prof unchanged.
    ''' </summary>
    Public Sub ConvertProf400(ByRef prof As Globals.GlobalProfile.sProf)

        Select Case prof.Id

            Case 410  'Pl + L
                prof.sth = prof.dimRecord(0).inp
                prof.stb = prof.dimRecord(1).inp
                prof.sttw = prof.dimRecord(2).inp
                prof.sttf = prof.dimRecord(3).inp
                prof.sta = prof.dimRecord(4).inp

                ' Plate sizes are rounded by "#0", while stiffener dimensions are joined as
                ' stored.
                prof.Name = "Pl " & Format(prof.plb, "#0") & "x" & Format(prof.plt, "#0") & " + L " & prof.sth & "x" & prof.stb & "x" & prof.sttw & "x" & prof.sttf

            Case 411 'T
                prof.sth = prof.dimRecord(0).inp
                prof.stb = prof.dimRecord(1).inp
                prof.sttw = prof.dimRecord(2).inp
                prof.sttf = prof.dimRecord(3).inp

                prof.Name = "T " & prof.sth & "x" & prof.stb & "x" & prof.sttw & "x" & prof.sttf

        End Select

    End Sub

    ''' <summary>
    ''' Computes gross properties of a plate with one stiffener. For 401 to 405 it combines the
    ''' plate with stiffener values already on prof (stax, stez, stiy). For 410 and 411 it builds
    ''' the stiffener from rectangles and passes them to CalcRect. The extents after the Select are
    ''' set for every Id.
    ''' </summary>
    Public Sub CalcProf400(ByRef prof As Globals.GlobalProfile.sProf)
        Dim rRect As sRect

        Select Case prof.Id
            Case 401 To 405
                prof.Name = "Pl " & Format(prof.plb, "#0") & "x" & Format(prof.plt, "#0") & " + " & prof.NameStiff

                ' Ax adds the stiffener area stax. stg and g are mass per metre, using 10^-6 to
                ' convert mm² to m².
                prof.Ax = prof.plb * prof.plt + prof.stax

                prof.stg = MatSteel.dens * prof.stax * 0.000001

                prof.g = MatSteel.dens * prof.Ax * 0.000001

                ' Az is only the stiffener web area sth·sttw.
                prof.Az = prof.sth * prof.sttw

                'Iy
                prof.ez = (prof.stez + prof.plt / 2) * prof.stax / prof.Ax
                ' Parallel-axis sum: the plate's and stiffener's own inertia plus each area times
                ' its squared distance to the combined centroid. In the example this adds 4.17E+4
                ' (plate) plus stiy, then 5000·9.17² ≈ 4.2E+5 and 1000·45.83² ≈ 2.1E+6.
                prof.Iy = prof.plb * prof.plt ^ 3 / 12 + prof.stiy
                prof.Iy = prof.Iy + prof.plb * prof.plt * prof.ez ^ 2 + prof.stax * (prof.stez + prof.plt / 2 - prof.ez) ^ 2
                prof.ezel = prof.ez + prof.plt / 2

            Case 410
                prof.Rect.Clear()

                ' The web rectangle is sttw wide, centred on y = 0 and rises from z = 0 to sth −
                ' sttf, where the flange rectangle sits.
                rRect.h = prof.sth - prof.sttf
                rRect.b = prof.sttw
                rRect.y = -prof.sttw / 2
                rRect.z = 0
                prof.Rect.Add(rRect)

                rRect.b = prof.stb
                rRect.h = prof.sttf
                ' The flange starts at −sttw/2 − sta. With sta = 0, its left edge is flush with
                ' the web's left face and it extends stb to the right.
                rRect.y = -prof.sttw / 2 - prof.sta
                rRect.z = prof.sth - prof.sttf
                prof.Rect.Add(rRect)

                ' CalcRect returns an updated profile that replaces prof. The stiffener mass is
                ' found by subtracting the plate area plb·plt from the resulting Ax.
                prof = CalcRect(prof)
                prof.stg = MatSteel.dens * (prof.Ax - prof.plb * prof.plt) * 0.000001

            Case 411  'Tee
                prof.Rect.Clear()
                rRect.h = prof.sth - prof.sttf
                rRect.b = prof.sttw
                rRect.y = -prof.sttw / 2
                rRect.z = 0
                prof.Rect.Add(rRect)

                rRect.b = prof.stb
                rRect.h = prof.sttf
                ' For the tee, the flange is centred on the web.
                rRect.y = -prof.stb / 2
                rRect.z = prof.sth - prof.sttf
                prof.Rect.Add(rRect)

                prof = CalcRect(prof)

        End Select

        ' Runs for every Id, matched or not: width plb, height plt + sth, and z from 0 to hmax.
        prof.bmax = prof.plb
        prof.hmax = prof.plt + prof.sth
        prof.ymax = prof.plb / 2
        prof.ymin = -prof.plb / 2
        prof.zmin = 0
        prof.zmax = prof.hmax

    End Sub

    ''' <summary>
    ''' dimRecord is replaced only for 405 (h, tw, c, g) and for Ids below 405 (h, b, tw, tf, r, cy,
    ''' cz, g), each list headed by a "Stiffener" row with an empty value. For 410 and 411,
    ''' dimRecord is left as entered, which ConvertProf400 reads by position.
    ''' </summary>
    Public Sub PrepareWriteProf400(ByRef prof As Globals.GlobalProfile.sProf)

        Dim wRecord As sProfRecord

        'Stiffeners
        If prof.Id = 405 Then    'Flat plate
            prof.dimRecord.Clear()
            'h
            wRecord.Symbol = "Stiffener"
            wRecord.Value = ""
            prof.dimRecord.Add(wRecord)

            wRecord.Symbol = "h ="
            wRecord.Value = Format(prof.sth, "#0") & " mm"
            prof.dimRecord.Add(wRecord)

            'tw
            wRecord.Symbol = "tw ="
            wRecord.Value = Format(prof.sttw, "#0.0") & " mm"
            prof.dimRecord.Add(wRecord)
            wRecord.Symbol = "c ="
            wRecord.Value = Format(prof.stc, "#0.0") & " mm"
            prof.dimRecord.Add(wRecord)

            'g
            wRecord.Symbol = "g ="
            wRecord.Value = Format(prof.stg, "#0.0") & " kg/m"
            prof.dimRecord.Add(wRecord)

        ElseIf prof.Id < 405 Then
            prof.dimRecord.Clear()
            'h
            wRecord.Symbol = "Stiffener"
            wRecord.Value = ""
            prof.dimRecord.Add(wRecord)

            wRecord.Symbol = "h ="
            wRecord.Value = Format(prof.sth, "#0") & " mm"
            prof.dimRecord.Add(wRecord)

            wRecord.Symbol = "b ="
            wRecord.Value = Format(prof.stb, "#0") & " mm"
            prof.dimRecord.Add(wRecord)

            'tw
            wRecord.Symbol = "tw ="
            wRecord.Value = Format(prof.sttw, "#0.0") & " mm"
            prof.dimRecord.Add(wRecord)
            'tf
            wRecord.Symbol = "tf ="
            wRecord.Value = Format(prof.sttf, "#0.0") & " mm"
            prof.dimRecord.Add(wRecord)

            'r
            wRecord.Symbol = "r ="
            wRecord.Value = Format(prof.str1, "#0.0") & " mm"
            prof.dimRecord.Add(wRecord)
            wRecord.Symbol = "cy ="
            wRecord.Value = Format(prof.stcy, "#0.0") & " mm"
            prof.dimRecord.Add(wRecord)
            wRecord.Symbol = "cz ="
            wRecord.Value = Format(prof.stcz, "#0.0") & " mm"
            prof.dimRecord.Add(wRecord)
            wRecord.Symbol = "g ="
            wRecord.Value = Format(prof.stg, "#0.0") & " kg/m"
            prof.dimRecord.Add(wRecord)

        End If

        prof.propRecord.Clear()
        'be
        wRecord.Symbol = "be = "
        wRecord.Value = Format(prof.plbe, "#0.0") & " mm"
        prof.propRecord.Add(wRecord)

        'g
        wRecord.Symbol = "g = "
        wRecord.Value = Format(prof.g, "#0.0") & " kg/m"
        prof.propRecord.Add(wRecord)

        'ez
        wRecord.Symbol = "ez = "
        wRecord.Value = Format(prof.ezel, "#0.0") & " mm"
        prof.propRecord.Add(wRecord)

        'Ax
        wRecord.Symbol = "Ax = "
        wRecord.Value = Format(prof.Ax, "0.000E+0") & " mm2"
        prof.propRecord.Add(wRecord)

        'Az
        wRecord.Symbol = "Az = "
        wRecord.Value = Format(prof.Az, "0.000E+0") & " mm2"
        prof.propRecord.Add(wRecord)

        'Iy
        wRecord.Symbol = "Iy = "
        wRecord.Value = Format(prof.Iy, "0.000E+0") & " mm4"
        prof.propRecord.Add(wRecord)

        'Iz
        wRecord.Symbol = "Iz ="
        ' This row shows stiz, the stiffener's value.
        wRecord.Value = Format(prof.stiz, "0.000E+0") & " mm4"
        prof.propRecord.Add(wRecord)

        'Wel,y1
        wRecord.Symbol = "Wel,y = "
        wRecord.Value = Format(prof.Wely1, "0.000E+0") & " mm3"
        prof.propRecord.Add(wRecord)

        prof.capRecord.Clear()

        'Material:
        wRecord.Symbol = "Material: "
        ' The material name comes from the global MatSteel, where the 300 series uses
        ' prof.MatName.
        wRecord.Value = MatSteel.MatData.Name
        prof.capRecord.Add(wRecord)

        'SectionClass
        wRecord.Symbol = "Secton Class N:"
        wRecord.Value = Format(prof.ScN, "#0")
        prof.capRecord.Add(wRecord)

        'SectionClass
        wRecord.Symbol = "Secton Class My:"
        wRecord.Value = Format(prof.ScMypos, "#0")
        prof.capRecord.Add(wRecord)

        'My,Rd
        wRecord.Symbol = "My,Rd ="
        wRecord.Value = Format(prof.MyRdpos, "#0")
        prof.capRecord.Add(wRecord)

        'Vz,Rd
        wRecord.Symbol = "Vzrd ="
        wRecord.Value = Format(prof.VzRd, "#0")
        prof.capRecord.Add(wRecord)

    End Sub

    ''' <summary>
    ''' First sets every effective value equal to its gross value, so with no reduction the section
    ''' stays gross. It then derives a reduction factor ra from the flange slenderness. If part of
    ''' the flange is ineffective, it adds two edge strips and gets the My1 centroid and inertia
    ''' from CalcEff.
    ''' </summary>
    Public Sub CalcEffSection400(prof As Globals.GlobalProfile.sProf)
        Dim teff As Single
        Dim ld As Single
        Dim k As Integer
        Dim e_lim As Single
        Dim ra As Single
        Dim ue As Single
        Dim uf As Single
        Dim ug As Single
        Dim uh As Single
        Dim ui As Single
        Dim uj As Single

        'REV23  start*************************************************
        'Initiation
        prof.ezeffMy1 = prof.ezel
        prof.ezeffMy2 = prof.ezel
        prof.IyeffMy1 = prof.Iy
        prof.IyeffMy2 = prof.Iy

        prof.Axeff = prof.Ax
        prof.Izeff = prof.Iz

        'For z direction?
        prof.eyeffMz = prof.ey
        prof.Weffy1pos = prof.Wely1
        prof.Weffy1neg = prof.Wely1
        prof.Weffy2pos = prof.Wely2
        prof.Weffy2neg = prof.Wely2

        prof.Axeff = prof.Ax

        ' ld is (plb/2)/plt divided by 28.4·ε·√0.43. With plb = 500, plt = 10 and ε = 1: 25/18.62
        ' ≈ 1.342.
        ld = prof.plb / 2 / prof.plt / (28.4 * prof.epsilon * Math.Sqrt(0.43))

        ' ld = 1.342 gives ra = 1.154/1.802 ≈ 0.641. Just above 0.748 the formula gives slightly
        ' more than 1 (0.560/0.5595 ≈ 1.0009), which the cap below removes.
        If ld > 0.748 Then
            ra = (ld - 0.188) / ld ^ 2
        Else
            ra = 1.0
        End If
        If ra > 1.0 Then ra = 1.0
        'REV23
        If SetupSteel.respFlangebuck = False Then
            ' With respFlangebuck False, ra = 1, so twei = 0 and no strips are added.
            ra = 1
        End If
        'Rectangleect   My,ef1    REV23  into 2 rect 28022022
        Dim twei As Single = (1 - ra) * prof.cf1
        prof.RectMy1.Clear()
        prof.RectN.Clear()
        prof.RectEff.Clear()
        Dim rect As sRect
        'RectN REV23
        If twei <> 0 Then
            rect.b = twei
            rect.h = prof.tf1
            ' Two strips of thickness tf1 at z = 0: one ends at y = b1/2 and the other starts at
            ' −b1/2. Each is added to all three lists.
            rect.y = prof.b1 / 2 - rect.b
            rect.z = 0
            prof.RectMy1.Add(rect)
            prof.RectN.Add(rect)
            prof.RectEff.Add(rect)
            rect.b = twei
            rect.h = prof.tf1
            rect.y = -prof.b1 / 2
            rect.z = 0
            prof.RectMy1.Add(rect)
            prof.RectN.Add(rect)
            prof.RectEff.Add(rect)

            'Cal ez, Iy, Wy
            Dim feff As sProfEff = CalcEff(prof)

            prof.ezeffMy1 = feff.ezEff
            prof.IyeffMy1 = feff.IyEff

        End If

        'REV23 end

    End Sub

End Module
