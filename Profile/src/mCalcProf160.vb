Option Strict Off
Option Explicit On

Imports Globals

''' <summary>
''' CalcProf160 derives extra section values from the dimensions and properties already in the
''' profile record and writes them back into it by reference. PrepareWriteProf160 then turns those
''' fields into labelled text rows in three lists: dimensions, section properties and design data.
''' The second routine reads g, Az, Wely1 and the buckling curves set by the first, so CalcProf160
''' must run before it or those rows show old or default values. Besides the record, the routines
''' read only the global steel density and the country's gm0.
''' </summary>
Module mCalcProf160
#Region "Calculazione dimensioni aggiuntive"
    Public Sub CalcProf160(ByRef prof As GlobalProfile.sProf)
        prof.bmax = prof.b
        prof.hmax = prof.h
        ' The 1e6 divisor turns Ax in mm² into m², so with a density of 7850 an Ax of 1000 gives
        ' 7.85, shown later as kg/m.
        prof.g = prof.Ax * GlobalMaterial.MatSteel.dens / 1000000
        prof.ey = prof.cy
        ' This is the centroid distance measured from the edge opposite the one cz is taken from:
        ' h = 160 and cz = 40 give ez = 120.
        prof.ez = prof.h - prof.cz
        ' The modulus is taken against the ez fibre only; cz equal to h makes ez zero and the
        ' division fails.
        prof.Wely1 = prof.Iy / prof.ez

        ' The shear area is taken as web thickness times the full height.
        prof.Az = prof.tw * prof.h

        prof.bucklingCurveY = "b"
        prof.bucklingCurveZ = "b"
    End Sub
#End Region
   
#Region "Preparazione tabella"
    Public Sub PrepareWriteProf160(ByRef prof As GlobalProfile.sProf)
        ' Each list is cleared first so that repeated calls replace rows instead of appending.
        prof.dimRecord.Clear()
        Dim record As GlobalVariables.sProfRecord
        record.Symbol = "h ="
        record.Value = Format(prof.h, "#0") & " mm"
        prof.dimRecord.Add(record)
        record.Symbol = "b ="
        record.Value = Format(prof.b, "#0") & " mm"
        prof.dimRecord.Add(record)
        record.Symbol = "tw ="
        record.Value = Format(prof.tw, "#0.0") & " mm"
        prof.dimRecord.Add(record)
        record.Symbol = "r ="
        record.Value = Format(prof.r1, "#0.0") & " mm"
        prof.dimRecord.Add(record)
        record.Symbol = "cy ="
        record.Value = Format(prof.cy, "#0.0") & " mm"
        prof.dimRecord.Add(record)
        record.Symbol = "cz ="
        record.Value = Format(prof.cz, "#0.0") & " mm"
        prof.dimRecord.Add(record)

        prof.propRecord.Clear()
        record.Symbol = "g ="
        record.Value = Format(prof.g, "#0.0") & " kg/m"
        prof.propRecord.Add(record)
        record.Symbol = "Ax = "
        record.Value = Format(prof.Ax, "#0") & " mm2"
        prof.propRecord.Add(record)
        record.Symbol = "Az = "
        record.Value = Format(prof.Az, "#0") & " mm2"
        prof.propRecord.Add(record)
        record.Symbol = "Iy = "
        ' Scientific format with three decimals keeps large inertia values readable.
        record.Value = Format(prof.Iy, "0.000E+0") & " mm4"
        prof.propRecord.Add(record)
        record.Symbol = "Iz = "
        record.Value = Format(prof.Iz, "0.000E+0") & " mm4"
        prof.propRecord.Add(record)
        record.Symbol = "Wely = "
        record.Value = Format(prof.Wely1, "0.000E+0") & " mm3"
        prof.propRecord.Add(record)

        prof.capRecord.Clear()
        record.Symbol = "Material: "
        record.Value = prof.MatDesc
        prof.capRecord.Add(record)

        record.Symbol = "fyk ="
        record.Value = Format(prof.fyk, "#0") & " MPa"
        prof.capRecord.Add(record)
        record.Symbol = "gm0 ="
        ' This value comes from the current country setup rather than from the profile.
        record.Value = Format(GlobalSetupSteelWeld.SetupSteel.Country.gm0, "#0.00")
        prof.capRecord.Add(record)
        record.Symbol = "Buckling curve: Y/Z"
        record.Value = prof.bucklingCurveY & "/" & prof.bucklingCurveZ
        prof.capRecord.Add(record)
    End Sub
#End Region
   
End Module
