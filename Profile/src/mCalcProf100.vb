Imports Globals

''' <summary>
''' Computes derived geometry, section classes and effective section properties for steel profiles
''' held in a GlobalProfile.sProf passed by reference, then fills its propRecord, effRecord and
''' capRecord lists with labelled text lines that carry units. Each profile family has its own
''' routines, keyed by the number in the name, and every routine writes straight back into the same
''' prof. The routines also read the material density and the country gm0 setting. For the 140
''' family the data dependencies fix the order. CalcProf140 sets the flat widths cw and cf1,
''' CalcSectionClass140 grades them, CalcEffSection140 builds reduced sections from rectangle lists,
''' and PrepareWriteProf140 turns the results into display records. The write routines only format
''' what is already stored, so they show old or zero values if the earlier steps have not run.
''' </summary>
Module mCalcProf100

    ''' <summary>
    ''' Fills the derived dimensions of a rolled profile with root radius r1 from its entered sizes.
    ''' Each flat internal part is measured between the root radii, so it is the gross size less r
    ''' and, for a flange, less half of tw.
    ''' </summary>
    Public Sub CalcProf100(ByRef prof As GlobalProfile.sProf)

        '--- Calculate geomtry
        prof.bmax = prof.b1
        prof.hmax = prof.h
        prof.tmax = prof.tf1
        ' With Ax in mm² and dens in kg/m³, dividing by 1000^2 converts mm² to m², giving the kg/m
        ' shown in the records; e.g. Ax = 5380 and dens = 7850 give 5380 × 7850 / 1e6 = 42.2.
        prof.g = prof.Ax * GlobalMaterial.MatSteel.dens / 1000 ^ 2
        prof.r = prof.r1
        prof.hw = prof.h - prof.tf1 - prof.tf2
        ' Web flat between the root radii: h = 300, tf1 = tf2 = 10 and r = 15 give hw = 280 and cw
        ' = 250.
        prof.cw = prof.h - prof.tf1 - prof.tf2 - 2 * prof.r
        ' Flange outstand from the web root: b1 = 150, r = 15 and tw = 7 give 75 − 15 − 3.5 =
        ' 56.5.
        prof.cf1 = prof.b1 / 2 - prof.r - prof.tw / 2
        prof.cf2 = prof.b2 / 2 - prof.r - prof.tw / 2

        ' Ids 130 to 134 take a horizontal offset from et, measured from the flange edge; e.g. b1
        ' = 100 and et = 30 give ey = −20. All other ids stay centred at 0.
        If prof.Id >= 130 And prof.Id < 135 Then
            prof.ey = -prof.b1 / 2 + prof.et
        Else
            prof.ey = 0
        End If
        ' The elastic and plastic z positions are all taken at mid-height, and Wely2 is copied
        ' from Wely1, so both extreme fibres get the same elastic modulus.
        prof.ez = prof.h / 2
        prof.ezel = prof.h / 2
        prof.ezpl = prof.h / 2

        prof.Wely2 = prof.Wely1

    End Sub

    ''' <summary>
    ''' Derives the values for the 140 family. Its flat widths deduct 1.5 times the wall thickness
    ''' at each end, the same 1.5·tf1 edge offset that CalcEffSection140 uses to place its web
    ''' holes; e.g. h = 200 and tf1 = 8 give cw = 200 − 24 = 176.
    ''' </summary>
    Public Sub CalcProf140(ByRef prof As GlobalProfile.sProf)

        '--- Calculate geomtry

        prof.bmax = prof.b1
        prof.hmax = prof.h

        ' Shear areas are taken as two walls of thickness tf1, running across the width for Ay and
        ' down the depth for Az.
        prof.Ay = 2 * prof.b1 * prof.tf1
        prof.Az = 2 * prof.h * prof.tf1


        prof.g = prof.Ax * GlobalMaterial.MatSteel.dens / 1000 ^ 2

        prof.r = prof.r1
        prof.hw = prof.h - prof.tf1 - prof.tf2
        prof.cw = prof.h - 3 * prof.tf1
        prof.cf1 = prof.b1 - 3 * prof.tw
        prof.cf2 = prof.b2 - 3 * prof.tw

        prof.ey = 0
        prof.ez = prof.h / 2

        prof.eyel = 0
        prof.ezel = prof.h / 2


    End Sub

    ''' <summary>
    ''' Sets the values of the 150 family from the single dimension d: both extents equal d and the
    ''' centre lies d/2 from the outer edge.
    ''' </summary>
    Public Sub CalcProf150(ByRef prof As GlobalProfile.sProf)

        '--- Calculate geomtry
        prof.bmax = prof.d
        prof.hmax = prof.d

        prof.g = prof.Ax * GlobalMaterial.MatSteel.dens / 1000 ^ 2
        prof.ey = 0
        prof.ez = prof.d / 2

        prof.eyel = 0
        prof.ezel = prof.d / 2

    End Sub

    Public Sub CalcCapacity140(ByRef prof As GlobalProfile.sProf)

    End Sub

    ''' <summary>
    ''' Grades the flange and web from their width-to-thickness ratios against limits scaled by
    ''' prof.epsilon, then combines the part classes into classes for N, My and Mz. cw, cf1, tw and
    ''' tf1 must already be set; a zero thickness makes a ratio infinite or NaN, which fails every
    ''' test and ends in class 4.
    ''' </summary>
    Public Sub CalcSectionClass140(ByRef prof As GlobalProfile.sProf)

        Dim cf1t, ct As Single
        Dim ub, ua As Single

        ' Ratios drive every test below: cf1 = 200 and tf1 = 6 give cf1t = 33.3, which with
        ' epsilon = 1 is over 33 but within 38, so ScF1y = 2.
        cf1t = prof.cf1 / prof.tf1
        ct = prof.cw / prof.tw

        '--- Flange
        If cf1t <= 33 * prof.epsilon Then
            prof.ScF1y = 1
        ElseIf cf1t <= 38 * prof.epsilon Then
            prof.ScF1y = 2
        ElseIf cf1t < 42 * prof.epsilon Then
            ' The third flange limit is a strict less-than while the first two allow equality, so
            ' a ratio exactly on 42·epsilon falls to class 4.
            prof.ScF1y = 3
        Else
            prof.ScF1y = 4
        End If

        '--- Web
        If ct < 33 * prof.epsilon Then
            ' ScW grades the web for uniform compression with the same 33/38/42 limits but uses
            ' strict comparisons throughout, so a ratio equal to a limit drops one class.
            prof.ScW = 1
        ElseIf ct < 38 * prof.epsilon Then
            prof.ScW = 2
        ElseIf ct < 42 * prof.epsilon Then
            prof.ScW = 3
        Else
            prof.ScW = 4
        End If
        If ct < 72 * prof.epsilon Then
            ' ScWy grades the web in bending with the wider 72/83/124 limits; e.g. ct = 100 with
            ' epsilon = 1 is under 124 but not under 83, giving class 3.
            prof.ScWy = 1
        ElseIf ct < 83 * prof.epsilon Then
            prof.ScWy = 2
        ElseIf ct < 124 * prof.epsilon Then
            prof.ScWy = 3
        Else
            ' Class 4 section, effective
            prof.ScWy = 4
        End If
        If cf1t < 72 * prof.epsilon Then
            ' ScWz applies the bending limits to the flange ratio cf1t rather than to ct.
            prof.ScWz = 1
        ElseIf cf1t < 83 * prof.epsilon Then
            prof.ScWz = 2
        ElseIf cf1t < 124 * prof.epsilon Then
            prof.ScWz = 3
        Else
            ' Class 4 section, effective
            prof.ScWz = 4
        End If

        '--- Class profil
        If prof.ScWy < 2 And prof.ScF1y < 2 Then
            ' A combined class is the worse of its two parts, because each branch needs both parts
            ' below the next class: a class 1 web with a class 3 flange gives 3.
            prof.ScMypos = 1
        ElseIf prof.ScWy < 3 And prof.ScF1y < 3 Then
            prof.ScMypos = 2
        ElseIf prof.ScWy < 4 And prof.ScF1y < 4 Then
            prof.ScMypos = 3
        Else
            ' Class 4 section, effective
            prof.ScMypos = 4
        End If
        If prof.ScW < 2 And prof.ScF1y < 2 Then
            prof.ScN = 1
        ElseIf prof.ScW < 3 And prof.ScF1y < 3 Then
            prof.ScN = 2
        ElseIf prof.ScW < 4 And prof.ScF1y < 4 Then
            prof.ScN = 3
        Else
            ' Class 4 section, effective
            prof.ScN = 4
        End If

        ' About z the webs are the compressed flanges, so ScF1z takes the web's class ScW.
        prof.ScF1z = prof.ScW
        If prof.ScF1z < 2 And prof.ScWz < 2 Then
            prof.ScMz = 1
        ElseIf prof.ScF1z < 3 And prof.ScWz < 3 Then
            prof.ScMz = 2
        ElseIf prof.ScF1z < 4 And prof.ScWz < 4 Then
            prof.ScMz = 3
        Else
            ' Class 4 section, effective
            prof.ScMz = 4
        End If

    End Sub

    ''' <summary>
    ''' Applies exactly the same limits and combinations as CalcSectionClass140 to the 150 family,
    ''' so any change to one set of thresholds must be repeated in the other.
    ''' </summary>
    Public Sub CalcSectionClass150(ByRef prof As GlobalProfile.sProf)

        Dim cf1t, ct As Single
        Dim ub, ua As Single

        ' Same ratios as in the 140 routine; zero widths or thicknesses give infinite or NaN
        ' ratios, which land in class 4.
        cf1t = prof.cf1 / prof.tf1
        ct = prof.cw / prof.tw

        '--- Flange
        If cf1t <= 33 * prof.epsilon Then
            prof.ScF1y = 1
        ElseIf cf1t <= 38 * prof.epsilon Then
            prof.ScF1y = 2
        ElseIf cf1t < 42 * prof.epsilon Then
            prof.ScF1y = 3
        Else
            prof.ScF1y = 4
        End If

        '--- Web
        If ct < 33 * prof.epsilon Then
            prof.ScW = 1
        ElseIf ct < 38 * prof.epsilon Then
            prof.ScW = 2
        ElseIf ct < 42 * prof.epsilon Then
            prof.ScW = 3
        Else
            prof.ScW = 4
        End If
        If ct < 72 * prof.epsilon Then
            prof.ScWy = 1
        ElseIf ct < 83 * prof.epsilon Then
            prof.ScWy = 2
        ElseIf ct < 124 * prof.epsilon Then
            prof.ScWy = 3
        Else
            ' Class 4 section, effective
            prof.ScWy = 4
        End If

        If cf1t < 72 * prof.epsilon Then
            prof.ScWz = 1
        ElseIf cf1t < 83 * prof.epsilon Then
            prof.ScWz = 2
        ElseIf cf1t < 124 * prof.epsilon Then
            prof.ScWz = 3
        Else
            ' Class 4 section, effective
            prof.ScWz = 4
        End If

        '--- Class profil
        If prof.ScWy < 2 And prof.ScF1y < 2 Then
            prof.ScMypos = 1
        ElseIf prof.ScWy < 3 And prof.ScF1y < 3 Then
            prof.ScMypos = 2
        ElseIf prof.ScWy < 4 And prof.ScF1y < 4 Then
            prof.ScMypos = 3
        Else
            ' Class 4 section, effective
            prof.ScMypos = 4
        End If
        If prof.ScW < 2 And prof.ScF1y < 2 Then
            prof.ScN = 1
        ElseIf prof.ScW < 3 And prof.ScF1y < 3 Then
            prof.ScN = 2
        ElseIf prof.ScW < 4 And prof.ScF1y < 4 Then
            prof.ScN = 3
        Else
            ' Class 4 section, effective
            prof.ScN = 4
        End If
        ' About z the webs are the compressed flanges, so ScF1z takes the web's class ScW.
        prof.ScF1z = prof.ScW
        If prof.ScF1z < 2 And prof.ScWz < 2 Then
            prof.ScMz = 1
        ElseIf prof.ScF1z < 3 And prof.ScWz < 3 Then
            prof.ScMz = 2
        ElseIf prof.ScF1z < 4 And prof.ScWz < 4 Then
            prof.ScMz = 3
        Else
            ' Class 4 section, effective
            prof.ScMz = 4
        End If
    End Sub


    ''' <summary>
    ''' Builds the effective cross-sections of a class 4 box of the 140 family. It adds rectangles
    ''' for ineffective zones to RectMy1 and RectMy2 (My), RectN (N), RectMz (Mz) and the working
    ''' list RectEff, calls CalcEff(prof) after each stage, and stores the returned centroid,
    ''' inertia and area. The stages must run in this order because later ones reuse earlier
    ''' results: the web stage needs ezeffMy1 from the flange stage, and the compression stage
    ''' starts from the flange holes in RectN.
    ''' </summary>
    Public Sub CalcEffSection140(ByRef prof As GlobalProfile.sProf)

        Dim ua As Integer
        Dim ub As Single
        Dim kf, kw, psi As Single
        Dim rho_f, rho_w, rho_fz As Single
        Dim rect As GlobalProfile.sRect
        Dim effect As GlobalProfile.sProfEff
        Dim bc, bt, h12, ez, tcomp As Single
        Dim cf1, hc, Ac As Single
        Dim Wcf1 As Single

        '---
        ' Flange: Bending
        kf = 4
        ' rho_f here is the plate slenderness c/t/(28.4·epsilon·√k) and bt is the width reduction;
        ' with k = 4, cf1 = 300, tf1 = 6 and epsilon = 1, rho_f = 50/56.8 = 0.880, so bt = (0.880
        ' − 0.22)/0.774 = 0.852.
        rho_f = prof.cf1 / prof.tf1 / (28.4 * prof.epsilon * Math.Sqrt(kf))
        If rho_f > 0.673 Then
            bt = (rho_f - 0.22) / rho_f ^ 2
        Else
            bt = 1
        End If
        If bt > 1 Then
            bt = 1
        End If

        ' The local cf1 is the ineffective width, (1 − 0.852) × 300 = 44.4 mm in the example; zero
        ' means the flange is fully effective.
        cf1 = (1 - bt) * prof.cf1
        ' All rectangle lists start empty, so repeated calls do not pile up holes from a previous
        ' run.
        prof.RectMy1.Clear()
        prof.RectMy2.Clear()
        prof.RectN.Clear()
        prof.RectEff.Clear()

        ' A fully effective flange keeps the elastic centroid; IyeffMy1 is then left as it already
        ' stands on prof until the web stage changes it.
        If cf1 = 0.0# Then
            prof.ezeffMy1 = prof.ezel
        Else
            '--- create effective area
            rect.b = cf1
            rect.h = prof.tf1
            ' The hole is centred on y = 0 in the top flange at z = 0. It counts for sagging My
            ' and for N, and RectEff holds it for the CalcEff call that follows.
            rect.y = -cf1 / 2
            rect.z = 0
            prof.RectMy1.Add(rect)
            prof.RectN.Add(rect)
            prof.RectEff.Add(rect)
            effect = CType(CalcEff(prof), GlobalProfile.sProfEff)
            prof.ezeffMy1 = effect.ezEff
            prof.IyeffMy1 = effect.IyEff
            ' The same hole, moved to the bottom flange, serves N and RectMy2, which mirrors
            ' RectMy1 for the opposite moment sign. It is added after CalcEff, so the My1 result
            ' sees only the top hole.
            rect.z = prof.h - prof.tf1
            prof.RectN.Add(rect)
            prof.RectMy2.Add(rect)
        End If

        '---
        ' Web bending left side
        hc = prof.ezeffMy1 - 1.5 * prof.tf1
        ' hc is the compressed web depth, from the end of the 1.5·tf1 corner allowance to the
        ' effective neutral axis. psi is the stress ratio across the flat web and is negative when
        ' the far end is in tension; e.g. hc = cw/2 gives psi = −1.
        psi = -(prof.cw - hc) / hc
        ' Buckling factor kw by stress ratio: psi = −1 gives 7.81 + 6.29 + 9.78 = 23.88, and below
        ' −1 the 5.98(1 − psi)² form takes over.
        If psi > 0 Then
            kw = 8.2 / (1.05 + psi)
        ElseIf psi < -1 Then
            kw = 5.98 * (1 - psi) ^ 2
        Else
            kw = 7.81 - 6.29 * psi + 9.78 * psi ^ 2
        End If

        rho_w = prof.cw / prof.tw / (28.4 * prof.epsilon * Math.Sqrt(kw))
        ' The reduction starts only above 0.5 + √(0.085 − 0.055·psi), which is 0.874 at psi = −1
        ' and 0.673 at psi = 1.
        If rho_w > 0.5 + Math.Sqrt(0.085 - 0.055 * psi) Then
            bc = (rho_w - 0.055 * (3 + psi)) / rho_w ^ 2
        Else
            bc = 1
        End If
        If bc > 1 Then
            bc = 1
        End If
        ' h12 is the ineffective web depth, and tcomp is where it starts below the top edge:
        ' 1.5·tf1 plus 40 % of the effective compressed depth bc·hc.
        h12 = (1 - bc) * hc
        tcomp = 1.5 * prof.tf1 + 0.4 * bc * hc

        '--- create effective area
        If h12 <> 0.0# Then
            rect.b = prof.tw
            rect.h = h12
            ' Both webs get the hole, at y = b1/2 − tw and at y = −b1/2, so the section stays
            ' symmetric about z.
            rect.y = prof.b1 / 2 - prof.tw
            rect.z = tcomp
            prof.RectMy1.Add(rect)
            prof.RectEff.Add(rect)
            rect.y = -prof.b1 / 2
            prof.RectMy1.Add(rect)
            prof.RectEff.Add(rect)
            effect = CType(CalcEff(prof), GlobalProfile.sProfEff)
            prof.ezeffMy1 = effect.ezEff
            prof.IyeffMy1 = effect.IyEff
            ' For RectMy2 the web holes are mirrored about mid-height, so they sit the same
            ' distance from the bottom edge.
            rect.z = prof.h - tcomp - h12
            prof.RectMy2.Add(rect)
            rect.y = prof.b1 / 2 - prof.tw
            prof.RectMy2.Add(rect)
        End If
        ' Section moduli to the top and bottom fibres come from the effective inertia and
        ' centroid; if neither stage added a hole, both use the values prof already held.
        prof.Weffy1pos = prof.IyeffMy1 / prof.ezeffMy1
        prof.Weffy2pos = prof.IyeffMy1 / (prof.h - prof.ezeffMy1)

        '---
        ' Web bending right side
        prof.ezeffMy2 = prof.h - prof.ezeffMy1


        '---
        ' Web: Normal compression
        hc = prof.cw
        ' Uniform compression uses k = 4 and psi = 1, so the threshold is 0.673 and the reduction
        ' becomes (λ − 0.22)/λ².
        kw = 4
        rho_w = prof.cw / prof.tw / (28.4 * prof.epsilon * Math.Sqrt(kw))
        psi = 1
        If rho_w > 0.5 + Math.Sqrt(0.085 - 0.055 * psi) Then
            bc = (rho_w - 0.22) / rho_w ^ 2
        Else
            bc = 1
        End If
        If bc > 1 Then
            bc = 1
        End If
        ' Ac is the ineffective web depth, centred at mid-height of each web. RectEff is rebuilt
        ' from RectN, so the flange holes already there count towards Axeff.
        Ac = (1 - bc) * prof.cw
        prof.RectEff.Clear()
        prof.RectMz.Clear()
        prof.RectEff.AddRange(prof.RectN)

        '--- create local effective area
        If Ac <> 0.0# Then
            rect.b = prof.tw
            rect.h = Ac
            rect.y = prof.b1 / 2 - prof.tw
            rect.z = prof.h / 2 - Ac / 2
            prof.RectN.Add(rect)
            prof.RectEff.Add(rect)

            ' RectMz takes only this first web rectangle, at y = b1/2 − tw, before y moves to the
            ' second web.
            prof.RectMz.Add(rect)
            rect.y = -prof.b1 / 2
            prof.RectN.Add(rect)
            prof.RectEff.Add(rect)
        End If
        ' With Ac = 0 CalcEff still runs in this stage, on the flange holes alone.
        effect = CType(CalcEff(prof), GlobalProfile.sProfEff)
        prof.Axeff = effect.AxEff
        ' The compression holes are placed symmetrically, so the effective centroid for N is fixed
        ' at mid-height.
        prof.ezeffN = prof.h / 2

        '---
        ' Web bending local about z-axis
        prof.RectEff.Clear()
        ' RectEff is reset to the Mz rectangles, so this CalcEff sees the web hole from the
        ' compression stage and gives the starting eyeffMz and Izeff.
        prof.RectEff.AddRange(prof.RectMz)
        effect = CType(CalcEff(prof), GlobalProfile.sProfEff)
        prof.eyeffMz = effect.eyEff
        prof.Izeff = effect.IzEff
        ' hc is half the flange flat width less the effective y centroid; psi and kw then follow
        ' the same rules as the web under My.
        hc = prof.cf1 / 2 - prof.eyeffMz
        psi = -(prof.cf1 - hc) / hc
        If psi > 0 Then
            kw = 8.2 / (1.05 + psi)
        ElseIf psi < -1 Then
            kw = 5.98 * (1 - psi) ^ 2
        Else
            kw = 7.81 - 6.29 * psi + 9.78 * psi ^ 2
        End If
        ' The slenderness uses the flange ratio cf1/tf1 with the kw just found.
        rho_w = prof.cf1 / prof.tf1 / (28.4 * prof.epsilon * Math.Sqrt(kw))
        If rho_w > 0.5 + Math.Sqrt(0.085 - 0.055 * psi) Then
            bc = (rho_w - 0.055 * (3 + psi)) / rho_w ^ 2
        Else
            bc = 1
        End If
        If bc > 1 Then
            bc = 1
        End If
        ' cf1 is reused for the ineffective flange width and tcomp for its offset. ez copies
        ' tcomp, so both flange holes share the same y.
        cf1 = (1 - bc) * hc
        tcomp = 1.5 * prof.tf1 + 0.4 * bc * hc
        bt = cf1
        ez = tcomp
        ' CInt of a Boolean is −1 for True and 0 for False, so this branch runs exactly when cf1
        ' is non-zero.
        If CInt(cf1 <> 0.0#) <> 0 Then
            '--- create local automatic effective area
            rect.b = cf1
            rect.h = prof.tf1
            ' The holes sit at y = b1/2 − (cf1 + tcomp), one in the top flange at z = 0 and one in
            ' the bottom flange at z = h − tf1.
            rect.y = prof.b1 / 2 - (cf1 + tcomp)
            rect.z = 0
            prof.RectMz.Add(rect)
            prof.RectEff.Add(rect)

            rect.b = cf1
            rect.h = prof.tf1
            rect.y = prof.b1 / 2 - (cf1 + ez)
            rect.z = prof.h - prof.tf1
            prof.RectMz.Add(rect)
            prof.RectEff.Add(rect)
            effect = CType(CalcEff(prof), GlobalProfile.sProfEff)
            prof.Izeff = effect.IzEff
            prof.eyeffMz = effect.eyEff
        End If
        ' Weffz divides Izeff by the distance from eyeffMz to the edge at +b1/2. If no flange hole
        ' was added, Izeff and eyeffMz come from the CalcEff call on the web-only rectangles.
        Wcf1 = prof.b1 / 2 - prof.eyeffMz
        prof.Weffz = prof.Izeff / Wcf1
    End Sub

    ''' <summary>
    ''' Rebuilds the three display lists for the 100 family from values already on prof. propRecord
    ''' is always filled, effRecord only for quantities whose class is 4, and capRecord with the
    ''' material, classes and design resistances. Format with "#0.0" gives one decimal (42.23
    ''' becomes "42.2"), and "0.000E+0" gives four significant digits (12345678 becomes "1.235E+7").
    ''' </summary>
    Public Sub PrepareWriteProf100(ByRef prof As GlobalProfile.sProf)

        prof.propRecord.Clear()

        Dim rec As GlobalVariables.sProfRecord

        rec.Symbol = "g = "
        rec.Value = Format(prof.g, "#0.0") & " kg/m"
        prof.propRecord.Add(rec)

        rec.Symbol = "Ax = "
        ' Areas are written as whole numbers here, unlike the scientific form used in the other
        ' write routines.
        rec.Value = Format(prof.Ax, "#0") & " mm2"
        prof.propRecord.Add(rec)
        rec.Symbol = "Ay = "
        rec.Value = Format(prof.Ay, "#0") & " mm2"
        prof.propRecord.Add(rec)
        rec.Symbol = "Az = "
        rec.Value = Format(prof.Az, "#0") & " mm2"
        prof.propRecord.Add(rec)

        rec.Symbol = "Ix = "
        rec.Value = Format(prof.Ix, "0.000E+0") & " mm4"
        prof.propRecord.Add(rec)

        rec.Symbol = "Iy = "
        rec.Value = Format(prof.Iy, "0.000E+0") & " mm4"
        prof.propRecord.Add(rec)
        rec.Symbol = "Iz = "
        rec.Value = Format(prof.Iz, "0.000E+0") & " mm4"
        prof.propRecord.Add(rec)
        rec.Symbol = "Iw = "
        rec.Value = Format(prof.Iw, "0.000E+0") & " mm6"
        prof.propRecord.Add(rec)

        rec.Symbol = "Wel,y = "
        rec.Value = Format(prof.Wely1, "0.000E+0") & " mm3"
        prof.propRecord.Add(rec)

        rec.Symbol = "Weff,y = "
        rec.Value = Format(prof.Weffy1pos, "0.000E+0") & " mm3"
        prof.propRecord.Add(rec)

        rec.Symbol = "Wpl,y = "
        rec.Value = Format(prof.Wply, "0.000E+0") & " mm3"
        prof.propRecord.Add(rec)
        rec.Symbol = "Wel,z = "
        rec.Value = Format(prof.Welz1, "0.000E+0") & " mm3"
        prof.propRecord.Add(rec)
        rec.Symbol = "Weff,z = "
        rec.Value = Format(prof.Weffz, "0.000E+0") & " mm3"
        prof.propRecord.Add(rec)
        rec.Symbol = "Wpl,z = "
        rec.Value = Format(prof.Wplz, "0.000E+0") & " mm3"
        prof.propRecord.Add(rec)
        ' effRecord is cleared on each call, so it ends empty when no class is 4.
        prof.effRecord.Clear()
        If prof.ScN = GlobalProfile.ENumScN.Class_4 Then
            rec.Symbol = "Axeff = "
            rec.Value = Format(prof.Axeff, "0.000E+0") & " mm2"
            prof.effRecord.Add(rec)
        End If

        ' ScMypos is compared with a member of ENumScN, the same enumeration used for the N class.
        If prof.ScMypos = GlobalProfile.ENumScN.Class_4 Then
            rec.Symbol = " My"
            rec.Value = ""
            prof.effRecord.Add(rec)
            rec.Symbol = "ezeff  = "
            rec.Value = Format(prof.ezeffMy1, "#0.0") & " mm"
            prof.effRecord.Add(rec)
            rec.Symbol = "Iyeff  = "
            rec.Value = Format(prof.IyeffMy1, "0.000E+0") & " mm4"
            prof.effRecord.Add(rec)
            rec.Symbol = "Weff,y1 = "
            rec.Value = Format(prof.Weffy1pos, "0.000E+0") & " mm3"
            prof.effRecord.Add(rec)
            rec.Symbol = "Weff,y2 = "
            rec.Value = Format(prof.Weffy2pos, "0.000E+0") & " mm3"
            prof.effRecord.Add(rec)
        End If

        If prof.ScMz = GlobalProfile.ENumScN.Class_4 Then
            rec.Symbol = " Mz"
            rec.Value = ""
            prof.effRecord.Add(rec)
            rec.Symbol = "eyeff  = "
            rec.Value = Format(prof.eyeffMz, "#0.0") & " mm"
            prof.effRecord.Add(rec)
            rec.Symbol = "Izeff  = "
            rec.Value = Format(prof.Izeff, "0.000E+0") & " mm4"
            prof.effRecord.Add(rec)
            rec.Symbol = "Weff,z   = "
            rec.Value = Format(prof.Weffz, "0.000E+0") & " mm3"
            prof.effRecord.Add(rec)
        End If

        prof.capRecord.Clear()
        rec.Symbol = "Material: "
        rec.Value = prof.MatDesc
        prof.capRecord.Add(rec)
        rec.Symbol = "fyk ="
        rec.Value = Format(prof.fyk, "#0") & " MPa"
        prof.capRecord.Add(rec)
        rec.Symbol = "gm0 ="
        ' This routine shows prof.gm0, while the 130 and 140 routines show the country setting.
        rec.Value = Format(prof.gm0, "#0.00")
        prof.capRecord.Add(rec)
        rec.Symbol = "Secton Class N:"
        rec.Value = Format(prof.ScN, "#0")
        prof.capRecord.Add(rec)
        rec.Symbol = "Secton Class My:"
        rec.Value = Format(prof.ScMypos, "#0")
        prof.capRecord.Add(rec)
        rec.Symbol = "Secton Class Mz:"
        rec.Value = Format(prof.ScMz, "#0")
        prof.capRecord.Add(rec)
        rec.Symbol = "Nt,Rd ="
        ' Resistances are shown with one decimal in kN and kNm; they are read as stored and not
        ' recalculated here.
        rec.Value = Format(prof.NtRd, "#0.0") & " kN"
        prof.capRecord.Add(rec)
        rec.Symbol = "Nc,Rd ="
        rec.Value = Format(prof.NcRd, "#0.0") & " kN"
        prof.capRecord.Add(rec)
        rec.Symbol = "My,Rd ="
        rec.Value = Format(prof.MyRdpos, "#0.0") & " kNm"
        prof.capRecord.Add(rec)
        rec.Symbol = "Mz,Rd ="
        rec.Value = Format(prof.MzRd, "#0.0") & " kNm"
        prof.capRecord.Add(rec)

        rec.Symbol = "Vc,z,Rd ="
        rec.Value = Format(prof.VzRd, "#0.0") & " kN"
        prof.capRecord.Add(rec)
        rec.Symbol = "Vc,y,Rd ="
        rec.Value = Format(prof.VyRd, "#0.0") & " kN"
        prof.capRecord.Add(rec)

    End Sub

    ''' <summary>
    ''' Writes the same three lists for the 130 family, with areas in scientific form and a heading
    ''' line placed before the resistances in capRecord.
    ''' </summary>
    Public Sub PrepareWriteProf130(ByRef prof As GlobalProfile.sProf)

        prof.propRecord.Clear()

        Dim rec As GlobalVariables.sProfRecord

        rec.Symbol = "g = "
        rec.Value = Format(prof.g, "#0.0") & " kg/m"
        prof.propRecord.Add(rec)

        rec.Symbol = "Ax = "
        rec.Value = Format(prof.Ax, "0.000E+0") & " mm2"
        prof.propRecord.Add(rec)
        rec.Symbol = "Ay = "
        rec.Value = Format(prof.Ay, "0.000E+0") & " mm2"
        prof.propRecord.Add(rec)
        rec.Symbol = "Az = "
        rec.Value = Format(prof.Az, "0.000E+0") & " mm2"
        prof.propRecord.Add(rec)

        rec.Symbol = "Ix = "
        rec.Value = Format(prof.Ix, "0.000E+0") & " mm4"
        prof.propRecord.Add(rec)

        rec.Symbol = "Iy = "
        rec.Value = Format(prof.Iy, "0.000E+0") & " mm4"
        prof.propRecord.Add(rec)
        rec.Symbol = "Iz = "
        rec.Value = Format(prof.Iz, "0.000E+0") & " mm4"
        prof.propRecord.Add(rec)
        rec.Symbol = "Iw = "
        rec.Value = Format(prof.Iw, "0.000E+0") & " mm6"
        prof.propRecord.Add(rec)

        rec.Symbol = "Wel,y = "
        rec.Value = Format(prof.Wely1, "0.000E+0") & " mm3"
        prof.propRecord.Add(rec)
        rec.Symbol = "Wpl,y = "
        rec.Value = Format(prof.Wply, "0.000E+0") & " mm3"
        prof.propRecord.Add(rec)
        rec.Symbol = "Wel,z = "
        rec.Value = Format(prof.Welz1, "0.000E+0") & " mm3"
        prof.propRecord.Add(rec)
        rec.Symbol = "Wpl,z = "
        rec.Value = Format(prof.Wplz, "0.000E+0") & " mm3"
        prof.propRecord.Add(rec)
        prof.effRecord.Clear()
        If prof.ScN = GlobalProfile.ENumScN.Class_4 Then
            rec.Symbol = "Axeff = "
            rec.Value = Format(prof.Axeff, "0.000E+0") & " mm2"
            prof.effRecord.Add(rec)
        End If

        If prof.ScMypos = GlobalProfile.ENumScN.Class_4 Then
            rec.Symbol = " My"
            rec.Value = ""
            prof.effRecord.Add(rec)
            rec.Symbol = "ezeff  = "
            rec.Value = Format(prof.ezeffMy1, "#0.0") & " mm"
            prof.effRecord.Add(rec)
            rec.Symbol = "Iyeff  = "
            rec.Value = Format(prof.IyeffMy1, "0.000E+0") & " mm4"
            prof.effRecord.Add(rec)
            rec.Symbol = "Weff,y1 = "
            rec.Value = Format(prof.Weffy1pos, "0.000E+0") & " mm3"
            prof.effRecord.Add(rec)
            rec.Symbol = "Weff,y2 = "
            rec.Value = Format(prof.Weffy2pos, "0.000E+0") & " mm3"
            prof.effRecord.Add(rec)

        End If

        If prof.ScMz = GlobalProfile.ENumScN.Class_4 Then
            rec.Symbol = " Mz"
            rec.Value = ""
            prof.effRecord.Add(rec)
            rec.Symbol = "eyeff  = "
            rec.Value = Format(prof.eyeffMz, "#0.0") & " mm"
            prof.effRecord.Add(rec)
            rec.Symbol = "Izeff  = "
            rec.Value = Format(prof.Izeff, "0.000E+0") & " mm4"
            prof.effRecord.Add(rec)
            rec.Symbol = "Weff,z   = "
            rec.Value = Format(prof.Weffz, "0.000E+0") & " mm3"
            prof.effRecord.Add(rec)
        End If

        prof.capRecord.Clear()
        rec.Symbol = "Material: "
        rec.Value = prof.MatDesc
        prof.capRecord.Add(rec)
        rec.Symbol = "fyk ="
        rec.Value = Format(prof.fyk, "#0") & " MPa"
        prof.capRecord.Add(rec)
        rec.Symbol = "gm0 ="
        ' gm0 comes from the country setup rather than from prof.
        rec.Value = Format(GlobalSetupSteelWeld.SetupSteel.Country.gm0, "#0.00")
        prof.capRecord.Add(rec)
        rec.Symbol = "Secton Class N:"
        rec.Value = Format(prof.ScN, "#0")
        prof.capRecord.Add(rec)
        rec.Symbol = "Secton Class My:"
        rec.Value = Format(prof.ScMypos, "#0")
        prof.capRecord.Add(rec)
        rec.Symbol = "Secton Class Mz:"
        rec.Value = Format(prof.ScMz, "#0")
        prof.capRecord.Add(rec)
        rec.Symbol = " Capacity"
        rec.Value = ""
        prof.capRecord.Add(rec)

        rec.Symbol = "Nt,Rd ="
        rec.Value = Format(prof.NtRd, "#0.0") & " kN"
        prof.capRecord.Add(rec)
        rec.Symbol = "Nc,Rd ="
        rec.Value = Format(prof.NcRd, "#0.0") & " kN"
        prof.capRecord.Add(rec)
        rec.Symbol = "My,Rd ="
        rec.Value = Format(prof.MyRdpos, "#0.0") & " kNm"
        prof.capRecord.Add(rec)
        rec.Symbol = "Mz,Rd ="
        rec.Value = Format(prof.MzRd, "#0.0") & " kNm"
        prof.capRecord.Add(rec)
        rec.Symbol = "Vc,z,Rd ="
        rec.Value = Format(prof.VzRd, "#0.0") & " kN"
        prof.capRecord.Add(rec)
        rec.Symbol = "Vc,y,Rd ="
        rec.Value = Format(prof.VyRd, "#0.0") & " kN"
        prof.capRecord.Add(rec)

    End Sub

    ''' <summary>
    ''' Writes the lists for the 140 family. It adds a My− block that uses the negative-moment
    ''' fields and leaves out Iw and the elastic z modulus; capRecord stops after the N and My
    ''' classes and has no resistance lines.
    ''' </summary>
    Public Sub PrepareWriteProf140(ByRef prof As GlobalProfile.sProf)

        Dim i As Integer = 0
        prof.propRecord.Clear()

        Dim rec As GlobalVariables.sProfRecord

        rec.Symbol = "g = "
        rec.Value = Format(prof.g, "#0.0") & " kg/m"
        prof.propRecord.Add(rec)

        rec.Symbol = "Ax = "
        rec.Value = Format(prof.Ax, "0.000E+0") & " mm2"
        prof.propRecord.Add(rec)
        rec.Symbol = "Ay = "
        rec.Value = Format(prof.Ay, "0.000E+0") & " mm2"
        prof.propRecord.Add(rec)
        rec.Symbol = "Az = "
        rec.Value = Format(prof.Az, "0.000E+0") & " mm2"
        prof.propRecord.Add(rec)

        rec.Symbol = "Ix = "
        rec.Value = Format(prof.Ix, "0.000E+0") & " mm4"
        prof.propRecord.Add(rec)

        rec.Symbol = "Iy = "
        rec.Value = Format(prof.Iy, "0.000E+0") & " mm4"
        prof.propRecord.Add(rec)
        rec.Symbol = "Iz = "
        rec.Value = Format(prof.Iz, "0.000E+0") & " mm4"
        prof.propRecord.Add(rec)

        rec.Symbol = "Wely = "
        rec.Value = Format(prof.Wely1, "0.000E+0") & " mm3"
        prof.propRecord.Add(rec)
        rec.Symbol = "Wpl,y = "
        rec.Value = Format(prof.Wply, "0.000E+0") & " mm3"
        prof.propRecord.Add(rec)

        rec.Symbol = "Wpl,z = "
        rec.Value = Format(prof.Wplz, "0.000E+0") & " mm3"
        prof.propRecord.Add(rec)
        prof.effRecord.Clear()
        If prof.ScN = GlobalProfile.ENumScN.Class_4 Then
            rec.Symbol = "Axeff = "
            rec.Value = Format(prof.Axeff, "0.000E+0") & " mm2"
            prof.effRecord.Add(rec)
        End If

        If prof.ScMypos = GlobalProfile.ENumScN.Class_4 Then
            rec.Symbol = " My+"
            rec.Value = ""
            prof.effRecord.Add(rec)
            rec.Symbol = "ezeff  = "
            rec.Value = Format(prof.ezeffMy1, "#0.0") & " mm"
            prof.effRecord.Add(rec)
            rec.Symbol = "Iyeff  = "
            rec.Value = Format(prof.IyeffMy1, "0.000E+0") & " mm4"
            prof.effRecord.Add(rec)
            rec.Symbol = "Weff,y1  = "
            rec.Value = Format(prof.Weffy1pos, "0.000E+0") & " mm3"
            prof.effRecord.Add(rec)
            rec.Symbol = "Weff,y2 = "
            rec.Value = Format(prof.Weffy2pos, "0.000E+0") & " mm3"
            prof.effRecord.Add(rec)
        End If
        ' The hogging block depends on ScMyneg alone, independent of the ScMypos test above, so
        ' either block or both may appear.
        If prof.ScMyneg = GlobalProfile.ENumScN.Class_4 Then
            rec.Symbol = " My-"
            rec.Value = ""
            prof.effRecord.Add(rec)
            rec.Symbol = "ezeff  = "
            rec.Value = Format(prof.ezeffMy2, "#0.0") & " mm"
            prof.effRecord.Add(rec)
            rec.Symbol = "Iyeff  = "
            rec.Value = Format(prof.IyeffMy2, "0.000E+0") & " mm4"
            prof.effRecord.Add(rec)
            rec.Symbol = "Weff,y1  = "
            rec.Value = Format(prof.Weffy1neg, "0.000E+0") & " mm3"
            prof.effRecord.Add(rec)
            rec.Symbol = "Weff,y2 = "
            rec.Value = Format(prof.Weffy2neg, "0.000E+0") & " mm3"
            prof.effRecord.Add(rec)
        End If

        If prof.ScMz = GlobalProfile.ENumScN.Class_4 Then
            rec.Symbol = " Mz"
            rec.Value = ""
            prof.effRecord.Add(rec)
            rec.Symbol = "eyeff  = "
            rec.Value = Format(prof.eyeffMz, "#0.0") & " mm"
            prof.effRecord.Add(rec)
            rec.Symbol = "Izeff  = "
            rec.Value = Format(prof.Izeff, "0.000E+0") & " mm4"
            prof.effRecord.Add(rec)
            rec.Symbol = "Weff,z   = "
            rec.Value = Format(prof.Weffz, "0.000E+0") & " mm3"
            prof.effRecord.Add(rec)
        End If

        prof.capRecord.Clear()
        rec.Symbol = "Material: "
        rec.Value = prof.MatDesc
        prof.capRecord.Add(rec)
        rec.Symbol = "fyk ="
        rec.Value = Format(prof.fyk, "#0") & " MPa"
        prof.capRecord.Add(rec)
        rec.Symbol = "gm0 ="
        rec.Value = Format(GlobalSetupSteelWeld.SetupSteel.Country.gm0, "#0.00")
        prof.capRecord.Add(rec)
        rec.Symbol = "Secton Class N:"
        rec.Value = Format(prof.ScN, "#0")
        prof.capRecord.Add(rec)
        rec.Symbol = "Secton Class My:"
        rec.Value = Format(prof.ScMypos, "#0")
        prof.capRecord.Add(rec)


    End Sub

End Module
