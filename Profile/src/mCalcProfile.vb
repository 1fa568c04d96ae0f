Imports Globals

''' <summary>
''' Routes a cross-section record by its Id range through a fixed chain: material values, geometric
''' properties, then for some types section class, effective section and capacity, and finally
''' report preparation. CalcProfileNortaza runs a shorter chain on the shared GlobalProfile.Prof,
''' while CalcProfile works on the record passed by reference. CalcRect derives all gross properties
''' of a shape built from axis-aligned rectangles. CalcEff subtracts a set of ineffective rectangles
''' from those gross values, so CalcRect's results must already be in prof before CalcEff is called.
''' CalcRectOld is a coarser variant of CalcRect that ends by giving centroid and plastic axis
''' positions relative to the shape's lowest y and z.
''' </summary>
Public Module mCalcProfile

    ''' <summary>
    ''' Works on the shared GlobalProfile.Prof and writes the material result back into it before
    ''' the calculation and report steps; an Id outside the listed cases leaves the record
    ''' untouched.
    ''' </summary>
    Public Sub CalcProfileNortaza() 'AFGESCHAFT
        Select Case GlobalProfile.Prof.Id
            Case 100 To 105
                GlobalProfile.Prof = mMaterial.CalcMaterialProf1(GlobalProfile.Prof)
                CalcProf100(GlobalProfile.Prof)
                PrepareWriteProf100(GlobalProfile.Prof)
            Case 141 To 144
                GlobalProfile.Prof = mMaterial.CalcMaterialProf1(GlobalProfile.Prof)
                CalcProf140(GlobalProfile.Prof)
                PrepareWriteProf140(GlobalProfile.Prof)
            Case 160
                GlobalProfile.Prof = mMaterial.CalcMaterialProf1(GlobalProfile.Prof)
                CalcProf160(GlobalProfile.Prof)
                PrepareWriteProf160(GlobalProfile.Prof)
            Case 201, 202
                ' Ids 201 and 202 are forced to equal flanges: the bottom flange copies the top
                ' one, and the name is built from h, b1, tw and tf1, e.g. h=300, b1=150, tw=8,
                ' tf1=12 gives "IGA 300x150x8x12".
                GlobalProfile.Prof.b2 = GlobalProfile.Prof.b1
                GlobalProfile.Prof.tf2 = GlobalProfile.Prof.tf1
                GlobalProfile.Prof.Name = "IGA " & GlobalProfile.Prof.h & "x" & GlobalProfile.Prof.b1 & "x" & GlobalProfile.Prof.tw & "x" & GlobalProfile.Prof.tf1
                GlobalProfile.Prof = mMaterial.CalcMaterialProf1(GlobalProfile.Prof)
                CalcProf202(GlobalProfile.Prof)
                PrepareWriteProf202(GlobalProfile.Prof)
        End Select
    End Sub


    ''' <summary>
    ''' prof is ByRef, so every step updates the caller's record, and an unmatched Id returns it
    ''' unchanged. In each case respEff and tmax are set before CalcMaterialProf1 so they travel in
    ''' prof into the material step, and classification, effective section and capacity run only
    ''' after the geometry step has filled prof.
    ''' </summary>
    Public Sub CalcProfile(ByRef prof As GlobalProfile.sProf)
        Select Case prof.Id

            'Walswerk I profielen IPE en HE
            Case 101 To 105
                prof.respEff = 12   'iA iB II III IV profielen, niet rechthoekig,
                ' tmax is the thickest of both flanges and the web, e.g. tf1=14, tf2=14, tw=9
                ' gives 14.
                prof.tmax = CSng(Math.Max(prof.tf1, prof.tf2))
                prof.tmax = CSng(Math.Max(prof.tmax, prof.tw))

                prof = mMaterial.CalcMaterialProf1(prof)
                prof.hmax = prof.hmax
                Call CalcProf100(prof)
                prof.hmax = prof.hmax
                Call CalcSectionClass202(prof)
                Call CalcEffSection202(prof)
                Call CalcCapacity202(prof)
                Call PrepareWriteProf100(prof)

                'gelaste profielen IPE en HE tot 1.1m
            Case 131 To 132
                prof.respEff = 11   'iA iB II III IV profielen, niet rechthoekig,
                prof.tmax = CSng(Math.Max(prof.tf1, prof.tf2))
                prof.tmax = CSng(Math.Max(prof.tmax, prof.tw))

                prof = mMaterial.CalcMaterialProf1(prof)
                Call CalcProf100(prof)

                Call CalcSectionClass202(prof)
                Call CalcEffSection202(prof)
                Call CalcCapacity202(prof)
                Call PrepareWriteProf130(prof)

            Case 141 To 144
                prof.respEff = 12
                ' For this range and for 151 To 154 the single wall thickness t is taken as the
                ' governing thickness.
                prof.tmax = prof.t
                prof = mMaterial.CalcMaterialProf1(prof)
                Call CalcProf140(prof)
                Call CalcSectionClass140(prof)
                Call CalcEffSection140(prof)
                Call CalcCapacity140(prof)
                Call PrepareWriteProf140(prof)

            Case 151 To 154
                prof.respEff = 0
                prof.tmax = prof.t
                prof = mMaterial.CalcMaterialProf1(prof)
                Call CalcProf150(prof)
                Call PrepareWriteProf300(prof)
                'slechte cyclus: Dwarsprofielbibliotheek: recycling!
                prof.respEff = 0
                ' Clearing effRecord after the report step leaves no effective-section data in
                ' prof for a later run with the same record.
                prof.effRecord.Clear()

            Case 161 To 164
                prof.respEff = 0
                ' Ids 161 and 162 take the web thickness alone; 163 and 164 take the larger of web
                ' and top flange.
                If prof.Id = 161 Or prof.Id = 162 Or prof.Id = 165 Then
                    prof.tmax = prof.tw
                Else
                    prof.tmax = CSng(Math.Max(prof.tw, prof.tf1))
                End If

                prof = mMaterial.CalcMaterialProf1(prof)
                prof.respEff = 0
                Call CalcProf160(prof)
                Call PrepareWriteProf160(prof)

            Case 201, 202
                prof.respEff = 12
                prof.tmax = CSng(Math.Max(Math.Max(prof.tf1, prof.tf2), prof.tw))
                prof = mMaterial.CalcMaterialProf1(prof)

                Call CalcProf202(prof)
                ' f is assigned after CalcProf202, so this value is what the later steps see; e.g.
                ' h=300, b1=b2=150, tw=10 gives (600+600-20)/1000 = 1.18.
                prof.f = (2 * prof.h + 2 * (prof.b1 + prof.b2) - 2 * prof.tw) / 1000
                Call CalcSectionClass202(prof)

                Call CalcEffSection202(prof)
                Call CalcCapacity202(prof)
                Call PrepareWriteProf202(prof)

            Case 210
                prof.respEff = 12
                prof.tmax = CSng(Math.Max(Math.Max(prof.tf1, prof.tf2), prof.tw))
                prof = mMaterial.CalcMaterialProf1(prof)

                Call CalcProf210(prof)
                ' Same f formula and the same classification, effective-section and capacity chain
                ' as Ids 201 and 202, only with CalcProf210 as the geometry step.
                prof.f = (2 * prof.h + 2 * (prof.b1 + prof.b2) - 2 * prof.tw) / 1000
                Call CalcSectionClass202(prof)
                Call CalcEffSection202(prof)
                Call CalcCapacity202(prof)
                Call PrepareWriteProf202(prof)

            Case 220, 221
                prof.respEff = 12
                prof.tmax = CSng(Math.Max(Math.Max(prof.tf1, prof.tf2), prof.tw))
                prof = mMaterial.CalcMaterialProf1(prof)

                Call CalcProf220(prof)
                ' Here f counts 4·a plus b1+b2 once, e.g. h=200, a=5, b1=b2=100 gives
                ' (400+20+200)/1000 = 0.62; this path has no capacity step before the report.
                prof.f = (2 * prof.h + 4 * prof.a + (prof.b1 + prof.b2)) / 1000
                Call CalcSectionClass140(prof)
                Call CalcEffSection140(prof)
                Call PrepareWriteProf202(prof)

            Case 301
                prof.respEff = 0
                prof.Name = "Fb " & prof.h & "x" & prof.b
                ' Plate fields are zeroed so the solid-section steps see no flange, web or radius
                ' left in the record; tmax is the bar width b.
                prof.tf1 = 0
                prof.tf2 = 0
                prof.r = 0
                prof.tw = 0
                prof.tmax = prof.b
                prof = mMaterial.CalcMaterialProf1(prof)

                Call CalcProf300(prof)
                Call CalcCapacity300(prof)
                Call PrepareWriteProf300(prof)

            Case 302
                prof.respEff = 0
                prof.Name = "Sq " & prof.b & "x" & prof.b
                prof.tf1 = 0
                prof.tf2 = 0
                prof.r = 0
                prof.tw = 0
                ' h is made equal to b so both axes of the square use the same side length.
                prof.h = prof.b
                prof.tmax = prof.b
                prof = mMaterial.CalcMaterialProf1(prof)
                Call CalcProf300(prof)
                Call PrepareWriteProf300(prof)

            Case 303
                prof.respEff = 0
                ' For the round bar the diameter d is the governing thickness.
                prof.Name = "Rb D" & prof.d
                prof.tf1 = 0
                prof.tf2 = 0
                prof.r = 0
                prof.tw = 0
                prof.tmax = prof.d
                prof = mMaterial.CalcMaterialProf1(prof)
                Call CalcProf300(prof)
                Call PrepareWriteProf300(prof)

            Case 310
                prof.respEff = 0
                prof.Name = "Tube " & prof.d & "x" & prof.t
                ' The wall thickness goes into tf1 while tf2 and tw are zeroed, and
                ' CalcSectionClass310 runs only after CalcProf300 has filled the geometry.
                prof.tf1 = prof.t
                prof.tf2 = 0
                prof.tw = 0
                prof.tmax = prof.t
                prof = mMaterial.CalcMaterialProf1(prof)
                Call CalcProf300(prof)
                Call CalcSectionClass310(prof)
                Call CalcCapacity300(prof)
                Call PrepareWriteProf300(prof)

            Case 320
                prof.respEff = 0
                ' ConvertProf300 runs first, then h, b and tmax are overwritten with fixed values
                ' before the material and geometry steps.
                Call ConvertProf300(prof)
                prof.h = 600
                prof.b = 300
                prof.tmax = 40
                prof = mMaterial.CalcMaterialProf1(prof)
                Call CalcProf300(prof)
                Call PrepareWriteProf300(prof)
                prof.respEff = 0

            Case 401 To 415
                prof.respEff = 11
                ' This range calls no CalcMaterialProf1 here and runs CalcEffSection400 before
                ' CalcProf400, the reverse of the order in the other effective-section paths.
                Call ConvertProf400(prof)

                Call CalcEffSection400(prof)
                Call CalcProf400(prof)
                Call PrepareWriteProf400(prof)

        End Select

    End Sub


    ''' <summary>
    ''' Derives gross properties from prof.Rect, where each rectangle has its lower corner at (y,
    ''' z), width b along y and height h along z; the results come back through the return value, so
    ''' callers must use it.
    ''' </summary>
    Public Function CalcRect(ByVal prof As GlobalProfile.sProf)
        Dim i As Integer
        Dim ua As Single
        Dim ub As Single
        Dim Epsilon1 As Double
        Dim Epsilon2 As Double
        Dim Gamma1 As Double
        Dim Gamma2 As Double
        Dim Teta As Single
        Dim Riem1 As Double
        Dim IwTop As Single
        Dim IwBottom As Single
        Dim tmaxi As Single


        With prof
            ' Rect needs at least one entry because Rect(0) seeds the bounds, and at most 20
            ' because t has rows 0 to 20 and row nL+1 holds the totals.
            Dim nL As Integer = .Rect.Count - 1

            .ymin = .Rect(0).y
            .ymax = .Rect(0).y + .Rect(0).b
            .zmin = .Rect(0).z
            .zmax = .Rect(0).z + .Rect(0).h
            ' tmax ends as the largest of each rectangle's smaller side, e.g. rectangles 200x10
            ' and 12x300 give max(10, 12) = 12.
            .tmax = Math.Min(.Rect(0).b, .Rect(0).h)

            For i = 1 To nL
                .ymax = Math.Max(.Rect(i).y + .Rect(i).b, .ymax)
                .ymin = Math.Min(.Rect(i).y, .ymin)
                .zmax = Math.Max(.Rect(i).z + .Rect(i).h, .zmax)
                .zmin = Math.Min(.Rect(i).z, .zmin)
                tmaxi = Math.Min(.Rect(i).b, .Rect(i).h)
                .tmax = Math.Max(.tmax, tmaxi)
            Next
            .bmax = (.ymax - .ymin)
            .hmax = (.zmax - .zmin)
            ' Ix, Ay, Az and f are accumulated in the first loop, so they are reset here.
            .Ix = 0
            .Ay = 0
            .Az = 0
            .f = 0
            ' Per rectangle: 1 area, 2 and 3 centroid y and z, 4 and 5 first moments A·y and A·z,
            ' 6 and 7 A·y² and A·z², 8 and 9 own inertias b·h³/12 and h·b³/12, 10 A·y·z.
            Dim t(20, 10) As Single


            For i = 0 To nL
                t(i, 1) = .Rect(i).b * .Rect(i).h
                t(i, 2) = .Rect(i).y + .Rect(i).b / 2
                t(i, 3) = .Rect(i).z + .Rect(i).h / 2
                t(i, 4) = t(i, 1) * t(i, 2)
                t(i, 5) = t(i, 1) * t(i, 3)
                t(i, 6) = t(i, 4) * t(i, 2)
                t(i, 7) = t(i, 5) * t(i, 3)

                t(i, 8) = .Rect(i).b * .Rect(i).h ^ 3 / 12
                t(i, 9) = .Rect(i).h * .Rect(i).b ^ 3 / 12
                t(i, 10) = t(i, 1) * t(i, 2) * t(i, 3)
                ' The longer side decides the orientation: a plate b=200, h=10 adds 200·10³/3 ≈
                ' 66667 to Ix, 2000 to Ay and 400 to f.
                If .Rect(i).b < .Rect(i).h Then
                    .Ix = .Ix + .Rect(i).h * .Rect(i).b ^ 3 / 3
                    .Az = .Az + .Rect(i).b * .Rect(i).h
                    .f = .f + 2 * .Rect(i).h
                Else
                    .Ix = .Ix + .Rect(i).b * .Rect(i).h ^ 3 / 3
                    .Ay = .Ay + .Rect(i).b * .Rect(i).h
                    .f = .f + 2 * .Rect(i).b
                End If
            Next

            ' The array is freshly allocated, so the totals in row nL+1 start from zero.
            For i = 0 To nL
                t(nL + 1, 1) = t(nL + 1, 1) + t(i, 1)
                t(nL + 1, 4) = t(nL + 1, 4) + t(i, 4)
                t(nL + 1, 5) = t(nL + 1, 5) + t(i, 5)
                t(nL + 1, 6) = t(nL + 1, 6) + t(i, 6)
                t(nL + 1, 7) = t(nL + 1, 7) + t(i, 7)
                t(nL + 1, 8) = t(nL + 1, 8) + t(i, 8)
                t(nL + 1, 9) = t(nL + 1, 9) + t(i, 9)
                t(nL + 1, 10) = t(nL + 1, 10) + t(i, 10)
            Next i
            .Ax = t(nL + 1, 1)
            .g = GlobalMaterial.MatSteel.dens * .Ax * 10 ^ -6

            ' The elastic centroid is total first moment over total area; it is needed by the Iyz
            ' loop and the parallel-axis terms below.
            .eyel = t(nL + 1, 4) / .Ax
            .ezel = t(nL + 1, 5) / .Ax
            .Iyz = 0
            For i = 0 To nL
                .Iyz = .Iyz + t(i, 1) * (t(i, 2) - .eyel) * (t(i, 3) - .ezel)
            Next i
            ' Parallel-axis shift to the centroid: a single rectangle b=10, h=100 at z=0 gives
            ' 833333 + 1000·50² − 1000·50² = 833333.
            .Iy = t(nL + 1, 8) + t(nL + 1, 7) - .Ax * .ezel ^ 2
            .Iz = t(nL + 1, 9) + t(nL + 1, 6) - .Ax * .eyel ^ 2
            ' Wely1 uses the distance from the centroid to zmin and Wely2 to zmax; Welz3 uses ymin
            ' and Welz1 ymax.
            .Wely1 = .Iy / (.ezel - .zmin)
            .Wely2 = .Iy / (.zmax - .ezel)
            .Welz3 = .Iz / (.eyel - .ymin)
            .Welz1 = .Iz / (.ymax - .eyel)
            ' The plastic axis is found by stepping ezpl by 0.01 from zmin+1 until the area below
            ' it reaches Ax/2; for b=10, h=100 at z=0 it stops near 50, and the step count grows
            ' with hmax.
            .ezpl = .zmin + 1
            Riem1 = 0
            Do While Riem1 < .Ax / 2
                .ezpl = .ezpl + 0.01
                Riem1 = 0


                For i = 0 To nL
                    Epsilon1 = .Rect(i).z
                    Epsilon2 = .Rect(i).z + .Rect(i).h

                    ' A rectangle cut by the trial line adds only its part below it; one wholly
                    ' below adds its full area.
                    If Epsilon1 < .ezpl And .ezpl < Epsilon2 Then
                        Riem1 = Riem1 + (.ezpl - Epsilon1) * .Rect(i).b
                    ElseIf Epsilon2 < .ezpl Then
                        Riem1 = Riem1 + .Rect(i).h * .Rect(i).b
                    End If
                Next
            Loop

            ' Same area-halving search along y, counting the area left of eypl.
            .eypl = .ymin + 1
            Riem1 = 0
            Do While Riem1 < .Ax / 2
                .eypl = .eypl + 0.01
                Riem1 = 0
                For i = 0 To nL
                    Gamma1 = .Rect(i).y
                    Gamma2 = .Rect(i).y + .Rect(i).b

                    If Gamma1 < .eypl And .eypl < Gamma2 Then
                        Riem1 = Riem1 + (.eypl - Gamma1) * .Rect(i).h
                    ElseIf Gamma2 < .eypl Then
                        Riem1 = Riem1 + .Rect(i).h * .Rect(i).b
                    End If
                Next
            Loop

            ' Wply sums each area times its distance to the plastic axis; a cut rectangle is split
            ' into two parts of b·d²/2 each, so b=10, h=100 cut at 50 gives 2·(50²·10/2) = 25000.
            .Wply = 0
            For i = 0 To nL
                Epsilon1 = .Rect(i).z
                Epsilon2 = .Rect(i).z + .Rect(i).h

                If Epsilon1 < .ezpl And .ezpl < Epsilon2 Then
                    .Wply = .Wply + (.ezpl - Epsilon1) ^ 2 * .Rect(i).b / 2
                    .Wply = .Wply + (Epsilon2 - .ezpl) ^ 2 * .Rect(i).b / 2
                ElseIf .ezpl < Epsilon1 Then
                    .Wply = .Wply + ((Epsilon1 + Epsilon2) / 2 - .ezpl) * .Rect(i).h * .Rect(i).b
                Else
                    .Wply = .Wply + (.ezpl - (Epsilon1 + Epsilon2) / 2) * .Rect(i).h * .Rect(i).b
                End If
            Next

            ' Same plastic-modulus sum about the y plastic axis, using widths along y and heights
            ' as the strip thickness.
            .Wplz = 0
            For i = 0 To nL
                Gamma1 = .Rect(i).y
                Gamma2 = .Rect(i).y + .Rect(i).b

                If Gamma1 < .eypl And .eypl < Gamma2 Then
                    .Wplz = .Wplz + (.eypl - Gamma1) ^ 2 * .Rect(i).h / 2
                    .Wplz = .Wplz + (Gamma2 - .eypl) ^ 2 * .Rect(i).h / 2
                ElseIf .eypl < Gamma1 Then
                    .Wplz = .Wplz + ((Gamma1 + Gamma2) / 2 - .eypl) * .Rect(i).b * .Rect(i).h
                Else
                    .Wplz = .Wplz + (.eypl - (Gamma1 + Gamma2) / 2) * .Rect(i).b * .Rect(i).h
                End If
            Next

            ' Teta is the radius of the Mohr circle of Iy, Iz and Iyz, so I1 and I2 are its
            ' largest and smallest values.
            Teta = Math.Sqrt(((.Iy - .Iz) / 2) ^ 2 + .Iyz ^ 2)

            .I1 = (.Iy + .Iz) / 2 + Teta
            .I2 = (.Iy + .Iz) / 2 - Teta

            ' Equal Iy and Iz give a fixed 45; otherwise alfa ends as the atan of −2·Iyz/(Iy−Iz)
            ' scaled by the constant.
            If .Iy = .Iz Then
                .alfa = 45
            Else
                ua = (.Iy - .Iz) / 2 / Teta
                If Math.Round(ua, 3) = 1 Or Math.Round(ua, 3) = -1 Then
                    .alfa = 0
                Else
                    .alfa = 28.647886F * (Math.Atan(-(ua / Math.Sqrt(-ua * ua + 1))) + 2 * Math.Atan(1))
                End If
                ua = Math.Atan(-2 * .Iyz / (.Iy - .Iz))
                .alfa = 28.647886F * ua
            End If

            ' Iw comes from the lateral inertias of the flanges in tf1, b1, tf2, b2 and their
            ' mid-plane spacing h − tf1/2 − tf2/2, not from Rect; equal flanges 100x10 with h=200
            ' give 833333/2·190² ≈ 1.50·10^10.
            IwTop = .tf1 * .b1 ^ 3 / 12
            IwBottom = .tf2 * .b2 ^ 3 / 12

            .Iw = IwTop * IwBottom * (.h - .tf1 / 2 - .tf2 / 2) ^ 2 / (IwTop + IwBottom)
        End With

        Return prof
    End Function

    ''' <summary>
    ''' Returns a new sProfEff built by removing the RectEff rectangles from the gross Ax, centroid
    ''' and inertias that CalcRect already stored in prof.
    ''' </summary>
    Public Function CalcEff(ByVal prof As GlobalProfile.sProf)
        Dim i As Integer
        Dim ua As Single
        Dim ub As Single
        Dim uc As Single
        Dim ud As Single

        Dim prof2 As New GlobalProfile.sProfEff

        With prof
            ' An empty RectEff gives nL = −1, so neither loop runs, the totals in row 0 stay zero
            ' and the gross values come back unchanged.
            Dim nL As Integer = .RectEff.Count - 1
            Dim t(20, 10) As Single
            For i = 0 To nL
                t(i, 1) = .RectEff(i).b * .RectEff(i).h
                t(i, 2) = .RectEff(i).y + .RectEff(i).b / 2
                t(i, 3) = .RectEff(i).z + .RectEff(i).h / 2
                t(i, 4) = t(i, 1) * t(i, 2)
                t(i, 5) = t(i, 1) * t(i, 3)
                t(i, 6) = t(i, 2) * t(i, 4)
                t(i, 7) = t(i, 3) * t(i, 5)
                t(i, 8) = .RectEff(i).b * .RectEff(i).h ^ 3 / 12
                t(i, 9) = .RectEff(i).h * .RectEff(i).b ^ 3 / 12
            Next

            For i = 0 To nL
                t(nL + 1, 1) = t(nL + 1, 1) + t(i, 1)
                t(nL + 1, 4) = t(nL + 1, 4) + t(i, 4)
                t(nL + 1, 5) = t(nL + 1, 5) + t(i, 5)
                t(nL + 1, 6) = t(nL + 1, 6) + t(i, 6)
                t(nL + 1, 7) = t(nL + 1, 7) + t(i, 7)
                t(nL + 1, 8) = t(nL + 1, 8) + t(i, 8)
                t(nL + 1, 9) = t(nL + 1, 9) + t(i, 9)
            Next

            ' If the removed rectangles cover the whole gross area, AxEff is zero and the centroid
            ' divisions below fail.
            prof2.AxEff = .Ax - t(nL + 1, 1)

            ' The new centroid removes the holes' first moment, e.g. Ax=1000, ezel=50, removing
            ' area 100 centred at z=90 gives (50000 − 9000)/900 ≈ 45.56.
            prof2.ezEff = (.Ax * .ezel - t(nL + 1, 5)) / prof2.AxEff

            ' The gross Iy is shifted back to the z origin, the holes' own and parallel-axis terms
            ' are subtracted, and the result is shifted to the new centroid.
            ua = CSng(.Iy + .ezel ^ 2 * .Ax - t(nL + 1, 7) - t(nL + 1, 8))
            prof2.IyEff = CSng(ua - prof2.ezEff ^ 2 * prof2.AxEff)

            ' The same removal and shift about z, using the y first moments and the h·b³/12 terms.
            prof2.eyEff = (.Ax * .eyel - t(nL + 1, 4)) / prof2.AxEff
            ua = CSng(.Iz + .eyel ^ 2 * .Ax - t(nL + 1, 6) - t(nL + 1, 9))
            prof2.IzEff = CSng(ua - prof2.eyEff ^ 2 * prof2.AxEff)
        End With

        Return prof2
    End Function

    ''' <summary>
    ''' Coarser variant of CalcRect: it fills Ax, g, centroids, inertias, moduli and principal
    ''' values, but has no bounding fields, tmax or Iw, and returns prof through the function name.
    ''' </summary>
    Public Function CalcRectOld(ByVal prof As GlobalProfile.sProf)
        Dim i As Integer
        Dim ua As Single
        Dim ub As Single
        Dim Epsilon1 As Double
        Dim Epsilon2 As Double
        Dim Gamma1 As Double
        Dim Gamma2 As Double
        Dim Teta As Single
        Dim Riem1 As Double


        With prof
            Dim nL As Integer = .Rect.Count - 1

            Dim ymin As Single
            Dim zmin As Single
            Dim ymax As Single
            Dim zmax As Single

            ymin = .Rect(0).y
            zmin = .Rect(0).z
            ymax = .Rect(0).y + .Rect(0).b
            zmax = .Rect(0).z + .Rect(0).h

            ' The loop starts at 0, so Rect(0) is compared with itself; the bounds stay local to
            ' this function.
            For i = 0 To nL
                ymax = Math.Max(.Rect(i).y + .Rect(i).b, ymax)
                ymin = Math.Min(.Rect(i).y, ymin)
                zmax = Math.Max(.Rect(i).z + .Rect(i).h, zmax)
                zmin = Math.Min(.Rect(i).z, zmin)
            Next
            .Ix = 0
            .Ay = 0
            .Az = 0
            .f = 0
            Dim t(20, 10) As Single


            For i = 0 To nL
                t(i, 1) = .Rect(i).b * .Rect(i).h
                ' Columns 2 and 3 hold the centres y+b/2 and z+h/2, and the first moments and Iyz
                ' below are built from them.
                t(i, 2) = .Rect(i).y + .Rect(i).b / 2
                t(i, 3) = .Rect(i).z + .Rect(i).h / 2
                t(i, 4) = t(i, 1) * t(i, 2)
                t(i, 5) = t(i, 1) * t(i, 3)
                t(i, 6) = t(i, 4) * t(i, 2)
                t(i, 7) = t(i, 5) * t(i, 3)
                t(i, 8) = .Rect(i).b * .Rect(i).h ^ 3 / 12
                t(i, 9) = .Rect(i).h * .Rect(i).b ^ 3 / 12
                t(i, 10) = t(i, 1) * t(i, 2) * t(i, 3)
                If .Rect(i).b < .Rect(i).h Then
                    .Ix = .Ix + .Rect(i).h * .Rect(i).b ^ 3 / 3
                    .Az = .Az + .Rect(i).b * .Rect(i).h
                    .f = .f + 2 * .Rect(i).h
                Else
                    .Ix = .Ix + .Rect(i).b * .Rect(i).h ^ 3 / 3
                    .Ay = .Ay + .Rect(i).b * .Rect(i).h
                    .f = .f + 2 * .Rect(i).b
                End If
            Next

            ' Row nL+1 is cleared and then used as the totals row.
            For i = 1 To 10
                t(nL + 1, i) = 0
            Next i


            For i = 0 To nL
                t(nL + 1, 1) = t(nL + 1, 1) + t(i, 1)
                t(nL + 1, 4) = t(nL + 1, 4) + t(i, 4)
                t(nL + 1, 5) = t(nL + 1, 5) + t(i, 5)
                t(nL + 1, 6) = t(nL + 1, 6) + t(i, 6)
                t(nL + 1, 7) = t(nL + 1, 7) + t(i, 7)
                t(nL + 1, 8) = t(nL + 1, 8) + t(i, 8)
                t(nL + 1, 9) = t(nL + 1, 9) + t(i, 9)
                t(nL + 1, 10) = t(nL + 1, 10) + t(i, 10)
            Next i
            .Ax = t(nL + 1, 1)
            ' The plastic axis search starts at zmin+2 and steps by 0.1, so it ends on a coarser
            ' grid than CalcRect's.
            .ezpl = zmin + 2

            Riem1 = 0
            Do While Riem1 < .Ax / 2
                .ezpl = .ezpl + 0.1
                Riem1 = 0


                For i = 0 To nL
                    Epsilon1 = .Rect(i).z
                    Epsilon2 = .Rect(i).z + .Rect(i).h

                    If Epsilon1 < .ezpl And .ezpl < Epsilon2 Then
                        Riem1 = Riem1 + (.ezpl - Epsilon1) * .Rect(i).b
                    ElseIf Epsilon2 < .ezpl Then
                        Riem1 = Riem1 + .Rect(i).h * .Rect(i).b
                    End If
                Next
            Loop

            .eypl = ymin + 2

            Riem1 = 0
            Do While Riem1 < .Ax / 2
                .eypl = .eypl + 0.1
                Riem1 = 0

                For i = 0 To nL
                    Gamma1 = .Rect(i).y
                    Gamma2 = .Rect(i).y + .Rect(i).b

                    If Gamma1 < .eypl And .eypl < Gamma2 Then
                        Riem1 = Riem1 + (.eypl - Gamma1) * .Rect(i).h
                    ElseIf Gamma2 < .eypl Then
                        Riem1 = Riem1 + .Rect(i).h * .Rect(i).b
                    End If
                Next
            Loop

            .Wply = 0
            ' These plastic-modulus loops start at index 0, so every rectangle adds to Wply and
            ' Wplz.
            For i = 0 To nL
                Epsilon1 = .Rect(i).z
                Epsilon2 = .Rect(i).z + .Rect(i).h

                If Epsilon1 < .ezpl And .ezpl < Epsilon2 Then
                    .Wply = .Wply + (.ezpl - Epsilon1) ^ 2 * .Rect(i).b / 2
                    .Wply = .Wply + (Epsilon2 - .ezpl) ^ 2 * .Rect(i).b / 2
                ElseIf .ezpl < Epsilon1 Then
                    .Wply = .Wply + ((Epsilon1 + Epsilon2) / 2 - .ezpl) * .Rect(i).h * .Rect(i).b
                Else
                    .Wply = .Wply + (.ezpl - (Epsilon1 + Epsilon2) / 2) * .Rect(i).h * .Rect(i).b
                End If
            Next

            .Wplz = 0
            For i = 0 To nL
                Gamma1 = .Rect(i).y
                Gamma2 = .Rect(i).y + .Rect(i).b

                If Gamma1 < .eypl And .eypl < Gamma2 Then
                    .Wplz = .Wplz + (.eypl - Gamma1) ^ 2 * .Rect(i).h / 2
                    .Wplz = .Wplz + (Gamma2 - .eypl) ^ 2 * .Rect(i).h / 2
                ElseIf .eypl < Gamma1 Then
                    .Wplz = .Wplz + ((Gamma1 + Gamma2) / 2 - .eypl) * .Rect(i).b * .Rect(i).h
                Else
                    .Wplz = .Wplz + (.eypl - (Gamma1 + Gamma2) / 2) * .Rect(i).b * .Rect(i).h
                End If
            Next

            ' Both plastic axes become distances from ymin and zmin.
            .eypl = .eypl - ymin
            .ezpl = .ezpl - zmin

            .g = GlobalMaterial.MatSteel.dens * .Ax * 10 ^ -6

            .eyel = t(nL + 1, 4) / t(nL + 1, 1)
            .ezel = t(nL + 1, 5) / t(nL + 1, 1)
            .Iyz = 0
            For i = 0 To nL
                .Iyz = .Iyz + t(i, 1) * (t(i, 2) - .eyel) * (t(i, 3) - .ezel)
            Next i
            .Iy = t(nL + 1, 8) + t(nL + 1, 7) - t(nL + 1, 1) * .ezel ^ 2
            .Iz = t(nL + 1, 9) + t(nL + 1, 6) - t(nL + 1, 1) * .eyel ^ 2
            ' Wely1 here uses the distance to zmax and Wely2 to zmin, and Welz1 and Welz3 likewise
            ' swap ends compared with CalcRect.
            .Wely1 = .Iy / (zmax - .ezel)
            .Wely2 = .Iy / (.ezel - zmin)
            .Welz1 = .Iz / (.eyel - ymin)
            .Welz3 = .Iz / (ymax - .eyel)
            ' The centroids are made relative only after the moduli, which need the absolute
            ' values.
            .eyel = .eyel - ymin
            .ezel = .ezel - zmin

            Teta = Math.Sqrt(((.Iy - .Iz) / 2) ^ 2 + .Iyz ^ 2)

            .I1 = (.Iy + .Iz) / 2 + Teta
            .I2 = (.Iy + .Iz) / 2 - Teta


            ' Same principal-axis logic as CalcRect, using the Iy, Iz and Iyz computed above.
            If .Iy = .Iz Then
                .alfa = 45
            Else
                ua = (.Iy - .Iz) / 2 / Teta
                If Math.Round(ua, 3) = 1 Or Math.Round(ua, 3) = -1 Then
                    .alfa = 0
                Else
                    .alfa = 28.647886F * (Math.Atan(-(ua / Math.Sqrt(-ua * ua + 1))) + 2 * Math.Atan(1))
                End If
                ua = Math.Atan(-2 * .Iyz / (.Iy - .Iz))
                .alfa = 28.647886F * ua
            End If
        End With

        CalcRectOld = prof
    End Function

End Module
