''' <summary>
''' Holds the plate, bar, tube and generic-section profile variables and StartProf300, which creates
''' their record lists and sets default dimensions and Names.
''' </summary>
Public Module mGlobalProfile300
    '================================================================================================================================================================================
    ' Построение профилей. Расчет профилей.
    '================================================================================================================================================================================
    Public Prof300 As sProf
    Public Prof301 As sProf
    Public Prof302 As sProf
    Public Prof303 As sProf
    Public Prof310 As sProf
    Public Prof320 As sProf

    ''' <summary>
    ''' Each profile gets only some lists: Prof301 and Prof302 get iRect, Rect, RectWeld and
    ''' stressPoint, Prof303 and Prof310 get record lists only, and Prof320 gets Rect alone; none of
    ''' them gets RectN, RectMy1, RectMy2, RectMz or RectEff here.
    ''' </summary>
    Public Sub StartProf300()

        '================================================================================================================================================================================
        ' Прямоугольный лист
        '================================================================================================================================================================================
        Prof301.dimRecord = New List(Of sProfRecord)
        Prof301.propRecord = New List(Of sProfRecord)
        Prof301.capRecord = New List(Of sProfRecord)
        Prof301.effRecord = New List(Of sProfRecord)
        Prof301.iRect = New List(Of sRect)
        Prof301.Rect = New List(Of sRect)
        Prof301.RectWeld = New List(Of sRect)
        Prof301.stressPoint = New List(Of sStress)

        ' respCopehole is False for every profile in this routine, whereas the girders in
        ' StartProf200 set it True.
        Prof301.Id = 301
        Prof301.respCopehole = False
        Prof301.h = 200
        Prof301.b = 20
        ' Gives "Fb 200x20", with h first.
        Prof301.Name = "Fb " & Prof301.h & "x" & Prof301.b

        '================================================================================================================================================================================
        ' Квадратный лист 
        '================================================================================================================================================================================
        Prof302.dimRecord = New List(Of sProfRecord)
        Prof302.propRecord = New List(Of sProfRecord)
        Prof302.capRecord = New List(Of sProfRecord)
        Prof302.effRecord = New List(Of sProfRecord)
        Prof302.iRect = New List(Of sRect)
        Prof302.Rect = New List(Of sRect)
        Prof302.RectWeld = New List(Of sRect)
        Prof302.stressPoint = New List(Of sStress)

        Prof302.Id = 302
        Prof302.respCopehole = False
        Prof302.h = 40
        Prof302.b = 40
        ' Gives "Sq 40x40"; h and b are set separately, so nothing keeps them equal if one is
        ' changed.
        Prof302.Name = "Sq " & Prof302.h & "x" & Prof302.b

        '================================================================================================================================================================================
        ' Рельс
        '================================================================================================================================================================================
        Prof303.dimRecord = New List(Of sProfRecord)
        Prof303.propRecord = New List(Of sProfRecord)
        Prof303.capRecord = New List(Of sProfRecord)
        Prof303.effRecord = New List(Of sProfRecord)

        Prof303.Id = 303
        Prof303.respCopehole = False
        ' Profile 303 is described by d alone, so its Name "Rb D100" carries only that value.
        Prof303.d = 100
        Prof303.Name = "Rb D" & Prof303.d

        '================================================================================================================================================================================
        ' Труба
        '================================================================================================================================================================================
        Prof310.dimRecord = New List(Of sProfRecord)
        Prof310.propRecord = New List(Of sProfRecord)
        Prof310.capRecord = New List(Of sProfRecord)
        Prof310.effRecord = New List(Of sProfRecord)

        Prof310.Id = 310
        Prof310.respCopehole = False
        Prof310.d = 600
        Prof310.t = 20
        ' Puts d before t, giving "Tube 600x20".
        Prof310.Name = "Tube " & Prof310.d & "x" & Prof310.t

        '================================================================================================================================================================================
        ' Сечение по умолчанию
        '================================================================================================================================================================================
        Prof320.propRecord = New List(Of sProfRecord)
        Prof320.dimRecord = New List(Of sProfRecord)
        Prof320.capRecord = New List(Of sProfRecord)
        Prof320.effRecord = New List(Of sProfRecord)
        Prof320.Rect = New List(Of sRect)

        Prof320.Id = 320
        Prof320.respCopehole = False
        ' Unlike the other sections, no plate dimensions are set; its dimRecord holds section
        ' properties entered directly.
        Prof320.Name = "Profile 1"
        Prof320.dimRecord.Clear()
        ' This pr is local to StartProf300 and separate from the one in StartProf200; Unit is
        ' never assigned here, so every record keeps pr's default Unit.
        Dim pr As New sProfRecord

        ' The three area records agree: Ay 12000 plus Az 6720 gives Ax 18720.
        pr.Symbol = "Ax ="
        pr.inp = 18720
        Prof320.dimRecord.Add(pr)
        pr.Symbol = "Ay ="
        pr.inp = 12000
        Prof320.dimRecord.Add(pr)
        pr.Symbol = "Az ="
        pr.inp = 6720
        Prof320.dimRecord.Add(pr)
        ' Момент инерции
        pr.Symbol = "Ix ="
        ' The list order is Ax, Ay, Az, Ix, Iy, Iz, Iw, Wely1, Welz1, Wply, Wplz, following the
        ' order of the Add calls.
        pr.inp = 1923000
        Prof320.dimRecord.Add(pr)
        pr.Symbol = "Iy ="
        pr.inp = 1185000000
        Prof320.dimRecord.Add(pr)
        pr.Symbol = "Iz ="
        pr.inp = 90080000
        Prof320.dimRecord.Add(pr)
        pr.Symbol = "Iw ="
        pr.inp = 90080000
        Prof320.dimRecord.Add(pr)

        ' The elastic and plastic modulus records reuse the value given for Iz and Iw, 90080000.
        pr.Symbol = "Wely1 ="
        pr.inp = 90080000
        Prof320.dimRecord.Add(pr)
        pr.Symbol = "Welz1 ="
        pr.inp = 90080000
        Prof320.dimRecord.Add(pr)

        pr.Symbol = "Wply ="
        pr.inp = 90080000
        Prof320.dimRecord.Add(pr)
        pr.Symbol = "Wplz ="
        pr.inp = 90080000
        Prof320.dimRecord.Add(pr)

        ' Runs last so that Prof301's Id, dimensions, Name and lists are all set; Prof300 then
        ' reports Id 301 and "Fb 200x20".
        Prof300 = Prof301
    End Sub
End Module
