Option Explicit On

Imports Globals
Imports Globals.GlobalProfile
Imports Globals.GlobalSetupSteelWeld
Imports Globals.GlobalWeld
Imports Globals.mMaterial
Imports System.Math

Public Module mCalcWeld

#Region "CALC Beta W"
    ''' <summary>
    ''' Sets prof.betaweld from the characteristic yield strength fyk by linear interpolation
    ''' between the anchor points 235→0.8, 275→0.85, 355→0.9 and 420→1.0, so the value has no jumps
    ''' at the boundaries; a strength above 420 gives 1.0.
    ''' </summary>
    Public Sub calcbetaWeld(ByRef prof As sProf)
        If SetupWeld.respbetaweld = False Then
            ' Example: fyk = 315 falls in the 275–355 band, giving 0.85 + 0.05·(40/80) = 0.875.
            If prof.fyk <= 235 Then
                prof.betaweld = 0.8
            ElseIf prof.fyk <= 275 Then
                prof.betaweld = 0.8 + 0.05 * (prof.fyk - 235) / (275 - 235)
            ElseIf prof.fyk <= 355 Then
                prof.betaweld = 0.85 + 0.05 * (prof.fyk - 275) / (355 - 275)
            ElseIf prof.fyk <= 420 Then
                prof.betaweld = 0.9 + 0.1 * (prof.fyk - 355) / (420 - 355)
            Else
                prof.betaweld = 1.0
            End If
        Else
            ' When respbetaweld is set, the interpolation is skipped and the fixed setup value is
            ' used instead.
            prof.betaweld = SetupWeld.betaweld
        End If
    End Sub
#End Region

#Region "Capacity Weld"

    ''' <summary>
    ''' Computes the design resisting forces of one weld of length l: Fz for a load normal to the
    ''' weld and Fx for a load along it. Only types 1 (fillet) and 3 (partial penetration) are
    ''' calculated; any other type gets material data and nothing else.
    ''' </summary>
    Public Sub calcWeldCapacity_01(ByRef weld As GlobalWeld.sWeld)
        Dim convDtoR As Single
        convDtoR = (180 / System.Math.PI)
        ' CalcMaterialWeld returns the structure, so it must be assigned back before fuk and
        ' betaweld are read below.
        weld = mMaterial.CalcMaterialWeld(weld)
        Select Case weld.type
            Case 1
                ' calcFW sets aa and betaFW, which the force formulas below use; its gap argument
                ' is 0 here.
                calcFW(weld, 0)
                If SetupWeld.respLongWeld = True Then
                    ' Long-weld reduction: l = 200·aa gives 1.2 − 0.2·(200/150) ≈ 0.933, and l =
                    ' 150·aa gives exactly 1.0, so the factor is continuous at the limit. It is
                    ' applied only to Fx.
                    If weld.l > 150 * weld.aa Then
                        weld.betaLongWeld = 1.2 - 0.2 * (weld.l / (150 * weld.aa))
                        If weld.betaLongWeld < 0.2 Then
                            weld.betaLongWeld = 0.1
                        End If
                    Else
                        weld.betaLongWeld = 1.0
                    End If
                Else
                    weld.betaLongWeld = 1.0
                End If
                ' Angles are kept in degrees; dividing by convDtoR (degrees per radian) converts
                ' them for Cos and Sin.
                Dim cos As Single = CSng(System.Math.Cos(weld.betaFW / convDtoR))
                Dim sin As Single = CSng(System.Math.Sin(weld.betaFW / convDtoR))
                ' SigvM is the allowed equivalent stress fuk / (betaweld·gm2).
                weld.SigvM = weld.fuk / (weld.betaweld * SetupWeld.gm2)
                ' With τ⊥ = σ⊥·tanβ, the equivalent-stress limit σ⊥² + 3τ⊥² = SigvM² gives σ⊥ =
                ' SigvM / √(1 + 3tan²β); for β = 45° this is SigvM/2.
                weld.Sigv = CSng(System.Math.Sqrt(weld.SigvM ^ 2 / (1 + 3 * (sin / cos) ^ 2)))
                ' The stress acts on the throat aa; dividing by cos gives the resultant normal
                ' force. For β = 45° this is Fz = SigvM·aa·l/√2.
                weld.Fz = weld.Sigv * weld.aa / cos * weld.l
                weld.Taup = CSng(System.Math.Sqrt(weld.SigvM ^ 2 / 3))
                weld.Fx = weld.Taup * weld.aa * weld.l * weld.betaLongWeld
                ' The simplified method replaces Fz with the shear-only value aa·SigvM/√3·l. For β
                ' = 45° this is about 0.577 instead of 0.707 times SigvM·aa·l.
                If weld.respSimplified = True Then
                    weld.Fz = CSng(weld.aa * weld.SigvM / Sqrt(3) * weld.l)
                End If

            ' Same sequence as the fillet case, but calcPP derives aa and betaPP from s, z and
            ' grooveangle, so those must be set beforehand.
            Case 3
                calcPP(weld)
                If SetupWeld.respLongWeld = True Then
                    If weld.l > 150 * weld.aa Then
                        weld.betaLongWeld = 1.2 - 0.2 * (weld.l / (150 * weld.aa))
                        If weld.betaLongWeld < 0.2 Then
                            weld.betaLongWeld = 0.1
                        End If
                    Else
                        weld.betaLongWeld = 1.0
                    End If
                Else
                    weld.betaLongWeld = 1.0
                End If
                Dim cos As Single = CSng(System.Math.Cos(weld.betaPP / convDtoR))
                Dim sin As Single = CSng(System.Math.Sin(weld.betaPP / convDtoR))
                weld.SigvM = weld.fuk / (weld.betaweld * SetupWeld.gm2)
                weld.Sigv = CSng(System.Math.Sqrt(weld.SigvM ^ 2 / (1 + 3 * (sin / cos) ^ 2)))
                weld.Fz = weld.Sigv * weld.aa / cos * weld.l
                weld.Taup = CSng(weld.SigvM / System.Math.Sqrt(3))
                weld.Fx = weld.Taup * weld.aa * weld.l * weld.betaLongWeld
                If weld.respSimplified = True Then
                    weld.Fz = CSng(weld.aa * weld.SigvM / Sqrt(3) * weld.l)
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Runs the capacity check for weldC1 and then weldC2. When the start and end sizes differ, it
    ''' steps the size through the range and stores one sWeldCap row per step in weldC1Res or
    ''' weldC2Res. Afterwards each weld holds the values of its last step.
    ''' </summary>
    Public Sub calcWeldCapacity()
        weldC1.grooveangle = SetupWeld.weldA_Grooveangle
        Dim capRes1 As GlobalWeld.sWeldCap
        If weldC1.type = 1 Then
            If weldC1.a_start = weldC1.a_end Then
                weldC1.aFW = weldC1.a_start
                calcWeldCapacity_01(weldC1)
                weldC1.nStep = False
            Else
                weldC1.nStep = True
                weldC1.aFW = weldC1.a_start
                Dim step1 As Single
                If weldC1.respStep = 0 Then
                    step1 = 0.5
                Else
                    step1 = 1
                End If
                ' The Single quotient is converted to Integer with rounding. Example: 3 to 6 in
                ' 0.5 steps gives nn = 6 and seven rows 3, 3.5, …, 6. If the range is not a
                ' multiple of the step, the last size may fall short of a_end or pass it.
                Dim nn As Integer = (weldC1.a_end - weldC1.a_start) / step1
                weldC1Res.Clear()
                For i As Integer = 0 To nn
                    weldC1.aFW = weldC1.a_start + i * step1
                    calcWeldCapacity_01(weldC1)
                    capRes1.a = weldC1.aFW
                    capRes1.ax = weldC1.Ax
                    capRes1.Fx = weldC1.Fx
                    capRes1.Fz = weldC1.Fz
                    weldC1Res.Add(capRes1)
                Next
            End If
        Else
            ' Types other than 1 use the partial-penetration inputs s and z instead of the fillet
            ' throat.
            If weldC1.s_start = weldC1.s_end Then
                weldC1.s = weldC1.s_start
                weldC1.z = weldC1.z_start
                calcWeldCapacity_01(weldC1)
                weldC1.nStep = False
            Else
                weldC1.nStep = True
                weldC1.s = weldC1.s_start
                weldC1.z = weldC1.z_start
                ' The ratio z/s of the start values is kept for every stepped s, so s_start must
                ' be nonzero.
                Dim ac As Single = weldC1.z / weldC1.s
                Dim step1 As Single
                If weldC1.respStep = 0 Then
                    step1 = 0.5
                Else
                    step1 = 1
                End If
                Dim nn As Integer = (weldC1.s_end - weldC1.s_start) / step1
                weldC1Res.Clear()
                For i As Integer = 0 To nn
                    weldC1.s = weldC1.s_start + i * step1
                    weldC1.z = ac * weldC1.s
                    calcWeldCapacity_01(weldC1)
                    capRes1.s = weldC1.s
                    capRes1.z = weldC1.z
                    capRes1.ax = weldC1.Ax
                    capRes1.Fx = weldC1.Fx
                    capRes1.Fz = weldC1.Fz
                    weldC1Res.Add(capRes1)
                Next
            End If
        End If

        ' The second weld repeats the same procedure with the B-side groove angle.
        weldC2.grooveangle = SetupWeld.weldB_Grooveangle
        Dim capRes2 As GlobalWeld.sWeldCap
        If weldC2.type = 1 Then
            If weldC2.a_start = weldC2.a_end Then
                weldC2.aFW = weldC2.a_start
                calcWeldCapacity_01(weldC2)
                weldC2.nStep = False
            Else
                weldC2.nStep = True
                weldC2.aFW = weldC2.a_start
                Dim step1 As Single
                If weldC2.respStep = 0 Then
                    step1 = 0.5
                Else
                    step1 = 1
                End If
                Dim nn As Integer = (weldC2.a_end - weldC2.a_start) / step1
                weldC2Res.Clear()
                For i As Integer = 0 To nn
                    weldC2.aFW = weldC2.a_start + i * step1
                    calcWeldCapacity_01(weldC2)
                    capRes2.a = weldC2.aFW
                    capRes2.ax = weldC2.Ax
                    capRes2.Fx = weldC2.Fx
                    capRes2.Fz = weldC2.Fz
                    weldC2Res.Add(capRes2)
                Next
            End If
        Else
            If weldC2.s_start = weldC2.s_end Then
                weldC2.s = weldC2.s_start
                weldC2.z = weldC2.z_start
                calcWeldCapacity_01(weldC2)
                weldC2.nStep = False
            Else
                weldC2.nStep = True
                weldC2.s = weldC2.s_start
                weldC2.z = weldC2.z_start
                Dim ac As Single = weldC2.z / weldC2.s
                Dim step1 As Single
                If weldC2.respStep = 0 Then
                    step1 = 0.5
                Else
                    step1 = 1
                End If
                Dim nn As Integer = (weldC2.s_end - weldC2.s_start) / step1
                weldC2Res.Clear()
                For i As Integer = 0 To nn
                    weldC2.s = weldC2.s_start + i * step1
                    weldC2.z = ac * weldC2.s
                    calcWeldCapacity_01(weldC2)
                    capRes2.s = weldC2.s
                    capRes2.z = weldC2.z
                    capRes2.ax = weldC2.Ax
                    capRes2.Fx = weldC2.Fx
                    capRes2.Fz = weldC2.Fz
                    weldC2Res.Add(capRes2)
                Next
            End If
        End If

    End Sub
#End Region

#Region "CALC WELDD"
    ''' <summary>
    ''' Detail check for weldD1 and weldD2, each with its own A- or B-side gap and groove angle. The
    ''' geometry routine first sets throat, angle and area; the detail-capacity routine then turns
    ''' the plate stresses Sig and Tau into weld forces, stresses and utilisation factors.
    ''' </summary>
    Public Sub calcWeldDetail()
        Dim markD1 As String = weldD1.Mat.MatData.Name
        ProfWeld = CalcMaterialProf1(ProfWeld)
        weldD1 = mMaterial.CalcMaterialWeld(weldD1)
        ' The groove angle must be set before calcPP, which reads it.
        weldD1.grooveangle = SetupWeld.weldA_Grooveangle
        Select Case weldD1.type
            Case 0 'FW both side
                calcFW(weldD1, SetupWeld.weldA_Gap)
                calcWeldDetailCapacity(weldD1)
                ' The capacity routine has already split the force per side using t/2; the area is
                ' doubled only afterwards to give the total for both welds.
                weldD1.Ax = 2 * weldD1.Ax
            Case 1 'FW
                calcFW(weldD1, SetupWeld.weldA_Gap)
                calcWeldDetailCapacity(weldD1)
            Case 2 'PP both side
                calcPP(weldD1)
                calcWeldDetailCapacity(weldD1)
                weldD1.Ax = 2 * weldD1.Ax
            Case 3 ' PP
                calcPP(weldD1)
                calcWeldDetailCapacity(weldD1)
                weldD1.Ax = 1 * weldD1.Ax
            ' Mixed weld, with a partial-penetration weld on the L side and a fillet on the R
            ' side. The calcPP results are copied into the L fields first, because calcFW then
            ' overwrites aa, beta, Ax and p.
            Case 4
                calcPP(weldD1)
                weldD1.aaL = weldD1.aa
                weldD1.betaL = weldD1.beta
                weldD1.AxL = weldD1.Ax
                calcFW(weldD1, 0)
                weldD1.aaR = weldD1.aa
                weldD1.betaR = weldD1.beta
                weldD1.AxR = weldD1.Ax
                weldD1.Ax = weldD1.AxL + weldD1.AxR
                ' The full plate force is shared between the two sides in proportion to their
                ' throats, rather than halved as for the both-sided types.
                calcWeldDetailCapacity2(weldD1)
        End Select

        weldD2 = mMaterial.CalcMaterialWeld(weldD2)
        weldD2.grooveangle = SetupWeld.weldB_Grooveangle
        Select Case weldD2.type
            Case 0 'FW both side
                calcFW(weldD2, SetupWeld.weldB_Gap)
                calcWeldDetailCapacity(weldD2)
                weldD2.Ax = 2 * weldD2.Ax
            Case 1 'FW
                calcFW(weldD2, SetupWeld.weldB_Gap)
                calcWeldDetailCapacity(weldD2)
            Case 2 'PP both side
                calcPP(weldD2)
                calcWeldDetailCapacity(weldD2)
                weldD2.Ax = 2 * weldD2.Ax
            Case 3 ' PP
                calcPP(weldD2)
                calcWeldDetailCapacity(weldD2)
                weldD2.Ax = 1 * weldD2.Ax
            Case 4
                calcPP(weldD2)
                weldD2.aaL = weldD2.aa
                weldD2.betaL = weldD2.beta
                weldD2.AxL = weldD2.Ax
                calcFW(weldD2, 0)
                weldD2.aaR = weldD2.aa
                weldD2.betaR = weldD2.beta
                weldD2.AxR = weldD2.Ax
                weldD2.Ax = weldD2.AxL + weldD2.AxR
                calcWeldDetailCapacity2(weldD2)
        End Select

    End Sub

    ''' <summary>
    ''' Fatigue detail treated as a partial-penetration weld on weldDF, using the A-side groove
    ''' angle. The t/2 split per side applies only if weldDF.type is 0, 2 or 4.
    ''' </summary>
    Public Sub calcWeldDetailFatigue()
        Dim markD1 As String = weldDF.Mat.MatData.Name
        weldDF = mMaterial.CalcMaterialWeld(weldDF)
        weldDF.grooveangle = SetupWeld.weldA_Grooveangle
        calcPP(weldDF)
        calcWeldDetailCapacity(weldDF)
        ' root is the unwelded land left when both sides are welded to depth s; t = 20 and s = 6
        ' give 8.
        weldDF.root = weldDF.t - 2 * weldDF.s
        weldDF.Ax = 2 * weldDF.Ax
    End Sub

    ''' <summary>
    ''' Partial-penetration geometry from the preparation depth s, the extra dimension z and the
    ''' groove angle. It gives the depth h, the trapezoid area Ax, the throat angle betaPP and the
    ''' throat aa.
    ''' </summary>
    Public Sub calcPP(ByRef weld As GlobalWeld.sWeld)
        Dim convDtoR As Single
        convDtoR = (180 / System.Math.PI)
        ' With s = 0 the depth is taken as z, so atan(z/h) becomes 45°.
        If weld.s = 0 Then
            weld.h = weld.z
        Else
            weld.h = weld.s * Tan(weld.grooveangle / convDtoR)
        End If
        weld.Ax = (weld.z + weld.s) * weld.h / 2
        ' The throat angle is the smaller of the groove angle and atan(z/h).
        weld.betaPP = System.Math.Min(weld.grooveangle, convDtoR * Math.Atan(weld.z / weld.h))
        weld.beta = weld.betaPP
        Dim btkn As Single = 90 - weld.grooveangle + convDtoR * Math.Atan(weld.z / weld.h)
        ' Example: s = 6 and grooveangle 45 give h = 6. With z = 4, atan(4/6) ≈ 33.7°, so btkn ≈
        ' 78.7 ≤ 90 and aa = 10·cos 33.7° ≈ 8.32, while Ax = 10·6/2 = 30. If atan(z/h) exceeds the
        ' groove angle, beta equals the groove angle and aa = s / cos(grooveangle).
        If btkn <= 90 Then
            weld.aa = (weld.z + weld.s) * Math.Cos(weld.beta / convDtoR)
        Else
            weld.aa = weld.s / Math.Cos(weld.grooveangle / convDtoR)
        End If
        weld.p = weld.s
    End Sub

    ''' <summary>
    ''' Fillet geometry: a fixed 45° throat angle, with the effective throat aa reduced by the gap.
    ''' </summary>
    Public Sub calcFW(ByRef weld As GlobalWeld.sWeld, Gap As Single)
        Dim convDtoR As Single
        convDtoR = (180 / System.Math.PI)
        weld.betaFW = 45
        weld.beta = weld.betaFW
        ' 0.7071 is cos 45°. aFW = 5 with a gap of 2 gives aa ≈ 3.59.
        weld.aa = weld.aFW - Gap * 0.7071
        weld.p = 0
        ' The area uses the nominal size aFW, so it does not change with the gap.
        weld.Ax = weld.aFW * weld.aFW
    End Sub

    ''' <summary>
    ''' Turns the plate stresses Sig and Tau into weld forces per unit length and weld stresses,
    ''' then sets the utilisation factors for the weld (UF_EC41a, UF_EC41b, UF_EC42) and for the
    ''' plate (UF_EC61, UF_EC62).
    ''' </summary>
    Public Sub calcWeldDetailCapacity(ByRef weld As GlobalWeld.sWeld)
        Dim convDtoR As Single
        convDtoR = (180 / System.Math.PI)

        ' Types 0, 2 and 4 carry half the plate force t/2 per weld; the single-sided types 1 and 3
        ' carry all of t.
        Select Case weld.type
            Case 0, 2, 4
                weld.Fz = weld.Sig * weld.t / 2
                weld.Fx = weld.Tau * weld.t / 2
            Case 1, 3
                weld.Fz = weld.Sig * weld.t
                weld.Fx = weld.Tau * weld.t
        End Select
        ' Fwed and Fwrd are both divided by 1000, so UF_EC42 compares values in the same units.
        weld.Fwed = Sqrt(weld.Fz ^ 2 + weld.Fx ^ 2) / 1000
        Dim cos As Single = CSng(System.Math.Cos(weld.beta / convDtoR))
        Dim sin As Single = CSng(System.Math.Sin(weld.beta / convDtoR))
        ' Example: Sig = 100, t = 10, type 1 gives Fz = 1000. With aa = 5 and β = 45°, Sigv =
        ' 1000/5·0.7071 ≈ 141.4. Tauv is the same, and with Tau = 0 the result is SigvM = √(141.4²
        ' + 3·141.4²) ≈ 282.8.
        weld.Sigv = weld.Fz / weld.aa * cos
        weld.Tauv = weld.Sigv * sin / cos
        weld.Taup = weld.Fx / weld.aa
        weld.SigvM = CSng(System.Math.Sqrt(weld.Sigv ^ 2 + (3 * (weld.Tauv ^ 2 + weld.Taup ^ 2))))
        ' UF_EC41a compares SigvM with fuk/(betaweld·gm2); UF_EC41b limits Sigv alone to
        ' 0.9·fuk/gm2, without betaweld.
        weld.UF_EC41a = weld.SigvM / (weld.fuk / (weld.betaweld * SetupWeld.gm2))
        weld.UF_EC41b = weld.Sigv / (0.9 * weld.fuk / SetupWeld.gm2)
        weld.Fwrd = CSng(weld.aa * weld.fuk / System.Math.Sqrt(3) / (weld.betaweld * SetupWeld.gm2) / 1000)
        weld.UF_EC42 = weld.Fwed / weld.Fwrd
        Dim uf61a As Single = weld.Sig / (weld.fyk / SetupWeld.gm0)
        Dim uf61b As Single = (Sqrt(3.0) * weld.Tau / (weld.fyk / SetupWeld.gm0))
        weld.UF_EC61 = System.Math.Max(uf61a, uf61b)
        ' uf61c is the squared interaction of the two plate ratios, and UF_EC61 keeps the largest
        ' of the three values; UF_EC62 is the square root of that same interaction.
        Dim uf61c As Single = (weld.Sig / (weld.fyk / SetupWeld.gm0)) ^ 2 + 3 * (weld.Tau / (weld.fyk / SetupWeld.gm0)) ^ 2
        weld.UF_EC61 = System.Math.Max(weld.UF_EC61, uf61c)
        weld.UF_EC62 = (weld.Sig ^ 2 + 3 * (weld.Tau) ^ 2) ^ (0.5) / (weld.fyk / SetupWeld.gm0)

    End Sub

    ''' <summary>
    ''' Mixed-weld version of the detail check, with separate L and R results. Each side uses its
    ''' own throat and angle, set by calcWeldDetail before this call.
    ''' </summary>
    Public Sub calcWeldDetailCapacity2(ByRef weld As GlobalWeld.sWeld)
        Dim convDtoR As Single
        convDtoR = (180 / System.Math.PI)
        weld.Fz = weld.Sig * weld.t
        weld.Fx = weld.Tau * weld.t
        ' Shares are proportional to the throats. With aaL = 6 and aaR = 4, the L side takes 60 %
        ' of Fz and Fx.
        weld.FzL = weld.Fz * weld.aaL / (weld.aaL + weld.aaR)
        weld.FxL = weld.Fx * weld.aaL / (weld.aaL + weld.aaR)
        ' The R side takes the remainder, so the two shares always add up to the full force.
        weld.FzR = weld.Fz - weld.FzL
        weld.FxR = weld.Fx - weld.FxL
        weld.FwedL = Sqrt(weld.FzL ^ 2 + weld.FxL ^ 2) / 1000
        Dim cos As Single = CSng(System.Math.Cos(weld.betaL / convDtoR))
        Dim sin As Single = CSng(System.Math.Sin(weld.betaL / convDtoR))
        weld.SigvL = weld.FzL / weld.aaL * cos
        weld.TauvL = weld.SigvL * sin / cos
        weld.TaupL = weld.FxL / weld.aaL
        weld.SigvML = CSng(System.Math.Sqrt(weld.SigvL ^ 2 + (3 * (weld.TauvL ^ 2 + weld.TaupL ^ 2))))
        weld.UF_EC41aL = weld.SigvML / (weld.fuk / (weld.betaweld * SetupWeld.gm2))
        weld.UF_EC41bL = weld.SigvL / (0.9 * weld.fuk / SetupWeld.gm2)
        weld.FwrdL = CSng(weld.aaL * weld.fuk / System.Math.Sqrt(3) / (weld.betaweld * SetupWeld.gm2) / 1000)
        weld.UF_EC42L = weld.FwedL / weld.FwrdL
        ' The plate checks use the full Sig and Tau and are the same for both sides, so they are
        ' stored only once.
        Dim uf61a As Single = weld.Sig / (weld.fyk / SetupWeld.gm0)
        Dim uf61b As Single = (Sqrt(3.0) * weld.Tau / (weld.fyk / SetupWeld.gm0))
        weld.UF_EC61 = System.Math.Max(uf61a, uf61b)
        Dim uf61c As Single = (weld.Sig / (weld.fyk / SetupWeld.gm0)) ^ 2 + 3 * (weld.Tau / (weld.fyk / SetupWeld.gm0)) ^ 2
        weld.UF_EC61 = System.Math.Max(weld.UF_EC61, uf61c)
        weld.UF_EC62 = (weld.Sig ^ 2 + 3 * (weld.Tau) ^ 2) ^ (0.5) / (weld.fyk / SetupWeld.gm0)

        weld.FwedR = Sqrt(weld.FzR ^ 2 + weld.FxR ^ 2) / 1000
        cos = CSng(System.Math.Cos(weld.betaR / convDtoR))
        sin = CSng(System.Math.Sin(weld.betaR / convDtoR))
        weld.SigvR = weld.FzR / weld.aaR * cos
        weld.TauvR = weld.SigvR * sin / cos
        weld.TaupR = weld.FxR / weld.aaR
        weld.SigvMR = CSng(System.Math.Sqrt(weld.SigvR ^ 2 + (3 * (weld.TauvR ^ 2 + weld.TaupR ^ 2))))
        weld.UF_EC41aR = weld.SigvMR / (weld.fuk / (weld.betaweld * SetupWeld.gm2))
        weld.UF_EC41bR = weld.SigvR / (0.9 * weld.fuk / SetupWeld.gm2)
        weld.FwrdR = CSng(weld.aaR * weld.fuk / System.Math.Sqrt(3) / (weld.betaweld * SetupWeld.gm2) / 1000)
        weld.UF_EC42R = weld.FwedR / weld.FwrdR
    End Sub

    Public Sub calcWeld2()
        Dim convDtoR As Single
        convDtoR = (180 / System.Math.PI)
    End Sub
#End Region

End Module
