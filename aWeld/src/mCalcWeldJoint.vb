Imports Globals
Imports Globals.GlobalProfile
Imports Globals.GlobalWeld

''' <summary>
''' Everything here works on GlobalProfile.ProfWeld and the two seams weldJ1 and weldJ2. A
''' CalcWeldProfNNN routine lays the seams out as rectangles and check points for one family of
''' sections. CalcRectWeld turns those rectangles into area, centroid and inertia values. A
''' calcWeldJointNNN routine then evaluates stresses and utilisation ratios at the check points, and
''' calcWeldJoint picks which pair runs.
''' </summary>
Public Module mCalcWeldJoint

    ''' <summary>
    ''' Sums the rectangles in prof.RectWeld into the weld-section values. It needs at least one
    ''' rectangle, because index 0 is read without a check. It allows at most 20, because row n+1 of
    ''' tRectWeld (rows 0 to 20) holds the totals. Callers must finish every RectWeld.Add first and
    ''' assign the result back with prof = CalcRectWeld(prof).
    ''' </summary>
    Public Function CalcRectWeld(ByRef prof As sProf)

        '   Berechnung des einteiligen Querschnitts
        With prof

            ' n is the last index, so an empty list makes the index 0 reads below fail before any
            ' value is computed.
            Dim n As Integer = .RectWeld.Count - 1
            Dim i As Integer
            Dim t As Single

            '   Reset x-, y- und z-Werte
            .ymin = .RectWeld(0).y
            ' The bounding box is seeded from the first rectangle and widened by the loop. z
            ' increases from the top flange (near 0) toward the bottom flange (near h), so zmin is
            ' the top edge and zmax the bottom edge.
            .ymax = .RectWeld(0).y + .RectWeld(0).b
            .zmin = .RectWeld(0).z
            .zmax = .RectWeld(0).z + .RectWeld(0).h
            ' tmax ends up as the largest of each rectangle's smaller side, i.e. the thickest
            ' seam. For example, seams 200 by 5 and 5 by 250 plus an end weld 12 by 15 give min
            ' sides 5, 5 and 12, so tmax is 12.
            .tmax = Math.Min(.RectWeld(0).b, .RectWeld(0).h)


            For i = 1 To n
                .ymax = Math.Max(.RectWeld(i).y + .RectWeld(i).b, .ymax)
                .ymin = Math.Min(.RectWeld(i).y, .ymin)
                .zmax = Math.Max(.RectWeld(i).z + .RectWeld(i).h, .zmax)
                .zmin = Math.Min(.RectWeld(i).z, .zmin)
                t = Math.Min(.RectWeld(i).b, .RectWeld(i).h)
                .tmax = Math.Max(.tmax, t)
            Next

            ' Both shear areas are accumulated with += below, so they must start at zero or a
            ' repeated call on the same prof would add onto the previous result.
            .Ay_Weld = 0
            .Az_Weld = 0

            '   Recheck von Ix, Iy, A, Wy1, Wy2 zur Optimierung der Schweißnahtparameter
            Dim tRectWeld(20, 10) As Single    ' Array mit Ergebnissen in Schweißnähten
            ' 1 - Fläche Ai [cm^2]
            ' 2 - Schwerpunkt EMY Ai [cm]
            ' 3 - Schwerpunkt EMZ Ai [cm]
            ' 4 - Ai * Yi [cm^3]
            ' 5 - Ai * Zi [cm^3]
            ' 6 - Ai * Yi^2 [cm^4]
            ' 7 - Ai * Zi^2 [cm^4]
            ' 8 - Iyi eigenes Flächenträgheitsmoment [cm^4]
            ' 9 - Izi eigenes Flächenträgheitsmoment [cm^4]
            '10 - Imi gemeinsames Flächenträgheitsmoment [cm^4]

            For i = 0 To n
                ' Per-rectangle columns. For a rectangle b=10, h=2 at y=0, z=0, col1 (area) is 20,
                ' col2 and col3 (centroid) are 5 and 1, col4 and col5 (first moments) are 100 and
                ' 20, col6 and col7 (A·c²) are 500 and 20, col8 (b·h³/12) is 6.667 and col9
                ' (h·b³/12) is 166.67.
                tRectWeld(i, 1) = .RectWeld(i).b * .RectWeld(i).h
                tRectWeld(i, 2) = .RectWeld(i).y + .RectWeld(i).b / 2.0!
                tRectWeld(i, 3) = .RectWeld(i).z + .RectWeld(i).h / 2.0!
                tRectWeld(i, 4) = tRectWeld(i, 1) * tRectWeld(i, 2)
                tRectWeld(i, 5) = tRectWeld(i, 1) * tRectWeld(i, 3)
                tRectWeld(i, 6) = tRectWeld(i, 4) * tRectWeld(i, 2)
                tRectWeld(i, 7) = tRectWeld(i, 5) * tRectWeld(i, 3)
                tRectWeld(i, 8) = .RectWeld(i).b * .RectWeld(i).h ^ 3 / 12
                tRectWeld(i, 9) = .RectWeld(i).h * .RectWeld(i).b ^ 3 / 12
                tRectWeld(i, 10) = tRectWeld(i, 1) * tRectWeld(i, 2) * tRectWeld(i, 3)

                ' abfangen der Stegschweißungen
                Select Case .Id
                '   Stegbleche
                    Case 101 To 105, 131 To 132, 201, 202, 210, 221
                        ' A rectangle taller than wide (b < h) counts as a vertical seam and goes
                        ' to Az_Weld. Anything else, squares included, goes to Ay_Weld. With
                        ' respEndweld, vertical pieces shorter than 50 are left out of Az_Weld
                        ' only. Their columns are already filled above, so they still count in
                        ' Ax_Weld, Iy_Weld and Iz_Weld.
                        If .RectWeld(i).b < .RectWeld(i).h Then
                            If GlobalWeld.weldJoint.respEndweld And .RectWeld(i).h < 50 Then Continue For
                            .Az_Weld += .RectWeld(i).b * .RectWeld(i).h
                        Else
                            .Ay_Weld += .RectWeld(i).b * .RectWeld(i).h
                        End If
                    Case 161 To 162
                        If GlobalWeld.weldJoint.respEndweld Then
                            ' For Ids 161-162 with respEndweld, a rectangle no larger than tw in
                            ' both directions is kept out of the shear areas. For example, with
                            ' tw=8 a 5 by 6 piece (ratios 0.625 and 0.75) is skipped, while a 5 by
                            ' 200 seam goes to Az_Weld.
                            If .RectWeld(i).b / .tw <= 1 And .RectWeld(i).h / .tw <= 1 Then Continue For
                            If .RectWeld(i).b < .RectWeld(i).h Then
                                .Az_Weld += .RectWeld(i).b * .RectWeld(i).h
                            Else
                                .Ay_Weld += .RectWeld(i).b * .RectWeld(i).h
                            End If
                        Else
                            If .RectWeld(i).b < .RectWeld(i).h Then
                                .Az_Weld += .RectWeld(i).b * .RectWeld(i).h
                            Else
                                .Ay_Weld += .RectWeld(i).b * .RectWeld(i).h
                            End If
                        End If
                        Continue For
                    ' Select Case takes the first matching branch, so the Ids listed in the
                    ' earlier cases never reach this range. Other Ids from 100 to 350 classify
                    ' every rectangle with no exclusions. Ids outside 100 to 350 leave both shear
                    ' areas at zero.
                    Case 100 To 350
                        If .RectWeld(i).b < .RectWeld(i).h Then
                            .Az_Weld += .RectWeld(i).b * .RectWeld(i).h
                        Else
                            .Ay_Weld += .RectWeld(i).b * .RectWeld(i).h
                        End If
                        Continue For
                End Select

            Next

            ' Row n+1 collects the column totals. VB arrays start zeroed, so the += steps give
            ' plain sums over rows 0 to n.
            For i = 0 To n
                tRectWeld(n + 1, 1) += tRectWeld(i, 1)
                tRectWeld(n + 1, 4) += tRectWeld(i, 4)
                tRectWeld(n + 1, 5) += tRectWeld(i, 5)
                tRectWeld(n + 1, 6) += tRectWeld(i, 6)
                tRectWeld(n + 1, 7) += tRectWeld(i, 7)
                tRectWeld(n + 1, 8) += tRectWeld(i, 8)
                tRectWeld(n + 1, 9) += tRectWeld(i, 9)
                tRectWeld(n + 1, 10) += tRectWeld(i, 10)
            Next

            .Ax_Weld = tRectWeld(n + 1, 1)
            ' The centroid is the first moment divided by the total area. If every rectangle has
            ' zero area, Ax_Weld is 0 and these Single divisions yield NaN or infinity instead of
            ' raising an error.
            .ey_weld = tRectWeld(n + 1, 4) / .Ax_Weld
            .ez_weld = tRectWeld(n + 1, 5) / .Ax_Weld
            ' Parallel-axis rule: the sum of own inertias plus the sum of A·c², minus the total
            ' area times the squared centroid offset. For the single 10 by 2 rectangle, Iy is
            ' 6.667 + 20 − 20·1² = 6.667 and Iz is 166.67 + 500 − 20·5² = 166.67, which are the
            ' rectangle's own values.
            .Iy_Weld = tRectWeld(n + 1, 8) + tRectWeld(n + 1, 7) - .Ax_Weld * .ez_weld ^ 2
            .Iz_Weld = tRectWeld(n + 1, 9) + tRectWeld(n + 1, 6) - .Ax_Weld * .ey_weld ^ 2
            ' Elastic moduli use the distance from the centroid to the top edge (zmin) and to the
            ' bottom edge (zmax). For example, ez=150, zmin=-5 and zmax=305 give 155 for both.
            .Wely1_weld = .Iy_Weld / (.ez_weld - .zmin)
            .Wely2_weld = .Iy_Weld / (.zmax - .ez_weld)

        End With

        ' The updated prof is returned, and every caller stores it back into its own prof.
        Return prof

    End Function


    ''' <summary>
    ''' Lays out seams for a section with two flanges (b1 top, b2 bottom) and a central web tw, each
    ''' flange having an outer seam and optional inner seams. It fills two weld points: index 0 on
    ''' the top flange and index 1 on the web, which is the order calcWeldJoint100 reads them in.
    ''' </summary>
    Sub CalcWeldProf201(ByRef prof As sProf, ByRef weld1 As sWeld, ByRef weld2 As sWeld)

        ' zo1 shifts the flange seams inward, zu2 shifts the web seams, s1 is the end-weld width,
        ' and rw1 and rw2 keep seams clear of the web corners.
        Dim rw1, rw2, zo1, zu2, aa1, s1 As Single

        '   Setzen der Schweißnahtdaten
        Select Case weld1.type
            ' Types 0 and 2 add an inner seam under each flange, and types 1 and 3 keep only the
            ' outer one. Types 2 and 3 move the seam inward by weld1.s and drop the end-weld
            ' width. For example, type 2 with aa=6 and s=2 gives zo1=2, s1=0 and aa1=4.
            Case 0
                zo1 = 0            '   z-Koordinate oberer Flansch
                s1 = weld1.aa
                aa1 = weld1.aa
            Case 1
                zo1 = 0            '   z-Koordinate oberer Flansch
                s1 = weld1.aa
                aa1 = 0
            Case 2
                zo1 = weld1.s
                s1 = 0
                aa1 = weld1.aa - weld1.s
            Case 3
                zo1 = weld1.s
                s1 = 0
                aa1 = 0
        End Select

        Select Case weld2.type
            Case 0
                zu2 = 0
            Case 1
                zu2 = 0
            Case 2
                zu2 = weld2.s
            Case 3
                zu2 = weld2.s
        End Select
        '   Abfragen aller Fälle zu den Schweißnahtdaten

        With prof

            Select Case .Id
                Case 101 To 105
                    ' Ids 101-105 keep both inner flange seams and web seams 0.5·r away from the
                    ' corners. Ids 201 and 202 keep no gap at the flange but shorten each end of
                    ' the web seam by aa1. Any other Id leaves both gaps at zero.
                    rw1 = 0.5 * .r
                    rw2 = 0.5 * .r
                Case 201, 202
                    rw1 = 0
                    rw2 = aa1
            End Select

            Dim t As sRect

            ' The list is rebuilt from empty on each call, so a repeated call never duplicates
            ' seams.
            .RectWeld.Clear()
            '   --- Flansch oben
            t.b = .b1
            t.h = weld1.aa     '   aa

            ' The top outer seam spans the full b1 and lies just above z = zo1. For example,
            ' b1=200, aa=5 and zo1=0 put it from y=-100 to 100 and z=-5 to 0.
            t.y = -.b1 / 2
            t.z = zo1 - weld1.aa
            '   Schweißraupe links
            .RectWeld.Add(t)
            ' weldlength1 collects the length of all flange seams, starting with this outer one.
            .weldlength1 = .b1

            ' With respCopehole the inner seam runs unbroken across b1 under the flange. Otherwise
            ' it is split into two pieces, one on each side of the web.
            If weld1.type = 0 Or weld1.type = 2 Then
                If GlobalWeld.weldJoint.respCopehole Then
                    t.b = .b1
                    t.h = weld1.aa
                    t.y = -.b1 / 2
                    t.z = .tf1 - zo1
                    '   Schweißraupe links
                    .RectWeld.Add(t)
                    .weldlength1 += t.b
                Else
                    ' For example, b1=200, tw=10 and rw1=10 give pieces (200−10)/2−10 = 85 long.
                    ' The left piece runs from y=-100 to -15 and the right from 15 to 100, so
                    ' weldlength1 grows to 200+170 = 370.
                    t.b = (.b1 - .tw) / 2 - rw1
                    t.h = weld1.aa
                    t.y = -.b1 / 2
                    t.z = .tf1 - zo1
                    .RectWeld.Add(t)
                    '   Schweißraupe rechts
                    t.y = .tw / 2 + rw1
                    .RectWeld.Add(t)
                    .weldlength1 += 2 * t.b
                End If
            End If

            ' End welds are vertical strips s1 wide and tf1 tall, just outside both flange tips.
            ' For types 2 and 3, s1 is 0, so zero-area rectangles are added.
            If GlobalWeld.weldJoint.respEndweld Then
                '   Schweißraupe Endschweißung oben links
                t.b = s1
                t.h = .tf1
                t.y = -.b1 / 2 - s1
                t.z = 0
                .RectWeld.Add(t)
                '   Schweißraupe Endschweißung oben rechts 
                t.b = s1
                t.h = .tf1
                t.y = .b1 / 2
                t.z = 0
                .RectWeld.Add(t)
            Else
                ' Zeroing t.h makes the length step below add nothing when end welds are off.
                t.h = 0
            End If
            ' With end welds on and s1 non-zero, both tips add tf1; for example, tf1=15 adds 30.
            If s1 <> 0 Then .weldlength1 += 2 * t.h

            ' Both lists are recreated here. calcWeldJoint100 reads weldPoint by index, so this
            ' top flange point must be added before the web point.
            .weldPoint = New List(Of sWeld)

            Dim tw As sWeld
            ' The check point sits at the flange tip, mid-thickness of the top outer seam. With
            ' aa=5 and zo1=0 it lies at y=b1/2, z=-2.5.
            tw.yy = .b1 / 2
            tw.zz = zo1 - weld1.aa / 2
            tw.pos = "1,2,3,4"
            .weldPoint.Add(tw)

            .stressPoint = New List(Of sStress)

            ' The four stress points mark the corners of the two outer flange seams. dir is a
            ' plain text label stored with each point.
            Dim tv As sStress
            tv.yy = tw.yy
            tv.zz = tw.zz
            tv.dir = "UR"
            .stressPoint.Add(tv)
            tv.yy = .b2 / 2
            ' This is the mid-thickness of the bottom outer seam; for example, h=300, zo1=0 and
            ' aa=5 give z=302.5.
            tv.zz = .h - zo1 + weld1.aa / 2
            tv.dir = "DR"
            .stressPoint.Add(tv)
            tv.yy = -.b2 / 2
            tv.zz = .h - zo1 + weld1.aa / 2
            tv.dir = "L"
            .stressPoint.Add(tv)
            tv.yy = -.b1 / 2
            tv.zz = zo1 - weld1.aa / 2
            tv.dir = "L"
            .stressPoint.Add(tv)

            '   --- Flansch unten
            t.b = .b2
            t.h = weld1.aa      '   aa
            t.y = -.b2 / 2
            ' The bottom outer seam starts at the bottom face of the section, z = h − zo1, and
            ' extends aa below it.
            t.z = .h - zo1
            '   Schweißraupe links
            .RectWeld.Add(t)
            .weldlength1 += .b2

            If weld1.type = 0 Or weld1.type = 2 Then
                If GlobalWeld.weldJoint.respCopehole Then
                    t.b = .b2
                    t.h = weld1.aa
                    t.y = -.b2 / 2
                    ' The bottom inner seam ends at the inner face of the bottom flange. For
                    ' example, h=300, tf2=15, aa=5 and zo1=0 give z from 280 to 285.
                    t.z = .h + zo1 - .tf2 - weld1.aa
                    '   Schweißraupe links
                    .RectWeld.Add(t)
                    .weldlength1 += t.b
                Else
                    ' The bottom inner pieces use the same corner gap rw1 as the top.
                    t.b = (.b2 - .tw) / 2 - rw1
                    t.h = weld1.aa
                    t.y = -.b2 / 2
                    t.z = .h + zo1 - .tf2 - weld1.aa
                    .RectWeld.Add(t)
                    '   Schweißraupe rechts
                    t.y = .tw / 2 + rw1
                    .RectWeld.Add(t)
                    .weldlength1 += 2 * t.b
                End If
            End If

            If GlobalWeld.weldJoint.respEndweld Then
                '   Schweißraupe Endschweißung unten links 
                t.b = s1
                t.h = .tf2
                t.y = -.b2 / 2 - s1
                t.z = .h - .tf2
                .RectWeld.Add(t)
                '   Schweißraupe Endschweißung unten rechts             
                t.b = s1
                t.h = .tf2
                t.y = .b2 / 2
                t.z = .h - .tf2
                .RectWeld.Add(t)
            Else
                t.h = 0
            End If
            If s1 <> 0 Then .weldlength1 += 2 * t.h

            '   Schweißraupen Steg
            Dim rwSteg As Single
            ' Each end of the web seam is kept clear by Copehole when respCopehole is set,
            ' otherwise by rw2.
            If GlobalWeld.weldJoint.respCopehole Then
                rwSteg = GlobalWeld.weldJoint.Copehole
            Else
                rwSteg = rw2
            End If
            t.b = weld2.aa
            ' The web seam fills the clear height between the flanges minus both end gaps. For
            ' example, h=300, tf1=tf2=15 and rwSteg=10 give 250, running from z=25 to 275.
            t.h = .h - .tf1 - .tf2 - 2 * rwSteg
            ' The first web seam lies on the right face of the web, pulled in by zu2. The mirrored
            ' one is offset by a further aa, so it lies outside the left face.
            t.y = .tw / 2 - zu2
            t.z = .tf1 + rwSteg
            .RectWeld.Add(t)
            ' weldlength2 collects web seams only; flange seams go to weldlength1.
            .weldlength2 = t.h

            If weld2.type = 0 Or weld2.type = 2 Then
                t.y = -.tw / 2 + zu2 - weld2.aa
                .RectWeld.Add(t)
                .weldlength2 += t.h
            End If

            ' The web check point is at mid-thickness of the right web seam, at its upper end. For
            ' example, tw=10, zu2=0 and aa=4 give y=7, z=25.
            tw.yy = .tw / 2 - zu2 + weld2.aa / 2
            tw.zz = t.z
            tw.pos = "5,6"
            .weldPoint.Add(tw)

            tv.yy = tw.yy
            tv.zz = tw.zz
            tv.dir = "DR"
            .stressPoint.Add(tv)
            tv.yy = .tw / 2 - zu2 + weld2.aa / 2
            tv.zz = .h - .tf2 - rwSteg
            tv.dir = "UR"
            .stressPoint.Add(tv)

            ' CalcRectWeld must come after every Add, because it reads the complete RectWeld list.
            ' The check routine then depends on the values it stores.
            prof = CalcRectWeld(prof)

        End With

    End Sub

    ''' <summary>
    ''' The seam layout matches CalcWeldProf201. The difference is four separate weld points: top
    ''' flange, bottom flange, web top and web bottom, at indices 0 to 3 as calcWeldJoint202 reads
    ''' them.
    ''' </summary>
    Sub CalcWeldProf202(ByRef prof As sProf, ByRef weld1 As sWeld, ByRef weld2 As sWeld)

        Dim rw1, rw2, zo1, zu2, aa1, s1 As Single

        '   Setzen der Schweißnahtdaten
        Select Case weld1.type
            Case 0
                zo1 = 0            '   z-Koordinate oberer Flansch
                s1 = weld1.aa
                aa1 = weld1.aa
            Case 1
                zo1 = 0            '   z-Koordinate oberer Flansch
                s1 = weld1.aa
                aa1 = 0
            Case 2
                zo1 = weld1.s
                s1 = 0
                aa1 = weld1.aa - weld1.s
            Case 3
                zo1 = weld1.s
                s1 = 0
                aa1 = 0
        End Select

        Select Case weld2.type
            Case 0
                zu2 = 0
            Case 1
                zu2 = 0
            Case 2
                zu2 = weld2.s
            Case 3
                zu2 = weld2.s
        End Select
        '   Abfragen aller Fälle zu den Schweißnahtdaten

        With prof

            Select Case .Id
                Case 101 To 105
                    rw1 = 0.5 * .r
                    rw2 = 0.5 * .r
                Case 201, 202
                    rw1 = 0
                    rw2 = aa1
            End Select

            Dim t As sRect

            .RectWeld.Clear()
            '   --- Flansch oben
            t.b = .b1
            t.h = weld1.aa     '   aa

            t.y = -.b1 / 2
            t.z = zo1 - weld1.aa
            '   Schweißraupe links
            .RectWeld.Add(t)
            .weldlength1 = .b1

            If weld1.type = 0 Or weld1.type = 2 Then
                If GlobalWeld.weldJoint.respCopehole Then
                    t.b = .b1
                    t.h = weld1.aa
                    t.y = -.b1 / 2
                    t.z = .tf1 - zo1
                    '   Schweißraupe links
                    .RectWeld.Add(t)
                    .weldlength1 += t.b
                Else
                    t.b = (.b1 - .tw) / 2 - rw1
                    t.h = weld1.aa
                    t.y = -.b1 / 2
                    t.z = .tf1 - zo1
                    .RectWeld.Add(t)
                    '   Schweißraupe rechts
                    t.y = .tw / 2 + rw1
                    .RectWeld.Add(t)
                    .weldlength1 += 2 * t.b
                End If
            End If

            If GlobalWeld.weldJoint.respEndweld Then
                '   Schweißraupe Endschweißung oben links
                t.b = s1
                t.h = .tf1
                t.y = -.b1 / 2 - s1
                t.z = 0
                .RectWeld.Add(t)
                '   Schweißraupe Endschweißung oben rechts 
                t.b = s1
                t.h = .tf1
                t.y = .b1 / 2
                t.z = 0
                .RectWeld.Add(t)
            Else
                t.h = 0
            End If
            If s1 <> 0 Then .weldlength1 += 2 * t.h

            .weldPoint = New List(Of sWeld)

            Dim tw As sWeld
            tw.yy = .b1 / 2
            tw.zz = zo1 - weld1.aa / 2
            ' Index 0 is the top flange point, labelled "1,4".
            tw.pos = "1,4"
            .weldPoint.Add(tw)

            .stressPoint = New List(Of sStress)

            Dim tv As sStress
            tv.yy = tw.yy
            tv.zz = tw.zz
            tv.dir = "UR"
            .stressPoint.Add(tv)
            ' Index 1 is the bottom flange point at mid-thickness of the bottom outer seam,
            ' labelled "2,3".
            tw.yy = .b2 / 2
            tw.zz = .h - zo1 + weld1.aa / 2
            tw.pos = "2,3"
            .weldPoint.Add(tw)
            tv.yy = tw.yy
            tv.zz = tw.zz
            tv.dir = "DR"
            .stressPoint.Add(tv)
            tv.yy = -.b2 / 2
            tv.zz = .h - zo1 + weld1.aa / 2
            tv.dir = "L"
            .stressPoint.Add(tv)
            tv.yy = -.b1 / 2
            tv.zz = zo1 - weld1.aa / 2
            tv.dir = "L"
            .stressPoint.Add(tv)

            '   --- Flansch unten
            t.b = .b2
            t.h = weld1.aa      '   aa
            t.y = -.b2 / 2
            t.z = .h - zo1
            '   Schweißraupe links
            .RectWeld.Add(t)
            .weldlength1 += .b2

            If weld1.type = 0 Or weld1.type = 2 Then
                If GlobalWeld.weldJoint.respCopehole Then
                    t.b = .b2
                    t.h = weld1.aa
                    t.y = -.b2 / 2
                    t.z = .h + zo1 - .tf2 - weld1.aa
                    '   Schweißraupe links
                    .RectWeld.Add(t)
                    .weldlength1 += t.b
                Else
                    t.b = (.b2 - .tw) / 2 - rw1
                    t.h = weld1.aa
                    t.y = -.b2 / 2
                    t.z = .h + zo1 - .tf2 - weld1.aa
                    .RectWeld.Add(t)
                    '   Schweißraupe rechts
                    t.y = .tw / 2 + rw1
                    .RectWeld.Add(t)
                    .weldlength1 += 2 * t.b
                End If
            End If

            If GlobalWeld.weldJoint.respEndweld Then
                '   Schweißraupe Endschweißung unten links 
                t.b = s1
                t.h = .tf2
                t.y = -.b2 / 2 - s1
                t.z = .h - .tf2
                .RectWeld.Add(t)
                '   Schweißraupe Endschweißung unten rechts             
                t.b = s1
                t.h = .tf2
                t.y = .b2 / 2
                t.z = .h - .tf2
                .RectWeld.Add(t)
            Else
                t.h = 0
            End If
            If s1 <> 0 Then .weldlength1 += 2 * t.h

            '   Schweißraupen Steg
            Dim rwSteg As Single
            If GlobalWeld.weldJoint.respCopehole Then
                rwSteg = GlobalWeld.weldJoint.Copehole
            Else
                rwSteg = rw2
            End If
            t.b = weld2.aa
            t.h = .h - .tf1 - .tf2 - 2 * rwSteg
            t.y = .tw / 2 - zu2
            t.z = .tf1 + rwSteg
            .RectWeld.Add(t)
            .weldlength2 = t.h

            If weld2.type = 0 Or weld2.type = 2 Then
                t.y = -.tw / 2 + zu2 - weld2.aa
                .RectWeld.Add(t)
                .weldlength2 += t.h
            End If

            ' Index 2 is the web seam at its upper end (t.z, still the web seam's start), and
            ' index 3 below is the same seam at its lower end.
            tw.yy = .tw / 2 - zu2 + weld2.aa / 2
            tw.zz = t.z
            tw.pos = "5"
            .weldPoint.Add(tw)

            tv.yy = tw.yy
            tv.zz = tw.zz
            tv.dir = "DR"
            .stressPoint.Add(tv)

            tw.yy = .tw / 2 - zu2 + weld2.aa / 2
            tw.zz = .h - .tf2 - rwSteg
            tw.pos = "6"
            .weldPoint.Add(tw)

            tv.yy = tw.yy
            tv.zz = tw.zz
            tv.dir = "UR"
            .stressPoint.Add(tv)

            prof = CalcRectWeld(prof)

        End With

    End Sub

    ''' <summary>
    ''' Lays out a box whose two webs sit a distance .a in from the flange tips. Inner flange seams
    ''' run between the webs, and short overhang seams cover the width a outside them when a is
    ''' non-zero. The flange point comes first and the web point second, as calcWeldJoint100
    ''' expects.
    ''' </summary>
    Sub CalcWeldProf220(ByRef prof As sProf, ByRef weld1 As sWeld, ByRef weld2 As sWeld)

        Dim rw1, zo1, zu2, aa1 As Single

        '   Setzen der Schweißnahtdaten
        Select Case weld1.type
            ' Here rw1 comes from the seam type and later shortens the web seams: aa for types 0
            ' and 1, aa−s for type 2 and 0 for type 3. Copehole replaces it when respCopehole is
            ' set.
            Case 0, 1
                zo1 = 0            '   z-Koordinate oberer Flansch
                aa1 = weld1.aa
                rw1 = weld1.aa
            Case 2
                zo1 = weld1.s
                aa1 = 0
                rw1 = weld1.aa - weld1.s
            Case 3
                zo1 = weld1.s
                aa1 = 0
                rw1 = 0
        End Select

        Select Case weld2.type
            Case 0, 1
                zu2 = 0
            Case 2, 3
                zu2 = weld2.s
        End Select
        '   Abfragen aller Fälle zu den Schweißnahtdaten

        With prof

            Dim t As sRect

            .RectWeld.Clear()
            '   --- Flansch oben
            t.b = .b1
            t.h = weld1.aa     '   aa

            t.y = -.b1 / 2
            t.z = zo1 - weld1.aa
            '   Schweißraupe links
            .RectWeld.Add(t)
            .weldlength1 = t.b

            If weld1.type = 0 Or weld1.type = 2 Then
                If GlobalWeld.weldJoint.respCopehole Then
                    t.b = .b1
                    t.h = weld1.aa
                    t.y = -.b1 / 2
                    t.z = .tf1 - zo1
                    '   Schweißraupe links
                    .RectWeld.Add(t)
                    .weldlength1 += t.b
                Else
                    ' The inner seam between the webs is b1 − 2·tw − 2·a wide. For example,
                    ' b1=300, a=20 and tw=10 give 240, from y=-120 to 120.
                    t.b = .b1 - 2 * .tw - 2 * .a
                    t.h = weld1.aa
                    t.y = -.b1 / 2 + .a + .tw
                    t.z = .tf1 - zo1
                    .RectWeld.Add(t)
                    .weldlength1 += t.b
                    ' Overhang seams of width a lie outside each web; with b1=300 and a=20 they
                    ' run from y=-150 to -130 and from 130 to 150.
                    If prof.a <> 0 Then
                        '   Schweißraupe links
                        t.b = .a
                        t.h = weld1.aa
                        t.y = -.b1 / 2
                        t.z = .tf1 - zo1
                        '   Schweißraupe links
                        .RectWeld.Add(t)
                        .weldlength1 += t.b
                        t.b = .a
                        t.h = weld1.aa
                        t.y = .b1 / 2 - .a
                        t.z = .tf1 - zo1
                        .RectWeld.Add(t)
                        .weldlength1 += t.b
                    End If
                End If
            End If

            ' End welds are added only when a is non-zero. Their width aa1 is 0 for types 2 and 3,
            ' so they then have no area or length.
            If GlobalWeld.weldJoint.respEndweld And .a <> 0 Then
                '   Schweißraupe Endschweißung oben links 
                t.b = aa1
                t.h = .tf1
                t.y = -.b1 / 2 - aa1
                t.z = 0
                .RectWeld.Add(t)
                '   Schweißraupe Endschweißung oben rechts             
                t.b = aa1
                t.h = .tf1
                t.y = .b1 / 2
                t.z = 0
                .RectWeld.Add(t)
            Else
                t.h = 0
            End If
            If aa1 <> 0 Then .weldlength1 += 2 * t.h

            .weldPoint = New List(Of sWeld)

            Dim tw As sWeld
            tw.yy = .b1 / 2
            tw.zz = zo1 - weld1.aa / 2
            tw.pos = "1,2,3,4"
            .weldPoint.Add(tw)

            .stressPoint = New List(Of sStress)

            Dim tv As sStress
            tv.yy = tw.yy
            tv.zz = tw.zz
            tv.dir = "UR"
            .stressPoint.Add(tv)
            tv.yy = .b2 / 2
            tv.zz = .h - zo1 + weld1.aa / 2
            tv.dir = "DR"
            .stressPoint.Add(tv)
            tv.yy = -.b2 / 2
            tv.zz = .h - zo1 + weld1.aa / 2
            tv.dir = "L"
            .stressPoint.Add(tv)
            tv.yy = -.b1 / 2
            tv.zz = zo1 - weld1.aa / 2
            tv.dir = "L"
            .stressPoint.Add(tv)

            '   --- Flansch unten
            t.b = .b2
            t.h = weld1.aa      '   aa
            t.y = -.b2 / 2
            t.z = .h - zo1
            '   Schweißraupe links
            .RectWeld.Add(t)
            .weldlength1 += t.b

            If weld1.type = 0 Or weld1.type = 2 Then
                If GlobalWeld.weldJoint.respCopehole Then
                    t.b = .b2
                    t.h = weld1.aa
                    t.y = -.b2 / 2
                    t.z = .h - .tf2 + zo1 - weld1.aa
                    '   Schweißraupe links
                    .RectWeld.Add(t)
                    .weldlength1 += t.b
                Else
                    t.b = .b2 - 2 * .tw - 2 * .a
                    t.h = weld1.aa
                    t.y = -.b2 / 2 + .tw + .a
                    t.z = .h - .tf2 + zo1 - weld1.aa
                    .RectWeld.Add(t)
                    .weldlength1 += t.b
                    If prof.a <> 0 Then
                        '   Schweißraupe links
                        t.b = .a
                        t.h = weld1.aa
                        t.y = -.b2 / 2
                        t.z = .h - .tf2 + zo1 - weld1.aa
                        '   Schweißraupe links
                        .RectWeld.Add(t)
                        .weldlength1 += t.b
                        t.b = .a
                        t.h = weld1.aa
                        t.y = .b2 / 2 - .a
                        t.z = .h - .tf2 + zo1 - weld1.aa
                        .RectWeld.Add(t)
                        .weldlength1 += t.b
                    End If
                End If
            End If

            If GlobalWeld.weldJoint.respEndweld And .a <> 0 Then
                '   Schweißraupe Endschweißung unten links 
                t.b = aa1
                t.h = .tf2
                t.y = -.b2 / 2 - aa1
                t.z = .h - .tf2
                .RectWeld.Add(t)
                '   Schweißraupe Endschweißung unten rechts             
                t.b = aa1
                t.h = .tf2
                t.y = .b2 / 2
                t.z = .h - .tf2
                .RectWeld.Add(t)
            Else
                t.h = 0
            End If
            If aa1 <> 0 Then .weldlength1 += 2 * t.h

            '   Schweißraupen Steg
            If GlobalWeld.weldJoint.respCopehole Then
                ' With respCopehole the web seams are shortened at each end by Copehole instead of
                ' by the type-derived rw1.
                rw1 = GlobalWeld.weldJoint.Copehole
            End If

            ' There are three web layouts. With copehole, the seams sit between the flanges,
            ' shortened by rw1. Without copehole and with a=0, the outer seams run the full height
            ' h from z=0. Without copehole and with a≠0, the outer seams sit between the flanges.
            If GlobalWeld.weldJoint.respCopehole Then
                t.b = weld2.aa
                t.h = .h - .tf1 - .tf2 - 2 * rw1
                t.z = .tf1 + rw1
                ' The left outer seam lies just outside the left web face at −b1/2 + a, and the
                ' right one starts at b1/2 − a. For example, b1=300, a=20, aa=4 and zu2=0 give y
                ' from -134 to -130 and from 130 to 134.
                t.y = -.b1 / 2 + .a + zu2 - weld2.aa
                .RectWeld.Add(t)
                .weldlength2 = t.h
                t.b = weld2.aa
                t.h = .h - .tf1 - .tf2 - 2 * rw1
                t.z = .tf1 + rw1
                t.y = .b1 / 2 - .a - zu2
                .RectWeld.Add(t)
                .weldlength2 += t.h

                ' The check point is at mid-thickness of the right outer web seam, at its top. It
                ' is the second entry in weldPoint, so calcWeldJoint100 treats it as the web
                ' point.
                tw.yy = t.y + weld2.aa / 2
                tw.zz = t.z
                tw.pos = "5,6,7,8"
                .weldPoint.Add(tw)

                tv.yy = tw.yy
                tv.zz = tw.zz
                tv.dir = "DR"
                .stressPoint.Add(tv)
                tv.yy = t.y + weld2.aa / 2
                tv.zz = .h - .tf2 - rw1
                tv.dir = "UR"
                .stressPoint.Add(tv)
                tv.yy = -.b1 / 2 + .a + zu2 - weld2.aa / 2
                tv.zz = tv.zz
                tv.dir = "UL"
                .stressPoint.Add(tv)
                tv.yy = tv.yy
                tv.zz = .tf1 + rw1
                tv.dir = "DL"
                .stressPoint.Add(tv)

                ' Types 0 and 2 add seams on the inner web faces. With b1=300, a=20, tw=10, aa=4
                ' and zu2=0, they run from y=-120 to -116 and from 116 to 120.
                If weld2.type = 0 Or weld2.type = 2 Then

                    t.b = weld2.aa
                    t.h = .h - .tf1 - .tf2 - 2 * rw1
                    t.y = -.b1 / 2 + .a + .tw - zu2
                    t.z = .tf1 + rw1
                    .RectWeld.Add(t)
                    .weldlength2 += t.h
                    t.b = weld2.aa
                    t.h = .h - .tf1 - .tf2 - 2 * rw1
                    t.y = .b1 / 2 - .a - .tw + zu2 - weld2.aa
                    t.z = .tf1 + rw1
                    .RectWeld.Add(t)
                    .weldlength2 += t.h
                End If
            Else
                ' With a=0 the outer seams sit on the flange edges at ±b1/2 and span z=0 to h.
                If .a = 0 Then
                    t.b = weld2.aa
                    t.h = .h
                    t.y = -.b1 / 2 + zu2 - weld2.aa
                    t.z = 0
                    .RectWeld.Add(t)
                    .weldlength2 = t.h
                    t.b = weld2.aa
                    t.h = .h
                    t.y = .b1 / 2 - zu2
                    t.z = 0
                    .RectWeld.Add(t)
                    .weldlength2 += t.h

                    tw.yy = .b1 / 2 - zu2 + weld2.aa / 2
                    tw.zz = 0
                    tw.pos = "5,6,7,8"
                    .weldPoint.Add(tw)

                    tv.yy = tw.yy
                    tv.zz = tw.zz
                    tv.dir = "DR"
                    .stressPoint.Add(tv)
                    tv.yy = .b1 / 2 - zu2 + weld2.aa / 2
                    tv.zz = .h
                    tv.dir = "UR"
                    .stressPoint.Add(tv)
                    tv.yy = -.b1 / 2 + .a + zu2 - weld2.aa / 2
                    tv.zz = .h
                    tv.dir = "UL"
                    .stressPoint.Add(tv)
                    tv.yy = tv.yy
                    tv.zz = 0
                    tv.dir = "DL"
                    .stressPoint.Add(tv)

                    If weld2.type = 0 Or weld2.type = 2 Then

                        t.b = weld2.aa
                        t.h = .h - .tf1 - .tf2 - 2 * rw1
                        t.y = -.b1 / 2 + .a + .tw - zu2
                        t.z = .tf1 + rw1
                        .RectWeld.Add(t)
                        .weldlength2 += t.h
                        t.b = weld2.aa
                        t.h = .h - .tf1 - .tf2 - 2 * rw1
                        t.y = .b1 / 2 - .a - .tw + zu2 - weld2.aa
                        t.z = .tf1 + rw1
                        .RectWeld.Add(t)
                        .weldlength2 += t.h

                    End If
                Else
                    t.b = weld2.aa
                    t.h = .h - .tf1 - .tf2 - 2 * rw1
                    t.y = -.b1 / 2 + .a + zu2 - weld2.aa
                    t.z = .tf1 + rw1
                    .RectWeld.Add(t)
                    .weldlength2 = t.h
                    t.b = weld2.aa
                    t.h = .h - .tf1 - .tf2 - 2 * rw1
                    t.y = .b1 / 2 - .a - zu2
                    t.z = .tf1 + rw1
                    .RectWeld.Add(t)
                    .weldlength2 += t.h

                    tw.yy = .b1 / 2 - .a - zu2 + weld2.aa / 2
                    tw.zz = .tf1 + rw1
                    tw.pos = "5,6,7,8"
                    .weldPoint.Add(tw)

                    tv.yy = tw.yy
                    tv.zz = tw.zz
                    tv.dir = "DR"
                    .stressPoint.Add(tv)
                    tv.yy = .b1 / 2 - .a + weld2.aa / 2
                    tv.zz = .h - .tf2 - rw1
                    tv.dir = "UR"
                    .stressPoint.Add(tv)
                    tv.yy = -.b1 / 2 + .a + zu2 - weld2.aa / 2
                    tv.zz = .h - .tf2 - rw1
                    tv.dir = "UL"
                    .stressPoint.Add(tv)
                    tv.yy = tv.yy
                    tv.zz = .tf1 + rw1
                    tv.dir = "DL"
                    .stressPoint.Add(tv)

                    If weld2.type = 0 Or weld2.type = 2 Then

                        t.b = weld2.aa
                        t.h = .h - .tf1 - .tf2 - 2 * rw1
                        t.y = -.b1 / 2 + .a + .tw - zu2
                        t.z = .tf1 + rw1
                        .RectWeld.Add(t)
                        .weldlength2 += t.h
                        t.b = weld2.aa
                        t.h = .h - .tf1 - .tf2 - 2 * rw1
                        t.y = .b1 / 2 - .a - .tw + zu2 - weld2.aa
                        t.z = .tf1 + rw1
                        .RectWeld.Add(t)
                        .weldlength2 += t.h

                    End If
                End If
            End If

            .ymax = prof.ymax
            .zmax = prof.zmax
            prof = CalcRectWeld(prof)
            .ymax = prof.ymax
            .ymin = prof.ymin
            .zmax = prof.zmax

        End With

    End Sub

    ''' <summary>
    ''' Lays out seams for Ids 161-162, which have a vertical leg at y = −tw/2 and a leg of width b
    ''' along the bottom. Only weld1 is used. Two check points on the outer vertical seam, top
    ''' (index 0) and bottom (index 1), are what calcWeldJoint160 reads.
    ''' </summary>
    Sub CalcWeldProf160(ByRef prof As sProf, ByRef weld1 As sWeld)

        Dim zo1, aa1 As Single
        Dim aa2 As Single

        '   Setzen der Schweißnahtdaten
        Select Case weld1.type
            ' Types 0 and 1 keep the seam on the face and give end welds a width of aa. Types 2
            ' and 3 move it inward by weld1.s and make end welds zero wide.
            Case 0, 1
                zo1 = 0            '   z-Koordinate oberer Flansch
                aa1 = weld1.aa
            Case 2, 3
                zo1 = weld1.s
                aa1 = 0
        End Select

        With prof

            Dim t As sRect

            .RectWeld.Clear()
            '   --- Flansch oben
            .weldlength1 = 0

            ' The first end weld caps the top of the vertical leg, tw − r2/2 wide and aa1 high
            ' above z=0. The second caps the far end of the bottom leg at y = b − tw/2. Each adds
            ' length only when aa1 is non-zero.
            If GlobalWeld.weldJoint.respEndweld Then
                t.h = aa1
                t.b = .tw - .r2 / 2

                t.y = -.tw / 2
                t.z = -aa1
                '   Schweißraupe links
                .RectWeld.Add(t)
                If aa1 <> 0 Then .weldlength1 = t.b

                t.b = aa1
                t.h = .tw - .r2 / 2

                t.y = .b - .tw / 2
                t.z = .h - .tw + .r2 / 2
                '   Schweißraupe links
                .RectWeld.Add(t)
                If aa1 <> 0 Then .weldlength1 += t.h

            Else
                t.h = 0
            End If

            ' The outer vertical seam runs the full height h on the left face of the leg. For
            ' example, tw=10, aa=5 and zo1=0 give y from -10 to -5.
            t.b = weld1.aa
            t.h = .h
            t.y = -.tw / 2 + zo1 - weld1.aa
            t.z = 0
            '   Schweißraupe links
            .RectWeld.Add(t)
            .weldlength1 += t.h

            ' The inner vertical seam for types 0 and 2 is shortened by tw and half of each
            ' radius. For example, h=200, tw=10 and r1=r2=10 give 180, starting at z=5.
            If weld1.type = 0 Or weld1.type = 2 Then
                '   Schweißraupe rechts
                t.h = .h - .tw - .r1 / 2 - .r2 / 2
                aa2 = zo1
                t.y = .tw / 2 - aa2
                t.z = 0.5 * .r2
                .RectWeld.Add(t)
                .weldlength1 += t.h
            End If

            .weldPoint = New List(Of sWeld)
            .stressPoint = New List(Of sStress)

            Dim tw As sWeld
            ' The point is at mid-thickness of the outer vertical seam at z=0. The second point
            ' below uses the same y at z=h.
            tw.yy = -.tw / 2 + zo1 - weld1.aa / 2
            tw.zz = 0
            tw.pos = "1,2"
            .weldPoint.Add(tw)

            Dim tv As sStress
            tv.yy = tw.yy
            tv.zz = tw.zz
            tv.dir = "UL"
            .stressPoint.Add(tv)

            '   --- Flansch unten
            t.b = prof.b
            ' The bottom outer seam is b wide, starting at y=−tw/2, and sits just below z = h −
            ' zo1.
            t.h = weld1.aa     '   aa
            t.y = -.tw / 2
            t.z = .h - zo1
            '   Schweißraupe links
            .RectWeld.Add(t)
            .weldlength1 += t.b

            If weld1.type = 0 Or weld1.type = 2 Then
                ' The inner bottom seam lies above the leg, clearing r1/2 past the vertical leg
                ' and r2/2 before the end. For example, b=100, tw=10 and r1=r2=10 give 80,
                ' starting at y=10.
                t.b = .b - .tw - 0.5 * .r1 - 0.5 * .r2
                t.h = weld1.aa
                t.y = .tw / 2 + 0.5 * .r1
                t.z = .h - .tw + zo1 - weld1.aa
                .RectWeld.Add(t)
                .weldlength1 += t.b
            End If

            tw.yy = -.tw / 2 + zo1 - weld1.aa / 2
            tw.zz = .h
            tw.pos = "1,2"
            .weldPoint.Add(tw)

            tv.yy = tw.yy
            tv.zz = tw.zz
            tv.dir = "DL"
            .stressPoint.Add(tv)


            prof = CalcRectWeld(prof)

        End With

    End Sub

    ''' <summary>
    ''' Lays out seams for Ids 131-132 and 210, which have a single web at the left edge (y = −b1/2
    ''' to −b1/2 + tw) and flanges reaching to the right. Index 0 is the flange point and index 1
    ''' the web point, the order calcWeldJoint130 reads them in.
    ''' </summary>
    Public Sub CalcWeldProf130(ByRef prof As sProf, ByRef weld1 As sWeld, ByRef weld2 As sWeld)

        Dim rw1, rw2, zo1, zu2, aa1, s1 As Single

        '   Setzen der Schweißnahtdaten
        Select Case weld1.type
            Case 0
                zo1 = 0            '   z-Koordinate oberer Flansch
                s1 = weld1.aa
                aa1 = weld1.aa
            Case 1
                zo1 = 0            '   z-Koordinate oberer Flansch
                s1 = weld1.aa
                aa1 = 0
            Case 2
                zo1 = weld1.s
                s1 = 0
                aa1 = weld1.aa - weld1.s
            Case 3
                zo1 = weld1.s
                s1 = 0
                aa1 = 0
        End Select

        Select Case weld2.type
            Case 0
                zu2 = 0
            Case 1
                zu2 = 0
            Case 2
                zu2 = weld2.s
            Case 3
                zu2 = weld2.s
        End Select
        '   Abfragen aller Fälle zu den Schweißnahtdaten

        With prof

            ' Id 131 keeps the inner flange seams 0.5·r clear of the web, and Id 210 shortens the
            ' web seam by aa1 at each end. Other Ids (such as 132) leave both gaps at zero.
            Select Case .Id
                Case 131
                    rw1 = 0.5 * .r
                    rw2 = 0.5 * .r
                Case 210
                    rw1 = 0
                    rw2 = aa1
            End Select

            Dim t As sRect

            .RectWeld.Clear()
            '   --- Flansch oben
            t.b = .b1
            t.h = weld1.aa     '   aa

            t.y = -.b1 / 2
            t.z = zo1 - weld1.aa
            '   Schweißraupe links
            .RectWeld.Add(t)
            .weldlength1 = t.b

            If weld1.type = 0 Or weld1.type = 2 Then
                If GlobalWeld.weldJoint.respCopehole Then
                    t.b = .b1
                    t.h = weld1.aa
                    t.y = -.b1 / 2
                    t.z = .tf1 - zo1
                    '   Schweißraupe links
                    .RectWeld.Add(t)
                    .weldlength1 += t.b
                Else
                    ' The inner flange seam starts past the web plus rw1 and runs to the right
                    ' tip. For example, b1=100, tw=8 and rw1=6 give 86, from y=-36 to 50.
                    t.b = .b1 - .tw - rw1
                    t.h = weld1.aa
                    t.y = -.b1 / 2 + .tw + rw1
                    t.z = .tf1 - zo1
                    '   Schweißraupe rechts
                    .RectWeld.Add(t)
                    .weldlength1 += t.b
                End If
            End If


            ' Right-tip end welds are added whenever respEndweld is set. Left-tip ones are added
            ' only when respCopehole is also set.
            If GlobalWeld.weldJoint.respEndweld Then
                '   Schweißraupe Endschweißung oben rechts 
                t.b = s1
                t.h = .tf1
                t.y = .b1 / 2
                t.z = 0
                .RectWeld.Add(t)
                '   Schweißraupe Endschweißung oben links 
                If GlobalWeld.weldJoint.respCopehole Then
                    t.b = s1
                    t.h = .tf1
                    t.y = -.b1 / 2 - s1
                    t.z = 0
                    .RectWeld.Add(t)
                End If
            Else
                t.h = 0
            End If
            ' t.h is tf1 when end welds are on and 0 when they are off, so this adds one flange
            ' thickness or nothing.
            If s1 <> 0 Then .weldlength1 += t.h


            .weldPoint = New List(Of sWeld)
            .stressPoint = New List(Of sStress)

            Dim tw As sWeld
            tw.yy = .b1 / 2
            tw.zz = zo1 - weld1.aa / 2
            tw.pos = "1,2"
            .weldPoint.Add(tw)

            Dim tv As sStress
            tv.yy = tw.yy
            tv.zz = tw.zz
            tv.dir = "UR"
            .stressPoint.Add(tv)
            tv.yy = .b1 / 2
            tv.zz = .h - zo1 + weld1.aa / 2
            tv.dir = "DR"
            .stressPoint.Add(tv)

            '   --- Flansch unten
            t.b = .b2
            t.h = weld1.aa      '   aa
            t.y = -.b1 / 2
            t.z = .h - zo1
            '   Schweißraupe links
            .RectWeld.Add(t)
            .weldlength1 += t.b

            If weld1.type = 0 Or weld1.type = 2 Then
                If GlobalWeld.weldJoint.respCopehole Then
                    t.b = .b2
                    t.h = weld1.aa
                    t.y = -.b2 / 2
                    t.z = .h - .tf2 + zo1 - weld1.aa
                    '   Schweißraupe links
                    .RectWeld.Add(t)
                    .weldlength1 += t.b
                Else
                    t.b = .b2 - .tw - rw1
                    t.h = weld1.aa
                    t.y = -.b2 / 2 + .tw + rw1
                    t.z = .h - .tf2 + zo1 - weld1.aa
                    '   Schweißraupe rechts
                    .RectWeld.Add(t)
                    .weldlength1 += t.b

                End If
            End If

            If GlobalWeld.weldJoint.respEndweld Then
                '   Schweißraupe Endschweißung unten rechts
                t.b = s1
                t.h = .tf2
                t.y = .b2 / 2
                t.z = .h - .tf2
                .RectWeld.Add(t)

                If GlobalWeld.weldJoint.respCopehole Then
                    t.b = s1
                    t.h = .tf2
                    t.y = -.b1 / 2 - s1
                    t.z = .h - .tf2
                    .RectWeld.Add(t)
                    If s1 <> 0 Then .weldlength1 += t.h
                End If
            Else
                t.h = 0
            End If
            If s1 <> 0 Then .weldlength1 += t.h


            '   Schweißraupen Steg
            Dim rwSteg As Single
            If GlobalWeld.weldJoint.respCopehole Then
                rwSteg = GlobalWeld.weldJoint.Copehole
            Else
                rwSteg = rw2
            End If

            t.b = weld2.aa
            t.h = .h - .tf1 - .tf2 - 2 * rwSteg
            ' The inner web seam lies on the web's right face at −b1/2 + tw, pulled left by zu2.
            ' The second seam lies outside the left face and runs the full height h from z=0 when
            ' there is no copehole.
            t.y = -.b1 / 2 + .tw - zu2
            t.z = .tf1 + rwSteg
            .RectWeld.Add(t)
            .weldlength2 = t.h

            If weld2.type = 0 Or weld2.type = 2 Then
                If GlobalWeld.weldJoint.respCopehole Then
                    t.b = weld2.aa
                    t.h = .h - .tf1 - .tf2 - 2 * rwSteg
                    t.y = -.b1 / 2 + zu2 - weld2.aa
                    .RectWeld.Add(t)
                    .weldlength2 += t.h
                Else
                    t.b = weld2.aa
                    t.h = .h
                    t.y = -.b1 / 2 + zu2 - weld2.aa
                    t.z = 0
                    .RectWeld.Add(t)
                    .weldlength2 += t.h

                End If
            End If

            '   Steg
            If GlobalWeld.weldJoint.respCopehole Then
                ' The web check point is on the outer seam: at its top (tf1 + rwSteg) with
                ' copehole, otherwise at z=0. The two stress points mark the ends of that seam.
                tw.yy = -.b1 / 2 + zu2 - weld2.aa / 2
                tw.zz = .tf1 + rwSteg
                tw.pos = "3,4"
                .weldPoint.Add(tw)

                tv.yy = tw.yy
                tv.zz = tw.zz
                tv.dir = "L"
                .stressPoint.Add(tv)

                tv.yy = -.b1 / 2 + zu2 - weld2.aa / 2
                tv.zz = .h - .tf2 - rwSteg
                tv.dir = "L"
                .stressPoint.Add(tv)

            Else

                tw.yy = -.b1 / 2 + zu2 - weld2.aa / 2
                tw.zz = 0
                tw.pos = "3,4"
                .weldPoint.Add(tw)

                tv.yy = tw.yy
                tv.zz = tw.zz
                tv.dir = "L"
                .stressPoint.Add(tv)

                tv.yy = -.b1 / 2 + zu2 - weld2.aa / 2
                tv.zz = .h
                tv.dir = "L"
                .stressPoint.Add(tv)
            End If

            prof = CalcRectWeld(prof)

        End With

    End Sub


    ''' <summary>
    ''' Lays out a closed frame of four seams around a b by h rectangle, with zo1 moving them inward
    ''' for types 2 and 3. tf1 is set to b for use by later code.
    ''' </summary>
    Public Sub CalcWeldProf302(ByRef prof As sProf, ByRef weld1 As sWeld)

        Dim zo1 As Single

        '   Setzen der Schweißnahtdaten
        Select Case weld1.type
            Case 0, 1
                zo1 = 0            '   z-Koordinate oberer Flansch
            Case 2, 3
                zo1 = weld1.s
        End Select

        '   Abfragen aller Fälle zu den Schweißnahtdaten

        With prof

            Dim t As sRect

            .tf1 = .b

            .RectWeld.Clear()
            '   --- Flansch
            'Schweißraupe links
            t.b = weld1.aa
            ' For example, b=100, h=50, aa=5 and zo1=0 put the vertical seams at y -55 to -50 and
            ' 50 to 55, 50 high, and the horizontal ones 100 wide at z=-5 and z=50.
            t.h = .h - zo1
            t.z = zo1 / 2
            t.y = -.b / 2 + zo1 - weld1.aa
            .RectWeld.Add(t)
            t.y = .b / 2 - zo1
            .RectWeld.Add(t)
            ' weldlength1 is 2·h + 2·b whatever the value of zo1.
            .weldlength1 = 2 * .h

            'Schweißraupe links
            t.b = .b - zo1
            t.y = -.b / 2 + zo1 / 2
            t.h = weld1.aa
            t.z = zo1 - weld1.aa
            .RectWeld.Add(t)

            t.z = .h - zo1
            .RectWeld.Add(t)
            .weldlength1 += 2 * .b

            ' CalcRectWeld reads only RectWeld, so calling it before the points are created does
            ' not change its result.
            prof = CalcRectWeld(prof)


            .weldPoint = New List(Of sWeld)
            .stressPoint = New List(Of sStress)

            Dim tw As sWeld
            tw.yy = .b / 2
            tw.zz = 0
            tw.pos = "1,2"
            .weldPoint.Add(tw)

            Dim tv As sStress
            tv.yy = tw.yy
            tv.zz = tw.zz
            tv.dir = "UR"
            .stressPoint.Add(tv)

            tv.yy = .b / 2
            tv.zz = .h
            tv.dir = "DR"
            .stressPoint.Add(tv)

        End With

    End Sub

    ''' <summary>
    ''' Lays out seams along the sides of a bar b wide and h tall: the left always, the right only
    ''' for types 0 and 2. Horizontal end welds across top and bottom are added only for types 0 and
    ''' 1 with respEndweld.
    ''' </summary>
    Public Sub CalcWeldProf301(ByRef prof As sProf, ByRef weld1 As sWeld)

        Dim zo1 As Single

        '   Setzen der Schweißnahtdaten
        Select Case weld1.type
            Case 0, 1
                zo1 = 0            '   z-Koordinate oberer Flansch
            Case 2, 3
                zo1 = weld1.s
        End Select

        '   Abfragen aller Fälle zu den Schweißnahtdaten

        With prof

            Dim t As sRect

            .tf1 = .b

            .RectWeld.Clear()
            '   --- Flansch
            'Schweißraupe links
            t.b = weld1.aa
            t.h = .h
            t.y = -.b / 2 + zo1 - weld1.aa
            t.z = 0
            .RectWeld.Add(t)

            If weld1.type = 0 Or weld1.type = 2 Then
                'Schweißraupe links
                t.b = weld1.aa
                t.h = .h
                t.y = .b / 2 - zo1
                t.z = 0
                .RectWeld.Add(t)
                .weldlength1 = 2 * .h
            Else
                ' With one side seam only, the length is a single h.
                .weldlength1 = .h

            End If

            If weld1.type = 0 Or weld1.type = 1 Then
                If GlobalWeld.weldJoint.respEndweld Then
                    t.b = .b
                    t.h = weld1.aa
                    t.y = -.b / 2
                    t.z = -weld1.aa
                    .RectWeld.Add(t)
                    t.z = .h
                    .RectWeld.Add(t)
                    .weldlength1 += 2 * .b
                End If
            End If

            prof = CalcRectWeld(prof)

            .weldPoint = New List(Of sWeld)
            .stressPoint = New List(Of sStress)

            Dim tw As sWeld
            ' The single check point sits at mid-thickness of the right side seam at z=0. The
            ' stress points mark both ends of that seam.
            tw.yy = .b / 2 - zo1 + weld1.aa / 2
            tw.zz = 0
            tw.pos = "1,2"
            .weldPoint.Add(tw)

            Dim tv As sStress
            tv.yy = tw.yy
            tv.zz = tw.zz
            tv.dir = "UR"
            .stressPoint.Add(tv)

            tv.yy = .b / 2 - zo1 + weld1.aa / 2
            tv.zz = .h
            tv.dir = "DR"
            .stressPoint.Add(tv)

        End With

    End Sub

    ''' <summary>
    ''' Lays out seams for Ids 141-144, which have wall t and corner radii r1 (inner) and r2
    ''' (outer). Outer seams stop rw2/2 short of each corner, and inner seams stay t + rw1/2 away
    ''' from the outer edges. The flange point (index 0) comes before the side point (index 1), as
    ''' calcWeldJoint100 expects.
    ''' </summary>
    Public Sub CalcWeldProf140(ByRef prof As sProf, ByRef weld1 As sWeld, ByRef weld2 As sWeld)

        Dim rw1, rw2, zo1, zu2 As Single

        '   Setzen der Schweißnahtdaten
        Select Case weld1.type
            Case 0
                zo1 = 0            '   z-Koordinate oberer Flansch
            Case 1
                zo1 = 0            '   z-Koordinate oberer Flansch
            Case 2
                zo1 = weld1.s
            Case 3
                zo1 = weld1.s
        End Select

        Select Case weld2.type
            Case 0
                zu2 = 0
            Case 1
                zu2 = 0
            Case 2
                zu2 = weld2.s
            Case 3
                zu2 = weld2.s
        End Select
        '   Abfragen aller Fälle zu den Schweißnahtdaten

        With prof
            rw1 = .r1
            With prof
                rw2 = .r2

                ' tf1 temporarily holds t; the dispatcher overwrites it with tw after the checks.
                .tf1 = .t

                Dim t As sRect

                .RectWeld.Clear()
                '   --- Flansch oben
                t.b = .b1 - 2 * rw2 / 2
                t.h = weld1.aa     '   aa

                ' The outer top seam is b1 − rw2 wide. For example, b1=200 and r2=20 give 180,
                ' from y=-90 to 90.
                t.y = -.b1 / 2 + rw2 / 2
                t.z = zo1 - weld1.aa
                '   Schweißraupe links
                .RectWeld.Add(t)
                .weldlength1 = t.b

                If weld1.type = 0 Or weld1.type = 2 Then

                    ' The inner top seam is b1 − 2·t − rw1 wide. For example, b1=200, t=8 and
                    ' r1=12 give 172, starting at y=-86.
                    t.b = .b1 - 2 * .t - 2 * rw1 / 2
                    t.h = weld1.aa
                    '   Schweißraupe links
                    t.y = -.b1 / 2 + .t + rw1 / 2
                    t.z = .t - zo1
                    .RectWeld.Add(t)
                    .weldlength1 = .weldlength1 + t.b
                End If

                t.b = .b1 - 2 * rw2 / 2
                t.h = weld1.aa     '   aa

                t.y = -.b1 / 2 + rw2 / 2
                t.z = .h - zo1
                '   Schweißraupe links
                .RectWeld.Add(t)
                .weldlength1 = .weldlength1 + t.b

                If weld1.type = 0 Or weld1.type = 2 Then
                    t.b = .b1 - 2 * .t - 2 * rw1 / 2
                    t.h = weld1.aa
                    '   Schweißraupe links
                    t.y = -.b1 / 2 + .t + rw1 / 2
                    t.z = .h - .t + zo1 - weld1.aa
                    .RectWeld.Add(t)
                    .weldlength1 += t.b
                End If

                .weldPoint = New List(Of sWeld)
                .stressPoint = New List(Of sStress)

                Dim tw As sWeld
                tw.yy = .b1 / 2 - rw2 / 2
                tw.zz = zo1 - weld1.aa / 2
                tw.pos = "1,2,3,4"
                .weldPoint.Add(tw)

                Dim tv As sStress
                tv.yy = tw.yy
                tv.zz = tw.zz
                tv.dir = "UR"
                .stressPoint.Add(tv)
                tv.yy = .b1 / 2 - rw2 / 2
                tv.zz = .h - zo1 + weld1.aa / 2
                tv.dir = "DR"
                .stressPoint.Add(tv)
                tv.yy = -.b1 / 2 + rw2 / 2
                tv.zz = .h - zo1 + weld1.aa / 2
                tv.dir = "DL"
                .stressPoint.Add(tv)
                tv.yy = -.b1 / 2 + rw2 / 2
                tv.zz = zo1 - weld1.aa / 2
                tv.dir = "L"
                .stressPoint.Add(tv)

                '   --- Flansch unten
                '   rechte Schweißnähte

                t.b = weld2.aa      '   aa
                ' The outer side seams, one on each side, are h − rw2 tall and start at z=rw2/2.
                ' The inner ones for types 0 and 2 are h − 2·t − rw1 tall and start at z = t +
                ' rw1/2.
                t.h = .h - 2 * rw2 / 2
                t.y = -.b1 / 2 + zu2 - weld2.aa
                t.z = rw2 / 2
                '   Schweißraupe links
                .RectWeld.Add(t)
                .weldlength2 = t.h
                t.y = .b1 / 2 - zu2
                .RectWeld.Add(t)
                .weldlength2 = .weldlength2 + t.h

                If weld2.type = 0 Or weld2.type = 2 Then

                    t.h = .h - 2 * .t - 2 * rw1 / 2
                    t.y = -.b1 / 2 + .t - zu2
                    t.z = .t + rw1 / 2
                    '   Schweißraupe links
                    .RectWeld.Add(t)
                    .weldlength2 += t.h
                    t.y = .b1 / 2 - .t + zu2 - weld2.aa
                    .RectWeld.Add(t)
                    .weldlength2 = .weldlength2 + t.h
                End If

                ' The side check point is at mid-thickness of the right outer seam, at its top.
                tw.yy = .b / 2 - zu2 + weld2.aa / 2
                tw.zz = rw2 / 2
                tw.pos = "5,6,7,8"
                .weldPoint.Add(tw)

                tv.yy = tw.yy
                tv.zz = tw.zz
                tv.dir = "DR"
                .stressPoint.Add(tv)
                tv.yy = .b / 2 - zu2 + weld2.aa / 2
                tv.zz = .h - rw2 / 2
                tv.dir = "UR"
                .stressPoint.Add(tv)
                tv.yy = -.b / 2 + zu2 - weld2.aa / 2
                tv.zz = .h - rw2 / 2
                tv.dir = "UL"
                .stressPoint.Add(tv)
                tv.yy = -.b / 2 + zu2 - weld2.aa / 2
                tv.zz = rw2 / 2
                tv.dir = "DL"
                .stressPoint.Add(tv)

                prof = CalcRectWeld(prof)
            End With
        End With

    End Sub

    ''' <summary>
    ''' Circular seams for Ids 151-152, 303 and 310. The section values are set directly from ring
    ''' formulas; RectWeld is not rebuilt and CalcRectWeld is not called. Three weld points are
    ''' made: top, 45 degrees and 90 degrees, which calcWeldJoint150 reads as indices 0 to 2.
    ''' </summary>
    Public Sub CalcWeldProf150(ByRef prof As sProf, ByRef weld1 As sWeld)

        Dim zo1 As Single

        '   Setzen der Schweißnahtdaten
        Select Case weld1.type
            Case 0, 1
                zo1 = 0            '   z-Koordinate oberer Flansch
            Case 2, 3
                zo1 = weld1.s
        End Select



        '   Abfragen aller Fälle zu den Schweißnahtdaten

        With prof

            ' h, tf1, tf2, r1 (outer radius) and r2 (inner radius, r1 − t) are derived from d and
            ' t here so the rest of the code sees matching values.
            .h = .d
            .tf1 = .t
            .tf2 = .t

            .r1 = .d / 2
            .r2 = .r1 - .t

            ' The seam ring starts zo1 inside the outer radius and is aa thick. For example,
            ' d=100, t=5, aa=5 and zo1=0 give r1=50, r2=45, rw1i=50 and rw1o=55.
            .rw1i = .r1 - zo1
            .rw1o = .rw1i + weld1.aa

            ' Annulus formulas: with diameters 110 and 100, the area is π/4·(12100−10000) ≈ 1649.3
            ' and the inertia is π/64·(110⁴−100⁴) ≈ 2.278e6. Half the area is taken as shear area
            ' in each direction.
            .Ax_Weld = System.Math.PI / 4 * ((2 * .rw1o) ^ 2 - (2 * .rw1i) ^ 2)
            .Ay_Weld = .Ax_Weld / 2
            .Az_Weld = .Ax_Weld / 2
            .Iy_Weld = System.Math.PI / 64 * ((2 * .rw1o) ^ 4 - (2 * .rw1i) ^ 4)
            ' The centroid is placed at r1 in both directions. In calcWeldJoint150, y distances
            ' use yy directly, measured from the vertical centre line.
            .ez_weld = .r1
            .Iz_Weld = .Iy_Weld
            .ey_weld = .r1

            ' The length is the circumference at the mean radius; for example, 2π·52.5 ≈ 329.9.
            .weldlength1 = 2 * System.Math.PI * (.rw1i + .rw1o) / 2


            ' Id 303 keeps the outer ring only. Other Ids with types 0 and 2 add an inner ring
            ' whose outer edge is r2 + zo1; for example, r2=45 and aa=5 give radii 40 to 45, added
            ' to area, inertia and length.
            Select Case .Id
                Case 303
                Case Else
                    Select Case weld1.type
                        Case 0, 2
                            .rw2o = .r2 + zo1
                            .rw2i = .rw2o - weld1.aa

                            .Ax_Weld = .Ax_Weld + System.Math.PI / 4 * ((2 * .rw2o) ^ 2 - (2 * .rw2i) ^ 2)
                            .Ay_Weld = .Ax_Weld / 2
                            .Az_Weld = .Ax_Weld / 2
                            .Iy_Weld = .Iy_Weld + System.Math.PI / 64 * ((2 * .rw2o) ^ 4 - (2 * .rw2i) ^ 4)
                            .Iz_Weld = .Iy_Weld
                            .weldlength1 += 2 * System.Math.PI * (.rw2i + .rw2o) / 2
                    End Select
            End Select

            '   Welddatenberechnung

            .weldPoint = New List(Of sWeld)
            .stressPoint = New List(Of sStress)

            Dim tw As sWeld
            ' Index 0 is the top of the ring, at mid-thickness of the seam.
            tw.yy = 0
            tw.zz = zo1 - weld1.aa / 2
            tw.pos = "1,5"
            .weldPoint.Add(tw)

            Dim tv As sStress
            tv.yy = tw.yy
            tv.zz = tw.zz
            tv.dir = "UR"
            .stressPoint.Add(tv)

            ' 0.7071 is cos 45° and sin 45°, so this point lies at 45° on the seam's mid radius.
            ' For example, r1=50, aa=5 and zo1=0 give a radius of 52.5, so y ≈ 37.12 and z ≈
            ' 12.88.
            tw.yy = (.r1 - zo1 + weld1.aa / 2) * 0.7071
            tw.zz = .r1 - (.r1 - zo1 + weld1.aa / 2) * 0.7071
            tw.pos = "2,4,6,8"
            .weldPoint.Add(tw)

            tv.yy = tw.yy
            tv.zz = tw.zz
            tv.dir = "UR"
            .stressPoint.Add(tv)

            ' Index 2 lies on the horizontal line through the centre (z=r1), where bending about y
            ' gives no stress.
            tw.yy = .r1 - zo1 + weld1.aa / 2
            tw.zz = .r1
            tw.pos = "3,7"
            .weldPoint.Add(tw)

            tv.yy = tw.yy
            tv.zz = tw.zz
            tv.dir = "R"
            .stressPoint.Add(tv)
            ' The remaining stress points complete eight positions at 45° steps around the ring.
            tv.yy = (.r1 - zo1 + weld1.aa / 2) * 0.7071
            tv.zz = .r1 + (.r1 - zo1 + weld1.aa / 2) * 0.7071
            tv.dir = "DR"
            .stressPoint.Add(tv)
            tv.yy = 0
            tv.zz = .d - zo1 + weld1.aa / 2
            tv.dir = "DR"
            .stressPoint.Add(tv)
            tv.yy = -(.r1 - zo1 + weld1.aa / 2) * 0.7071
            tv.zz = .r1 + (.r1 - zo1 + weld1.aa / 2) * 0.7071
            tv.dir = "DL"
            .stressPoint.Add(tv)
            tv.yy = -.r1 + zo1 - weld1.aa / 2
            tv.zz = .r1
            tv.dir = "L"
            .stressPoint.Add(tv)
            tv.yy = -(.r1 - zo1 + weld1.aa / 2) * 0.7071
            tv.zz = .r1 - (.r1 - zo1 + weld1.aa / 2) * 0.7071
            tv.dir = "UL"
            .stressPoint.Add(tv)

        End With

    End Sub

    ''' <summary>
    ''' Entry point, working on shared global state. It copies the groove angles from setup,
    ''' computes seam data for weldJ1 and weldJ2 through mCalcWeld, builds the seam geometry for
    ''' GlobalProfile.ProfWeld, then runs the matching stress check. An Id that matches no case
    ''' leaves the profile unchanged.
    ''' </summary>
    Sub calcWeldJoint()

        ' für beide Schweißnähte Beschriften der Schweißnähte
        Dim matName As String
        matName = GlobalProfile.ProfWeld.NameMat
        ' The groove angles are copied before calcFW and calcPP run, so both see the current setup
        ' values.
        GlobalWeld.weldJ1.grooveangle = GlobalSetupSteelWeld.SetupWeld.weldA_Grooveangle
        GlobalWeld.weldJ2.grooveangle = GlobalSetupSteelWeld.SetupWeld.weldB_Grooveangle

        ' Types 0 and 1 go through calcFW and types 2 and 3 through calcPP. For weldJ2, type 4
        ' calls neither.
        Select Case GlobalWeld.weldJ1.type
            Case 0, 1
                mCalcWeld.calcFW(GlobalWeld.weldJ1, 0)
            Case 2, 3
                mCalcWeld.calcPP(GlobalWeld.weldJ1)
        End Select

        Select Case GlobalWeld.weldJ2.type
            Case 0, 1
                mCalcWeld.calcFW(GlobalWeld.weldJ2, 0)
            Case 2, 3
                mCalcWeld.calcPP(GlobalWeld.weldJ2)
            Case 4
                '   für Block-/Rahmensicken durch
        End Select

        ' Each builder must run before its check, because the check reads weldPoint by index and
        ' the weld-section values the builder set.
        Select Case GlobalProfile.ProfWeld.Id
            Case 101 To 105, 201    '   kaltgeformte Kastensektion
                CalcWeldProf201(GlobalProfile.ProfWeld, GlobalWeld.weldJ1, GlobalWeld.weldJ2)
                calcWeldJoint100(GlobalProfile.ProfWeld, GlobalWeld.weldJ1, GlobalWeld.weldJ2)
            Case 131 To 132, 210
                CalcWeldProf130(GlobalProfile.ProfWeld, GlobalWeld.weldJ1, GlobalWeld.weldJ2)
                calcWeldJoint130(GlobalProfile.ProfWeld, GlobalWeld.weldJ1, GlobalWeld.weldJ2)
            Case 141 To 144
                CalcWeldProf140(GlobalProfile.ProfWeld, GlobalWeld.weldJ1, GlobalWeld.weldJ2)
                calcWeldJoint100(GlobalProfile.ProfWeld, GlobalWeld.weldJ1, GlobalWeld.weldJ2)
                ' This runs after calcWeldJoint100, so the checks still saw tf1 = t as set by
                ' CalcWeldProf140.
                GlobalProfile.ProfWeld.tf1 = GlobalProfile.ProfWeld.tw
            Case 151 To 152, 303, 310   '   Vollquerschnitte
                CalcWeldProf150(GlobalProfile.ProfWeld, GlobalWeld.weldJ1)
                ' Circular sections have one seam. weldJ2 becomes a value copy of weldJ1, so later
                ' readers of weldJ2 see the same seam.
                GlobalWeld.weldJ2 = GlobalWeld.weldJ1
                calcWeldJoint150(GlobalProfile.ProfWeld, GlobalWeld.weldJ1, GlobalWeld.weldJ2)
            Case 161 To 162
                CalcWeldProf160(GlobalProfile.ProfWeld, GlobalWeld.weldJ1)
                calcWeldJoint160(GlobalProfile.ProfWeld, GlobalWeld.weldJ1, GlobalWeld.weldJ2)
            Case 202
                CalcWeldProf202(GlobalProfile.ProfWeld, GlobalWeld.weldJ1, GlobalWeld.weldJ2)
                calcWeldJoint202(GlobalProfile.ProfWeld, GlobalWeld.weldJ1, GlobalWeld.weldJ2)
            Case 220 To 221 'Kastensektion versetzt
                CalcWeldProf220(GlobalProfile.ProfWeld, GlobalWeld.weldJ1, GlobalWeld.weldJ2)
                calcWeldJoint100(GlobalProfile.ProfWeld, GlobalWeld.weldJ1, GlobalWeld.weldJ2)
            Case 301
                CalcWeldProf301(GlobalProfile.ProfWeld, GlobalWeld.weldJ1)
                calcWeldJoint300(GlobalProfile.ProfWeld, GlobalWeld.weldJ1, GlobalWeld.weldJ2)
            Case 302
                CalcWeldProf302(GlobalProfile.ProfWeld, GlobalWeld.weldJ1)
                calcWeldJoint300(GlobalProfile.ProfWeld, GlobalWeld.weldJ1, GlobalWeld.weldJ2)
        End Select

    End Sub

    ''' <summary>
    ''' Checks two points. Index 0 (flange seam) uses weld1 with shear Vy over Ay_Weld. Index 1 (web
    ''' seam) uses weld2 with shear Vz over Az_Weld. Each result is written back into
    ''' prof.weldPoint.
    ''' </summary>
    Sub calcWeldJoint100(ByRef prof As sProf, ByRef weld1 As sWeld, ByRef weld2 As sWeld)

        Dim sinBeta, cosBeta As Single
        ' toS is degrees per radian (180/π), so dividing beta by it converts degrees to radians.
        Dim toS As Single = 57.295773
        Dim n As Integer
        Dim wp As sWeld

        '   welddataAngleweld
        Call mCalcWeld.calcbetaWeld(prof)

        '   Beginn  Berechnung
        With prof

            n = 0
            ' Berechnung für den oberen Flansch
            wp = prof.weldPoint(n)
            ' wp is a copy, because sWeld is a value type and the list indexer returns a copy. The
            ' results persist only through the write-back after End With.
            With wp
                .Taup = 0
                ' Bending stress is My·1000000·(ez − zz)/Iy, so its sign depends on which side of
                ' the centroid the point lies. For example, My=10, Iy=2.0e7, ez=150 and zz=-2.5
                ' give 76.25. A point exactly on the centroidal axis divides Iy by 0, which in
                ' Single gives infinity, and the stress becomes 0.
                .SigMy = GlobalWeld.weldJoint.My * 1000000.0 / (prof.Iy_Weld / (prof.ez_weld - .zz))
                .SigMz = GlobalWeld.weldJoint.Mz * 1000000.0 / (prof.Iz_Weld / (prof.ey_weld - .yy))
                .SigN = GlobalWeld.weldJoint.N * 1000 / prof.Ax_Weld
                .aa = weld1.aa
                ' Adding magnitudes keeps the normal stresses from cancelling, and multiplying by
                ' the throat aa gives a force per unit length.
                .Fz = (Math.Abs(.SigMy) + Math.Abs(.SigN) + Math.Abs(.SigMz)) * weld1.aa

                cosBeta = Math.Cos(weld1.beta / toS)
                sinBeta = Math.Sin(weld1.beta / toS)
                ' Sigv is the stress sum times cos β, and Tauv equals Sigv·tan β, i.e. the sum
                ' times sin β. For example, a sum of 100 at β=45 gives 70.71 for both.
                .Sigv = .Fz / weld1.aa * cosBeta
                .Tauv = .Sigv * sinBeta / cosBeta
                .Taup = GlobalWeld.weldJoint.Vy * 1000 / prof.Ay_Weld
                ' The combined stress is sqrt(Sigv² + 3·(Tauv² + Taup²)); with Taup=0 the example
                ' gives sqrt(5000 + 15000) ≈ 141.4.
                .SigvM = Math.Sqrt(.Sigv ^ 2 + 3 * (.Tauv ^ 2 + .Taup ^ 2))
                ' The ratio divides by fuk/(betaweld·gm2). For example, fuk=360, betaweld=0.8 and
                ' gm2=1.25 give a limit of 360 and a ratio of about 0.39.
                .UF_EC41a = .SigvM / (prof.fuk / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2))
                ' The second ratio limits Sigv alone to 0.9·fuk/gm2; with the same numbers the
                ' limit is 259.2 and the ratio about 0.27.
                .UF_EC41b = Math.Abs(.Sigv / (0.9 * prof.fuk / GlobalSetupSteelWeld.SetupWeld.gm2))
                ' Fwed is the resultant of normal and shear force per length, and Fwrd is
                ' aa·fuk/√3/(betaweld·gm2); both are divided by 1000. For example, aa=5, Fz=500,
                ' Taup=0, fuk=360 and betaweld·gm2=1.0 give 0.5/1.039 ≈ 0.48.
                .Fwed = Math.Sqrt(.Fz ^ 2 + (.Taup * weld1.aa) ^ 2) / 1000
                .Fwrd = weld1.aa * prof.fuk / Math.Sqrt(3) / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2) / 1000
                .UF_EC42 = .Fwed / .Fwrd
            End With
            prof.weldPoint(n) = wp

            n = 1
            ' Berechnung des unteren Flansches
            wp = prof.weldPoint(n)
            With wp
                .SigMy = GlobalWeld.weldJoint.My * 1000000.0 / (prof.Iy_Weld / (prof.ez_weld - .zz))
                .SigMz = GlobalWeld.weldJoint.Mz * 1000000.0 / (prof.Iz_Weld / (prof.ey_weld - .yy))
                .SigN = GlobalWeld.weldJoint.N * 1000 / prof.Ax_Weld
                .aa = weld2.aa
                ' The first match wins: Ids 141-144 and 220-221 include the Mz stress in Fz, while
                ' other Ids up to 202 leave it out for this web point.
                Select Case prof.Id
                    Case 141 To 144, 220 To 221
                        .Fz = (Math.Abs(.SigMy) + Math.Abs(.SigN) + Math.Abs(.SigMz)) * weld2.aa
                    Case 101 To 202
                        .Fz = (Math.Abs(.SigMy) + Math.Abs(.SigN)) * weld2.aa
                End Select

                cosBeta = Math.Cos(weld2.beta / toS)
                sinBeta = Math.Sin(weld2.beta / toS)
                .Sigv = .Fz / weld2.aa * cosBeta
                .Tauv = .Sigv * sinBeta / cosBeta
                ' The web point takes Vz over Az_Weld. Az_Weld is zero when no vertical rectangle
                ' was counted, and the Single division then gives infinity.
                .Taup = GlobalWeld.weldJoint.Vz * 1000 / prof.Az_Weld
                .SigvM = Math.Sqrt(.Sigv ^ 2 + 3 * (.Tauv ^ 2 + .Taup ^ 2))
                .UF_EC41a = .SigvM / (prof.fuk / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2))
                .UF_EC41b = Math.Abs(.Sigv / (0.9 * prof.fuk / GlobalSetupSteelWeld.SetupWeld.gm2))
                .Fwed = Math.Sqrt(.Fz ^ 2 + (.Taup * weld2.aa) ^ 2) / 1000
                .Fwrd = weld2.aa * prof.fuk / Math.Sqrt(3) / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2) / 1000
                .UF_EC42 = .Fwed / .Fwrd

            End With
            prof.weldPoint(n) = wp

        End With

    End Sub

    ''' <summary>
    ''' Checks four points. Indices 0 and 1 are the flange points, using weld1 and Vy over Ay_Weld.
    ''' Indices 2 and 3 are the web seam's ends, using weld2 and Vz over Az_Weld.
    ''' </summary>
    Sub calcWeldJoint202(ByRef prof As sProf, ByRef weld1 As sWeld, ByRef weld2 As sWeld)

        Dim sinBeta, cosBeta As Single
        Dim toS As Single = 57.295773
        Dim n As Integer
        Dim wp As sWeld

        '   welddataAngleweld
        Call mCalcWeld.calcbetaWeld(prof)

        '   Beginn  Berechnung
        With prof

            n = 0
            ' Berechnung für den oberen rechten Flansch
            wp = prof.weldPoint(n)
            With wp
                .Taup = 0
                .SigMy = GlobalWeld.weldJoint.My * 1000000.0 / (prof.Iy_Weld / (prof.ez_weld - .zz))
                .SigMz = GlobalWeld.weldJoint.Mz * 1000000.0 / (prof.Iz_Weld / (prof.ey_weld - .yy))
                .SigN = GlobalWeld.weldJoint.N * 1000 / prof.Ax_Weld
                .aa = weld1.aa
                .Fz = (Math.Abs(.SigMy) + Math.Abs(.SigN) + Math.Abs(.SigMz)) * weld1.aa

                cosBeta = Math.Cos(weld1.beta / toS)
                sinBeta = Math.Sin(weld1.beta / toS)
                .Sigv = .Fz / weld1.aa * cosBeta
                .Tauv = .Sigv * sinBeta / cosBeta
                .Taup = GlobalWeld.weldJoint.Vy * 1000 / prof.Ay_Weld
                .SigvM = Math.Sqrt(.Sigv ^ 2 + 3 * (.Tauv ^ 2 + .Taup ^ 2))
                .UF_EC41a = .SigvM / (prof.fuk / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2))
                .UF_EC41b = Math.Abs(.Sigv / (0.9 * prof.fuk / GlobalSetupSteelWeld.SetupWeld.gm2))
                .Fwed = Math.Sqrt(.Fz ^ 2 + (.Taup * weld1.aa) ^ 2) / 1000
                .Fwrd = weld1.aa * prof.fuk / Math.Sqrt(3) / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2) / 1000
                .UF_EC42 = .Fwed / .Fwrd
            End With
            prof.weldPoint(n) = wp

            n = 1
            ' Berechnung für den oberen Flansch
            wp = prof.weldPoint(n)
            With wp
                .Taup = 0
                .SigMy = GlobalWeld.weldJoint.My * 1000000.0 / (prof.Iy_Weld / (prof.ez_weld - .zz))
                .SigMz = GlobalWeld.weldJoint.Mz * 1000000.0 / (prof.Iz_Weld / (prof.ey_weld - .yy))
                .SigN = GlobalWeld.weldJoint.N * 1000 / prof.Ax_Weld
                .aa = weld1.aa
                .Fz = (Math.Abs(.SigMy) + Math.Abs(.SigN) + Math.Abs(.SigMz)) * weld1.aa

                cosBeta = Math.Cos(weld1.beta / toS)
                sinBeta = Math.Sin(weld1.beta / toS)
                .Sigv = .Fz / weld1.aa * cosBeta
                .Tauv = .Sigv * sinBeta / cosBeta
                .Taup = GlobalWeld.weldJoint.Vy * 1000 / prof.Ay_Weld
                .SigvM = Math.Sqrt(.Sigv ^ 2 + 3 * (.Tauv ^ 2 + .Taup ^ 2))
                .UF_EC41a = .SigvM / (prof.fuk / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2))
                .UF_EC41b = Math.Abs(.Sigv / (0.9 * prof.fuk / GlobalSetupSteelWeld.SetupWeld.gm2))
                .Fwed = Math.Sqrt(.Fz ^ 2 + (.Taup * weld1.aa) ^ 2) / 1000
                .Fwrd = weld1.aa * prof.fuk / Math.Sqrt(3) / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2) / 1000
                .UF_EC42 = .Fwed / .Fwrd
            End With
            prof.weldPoint(n) = wp

            n = 2
            ' Berechnung für den unteren linken Flansch
            wp = prof.weldPoint(n)
            With wp
                .SigMy = GlobalWeld.weldJoint.My * 1000000.0 / (prof.Iy_Weld / (prof.ez_weld - .zz))
                .SigMz = GlobalWeld.weldJoint.Mz * 1000000.0 / (prof.Iz_Weld / (prof.ey_weld - .yy))
                .SigN = GlobalWeld.weldJoint.N * 1000 / prof.Ax_Weld
                .aa = weld2.aa
                Select Case prof.Id
                    Case 141 To 144, 220 To 221
                        .Fz = (Math.Abs(.SigMy) + Math.Abs(.SigN) + Math.Abs(.SigMz)) * weld2.aa
                    Case 101 To 202
                        .Fz = (Math.Abs(.SigMy) + Math.Abs(.SigN)) * weld2.aa
                End Select

                cosBeta = Math.Cos(weld2.beta / toS)
                sinBeta = Math.Sin(weld2.beta / toS)
                .Sigv = .Fz / weld2.aa * cosBeta
                .Tauv = .Sigv * sinBeta / cosBeta
                .Taup = GlobalWeld.weldJoint.Vz * 1000 / prof.Az_Weld
                .SigvM = Math.Sqrt(.Sigv ^ 2 + 3 * (.Tauv ^ 2 + .Taup ^ 2))
                .UF_EC41a = .SigvM / (prof.fuk / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2))
                .UF_EC41b = Math.Abs(.Sigv / (0.9 * prof.fuk / GlobalSetupSteelWeld.SetupWeld.gm2))
                .Fwed = Math.Sqrt(.Fz ^ 2 + (.Taup * weld2.aa) ^ 2) / 1000
                .Fwrd = weld2.aa * prof.fuk / Math.Sqrt(3) / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2) / 1000
                .UF_EC42 = .Fwed / .Fwrd
            End With
            prof.weldPoint(n) = wp

            n = 3
            ' Berechnung für den unterenrechten Flansch
            wp = prof.weldPoint(n)
            With wp
                .SigMy = GlobalWeld.weldJoint.My * 1000000.0 / (prof.Iy_Weld / (prof.ez_weld - .zz))
                .SigMz = GlobalWeld.weldJoint.Mz * 1000000.0 / (prof.Iz_Weld / (prof.ey_weld - .yy))
                .SigN = GlobalWeld.weldJoint.N * 1000 / prof.Ax_Weld
                .aa = weld2.aa
                Select Case prof.Id
                    Case 141 To 144, 220 To 221
                        .Fz = (Math.Abs(.SigMy) + Math.Abs(.SigN) + Math.Abs(.SigMz)) * weld2.aa
                    Case 101 To 202
                        .Fz = (Math.Abs(.SigMy) + Math.Abs(.SigN)) * weld2.aa
                End Select

                cosBeta = Math.Cos(weld2.beta / toS)
                sinBeta = Math.Sin(weld2.beta / toS)
                .Sigv = .Fz / weld2.aa * cosBeta
                .Tauv = .Sigv * sinBeta / cosBeta
                .Taup = GlobalWeld.weldJoint.Vz * 1000 / prof.Az_Weld
                .SigvM = Math.Sqrt(.Sigv ^ 2 + 3 * (.Tauv ^ 2 + .Taup ^ 2))
                .UF_EC41a = .SigvM / (prof.fuk / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2))
                .UF_EC41b = Math.Abs(.Sigv / (0.9 * prof.fuk / GlobalSetupSteelWeld.SetupWeld.gm2))
                .Fwed = Math.Sqrt(.Fz ^ 2 + (.Taup * weld2.aa) ^ 2) / 1000
                .Fwrd = weld2.aa * prof.fuk / Math.Sqrt(3) / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2) / 1000
                .UF_EC42 = .Fwed / .Fwrd
            End With
            prof.weldPoint(n) = wp

        End With

    End Sub

    ''' <summary>
    ''' For Ids 131-132 and 210 the Mz stress is forced to 0 at both points. The flange point (index
    ''' 0) carries no shear, while the web point (index 1) takes Vz. pos labels are reset to fixed
    ''' texts.
    ''' </summary>
    Sub calcWeldJoint130(ByRef prof As sProf, ByRef weld1 As sWeld, ByRef weld2 As sWeld)

        Dim sinBeta, cosBeta As Single
        Dim toS As Single = 57.295773
        Dim n As Integer
        Dim wp As sWeld

        '   welddataAngleweld
        Call mCalcWeld.calcbetaWeld(prof)

        '   Beginn  Berechnung
        With prof

            n = 0
            ' Berechnung für den oberen Flansch
            wp = prof.weldPoint(n)
            With wp
                .pos = "1,2"
                .Taup = 0
                .SigMy = GlobalWeld.weldJoint.My * 1000000.0 / (prof.Iy_Weld / (prof.ez_weld - .zz))
                .SigMz = 0
                .SigN = GlobalWeld.weldJoint.N * 1000 / prof.Ax_Weld
                .aa = weld1.aa
                .Fz = (Math.Abs(.SigMy) + Math.Abs(.SigN)) * weld1.aa

                cosBeta = Math.Cos(weld1.beta / toS)
                sinBeta = Math.Sin(weld1.beta / toS)
                .Sigv = .Fz / weld1.aa * cosBeta
                .Tauv = .Sigv * sinBeta / cosBeta
                .Taup = 0
                .SigvM = Math.Sqrt(.Sigv ^ 2 + 3 * (.Tauv ^ 2 + .Taup ^ 2))
                .UF_EC41a = .SigvM / (prof.fuk / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2))
                .UF_EC41b = Math.Abs(.Sigv / (0.9 * prof.fuk / GlobalSetupSteelWeld.SetupWeld.gm2))
                .Fwed = Math.Sqrt(.Fz ^ 2 + (.Taup * weld1.aa) ^ 2) / 1000
                .Fwrd = weld1.aa * prof.fuk / Math.Sqrt(3) / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2) / 1000
                .UF_EC42 = .Fwed / .Fwrd
            End With
            prof.weldPoint(n) = wp

            n = 1
            ' Berechnung des unteren Flansches
            wp = prof.weldPoint(n)
            With wp
                .pos = "3,4"
                .SigMy = GlobalWeld.weldJoint.My * 1000000.0 / (prof.Iy_Weld / (prof.ez_weld - .zz))
                .SigMz = 0
                .SigN = GlobalWeld.weldJoint.N * 1000 / prof.Ax_Weld
                .aa = weld2.aa
                .Fz = (Math.Abs(.SigMy) + Math.Abs(.SigN)) * weld2.aa

                cosBeta = Math.Cos(weld2.beta / toS)
                sinBeta = Math.Sin(weld2.beta / toS)
                .Sigv = .Fz / weld2.aa * cosBeta
                .Tauv = .Sigv * sinBeta / cosBeta
                .Taup = GlobalWeld.weldJoint.Vz * 1000 / prof.Az_Weld
                .SigvM = Math.Sqrt(.Sigv ^ 2 + 3 * (.Tauv ^ 2 + .Taup ^ 2))
                .UF_EC41a = .SigvM / (prof.fuk / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2))
                .UF_EC41b = Math.Abs(.Sigv / (0.9 * prof.fuk / GlobalSetupSteelWeld.SetupWeld.gm2))
                .Fwed = Math.Sqrt(.Fz ^ 2 + (.Taup * weld2.aa) ^ 2) / 1000
                .Fwrd = weld2.aa * prof.fuk / Math.Sqrt(3) / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2) / 1000
                .UF_EC42 = .Fwed / .Fwrd

            End With
            prof.weldPoint(n) = wp

        End With

    End Sub

    ''' <summary>
    ''' Checks the three ring points, all with weld1. weld2 is not read here, so the dispatcher's
    ''' copy only keeps the two seams equal.
    ''' </summary>
    Sub calcWeldJoint150(ByRef prof As sProf, ByRef weld1 As sWeld, ByRef weld2 As sWeld)

        Dim sinBeta, cosBeta As Single
        Dim toS As Single = 57.295773
        Dim wp As sWeld

        '   welddataAngleweld
        Call mCalcWeld.calcbetaWeld(prof)

        '   Beginn  Berechnung
        With prof

            ' Berechngung für die 1. obere Schweißnaht
            wp = prof.weldPoint(0)
            With wp
                .SigMy = GlobalWeld.weldJoint.My * 1000000.0 / (prof.Iy_Weld / (prof.ez_weld - .zz))
                .SigMz = 0
                .SigN = GlobalWeld.weldJoint.N * 1000 / prof.Ax_Weld
                .aa = weld1.aa
                .Fz = (Math.Abs(.SigMy) + Math.Abs(.SigN) + Math.Abs(.SigMz)) * weld1.aa

                cosBeta = Math.Cos(weld1.beta / toS)
                sinBeta = Math.Sin(weld1.beta / toS)
                .Sigv = .Fz / weld1.aa * cosBeta
                .Tauv = .Sigv * sinBeta / cosBeta
                .Taup = GlobalWeld.weldJoint.Vy * 1000 / prof.Ay_Weld
                .SigvM = Math.Sqrt(.Sigv ^ 2 + 3 * (.Tauv ^ 2 + .Taup ^ 2))
                .UF_EC41a = .SigvM / (prof.fuk / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2))
                .UF_EC41b = Math.Abs(.Sigv / (0.9 * prof.fuk / GlobalSetupSteelWeld.SetupWeld.gm2))
                .Fwed = Math.Sqrt(.Fz ^ 2 + (.Taup * weld1.aa) ^ 2) / 1000
                .Fwrd = weld1.aa * prof.fuk / Math.Sqrt(3) / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2) / 1000
                .UF_EC42 = .Fwed / .Fwrd
            End With
            prof.weldPoint(0) = wp

            ' Berechnung für die rechte senkrechte Schweißnaht
            ' lange Schweißnaht
            wp = prof.weldPoint(1)
            With wp
                .SigMy = GlobalWeld.weldJoint.My * 1000000.0 / (prof.Iy_Weld / (prof.ez_weld - .zz))
                ' At the 45° point the Mz lever arm is yy itself, because y is measured from the
                ' ring's vertical centre line.
                .SigMz = GlobalWeld.weldJoint.Mz * 1000000.0 / (prof.Iz_Weld / (.yy))
                .SigN = GlobalWeld.weldJoint.N * 1000 / prof.Ax_Weld
                .aa = weld1.aa
                .Fz = (Math.Abs(.SigMy) + Math.Abs(.SigN) + Math.Abs(.SigMz)) * weld1.aa

                cosBeta = Math.Cos(weld1.beta / toS)
                sinBeta = Math.Sin(weld1.beta / toS)
                .Sigv = .Fz / weld1.aa * cosBeta
                .Tauv = .Sigv * sinBeta / cosBeta
                ' At 45° each shear is split by 0.7071, and both parts enter the combined stress.
                .Taupy = GlobalWeld.weldJoint.Vy * 1000 / prof.Ay_Weld * 0.7071
                .Taupz = GlobalWeld.weldJoint.Vz * 1000 / prof.Az_Weld * 0.7071
                .Taup = Math.Sqrt(.Taupy ^ 2 + .Taupz ^ 2)
                .SigvM = Math.Sqrt(.Sigv ^ 2 + 3 * (.Tauv ^ 2 + .Taupy ^ 2 + .Taupz ^ 2))
                .UF_EC41a = .SigvM / (prof.fuk / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2))
                .UF_EC41b = Math.Abs(.Sigv / (0.9 * prof.fuk / GlobalSetupSteelWeld.SetupWeld.gm2))
                .Fwed = Math.Sqrt(.Fz ^ 2 + (.Taup * weld1.aa) ^ 2) / 1000
                .Fwrd = weld1.aa * prof.fuk / Math.Sqrt(3) / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2) / 1000
                .UF_EC42 = .Fwed / .Fwrd
            End With
            prof.weldPoint(1) = wp

            ' Berechnung für die untere waagrechte Schweißnaht
            wp = prof.weldPoint(2)
            With wp
                ' At the 90° point SigMy is 0 because the point lies on the horizontal centre
                ' line. Mz acts over yy, and shear comes from Vz.
                .SigMz = GlobalWeld.weldJoint.Mz * 1000000.0 / (prof.Iz_Weld / .yy)
                .SigMy = 0
                .SigN = GlobalWeld.weldJoint.N * 1000 / prof.Ax_Weld
                .aa = weld1.aa
                .Fz = (Math.Abs(.SigMz) + Math.Abs(.SigN)) * weld1.aa

                cosBeta = Math.Cos(weld1.beta / toS)
                sinBeta = Math.Sin(weld1.beta / toS)
                .Sigv = .Fz / weld1.aa * cosBeta
                .Tauv = .Sigv * sinBeta / cosBeta
                .Taup = GlobalWeld.weldJoint.Vz * 1000 / prof.Az_Weld
                .SigvM = Math.Sqrt(.Sigv ^ 2 + 3 * (.Tauv ^ 2 + .Taup ^ 2))
                .UF_EC41a = .SigvM / (prof.fuk / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2))
                .UF_EC41b = Math.Abs(.Sigv / (0.9 * prof.fuk / GlobalSetupSteelWeld.SetupWeld.gm2))
                .Fwed = Math.Sqrt(.Fz ^ 2 + (.Taup * weld1.aa) ^ 2) / 1000
                .Fwrd = weld1.aa * prof.fuk / Math.Sqrt(3) / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2) / 1000
                .UF_EC42 = .Fwed / .Fwrd
            End With
            prof.weldPoint(2) = wp
        End With

    End Sub

    ''' <summary>
    ''' For Ids 301 and 302 only index 0 is checked, with My and N but no Mz, and shear Vz over
    ''' Az_Weld.
    ''' </summary>
    Sub calcWeldJoint300(ByRef prof As sProf, ByRef weld1 As sWeld, ByRef weld2 As sWeld)

        Dim sinBeta, cosBeta As Single
        Dim toS As Single = 57.295773
        Dim wp As sWeld

        '   welddata
        Call mCalcWeld.calcbetaWeld(prof)

        '   Beginn  Berechnung
        With prof

            wp = prof.weldPoint(0)
            With wp
                .pos = "1,2"
                .Taup = 0
                .SigMy = GlobalWeld.weldJoint.My * 1000000.0 / (prof.Iy_Weld / (prof.ez_weld - .zz))
                .SigN = GlobalWeld.weldJoint.N * 1000 / prof.Ax_Weld
                .aa = weld1.aa
                .Fz = (Math.Abs(.SigMy) + Math.Abs(.SigN)) * weld1.aa

                cosBeta = Math.Cos(weld1.beta / toS)
                sinBeta = Math.Sin(weld1.beta / toS)
                .Sigv = .Fz / weld1.aa * cosBeta
                .Tauv = .Sigv * sinBeta / cosBeta
                .Taup = GlobalWeld.weldJoint.Vz * 1000 / prof.Az_Weld
                .SigvM = Math.Sqrt(.Sigv ^ 2 + 3 * (.Tauv ^ 2 + .Taup ^ 2))
                .UF_EC41a = .SigvM / (prof.fuk / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2))
                .UF_EC41b = Math.Abs(.Sigv / (0.9 * prof.fuk / GlobalSetupSteelWeld.SetupWeld.gm2))
                .Fwed = Math.Sqrt(.Fz ^ 2 + (.Taup * weld1.aa) ^ 2) / 1000
                .Fwrd = weld1.aa * prof.fuk / Math.Sqrt(3) / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2) / 1000
                .UF_EC42 = .Fwed / .Fwrd

            End With
            prof.weldPoint(0) = wp

        End With

    End Sub

    ''' <summary>
    ''' For Ids 161-162 both points on the outer vertical seam (top and bottom) use weld1 with My
    ''' and N only, and shear Vz over Az_Weld.
    ''' </summary>
    Sub calcWeldJoint160(ByRef prof As sProf, ByRef weld1 As sWeld, ByRef weld2 As sWeld)

        Dim sinBeta, cosBeta As Single
        Dim toS As Single = 57.295773
        Dim wp As sWeld

        '   welddataAngleweld
        Call mCalcWeld.calcbetaWeld(prof)

        '   Beginn  Berechnung
        With prof

            ' Link für seitliche Schweißnähte

            wp = prof.weldPoint(0)
            With wp
                .pos = "1"
                .SigMy = GlobalWeld.weldJoint.My * 1000000.0 / (prof.Iy_Weld / (prof.ez_weld - .zz))
                .SigN = GlobalWeld.weldJoint.N * 1000 / prof.Ax_Weld
                .aa = weld1.aa
                .Fz = (Math.Abs(.SigMy) + Math.Abs(.SigN)) * weld1.aa

                cosBeta = Math.Cos(weld1.beta / toS)
                sinBeta = Math.Sin(weld1.beta / toS)
                .Sigv = .Fz / weld1.aa * cosBeta
                .Tauv = .Sigv * sinBeta / cosBeta
                .Taup = GlobalWeld.weldJoint.Vz * 1000 / prof.Az_Weld
                .SigvM = Math.Sqrt(.Sigv ^ 2 + 3 * (.Tauv ^ 2 + .Taup ^ 2))
                .UF_EC41a = .SigvM / (prof.fuk / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2))
                .UF_EC41b = Math.Abs(.Sigv / (0.9 * prof.fuk / GlobalSetupSteelWeld.SetupWeld.gm2))
                .Fwed = Math.Sqrt(.Fz ^ 2 + (.Taup * weld1.aa) ^ 2) / 1000
                .Fwrd = weld1.aa * prof.fuk / Math.Sqrt(3) / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2) / 1000
                .UF_EC42 = .Fwed / .Fwrd
            End With

            prof.weldPoint(0) = wp

            wp = prof.weldPoint(1)
            With wp

                .pos = "1"
                .SigMy = GlobalWeld.weldJoint.My * 1000000.0 / (prof.Iy_Weld / (prof.ez_weld - .zz))
                .SigN = GlobalWeld.weldJoint.N * 1000 / prof.Ax_Weld
                .aa = weld1.aa
                .Fz = (Math.Abs(.SigMy) + Math.Abs(.SigN)) * weld1.aa

                cosBeta = Math.Cos(weld1.beta / toS)
                sinBeta = Math.Sin(weld1.beta / toS)
                .Sigv = .Fz / weld1.aa * cosBeta
                .Tauv = .Sigv * sinBeta / cosBeta
                .Taup = GlobalWeld.weldJoint.Vz * 1000 / prof.Az_Weld
                .SigvM = Math.Sqrt(.Sigv ^ 2 + 3 * (.Tauv ^ 2 + .Taup ^ 2))
                .UF_EC41a = .SigvM / (prof.fuk / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2))
                .UF_EC41b = Math.Abs(.Sigv / (0.9 * prof.fuk / GlobalSetupSteelWeld.SetupWeld.gm2))
                .Fwed = Math.Sqrt(.Fz ^ 2 + (.Taup * weld1.aa) ^ 2) / 1000
                .Fwrd = weld1.aa * prof.fuk / Math.Sqrt(3) / (prof.betaweld * GlobalSetupSteelWeld.SetupWeld.gm2) / 1000
                .UF_EC42 = .Fwed / .Fwrd
            End With

        End With    '   prof

        ' The second point's write-back comes after the outer End With. wp still holds the values
        ' computed for index 1.
        prof.weldPoint(1) = wp

    End Sub

End Module
