''' <summary>
''' Holds the I-girder and box-girder profile variables and StartProf200, which gives each one its
''' working lists, default plate dimensions, a display Name and a dimRecord list of labelled input
''' values.
''' </summary>
Public Module GlobalProfile200
    '================================================================================================================================================================================
    ' Построение профилей. Расчет профилей.
    '================================================================================================================================================================================
    Public Prof200 As sProf
    ''' <summary>
    ''' Symmetric I-girder: b2 and tf2 repeat b1 and tf1, so only four dimension records are listed.
    ''' </summary>
    Public Prof201 As sProf
    ''' <summary>
    ''' Asymmetric I-girder with separate top and bottom flanges, so all six plate values get a
    ''' record.
    ''' </summary>
    Public Prof202 As sProf
    Public Prof210 As sProf
    Public Prof220 As sProf
    ''' <summary>
    ''' Built by assignment from Prof rather than from new lists, and it also holds the offset a.
    ''' </summary>
    Public Prof221 As sProf
    ''' <summary>
    ''' Order matters here: Prof221 must be assigned from Prof before its records are added, and
    ''' Prof201 must be complete before it is assigned to Prof200 at the end; pr is a single record
    ''' variable reused for every entry, with Symbol and inp set afresh before each Add.
    ''' </summary>
    Public Sub StartProf200()

        '================================================================================================================================================================
        'Profile I symmetric non-welded
        '================================================================================================================================================================
        Prof200.dimRecord = New List(Of sProfRecord)
        Prof200.propRecord = New List(Of sProfRecord)
        Prof200.effRecord = New List(Of sProfRecord)
        Prof200.capRecord = New List(Of sProfRecord)
        Prof200.iRect = New List(Of sRect)
        Prof200.Rect = New List(Of sRect)
        Prof200.RectN = New List(Of sRect)
        Prof200.RectMy1 = New List(Of sRect)
        Prof200.RectMy2 = New List(Of sRect)
        Prof200.RectMz = New List(Of sRect)
        Prof200.RectEff = New List(Of sRect)
        Prof200.RectWeld = New List(Of sRect)
        ' These lists on Prof200 are replaced when Prof201 is assigned to Prof200 at the end of
        ' the routine.
        Prof200.stressPoint = New List(Of sStress)

        Prof201.dimRecord = New List(Of sProfRecord)
        Prof201.propRecord = New List(Of sProfRecord)
        Prof201.effRecord = New List(Of sProfRecord)
        Prof201.capRecord = New List(Of sProfRecord)
        Prof201.iRect = New List(Of sRect)
        Prof201.Rect = New List(Of sRect)
        Prof201.RectN = New List(Of sRect)
        Prof201.RectMy1 = New List(Of sRect)
        Prof201.RectMy2 = New List(Of sRect)
        Prof201.RectMz = New List(Of sRect)
        Prof201.RectEff = New List(Of sRect)
        Prof201.RectWeld = New List(Of sRect)
        Prof201.stressPoint = New List(Of sStress)
        Prof201.Id = 201
        Prof201.respCopehole = True
        Prof201.h = 600
        Prof201.b1 = 300
        Prof201.b2 = 300
        Prof201.tw = 12
        Prof201.tf1 = 20
        Prof201.tf2 = 20
        ' Gives "IGA 600x300x12x20"; only b1 and tf1 appear because the flanges are equal.
        Prof201.Name = "IGA " & Prof201.h & "x" & Prof201.b1 & "x" & Prof201.tw & "x" & Prof201.tf1
        ' Empties the list just created, so the four records added below are its only entries.
        Prof201.dimRecord.Clear()
        Dim pr As New sProfRecord
        ' Unit is never set for the 201 and 202 records, so they carry whatever Unit pr holds at
        ' that point, which is its default on first use.
        pr.Symbol = "h ="
        pr.inp = Prof201.h
        Prof201.dimRecord.Add(pr)
        pr.Symbol = "b ="
        pr.inp = Prof201.b1
        Prof201.dimRecord.Add(pr)
        pr.Symbol = "tw ="
        pr.inp = Prof201.tw
        Prof201.dimRecord.Add(pr)
        pr.Symbol = "tf ="
        pr.inp = Prof201.tf1
        ' Each Add comes after both Symbol and inp are set, so the entries line up in the order h,
        ' b, tw, tf.
        Prof201.dimRecord.Add(pr)

        '================================================================================================================================================================
        'Profile I asymmetric non-welded
        '================================================================================================================================================================
        Prof202.dimRecord = New List(Of sProfRecord)
        Prof202.propRecord = New List(Of sProfRecord)
        Prof202.effRecord = New List(Of sProfRecord)
        Prof202.capRecord = New List(Of sProfRecord)
        Prof202.iRect = New List(Of sRect)
        Prof202.Rect = New List(Of sRect)
        Prof202.RectN = New List(Of sRect)
        Prof202.RectMy1 = New List(Of sRect)
        Prof202.RectMy2 = New List(Of sRect)
        Prof202.RectMz = New List(Of sRect)
        Prof202.RectEff = New List(Of sRect)
        Prof202.RectWeld = New List(Of sRect)
        Prof202.stressPoint = New List(Of sStress)
        Prof202.Id = 202
        Prof202.respCopehole = True
        Prof202.h = 600
        Prof202.b1 = 300
        Prof202.b2 = 200
        Prof202.tw = 12
        Prof202.tf1 = 25
        Prof202.tf2 = 15
        ' Slashes separate the top and bottom values, giving "IGB 600x300/200x12x25/15".
        Prof202.Name = "IGB " & Prof202.h & "x" & Prof202.b1 & "/" & Prof202.b2 & "x" & Prof202.tw & "x" & Prof202.tf1 & "/" & Prof202.tf2
        Prof202.dimRecord.Clear()
        ' pr is reused from the 201 block without being reset; overwriting Symbol and inp is
        ' enough because these records set no other field.
        pr.Symbol = "h ="
        pr.inp = Prof202.h
        Prof202.dimRecord.Add(pr)
        pr.Symbol = "b1 ="
        pr.inp = Prof202.b1
        Prof202.dimRecord.Add(pr)
        pr.Symbol = "b2 ="
        pr.inp = Prof202.b2
        Prof202.dimRecord.Add(pr)
        pr.Symbol = "tw ="
        pr.inp = Prof202.tw
        Prof202.dimRecord.Add(pr)
        pr.Symbol = "tf1 ="
        pr.inp = Prof202.tf1
        Prof202.dimRecord.Add(pr)
        pr.Symbol = "tf2 ="
        pr.inp = Prof202.tf2
        Prof202.dimRecord.Add(pr)

        '================================================================================================================================================================
        'Profile I symmetric non-welded
        '================================================================================================================================================================
        Prof210.dimRecord = New List(Of sProfRecord)
        Prof210.propRecord = New List(Of sProfRecord)
        Prof210.effRecord = New List(Of sProfRecord)
        Prof210.capRecord = New List(Of sProfRecord)
        Prof210.iRect = New List(Of sRect)
        Prof210.Rect = New List(Of sRect)
        Prof210.RectN = New List(Of sRect)
        Prof210.RectMy1 = New List(Of sRect)
        Prof210.RectMy2 = New List(Of sRect)
        Prof210.RectMz = New List(Of sRect)
        Prof210.RectEff = New List(Of sRect)
        Prof210.RectWeld = New List(Of sRect)
        Prof210.stressPoint = New List(Of sStress)
        Prof210.Id = 210
        Prof210.respCopehole = True
        Prof210.h = 600
        Prof210.b1 = 300
        ' Copied from b1 at this point only, so a later change to b1 does not carry over to b2;
        ' the same holds for tf2 and tf1.
        Prof210.b2 = Prof210.b1
        Prof210.tw = 16
        Prof210.tf1 = 30
        Prof210.tf2 = Prof210.tf1
        ' Gives "CGA 600x300x16x30".
        Prof210.Name = "CGA " & Prof210.h & "x" & Prof210.b1 & "x" & Prof210.tw & "x" & Prof210.tf1
        Prof210.dimRecord.Clear()
        pr.Symbol = "h ="
        pr.inp = Prof210.h
        ' From here on every record sets Unit to " mm" explicitly, since pr otherwise keeps the
        ' last Unit it was given.
        pr.Unit = " mm"
        Prof210.dimRecord.Add(pr)
        pr.Symbol = "b ="
        pr.inp = Prof210.b1
        pr.Unit = " mm"
        Prof210.dimRecord.Add(pr)
        pr.Symbol = "tw ="
        pr.inp = Prof210.tw
        pr.Unit = " mm"
        Prof210.dimRecord.Add(pr)
        pr.Symbol = "tf ="
        pr.inp = Prof210.tf1
        pr.Unit = " mm"
        Prof210.dimRecord.Add(pr)

        '================================================================================================================================================================
        'Box beam symmetric
        '================================================================================================================================================================
        Prof220.dimRecord = New List(Of sProfRecord)
        Prof220.propRecord = New List(Of sProfRecord)
        Prof220.effRecord = New List(Of sProfRecord)
        Prof220.capRecord = New List(Of sProfRecord)
        Prof220.iRect = New List(Of sRect)
        Prof220.Rect = New List(Of sRect)
        Prof220.RectN = New List(Of sRect)
        Prof220.RectMy1 = New List(Of sRect)
        Prof220.RectMy2 = New List(Of sRect)
        Prof220.RectMz = New List(Of sRect)
        Prof220.RectEff = New List(Of sRect)
        Prof220.RectWeld = New List(Of sRect)
        Prof220.stressPoint = New List(Of sStress)
        Prof220.Id = 220
        Prof220.respCopehole = True
        Prof220.h = 600
        ' Width equals height here, so the default box is 600 by 600, with both flanges taken from
        ' b1 and tf1.
        Prof220.b1 = 600
        Prof220.b2 = Prof220.b1
        Prof220.tw = 16
        Prof220.tf1 = 30
        Prof220.tf2 = Prof220.tf1
        Prof221.a = 0
        ' Gives "BGA 600x600x16x30".
        Prof220.Name = "BGA " & Prof220.h & "x" & Prof220.b1 & "x" & Prof220.tw & "x" & Prof220.tf1
        Prof220.dimRecord.Clear()
        pr.Symbol = "h ="
        pr.inp = Prof220.h
        pr.Unit = " mm"
        Prof220.dimRecord.Add(pr)
        pr.Symbol = "b ="
        pr.inp = Prof220.b1
        pr.Unit = " mm"
        Prof220.dimRecord.Add(pr)
        pr.Symbol = "tw ="
        pr.inp = Prof220.tw
        pr.Unit = " mm"
        Prof220.dimRecord.Add(pr)
        pr.Symbol = "tf ="
        pr.inp = Prof220.tf1
        pr.Unit = " mm"
        Prof220.dimRecord.Add(pr)

        '================================================================================================================================================================
        'Box beam asymmetric
        '================================================================================================================================================================
        Prof221 = Prof
        Prof221.Id = 221
        Prof221.respCopehole = True
        Prof221.h = 600
        Prof221.b1 = 600
        Prof221.b2 = Prof221.b1
        Prof221.tw = 16
        Prof221.tf1 = 30
        Prof221.tf2 = Prof221.tf1
        ' The offset a is set to 50 here and, unlike anything in Prof220, gets its own fifth
        ' dimension record.
        Prof221.a = 50
        ' The Name leaves out a, giving "BGB 600x600x16x30".
        Prof221.Name = "BGB " & Prof221.h & "x" & Prof221.b1 & "x" & Prof221.tw & "x" & Prof221.tf1
        Prof221.dimRecord.Clear()
        pr.Symbol = "h ="
        pr.inp = Prof221.h
        pr.Unit = " mm"
        Prof221.dimRecord.Add(pr)
        pr.Symbol = "b ="
        pr.inp = Prof221.b1
        pr.Unit = " mm"
        Prof221.dimRecord.Add(pr)
        pr.Symbol = "tw ="
        pr.inp = Prof221.tw
        pr.Unit = " mm"
        Prof221.dimRecord.Add(pr)
        pr.Symbol = "tf ="
        pr.inp = Prof221.tf1
        pr.Unit = " mm"
        Prof221.dimRecord.Add(pr)
        pr.Symbol = "a ="
        pr.inp = Prof221.a
        pr.Unit = " mm"
        Prof221.dimRecord.Add(pr)

        ' Placed last so that Prof201's Id, dimensions, Name and four records are all in place;
        ' Prof200 ends up with the 201 values, including Id 201.
        Prof200 = Prof201
    End Sub
End Module
