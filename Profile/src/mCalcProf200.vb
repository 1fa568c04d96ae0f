Imports Globals.GlobalProfile
Imports Globals.GlobalVariables
Imports Globals.GlobalSetupSteelWeld
Imports Globals.GlobalProfile200

Public Module mCalcProf200

    ''' <summary>
    ''' Builds the plate layout for profile type 210 from h, b1, b2, tf1, tf2 and tw, derives the
    ''' clear web and flange widths, and passes prof to CalcRect, whose returned structure replaces
    ''' prof.
    ''' </summary>
    Public Sub CalcProf210(ByRef prof As sProf)
        ' The clear widths are shortened by r on each side. Example: h = 400, tf1 = tf2 = 10, tw =
        ' 8, b1 = 200 gives r = 3.2, hw = 380, cw = 373.6 and cf1 = 100 - 3.2 - 4 = 92.8.
        prof.r = 0.4 * prof.tw
        prof.hw = prof.h - prof.tf1 - prof.tf2
        prof.cw = prof.h - prof.tf1 - prof.tf2 - 2 * prof.r
        prof.cf1 = prof.b1 / 2 - prof.r - prof.tw / 2
        prof.cf2 = prof.b2 / 2 - prof.r - prof.tw / 2
        ' Emptied first so that repeated calls rebuild the three plates instead of appending to
        ' the previous list.
        prof.Rect.Clear()
        '----------------------------------------------------------------------------------------
        '---Ganzes Profil beschreiben---
        Dim ua, ub As Single
        Dim sRect As sRect

        'Flansch1
        sRect.b = prof.b1
        ' Each rectangle is stored by width b, height h and its minimum corner y, z. Here z = 0 is
        ' the outer face of flange 1 and z grows towards flange 2, so flange 1 spans y from -b1/2
        ' to +b1/2.
        sRect.h = prof.tf1
        sRect.y = -prof.b1 / 2
        sRect.z = 0.0
        prof.Rect.Add(sRect)

        'Steg
        sRect.b = prof.tw
        sRect.h = prof.h - prof.tf1 - prof.tf2
        ' For this type the web's left face lines up with the left edge of flange 1, not with the
        ' centreline.
        sRect.y = -prof.b1 / 2
        sRect.z = prof.tf1
        prof.Rect.Add(sRect)

        'Flansch 2
        sRect.b = prof.b2
        sRect.h = prof.tf2
        sRect.y = -prof.b2 / 2
        ' Flange 2 occupies the last tf2 of the total height, so the three plates stack without
        ' gaps from z = 0 to z = h.
        sRect.z = prof.h - prof.tf2
        prof.Rect.Add(sRect)

        'Werte für Rechteckquerschnitt-------------------------------------------------------------
        prof = CalcRect(prof)

    End Sub

    ''' <summary>
    ''' Same plate layout as CalcProf210 except that the web is centred on y = 0, giving a doubly
    ''' symmetric I-section when b1 = b2 and tf1 = tf2.
    ''' </summary>
    Public Sub CalcProf202(ByRef prof As sProf)
        prof.r = 0.4 * prof.tw
        prof.hw = prof.h - prof.tf1 - prof.tf2
        prof.cw = prof.h - prof.tf1 - prof.tf2 - 2 * prof.r
        prof.cf1 = prof.b1 / 2 - prof.r - prof.tw / 2
        prof.cf2 = prof.b2 / 2 - prof.r - prof.tw / 2
        prof.Rect.Clear()
        '----------------------------------------------------------------------------------------
        '---Ganzes Profil beschreiben---
        Dim ua, ub As Single
        Dim sRect As sRect

        'Flansch1
        sRect.b = prof.b1
        sRect.h = prof.tf1
        sRect.y = -prof.b1 / 2
        sRect.z = 0.0
        prof.Rect.Add(sRect)

        'Steg
        sRect.b = prof.tw
        sRect.h = prof.h - prof.tf1 - prof.tf2
        ' Centring the web puts its faces at ±tw/2, which is also the edge that the cf1 and cf2
        ' outstand widths above are measured from.
        sRect.y = -prof.tw / 2
        sRect.z = prof.tf1
        prof.Rect.Add(sRect)

        'Flansch 2
        sRect.b = prof.b2
        sRect.h = prof.tf2
        sRect.y = -prof.b2 / 2
        sRect.z = prof.h - prof.tf2
        prof.Rect.Add(sRect)

        'Werte für Rechteckquerschnitt-------------------------------------------------------------
        prof = CalcRect(prof)

    End Sub

    ''' <summary>
    ''' Assigns section classes 1 to 4 to each plate and to the whole section for N, My+, My- and
    ''' Mz. It reads cf1, cf2, cw and r from a CalcProf routine and the neutral axis depths ezpl and
    ''' ezel, so those must already be set. The results feed CalcCapacity202 and
    ''' PrepareWriteProf202.
    ''' </summary>
    Public Sub CalcSectionClass202(ByRef prof As sProf)
        Dim cp, cm, cs, eps1, eps2, psi2, Nenner As Single

        '-----------------------------------------------------------------------------------
        '----------Sectionclass in N und My+------------------------------------------------
        'Flansch oben
        cp = prof.cf1 / prof.tf1
        'Flansch unten
        cm = prof.cf2 / prof.tf2
        'Steg
        cs = prof.cw / prof.tw
        'Sektionsklasse Flansch oben
        If cp <= 9 * prof.epsilon Then
            ' Outstand flange classes come from cp against multiples of epsilon. Example: cf1 =
            ' 92.8, tf1 = 10, epsilon = 1 gives cp = 9.28, above 9 but within 10, so class 2.
            prof.ScF1y = 1
        ElseIf cp <= 10 * prof.epsilon Then
            prof.ScF1y = 2
        ElseIf cp < 14 * prof.epsilon Then
            prof.ScF1y = 3
        Else
            prof.ScF1y = 4
        End If
        'Sektionsklasse Flansch unten
        If cm <= 9 * prof.epsilon Then
            prof.ScF2y = 1
        ElseIf cm <= 10 * prof.epsilon Then
            prof.ScF2y = 2
        ElseIf cm < 14 * prof.epsilon Then
            prof.ScF2y = 3
        Else
            prof.ScF2y = 4
        End If
        'Sektionsklasse Steg
        If cs < 33 * prof.epsilon Then
            ' ScW classifies the whole clear web under uniform compression and is only used for
            ' the axial class ScN.
            prof.ScW = 1
        ElseIf cs < 38 * prof.epsilon Then
            prof.ScW = 2
        ElseIf cs < 42 * prof.epsilon Then
            prof.ScW = 3
        Else
            prof.ScW = 4
        End If
        'Sektionsklasse in My+
        If cs < 120 Then
            prof.ScWypos = 1
        Else
            prof.ScWypos = 4
        End If

        'Sektionsklasse in My+
        'Biegung
        If prof.ezpl <= prof.tf1 + prof.r Then prof.ScWypos = 1 : GoTo ClassMy1

        'Druck
        If prof.ezpl > prof.h - prof.tf2 - prof.r Then
            ' With the plastic neutral axis below the clear web, the whole web is compressed under
            ' My+, so the uniform compression limits are reused.
            If cs <= 33 * prof.epsilon Then
                prof.ScWypos = 1
            ElseIf cs <= 38 * prof.epsilon Then
                prof.ScWypos = 2
            ElseIf cs < 42 * prof.epsilon Then
                prof.ScWypos = 3
            Else
                prof.ScWypos = 4
            End If
            GoTo ClassMy1
        End If

        ' psi2 is the share of the clear web depth between its top end and the plastic neutral
        ' axis. Example: ezpl = 200, tf1 = 10, r = 3.2, cw = 373.6 gives psi2 = 186.8 / 373.6 =
        ' 0.5.
        psi2 = (prof.ezpl - prof.tf1 - prof.r) / prof.cw
        ' Nenner is the ratio of the elastic fibre distances below and above ezel, taken negative.
        ' For ezel = 200 and h = 400 it is -1.
        Nenner = -(prof.h - prof.ezel) / prof.ezel
        If psi2 > 0.5 Then
            ' For psi2 above 0.5 the class 1 and 2 limits shrink as psi2 grows. Example: psi2 =
            ' 0.6 gives 396 / 6.8 = 58.2 times epsilon for class 1.
            If cs <= 396 * prof.epsilon / (13 * psi2 - 1) Then
                prof.ScWypos = 1
            ElseIf cs <= 456 * prof.epsilon / (13 * psi2 - 1) Then
                prof.ScWypos = 2
            Else
                If Nenner > -1 Then
                    If cs <= 42 * prof.epsilon / (0.67 + 0.33 * Nenner) Then
                        prof.ScWypos = 3
                    Else
                        prof.ScWypos = 4
                    End If
                Else
                    ' When Nenner is -1 or smaller the class 3 limit grows with it. Example:
                    ' Nenner = -1 gives 62 * 2 * 1 = 124 times epsilon.
                    If cs <= 62 * prof.epsilon * (1 - Nenner) * Math.Sqrt(-Nenner) Then
                        prof.ScWypos = 3
                    Else
                        prof.ScWypos = 4
                    End If
                End If
            End If
        Else
            ' For psi2 up to 0.5 the limits are divided by psi2. Example: psi2 = 0.5 gives 72
            ' times epsilon for class 1 and 83 times epsilon for class 2.
            If cs <= 36 * prof.epsilon / psi2 Then
                prof.ScWypos = 1
            ElseIf cs <= 41.5 * prof.epsilon / psi2 Then
                prof.ScWypos = 2
            Else
                If Nenner > -1 Then
                    If cs <= 42 * prof.epsilon / (0.67 + 0.33 * Nenner) Then
                        prof.ScWypos = 3
                    Else
                        prof.ScWypos = 4
                    End If
                Else
                    If cs <= 62 * prof.epsilon * (1 - Nenner) * Math.Sqrt(-Nenner) Then
                        prof.ScWypos = 3
                    Else
                        prof.ScWypos = 4
                    End If
                End If
            End If
        End If

        'Sektionsklasse in My-
        'Biegung
ClassMy1:
        ' Mirror of the My+ case: with the plastic neutral axis inside the top flange zone, the
        ' whole web is compressed under My-, so the uniform compression limits apply.
        If prof.ezpl <= prof.tf1 + prof.r Then
            If cs <= 33 * prof.epsilon Then
                prof.ScWyneg = 1
            ElseIf cs <= 38 * prof.epsilon Then
                prof.ScWyneg = 2
            ElseIf cs < 42 * prof.epsilon Then
                prof.ScWyneg = 3
            Else
                prof.ScWyneg = 4
            End If
            GoTo ClassMy2
        End If

        'Druck
        If prof.ezpl > prof.h - prof.tf2 - prof.r Then
            ' With the plastic neutral axis below the clear web, the web lies on the tension side
            ' under My- and is class 1.
            prof.ScWyneg = 1
            GoTo ClassMy2
        End If

        ' For My- psi2 is measured from the bottom end of the clear web upwards, and Nenner takes
        ' the inverse fibre ratio.
        psi2 = (prof.h - prof.ezpl - prof.tf2 - prof.r) / prof.cw
        Nenner = -prof.ezel / (prof.h - prof.ezel)
        If psi2 > 0.5 Then
            If cs <= 396 * prof.epsilon / (13 * psi2 - 1) Then
                prof.ScWyneg = 1
            ElseIf cs <= 456 * prof.epsilon / (13 * psi2 - 1) Then
                prof.ScWyneg = 2
            Else
                If Nenner > -1 Then
                    If cs <= 42 * prof.epsilon / (0.67 + 0.33 * Nenner) Then
                        prof.ScWyneg = 3
                    Else
                        prof.ScWyneg = 4
                    End If
                Else
                    If cs <= 62 * prof.epsilon * (1 - Nenner) * Math.Sqrt(-Nenner) Then
                        prof.ScWyneg = 3
                    Else
                        prof.ScWyneg = 4
                    End If
                End If
            End If
        ElseIf psi2 < 0.0 Then
            ' A negative psi2 means no compressed web depth for My-, so class 1 is set without any
            ' slenderness check.
            prof.ScWyneg = 1
        Else
            If cs <= 36 * prof.epsilon / psi2 Then
                prof.ScWyneg = 1
            ElseIf cs <= 41.5 * prof.epsilon / psi2 Then
                prof.ScWyneg = 2
            Else
                If Nenner > -1 Then
                    If cs <= 42 * prof.epsilon / (0.67 + 0.33 * Nenner) Then
                        prof.ScWyneg = 3
                    Else
                        prof.ScWyneg = 4
                    End If
                Else
                    If cs <= 62 * prof.epsilon * (1 - Nenner) * Math.Sqrt(-Nenner) Then
                        prof.ScWyneg = 3
                    Else
                        prof.ScWyneg = 4
                    End If
                End If
            End If
        End If

        'Sektionsklasse N und My+
ClassMy2:
        ' The section class is the worse of the web class and the compressed flange class.
        ' Example: ScWypos = 1 and ScF1y = 2 fails the first test and passes the second, giving 2.
        If prof.ScWypos < 2 And prof.ScF1y < 2 Then
            prof.ScMypos = 1
        ElseIf prof.ScWypos < 3 And prof.ScF1y < 3 Then
            prof.ScMypos = 2
        ElseIf prof.ScWypos < 4 And prof.ScF1y < 4 Then
            prof.ScMypos = 3
        Else
            prof.ScMypos = 4
        End If

        'Sektionsklasse My-
        If prof.ScWyneg < 2 And prof.ScF2y < 2 Then
            ' For My- flange 2 is the compressed flange, so ScF2y is combined with ScWyneg.
            prof.ScMyneg = 1
        ElseIf prof.ScWyneg < 3 And prof.ScF2y < 3 Then
            prof.ScMyneg = 2
        ElseIf prof.ScWyneg < 4 And prof.ScF2y < 4 Then
            prof.ScMyneg = 3
        Else
            prof.ScMyneg = 4
        End If

        'Sektionsklasse N Drucknormalkraft
        If prof.ScW < 2 And prof.ScF1y < 2 And prof.ScF2y < 2 Then
            ' Axial compression loads all plates, so the worst of the web and both flange classes
            ' is taken.
            prof.ScN = 1
        ElseIf prof.ScW < 3 And prof.ScF1y < 3 And prof.ScF2y < 3 Then
            prof.ScN = 2
        ElseIf prof.ScW < 4 And prof.ScF1y < 4 And prof.ScF2y < 4 Then
            prof.ScN = 3
        Else
            prof.ScN = 4
        End If

        '-----------------------------------------------------------------------------------
        '----------Sectionclass in Mz------------------------------------------------

        'Flansch oben
        If cp <= 9 * prof.epsilon Then
            ' For Mz only the flanges are classified; the web is not part of ScMz.
            prof.ScF1z = 1
        ElseIf cp <= 10 * prof.epsilon Then
            prof.ScF1z = 2
        Else
            ' psi2 is the part of the half flange width outside the clear outstand, relative to
            ' b1/2. Example: b1 = 200, cf1 = 92.8 gives 0.072 and eps1 about 0.555, so the class 3
            ' limit is 21 * 0.745 = 15.6 times epsilon.
            psi2 = (prof.b1 / 2 - prof.cf1) / (prof.b1 / 2)
            eps1 = 0.57 - 0.21 * psi2 + 0.07 * psi2 ^ 2.0
            eps1 = 0.57 - 0.21 * psi2 + 0.07 * psi2 ^ 2.0
            If cp <= 21 * prof.epsilon * Math.Sqrt(eps1) Then
                prof.ScF1z = 3
            Else
                prof.ScF1z = 4
            End If
        End If

        'Flansch unten
        If cm <= 9 * prof.epsilon Then
            prof.ScF2z = 1
        ElseIf cm <= 10 * prof.epsilon Then
            prof.ScF2z = 2
        Else
            ' Same factor as for flange 1, computed from b2 and cf2.
            psi2 = (prof.b2 / 2 - prof.cf2) / (prof.b2 / 2)
            eps2 = 0.57 - 0.21 * psi2 + 0.07 * psi2 ^ 2.0
            If cm <= 21 * prof.epsilon * Math.Sqrt(eps2) Then
                prof.ScF2z = 3
            Else
                prof.ScF2z = 4
            End If
        End If

        '
        If prof.ScF1z < 2 And prof.ScF2z < 2 Then
            ' Worst of the two flange classes, by the same stepwise test as for My.
            prof.ScMz = 1
        ElseIf prof.ScF1z < 3 And prof.ScF2z < 3 Then
            prof.ScMz = 2
        ElseIf prof.ScF1z < 4 And prof.ScF2z < 4 Then
            prof.ScMz = 3
        Else
            prof.ScMz = 4
        End If

    End Sub

    ''' <summary>
    ''' Turns the classes and section values into design resistances: NtRd, NcRd, MyRd for both
    ''' directions, MzRd, VyRd and VzRd. Class 4 branches read Axeff, Weffy1pos, Weffy2pos,
    ''' Weffy1neg, Weffy2neg and Weffz, so CalcEffSection202 must run before this for those values
    ''' to be current.
    ''' </summary>
    Public Sub CalcCapacity202(ByRef prof As sProf)

        '----------------------------------------------------------------------------------------
        '---Querschnittstragfähigkeit Normalkraft--Feff für Randspannung ss--------------------
        '                          --Zugkraftcaptacity Ntrd------------------------------------
        prof.NtRd = prof.Ax * prof.fyk / prof.gm0 / 1000.0             '---u2.3-10---

        '
        If prof.ScN <= 3 Then
            ' Classes 1 to 3 use the gross area, class 4 the effective area Axeff. The product of
            ' area and fyk is scaled down by 1000 and divided by gm0.
            prof.NcRd = prof.Ax * prof.fyk / prof.gm0 / 1000.0         '---u2.8---
        Else
            prof.NcRd = prof.Axeff * prof.fyk / prof.gm0 / 1000.0      '---u2.9---
        End If

        '----------------------------------------------------------------------------------------
        '---Kapazität für Biegung--------------------------------------------------------------
        If prof.ScMypos <= 2 Then
            ' Classes 1 and 2 use the plastic modulus, class 3 the smaller elastic modulus of the
            ' two outer fibres, class 4 the smaller effective modulus. Moments are scaled by
            ' 1,000,000 instead of 1000.
            prof.Wypos = prof.Wply
            prof.MyRdpos = prof.Wply * prof.fyk / 1000000.0 / prof.gm0
        Else
            If prof.ScMypos = 4 Then
                prof.Wypos = System.Math.Min(prof.Weffy1pos, prof.Weffy2pos)
                prof.MyRdpos = prof.Wypos * prof.fyk / 1000000.0 / prof.gm0
            Else
                prof.Wypos = System.Math.Min(prof.Wely1, prof.Wely2)
                prof.MyRdpos = prof.Wypos * prof.fyk / 1000000.0 / prof.gm0
            End If
        End If

        '
        If prof.ScMyneg <= 2 Then
            ' Same rule for My-, using the effective moduli from the negative bending case.
            prof.Wyneg = prof.Wply
            prof.MyRdneg = prof.Wply * prof.fyk / 1000000.0 / prof.gm0
        Else
            If prof.ScMyneg = 4 Then
                prof.Wyneg = Math.Min(prof.Weffy1neg, prof.Weffy2neg)
                prof.MyRdneg = prof.Wyneg * prof.fyk / 1000000.0 / prof.gm0
            Else
                prof.Wyneg = Math.Min(prof.Wely1, prof.Wely2)
                prof.MyRdneg = prof.Wyneg * prof.fyk / 1000000.0 / prof.gm0
            End If
        End If

        ' Mz follows the same class rule with Wplz, Welz1 or Weffz.
        If prof.ScMz <= 2 Then
            prof.MzRd = prof.Wplz * prof.fyk / 1000000.0 / prof.gm0
        Else
            If prof.ScMz = 4 Then
                prof.MzRd = prof.Weffz * prof.fyk / 1000000.0 / prof.gm0
            Else
                prof.MzRd = prof.Welz1 * prof.fyk / 1000000.0 / prof.gm0
            End If
        End If

        '----------------------------------------------------------------------------------------
        '---Kapazität für Querkraft y und z -----------------------------------------------------
        Dim sfy, sfz, ba, ca, da As Single
        ' The shear areas depend on the profile family. Ids not listed here keep whatever Ay and
        ' Az they already had.
        Select Case prof.Id
            Case 100 To 105 '----Steg berücksichtigen ------u6.(4+5)-------
                prof.Ay = 2 * prof.b1 * prof.tf1
            Case 201, 202 '----Steg berücksichtigen
                ' For welded I-sections Az is the web area hw * tw times neta, and Ay is the sum
                ' of both flange areas.
                prof.Az = prof.neta * prof.hw * prof.tw
                prof.Ay = prof.b1 * prof.tf1 + prof.b2 * prof.tf2
            Case 130 To 135
                prof.Az = prof.Ax - 2 * prof.b1 * prof.tf1 + (prof.tw + prof.r1) * prof.tf1
                prof.Ay = 2 * prof.b1 * prof.tf1
        End Select

        ' Shear resistance uses fyk / sqrt(3) on the shear area. VyRd is additionally divided by
        ' SetupSteel.shearFactor.
        prof.VzRd = prof.Az * (prof.fyk / Math.Sqrt(3.0)) / prof.gm0 / 1000.0
        prof.VyRd = prof.Ay * (prof.fyk / Math.Sqrt(3.0)) / prof.gm0 / 1000.0 / SetupSteel.shearFactor

        'box girders -------------> Seite 93 - 3.4.5 (2)bb 
        If (prof.hw / prof.tw) > (72 * prof.epsilon / prof.neta) Then
            ' Slender webs, where hw/tw exceeds 72 epsilon / neta, get a reduced web share.
            ' Example: hw = 380, tw = 4, epsilon = 1, neta = 1.2 gives 95 > 60, ba = 1.10, which
            ' is not below 0.692, so ca = 0.83 / 1.10 = 0.755.
            ba = prof.hw / 86.4 / prof.epsilon / prof.tw
            If ba < 0.83 / prof.neta Then
                ca = prof.neta
            Else
                ca = 0.83 / ba
            End If
            ' VzRd is rebuilt in two parts: the area beyond hw * tw at full shear strength plus
            ' the web area hw * tw weighted by ca.
            prof.VzRd = (prof.Az - prof.hw * prof.tw) * (prof.fyk / Math.Sqrt(3.0)) / prof.gm0 / 1000.0
            prof.VzRd = prof.VzRd + prof.hw * prof.tw * ca * prof.fyk / Math.Sqrt(3.0) / prof.gm0 / 1000.0
        End If
    End Sub

    ''' <summary>
    ''' Builds effective sections by adding rectangles for the ineffective plate parts to RectMy1
    ''' (My+), RectMy2 (My-), RectN (axial) and RectMz (Mz), calling CalcEff on prof after each
    ''' group is collected in RectEff. Steps run in a fixed order because each web step reads the
    ''' neutral axis left by the flange step before it.
    ''' </summary>
    Public Sub CalcEffSection202(ByRef prof As sProf)

        Dim bo, bu, ho, eg As Single

        'Ersatzwerte für My plus, minus , N und Mz
        'Ersatzwerte für My plus, minus , N und Mz setzen, falls sie nicht berechnet werden
        prof.ezeffMy1 = prof.ezel
        prof.ezeffMy2 = prof.ezel
        prof.IyeffMy1 = prof.Iy
        prof.IyeffMy2 = prof.Iy
        prof.Axeff = prof.Ax
        prof.Izeff = prof.Iz
        prof.eyeffMz = prof.ey
        prof.Weffy1pos = prof.Wely1
        prof.Weffy1neg = prof.Wely1
        prof.Weffy2pos = prof.Wely2
        prof.Weffy2neg = prof.Wely2
        prof.Axeff = prof.Ax

        '----------------------------------------------------------------------------------------
        '---Querschnittstragfähigkeit Normalkraft-----------------------------------------------
        '                          -- Aeff effektiver plastischer Träglängsschnitt------------
        'Flansch oben
        Dim l As Integer
        Dim y, bocp, rb As Single
        'Flansch 1----------------------------------------------------
        'Flansch Spannungsverlustfaktor
        y = prof.cf1 / prof.tf1 / (28.4 * prof.epsilon * Math.Sqrt(0.43))
        ' The flange slenderness y is cf1/tf1 over 28.4 epsilon sqrt(0.43). Example: cf1/tf1 = 20,
        ' epsilon = 1 gives y = 1.074 and rb = 0.886 / 1.153 = 0.768.
        If y > 0.748 Then
            rb = (y - 0.188) / (y ^ 2.0)
        Else
            rb = 1.0
        End If

        ' rb is capped at 1, and SetupSteel.respFlangebuck set to true forces 1, which makes bo
        ' zero and skips the flange reduction.
        If rb > 1.0 Then rb = 1.0
        'Für Biegung kein Spannungsverlust
        If SetupSteel.respFlangebuck Then rb = 1.0

        ' bo is the lost width at each tip of flange 1. In the example above, cf1 = 100 gives bo =
        ' 0.232 * 100 = 23.2.
        bo = (1 - rb) * prof.cf1            ' u2.20
        Dim RectEff As sRect
        Dim ProfDetails As sProfEff

        'Rectangle for Bending in positive  direction !----------------
        prof.RectMy1.Clear()
        ' All effective rectangle lists are emptied so a repeated call does not keep rectangles
        ' from a previous run; RectMz is emptied later.
        prof.RectMy2.Clear()
        prof.RectN.Clear()
        prof.RectEff.Clear()

        If bo <> 0.0 Then

            'Flansch oben
            RectEff.b = bo
            RectEff.h = prof.tf1
            ' One rectangle is placed at each outer tip of flange 1: this one ends at +b1/2, the
            ' next starts at -b1/2.
            RectEff.y = prof.b1 / 2 - RectEff.b
            RectEff.z = 0.0
            prof.RectMy1.Add(RectEff)
            prof.RectN.Add(RectEff)
            prof.RectEff.Add(RectEff)
            'Flansch oben
            RectEff.b = bo
            RectEff.h = prof.tf1
            RectEff.y = -prof.b1 / 2
            RectEff.z = 0.0
            prof.RectMy1.Add(RectEff)
            prof.RectN.Add(RectEff)
            prof.RectEff.Add(RectEff)

            'Querschnittskoerper
            ProfDetails = CalcEff(prof)
            ' CalcEff receives prof with the collected rectangles; its ez and Iy results become
            ' the My+ effective values.
            prof.ezeffMy1 = ProfDetails.ezEff
            prof.IyeffMy1 = ProfDetails.IyEff
        End If

        'Flansch 2----------------------------------------------------
        'Steifigkeitsfaktor der Randbiegung
        Dim ksig, deltam As Single
        ' bocp is the compressed clear web depth from the web's top end down to the effective
        ' neutral axis just found, so the flange step must come first.
        bocp = prof.ezeffMy1 - prof.tf1 - prof.r
        ' deltam is the negative ratio of tensioned to compressed clear web depth. Example: bocp =
        ' 186.8 and cw = 373.6 give deltam = -1 and ksig = 7.81 + 6.29 + 9.78 = 23.88.
        deltam = -(prof.cw - bocp) / bocp
        If deltam > 0.0 Then
            ksig = 8.2 / (1.05 + deltam)
        ElseIf deltam < -1.0 Then
            ksig = 5.98 * (1 - deltam) ^ 2.0
        Else
            ksig = 7.81 - 6.29 * deltam + 9.78 * deltam ^ 2.0
        End If
        y = prof.cw / prof.tw / (28.4 * prof.epsilon * Math.Sqrt(ksig))
        ' Continuing the example with cw/tw = 46.7 and epsilon = 1, y = 46.7 / 138.8 = 0.34, below
        ' 0.5 + sqrt(0.14) = 0.874, so rb = 1 and no web rectangle is added.
        If y > 0.5 + Math.Sqrt(0.085 - 0.055 * deltam) Then
            rb = (y - 0.055 * (3 + deltam)) / (y ^ 2.0)       'u2.15
        Else
            rb = 1.0
        End If

        If rb > 1.0 Then rb = 1.0
        'Für Biegung kein Spannungsverlust
        If SetupSteel.respWebbuck Then rb = 1.0

        ' The lost web depth bo starts ho below the top, that is 0.4 of the effective compressed
        ' width rb * bocp below the clear web's top end.
        bo = (1 - rb) * bocp                               'bo u2.18
        ho = prof.tf1 + prof.r + 0.4 * rb * bocp             'Debäu oder 0.3
        'Rectangle for Bending in positive  direction !----------------
        If bo <> 0.0 Then
            'Steg oben
            RectEff.b = prof.tw
            RectEff.h = bo
            RectEff.y = -prof.tw / 2
            RectEff.z = ho
            ' RectEff was not emptied after the flange step, so this CalcEff call sees both flange
            ' tips and the web part together.
            prof.RectMy1.Add(RectEff)
            prof.RectEff.Add(RectEff)
            '
            'Querschnittskoerper
            ProfDetails = CalcEff(prof)
            prof.ezeffMy1 = ProfDetails.ezEff
            prof.IyeffMy1 = ProfDetails.IyEff
        End If

        ' Effective moduli for My+ divide IyeffMy1 by the distance to the top fibre and to the
        ' bottom fibre respectively.
        prof.Weffy1pos = prof.IyeffMy1 / prof.ezeffMy1
        prof.Weffy2pos = prof.IyeffMy1 / (prof.h - prof.ezeffMy1)

        '-----------------------------------------------------------
        'Rectangle for Bending in negative  direction !
        'Flansch 3----------------------------------------------------
        'Flansch Spannungsverlustfaktor
        y = prof.cf2 / prof.tf2 / (28.4 * prof.epsilon * Math.Sqrt(0.43))
        ' Same flange reduction for flange 2, which is compressed under My-.
        If y > 0.748 Then
            rb = (y - 0.188) / (y ^ 2.0)
        Else
            rb = 1.0
        End If
        If rb > 1.0 Then rb = 1.0
        'Für Biegung kein Spannungsverlust
        If SetupSteel.respFlangebuck Then rb = 1.0

        bo = (1 - rb) * prof.cf2            ' u2.20

        'Rectangle for Bending in negative  direction !----------------
        prof.RectEff.Clear()
        ' RectEff was just emptied, so the My- section starts without the My+ rectangles; RectN
        ' keeps collecting both flanges for the axial case.
        If bo <> 0.0 Then

            'Flansch unten
            RectEff.b = bo
            RectEff.h = prof.tf2
            RectEff.y = -prof.b2 / 2
            RectEff.z = prof.h - prof.tf2
            prof.RectMy2.Add(RectEff)
            prof.RectN.Add(RectEff)
            prof.RectEff.Add(RectEff)
            'Flansch unten
            RectEff.b = bo
            RectEff.h = prof.tf2
            ' The second tip rectangle of flange 2 ends at +b2/2, mirroring the one starting at
            ' -b2/2.
            RectEff.y = prof.b2 / 2 - bo
            RectEff.z = prof.h - prof.tf2
            prof.RectMy2.Add(RectEff)
            prof.RectN.Add(RectEff)
            prof.RectEff.Add(RectEff)
            '
            '
            'Querschnittskoerper
            ProfDetails = CalcEff(prof)
            prof.ezeffMy2 = ProfDetails.ezEff
            prof.IyeffMy2 = ProfDetails.IyEff

        End If

        'Flansch 4----------------------------------------------------

        'Steifigkeitsfaktor der Randbiegung
        bocp = prof.h - prof.ezeffMy2 - prof.tf2 - prof.r
        ' For My- the compressed clear web depth is measured from the web's bottom end up to the
        ' effective neutral axis ezeffMy2.
        deltam = -(prof.cw - bocp) / bocp
        If deltam > 0.0 Then
            ksig = 8.2 / (1.05 + deltam)
        ElseIf deltam < -1.0 Then
            ksig = 5.98 * (1 - deltam) ^ 2.0
        Else
            ksig = 7.81 - 6.29 * deltam + 9.78 * deltam ^ 2.0
        End If
        y = prof.cw / prof.tw / (28.4 * prof.epsilon * Math.Sqrt(ksig))
        If y > 0.5 + Math.Sqrt(0.085 - 0.055 * deltam) Then
            rb = (y - 0.055 * (3 + deltam)) / (y ^ 2.0)       'u2.15
        Else
            rb = 1.0
        End If
        If rb > 1.0 Then rb = 1.0
        'Für Biegung kein Spannungsverlust
        If SetupSteel.respWebbuck Then rb = 1.0

        bo = (1 - rb) * bocp                               'bo u2.18
        ' The lost depth bo is placed so that its lower edge sits 0.4 * rb * bocp above the bottom
        ' end of the clear web.
        ho = prof.h - (prof.tf2 + prof.r + 0.4 * rb * bocp + bo)         'Debäu oder 0.3

        'Rectangle for Bending in negative  direction !
        If bo <> 0.0 Then
            'Steg unten
            RectEff.b = prof.tw
            RectEff.h = bo
            RectEff.y = -prof.tw / 2
            RectEff.z = ho
            prof.RectMy2.Add(RectEff)
            prof.RectEff.Add(RectEff)
            'Querschnittskoerper
            ProfDetails = CalcEff(prof)
            prof.ezeffMy2 = ProfDetails.ezEff
            prof.IyeffMy2 = ProfDetails.IyEff
        End If
        ' Effective moduli for My- from IyeffMy2, again top fibre first, bottom fibre second.
        prof.Weffy1neg = prof.IyeffMy2 / prof.ezeffMy2
        prof.Weffy2neg = prof.IyeffMy2 / (prof.h - prof.ezeffMy2)

        'Querschnittskoerper N Festigkeit efeff für Randspannung ss----------------------------
        'Steg berührt
        bocp = prof.cw       'doppelter freispannender Steg
        ' Axial compression loads the web evenly, so ksig is fixed at 4 and deltam at 1, which
        ' makes the threshold 0.5 + sqrt(0.03) = 0.673.
        ksig = 4.0     'Ausbeulfaktor bei gleichmässiger Druckbeanspruchung
        y = prof.cw / prof.tw / (28.4 * prof.epsilon * Math.Sqrt(ksig))
        deltam = 1.0
        If y > 0.5 + Math.Sqrt(0.085 - 0.055 * deltam) Then
            ' Example: cw/tw = 46.7, epsilon = 1 gives y = 0.822 and rb = 0.602 / 0.676 = 0.891,
            ' so bo = 0.109 * 373.6 = 40.7.
            rb = (y - 0.22) / (y ^ 2.0)       'u2.15
        Else
            rb = 1.0
        End If
        If rb > 1.0 Then rb = 1.0
        'Für Biegung kein Spannungsverlust
        If SetupSteel.respWebbuck Then rb = 1.0

        bo = (1 - rb) * prof.cw                               'bo u2.18
        ' ho places the lost depth bo above an effective part of 0.5 * rb * cw at the bottom, with
        ' z measured from the top face.
        ho = prof.h - (prof.tf2 + prof.r + 0.5 * rb * prof.cw + bo)         'Debäu oder 0.3

        'Welle 1 oder 2 nur 50%
        If bo <> 0.0 Then
            RectEff.b = prof.tw
            RectEff.h = bo
            'Welle
            If prof.Id >= 130 And prof.Id < 139 Then
                ' For Ids 130 to 138 the web rectangle is placed at the left flange edge,
                ' otherwise centred on y = 0.
                RectEff.y = -prof.b1 / 2
            Else
                RectEff.y = -prof.tw / 2
            End If
            RectEff.z = ho
            prof.RectN.Add(RectEff)
            '
            prof.RectEff.Clear()
            ' RectEff is replaced by RectN, which holds the tip rectangles of both flanges plus
            ' this web part, so CalcEff sees the full axial effective section.
            prof.RectEff.AddRange(prof.RectN)
            'Querschnittskoerper
            ProfDetails = CalcEff(prof)
            ' Only the effective area and its neutral axis depth are taken from the axial case.
            prof.Axeff = ProfDetails.AxEff
            prof.ezeffN = ProfDetails.ezEff
        End If

        '----------------------------------------------------------------------------------------
        '---Querschnittstragfähigkeit Mz -------------------------------------------------------
        '                          -- Welz effektives Widerstandsmoment -80-------------------

        deltam = (prof.b1 / 2 - prof.cf1) / (prof.b1 / 2)
        ' For Mz the flange buckling factor depends on the ratio of the non-outstand half width to
        ' b1/2. Example: b1 = 200, cf1 = 92.8 gives deltam = 0.072 and ksig = 0.555.
        ksig = 0.57 - 0.21 * deltam + 0.07 * deltam ^ 2.0
        y = prof.cf1 / prof.tf1 / (28.4 * prof.epsilon * Math.Sqrt(ksig))
        If y > 0.748 Then
            rb = (y - 0.188) / (y ^ 2.0)
        Else
            rb = 1.0
        End If

        If rb > 1.0 Then rb = 1.0
        'Für Biegung kein Spannungsverlust
        If SetupSteel.respFlangebuck Then rb = 1.0

        ' bo and bu are the lost widths of flange 1 and flange 2 under Mz; each uses its own rb,
        ' again cappable by respFlangebuck.
        bo = (1 - rb) * prof.cf1            ' u2.20
        deltam = (prof.b2 / 2 - prof.cf2) / (prof.b2 / 2)
        ksig = 0.57 - 0.21 * deltam + 0.07 * deltam ^ 2.0
        y = prof.cf2 / prof.tf2 / (28.4 * prof.epsilon * Math.Sqrt(ksig))
        If y > 0.748 Then
            rb = (y - 0.188) / (y ^ 2.0)
        Else
            rb = 1.0
        End If
        If rb > 1.0 Then rb = 1.0
        'Für Biegung kein Spannungsverlust
        If SetupSteel.respFlangebuck Then rb = 1.0

        bu = (1 - rb) * prof.cf2            ' u2.20

        'Flansch -----------------------------------------------------------------
        'Für dünne Flansche  prof.Aeffz --------------------------------------------
        prof.RectEff.Clear()
        ' RectMz and RectEff start empty here, so the Mz section is independent of the My and N
        ' rectangles.
        prof.RectMz.Clear()
        'Flansch oben
        If bo <> 0.0 Or bu <> 0.0 Then

            RectEff.b = bo
            RectEff.h = prof.tf1
            ' For Mz a single rectangle is placed at the +b/2 tip of each flange, the side taken
            ' as compressed.
            RectEff.y = prof.b1 / 2 - RectEff.b
            RectEff.z = 0.0
            prof.RectMz.Add(RectEff)
            prof.RectEff.Add(RectEff)
            If bu <> 0.0 Then
                'Flansch unten
                RectEff.b = bu
                RectEff.h = prof.tf2
                RectEff.y = prof.b2 / 2 - RectEff.b
                RectEff.z = prof.h - prof.tf2
                prof.RectMz.Add(RectEff)
                prof.RectEff.Add(RectEff)
            End If
            'Querschnittskoerper
            ProfDetails = CalcEff(prof)
            prof.eyeffMz = ProfDetails.eyEff
            prof.Izeff = ProfDetails.IzEff

        End If

        Dim epszm, epszp As Single
        ' epszm is the larger distance from the effective centroid to the remaining edge on the
        ' reduced side, epszp the larger distance to the -b/2 edges.
        epszm = Math.Max(prof.b1 / 2 - bo - prof.eyeffMz, prof.b2 / 2 - bu - prof.eyeffMz)
        epszp = Math.Max(prof.b1 / 2 + prof.eyeffMz, prof.b2 / 2 + prof.eyeffMz)
        ' Weffz is the smaller modulus over both sides, so the fibre furthest from eyeffMz
        ' governs.
        prof.Weffz = Math.Min(prof.Izeff / epszm, prof.Izeff / epszp)

    End Sub

    ''' <summary>
    ''' Builds a box girder with two webs, each set in by a from the edges of flange 1, between two
    ''' full-width flanges, then passes prof to CalcRect.
    ''' </summary>
    Public Sub CalcProf220(ByRef prof As sProf)
        prof.r = 0.4 * prof.tw
        prof.hw = prof.h - prof.tf1 - prof.tf2
        prof.cw = prof.h - prof.tf1 - prof.tf2 - 2 * prof.r
        prof.cf1 = prof.b1 / 2 - prof.r - prof.tw / 2
        prof.cf2 = prof.b2 / 2 - prof.r - prof.tw / 2
        ' Prof200 receives prof after the derived widths are set and before the plates are rebuilt
        ' and CalcRect runs.
        Prof200 = prof
        prof.Rect.Clear()
        '----------------------------------------------------------------------------------------
        '---Ganzes Profil beschreiben---


        'Flansch1
        Dim sRect As sRect
        sRect.b = prof.b1
        sRect.h = prof.tf1
        sRect.y = -prof.b1 / 2
        sRect.z = 0.0
        prof.Rect.Add(sRect)

        'Steg1
        sRect.b = prof.tw
        sRect.h = prof.h - prof.tf1 - prof.tf2
        ' The webs sit symmetric about y = 0. Example: b1 = 300, a = 20, tw = 8 puts web 1 from
        ' -130 to -122 and web 2 from 122 to 130.
        sRect.y = -prof.b1 / 2 + prof.a
        sRect.z = prof.tf1
        prof.Rect.Add(sRect)

        'Steg2
        sRect.b = prof.tw
        sRect.h = prof.h - prof.tf1 - prof.tf2
        sRect.y = prof.b1 / 2 - prof.tw - prof.a
        sRect.z = prof.tf1
        prof.Rect.Add(sRect)

        'Flansch 2
        sRect.b = prof.b2
        sRect.h = prof.tf2
        sRect.y = -prof.b2 / 2
        sRect.z = prof.h - prof.tf2
        prof.Rect.Add(sRect)

        'Werte für Rechteckquerschnitt-------------------------------------------------------------
        prof = CalcRect(prof)

    End Sub

    ''' <summary>
    ''' Fills three labelled string lists for display: propRecord with section values, effRecord
    ''' with class 4 effective values, and capRecord with classes and resistances. It only formats
    ''' values already on prof, so the calculation routines must run first.
    ''' </summary>
    Public Sub PrepareWriteProf202(ByRef prof As sProf)

        prof.propRecord.Clear()
        Dim sProfRecord As sProfRecord
        sProfRecord.Symbol = "g = "
        ' Format patterns fix the decimals, and each unit is appended as text.
        sProfRecord.Value = Format(prof.g, "#0.0") + " kg/m"
        prof.propRecord.Add(sProfRecord)
        sProfRecord.Symbol = "S = "
        sProfRecord.Value = Format(prof.f, "#0.000") + "m2/m"
        prof.propRecord.Add(sProfRecord)
        If prof.Id = 210 Then
            sProfRecord.Symbol = "eyel = "
            ' Adding b1/2 moves the value from the centre-based y axis to a distance from the left
            ' edge of flange 1, the edge the type 210 web lines up with.
            sProfRecord.Value = Format(prof.b1 / 2 + prof.eyel, "#0.0") + " mm"
            prof.propRecord.Add(sProfRecord)
        End If
        If prof.Id = 210 Then
            sProfRecord.Symbol = "eypl = "
            sProfRecord.Value = Format(prof.b1 / 2 + prof.eypl, "#0.0") + " mm"
            prof.propRecord.Add(sProfRecord)
        End If
        sProfRecord.Symbol = "ezel = "
        sProfRecord.Value = Format(prof.ezel, "#0.0") + " mm"
        prof.propRecord.Add(sProfRecord)
        sProfRecord.Symbol = "ezpl = "
        sProfRecord.Value = Format(prof.ezpl, "#0.0") + " mm"
        prof.propRecord.Add(sProfRecord)
        sProfRecord.Symbol = "Ax = "
        ' Areas, inertias and moduli use a scientific format with three decimals, for example
        ' 1.234E+4.
        sProfRecord.Value = Format(prof.Ax, "0.000E+0") + " mm2"
        prof.propRecord.Add(sProfRecord)
        sProfRecord.Symbol = "Ay = "
        sProfRecord.Value = Format(prof.Ay, "0.000E+0") + " mm2"
        prof.propRecord.Add(sProfRecord)
        sProfRecord.Symbol = "Az = "
        sProfRecord.Value = Format(prof.Az, "0.000E+0") + " mm2"
        prof.propRecord.Add(sProfRecord)
        sProfRecord.Symbol = "Ix = "
        sProfRecord.Value = Format(prof.Ix, "0.000E+0") + " mm4"
        prof.propRecord.Add(sProfRecord)
        sProfRecord.Symbol = "Iy = "
        sProfRecord.Value = Format(prof.Iy, "0.000E+0") + " mm4"
        prof.propRecord.Add(sProfRecord)
        sProfRecord.Symbol = "Iz = "
        sProfRecord.Value = Format(prof.Iz, "0.000E+0") + " mm4"
        prof.propRecord.Add(sProfRecord)
        sProfRecord.Symbol = "Iw = "
        sProfRecord.Value = Format(prof.Iw, "0.000E+0") + " mm4"
        prof.propRecord.Add(sProfRecord)
        sProfRecord.Symbol = "Wely = "
        sProfRecord.Value = Format(prof.Wely1, "0.000E+0") + " mm3"
        prof.propRecord.Add(sProfRecord)
        sProfRecord.Symbol = "Wpl,y = "
        sProfRecord.Value = Format(prof.Wply, "0.000E+0") + " mm3"
        prof.propRecord.Add(sProfRecord)
        sProfRecord.Symbol = "Wel,z = "
        sProfRecord.Value = Format(prof.Welz1, "0.000E+0") + " mm3"
        prof.propRecord.Add(sProfRecord)
        sProfRecord.Symbol = "Wpl,z = "
        sProfRecord.Value = Format(prof.Wplz, "0.000E+0") + " mm3"
        prof.propRecord.Add(sProfRecord)

        ' Effective values are listed only for class 4, since only then do the capacities use
        ' them.
        prof.effRecord.Clear()
        '
        If prof.ScN = 4 Then
            sProfRecord.Symbol = "Effective Section - N"
            sProfRecord.Value = ""
            prof.effRecord.Add(sProfRecord)
            sProfRecord.Symbol = "Axeff = "
            sProfRecord.Value = Format(prof.Axeff, "0.000E+0") + " mm2"
            prof.effRecord.Add(sProfRecord)
        End If

        Select Case prof.Id
            ' Types 201 and 210 show the My+ effective section only, type 202 shows both bending
            ' directions.
            Case 201, 210
                If prof.ScMypos = 4 Then
                    sProfRecord.Symbol = "Effective Section - My"
                    sProfRecord.Value = ""
                    prof.effRecord.Add(sProfRecord)
                    sProfRecord.Symbol = "ezel ="
                    sProfRecord.Value = Format(prof.ezeffMy1, "#0.0") + " mm4"
                    prof.effRecord.Add(sProfRecord)
                    sProfRecord.Symbol = "Iyeff  = "
                    sProfRecord.Value = Format(prof.IyeffMy1, "0.000E+0") + " mm4"
                    prof.effRecord.Add(sProfRecord)
                    sProfRecord.Symbol = "Weff,y  = "
                    sProfRecord.Value = Format(prof.Weffy1pos, "0.000E+0") + " mm3"
                    prof.effRecord.Add(sProfRecord)
                End If
            Case 202
                If prof.ScMypos = 4 Then
                    sProfRecord.Symbol = "Effective Section - My +"
                    sProfRecord.Value = ""
                    prof.effRecord.Add(sProfRecord)
                    sProfRecord.Symbol = "ezeff  = "
                    sProfRecord.Value = Format(prof.ezeffMy1, "#0.0") + " mm"
                    prof.effRecord.Add(sProfRecord)
                    sProfRecord.Symbol = "Iyeff  = "
                    sProfRecord.Value = Format(prof.IyeffMy1, "0.000E+0") + " mm4"
                    prof.effRecord.Add(sProfRecord)
                    sProfRecord.Symbol = "Weff,y1  = "
                    sProfRecord.Value = Format(prof.Weffy1pos, "0.000E+0") + " mm3"
                    prof.effRecord.Add(sProfRecord)
                    sProfRecord.Symbol = "Weff,y2 = "
                    sProfRecord.Value = Format(prof.Weffy2pos, "0.000E+0") + " mm3"
                    prof.effRecord.Add(sProfRecord)
                End If
                ' My- uses the second set of effective values built from RectMy2.
                If prof.ScMyneg = 4 Then

                    sProfRecord.Symbol = "Effective Section - My -"
                    sProfRecord.Value = ""
                    prof.effRecord.Add(sProfRecord)
                    sProfRecord.Symbol = "ezeff  = "
                    sProfRecord.Value = Format(prof.ezeffMy2, "#0.0") + " mm"
                    prof.effRecord.Add(sProfRecord)
                    sProfRecord.Symbol = "Iyeff  = "
                    sProfRecord.Value = Format(prof.IyeffMy2, "0.000E+0") + " mm4"
                    prof.effRecord.Add(sProfRecord)
                    sProfRecord.Symbol = "Weff,y1  = "
                    sProfRecord.Value = Format(prof.Weffy1neg, "0.000E+0") + " mm3"
                    prof.effRecord.Add(sProfRecord)
                    sProfRecord.Symbol = "Weff,y2 = "
                    sProfRecord.Value = Format(prof.Weffy2neg, "0.000E+0") + " mm3"
                    prof.effRecord.Add(sProfRecord)
                End If
        End Select

        '
        If prof.ScMz = 4 Then
            ' The Mz effective values are shown whenever ScMz is 4, independent of the profile
            ' type.
            sProfRecord.Symbol = "eyeff  = "
            sProfRecord.Value = Format(prof.eyeffMz, "#0.0") + " mm"
            prof.effRecord.Add(sProfRecord)
            sProfRecord.Symbol = "Izeff  = "
            sProfRecord.Value = Format(prof.Izeff, "0.000E+0") + " mm4"
            prof.effRecord.Add(sProfRecord)
            sProfRecord.Symbol = "Weff,z   = "
            sProfRecord.Value = Format(prof.Weffz, "0.000E+0") + " mm3"
            prof.effRecord.Add(sProfRecord)
        End If

        ' capRecord is always rebuilt, with the material text first and the class numbers and
        ' resistances rounded to whole numbers.
        prof.capRecord.Clear()
        sProfRecord.Symbol = "Material: "
        sProfRecord.Value = prof.MatDesc
        prof.capRecord.Add(sProfRecord)
        sProfRecord.Symbol = "Secton Class N:"
        sProfRecord.Value = Format(prof.ScN, "#0")
        prof.capRecord.Add(sProfRecord)
        sProfRecord.Symbol = "Secton Class My+:"
        sProfRecord.Value = Format(prof.ScMypos, "#0")
        prof.capRecord.Add(sProfRecord)
        sProfRecord.Symbol = "Secton Class My-:"
        sProfRecord.Value = Format(prof.ScMyneg, "#0")
        prof.capRecord.Add(sProfRecord)
        sProfRecord.Symbol = "My,Rd+ ="
        sProfRecord.Value = Format(prof.MyRdpos, "#0")
        prof.capRecord.Add(sProfRecord)
        sProfRecord.Symbol = "My,Rd- ="
        sProfRecord.Value = Format(prof.MyRdneg, "#0")
        prof.capRecord.Add(sProfRecord)
        sProfRecord.Symbol = "Mz,Rd ="
        sProfRecord.Value = Format(prof.MzRd, "#0")
        prof.capRecord.Add(sProfRecord)
        sProfRecord.Symbol = "Vyrd ="
        sProfRecord.Value = Format(prof.VyRd, "#0")
        prof.capRecord.Add(sProfRecord)
        sProfRecord.Symbol = "Vzrd ="
        sProfRecord.Value = Format(prof.VzRd, "#0")
        prof.capRecord.Add(sProfRecord)

    End Sub

End Module
