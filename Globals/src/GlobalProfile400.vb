''' <summary>
''' Module-level section profiles. StartProf400 gives Prof400 to Prof405, Prof410 and Prof411 their
''' lists and preset values, and other code that adds records or rectangles to them relies on it
''' having run first.
''' </summary>
Public Module GlobalProfile400

    Public Prof400, Prof401, Prof402, Prof403, Prof404, Prof405, Prof410, Prof411, Prof412 As sProf

    Public Sub StartProf400()     'Preset Global Variables used in Module

        ' Each profile gets its own empty lists (four sProfRecord lists, seven sRect lists and one
        ' sStress list), so later code can add to them without creating them first.
        Prof400.dimRecord = New List(Of sProfRecord)
        Prof400.propRecord = New List(Of sProfRecord)
        Prof400.effRecord = New List(Of sProfRecord)
        Prof400.capRecord = New List(Of sProfRecord)

        Prof400.iRect = New List(Of sRect)
        Prof400.Rect = New List(Of sRect)
        Prof400.RectEff = New List(Of sRect)
        Prof400.RectN = New List(Of sRect)
        Prof400.RectMy1 = New List(Of sRect)
        Prof400.RectMy2 = New List(Of sRect)
        Prof400.RectWeld = New List(Of sRect)
        Prof400.stressPoint = New List(Of sStress)

        Prof401.dimRecord = New List(Of sProfRecord)
        Prof401.propRecord = New List(Of sProfRecord)
        Prof401.effRecord = New List(Of sProfRecord)
        Prof401.capRecord = New List(Of sProfRecord)

        Prof401.iRect = New List(Of sRect)
        Prof401.Rect = New List(Of sRect)
        Prof401.RectEff = New List(Of sRect)
        Prof401.RectN = New List(Of sRect)
        Prof401.RectMy1 = New List(Of sRect)
        Prof401.RectMy2 = New List(Of sRect)
        Prof401.RectWeld = New List(Of sRect)
        Prof401.stressPoint = New List(Of sStress)

        Prof402.dimRecord = New List(Of sProfRecord)
        Prof402.propRecord = New List(Of sProfRecord)
        Prof402.effRecord = New List(Of sProfRecord)
        Prof402.capRecord = New List(Of sProfRecord)

        Prof402.RectEff = New List(Of sRect)
        Prof402.iRect = New List(Of sRect)
        Prof402.Rect = New List(Of sRect)
        Prof402.RectEff = New List(Of sRect)
        Prof402.RectN = New List(Of sRect)
        Prof402.RectMy1 = New List(Of sRect)
        Prof402.RectMy2 = New List(Of sRect)
        Prof402.RectWeld = New List(Of sRect)
        Prof402.stressPoint = New List(Of sStress)

        Prof403.dimRecord = New List(Of sProfRecord)
        Prof403.propRecord = New List(Of sProfRecord)
        Prof403.effRecord = New List(Of sProfRecord)
        Prof403.capRecord = New List(Of sProfRecord)

        Prof403.iRect = New List(Of sRect)
        Prof403.Rect = New List(Of sRect)
        Prof403.RectEff = New List(Of sRect)
        Prof403.RectN = New List(Of sRect)
        Prof403.RectMy1 = New List(Of sRect)
        Prof403.RectMy2 = New List(Of sRect)
        Prof403.RectWeld = New List(Of sRect)
        Prof403.stressPoint = New List(Of sStress)

        Prof404.dimRecord = New List(Of sProfRecord)
        Prof404.propRecord = New List(Of sProfRecord)
        Prof404.effRecord = New List(Of sProfRecord)
        Prof404.capRecord = New List(Of sProfRecord)

        Prof404.iRect = New List(Of sRect)
        Prof404.Rect = New List(Of sRect)
        Prof404.RectEff = New List(Of sRect)
        Prof404.RectN = New List(Of sRect)
        Prof404.RectMy1 = New List(Of sRect)
        Prof404.RectMy2 = New List(Of sRect)
        Prof404.RectWeld = New List(Of sRect)
        Prof404.stressPoint = New List(Of sStress)


        Prof405.dimRecord = New List(Of sProfRecord)
        Prof405.propRecord = New List(Of sProfRecord)
        Prof405.effRecord = New List(Of sProfRecord)
        Prof405.capRecord = New List(Of sProfRecord)

        Prof405.iRect = New List(Of sRect)
        Prof405.Rect = New List(Of sRect)
        Prof405.RectEff = New List(Of sRect)
        Prof405.RectN = New List(Of sRect)
        Prof405.RectMy1 = New List(Of sRect)
        Prof405.RectMy2 = New List(Of sRect)
        Prof405.RectWeld = New List(Of sRect)
        Prof405.stressPoint = New List(Of sStress)


        ' These values are set on Prof400 first because Prof401 to Prof405, Prof410 and Prof411
        ' copy plb and plt from it below, so each of them starts with plb 600 and plt 10.
        Prof400.plb = 600
        Prof400.plt = 10

        ' Takes the 37th value ProfData161 enumerates, so ProfData161 must be filled before this
        ' runs. With fewer entries, ElementAtOrDefault returns the type's default value.
        Dim stiff As sProf = ProfData161.Values.ElementAtOrDefault(36)

        Prof401.Id = 401

        Prof401.plb = Prof400.plb
        Prof401.plt = Prof400.plt

        ' The name, ids and section values of that entry are copied field by field into Prof401's
        ' st fields.
        Prof401.NameStiff = stiff.Name
        Prof401.IdStiff = stiff.IdStiff

        Prof401.sth = stiff.h
        Prof401.stb = stiff.b

        Prof401.sttw = stiff.tw
        Prof401.sttf = stiff.tw
        Prof401.str1 = stiff.r1
        Prof401.str2 = stiff.r2

        Prof401.stax = stiff.Ax
        Prof401.stiy = CSng(stiff.Iy)
        Prof401.stiz = CSng(stiff.Iz)


        Prof401.stcy = stiff.cy
        Prof401.stcz = stiff.cz
        Prof401.stez = stiff.ez


        Prof402.Id = 402

        Prof402.plb = Prof400.plb
        Prof402.plt = Prof400.plt


        Prof403.Id = 403

        Prof403.plb = Prof400.plb
        Prof403.plt = Prof400.plt


        Prof404.Id = 404

        Prof404.plb = Prof400.plb
        Prof404.plt = Prof400.plt

        Prof405.Id = 405

        Prof405.plb = Prof400.plb
        Prof405.plt = Prof400.plt


        ' new Profile I-Section

        Prof410.dimRecord = New List(Of sProfRecord)
        Prof410.propRecord = New List(Of sProfRecord)
        Prof410.effRecord = New List(Of sProfRecord)
        Prof410.capRecord = New List(Of sProfRecord)

        Prof410.iRect = New List(Of sRect)
        Prof410.Rect = New List(Of sRect)
        Prof410.RectEff = New List(Of sRect)
        Prof410.RectN = New List(Of sRect)
        Prof410.RectMy1 = New List(Of sRect)
        Prof410.RectMy2 = New List(Of sRect)

        Prof410.plb = Prof400.plb
        Prof410.plt = Prof400.plt

        Prof410.Id = 410

        Prof410.sth = 200 'mm
        Prof410.stb = 100 'mm
        Prof410.sta = 0
        Prof410.sttw = 10
        Prof410.sttf = 12

        ' The list was just created, so Clear finds it empty. The five records below then fill it
        ' in the order h, b, tw, tf, a.
        Prof410.dimRecord.Clear()

        ' sProfRecord is a structure, so each Add stores a copy and reusing inpRec only overwrites
        ' Symbol and inp. Value, Unit, Comment and Font are never set and keep Nothing or 0.
        Dim inpRec As sProfRecord

        inpRec.Symbol = "h ="
        ' inp receives the value at this moment, so changing sth later does not update the record,
        ' and both must be edited together.
        inpRec.inp = Prof410.sth
        Prof410.dimRecord.Add(inpRec)
        inpRec.Symbol = "b ="
        inpRec.inp = Prof410.stb
        Prof410.dimRecord.Add(inpRec)
        inpRec.Symbol = "tw ="
        inpRec.inp = Prof410.sttw
        Prof410.dimRecord.Add(inpRec)
        inpRec.Symbol = "tf ="
        inpRec.inp = Prof410.sttf
        Prof410.dimRecord.Add(inpRec)
        inpRec.Symbol = "a ="
        inpRec.inp = Prof410.sta
        Prof410.dimRecord.Add(inpRec)


        ' Prof411 gets the same lists as Prof410, which, unlike the lists for 400 to 405, do not
        ' include RectWeld or stressPoint.
        Prof411.dimRecord = New List(Of sProfRecord)
        Prof411.propRecord = New List(Of sProfRecord)
        Prof411.effRecord = New List(Of sProfRecord)
        Prof411.capRecord = New List(Of sProfRecord)

        Prof411.iRect = New List(Of sRect)
        Prof411.Rect = New List(Of sRect)
        Prof411.RectEff = New List(Of sRect)
        Prof411.RectN = New List(Of sRect)
        Prof411.RectMy1 = New List(Of sRect)
        Prof411.RectMy2 = New List(Of sRect)

        Prof411.plb = Prof400.plb
        Prof411.plt = Prof400.plt

        Prof411.Id = 411

        Prof411.sth = 200 'mm
        Prof411.stb = 100 'mm
        Prof411.sttw = 10
        Prof411.sttf = 20


        Prof411.dimRecord.Clear()


        ' inpRec still holds the last Prof410 values, but each Symbol and inp pair is overwritten
        ' before Add. Prof411 ends with four records: h 200, b 100, tw 10 and tf 20, with no a
        ' entry.
        inpRec.Symbol = "h ="
        inpRec.inp = Prof411.sth
        Prof411.dimRecord.Add(inpRec)
        inpRec.Symbol = "b ="
        inpRec.inp = Prof411.stb
        Prof411.dimRecord.Add(inpRec)
        inpRec.Symbol = "tw ="
        inpRec.inp = Prof411.sttw
        Prof411.dimRecord.Add(inpRec)
        inpRec.Symbol = "tf ="
        inpRec.inp = Prof411.sttf
        Prof411.dimRecord.Add(inpRec)


        ' Prof400 finally takes Prof401's values, so afterwards it reads Id 401 and carries the
        ' stiffener data instead of only the plate presets set on it above.
        Prof400 = Prof401
    End Sub


End Module
