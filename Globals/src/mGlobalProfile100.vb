''' <summary>
''' Holds StartProf100, which gives the 100-series and 190-series profile variables their working
''' lists and default cap dimensions; those variables are declared elsewhere, so this routine only
''' assigns to them and must run before code reads their lists, Id or dimensions.
''' </summary>
Public Module mGlobalProfile100
    '================================================================================================================================================================================
    ' Построение профилей. Расчет профилей.
    '================================================================================================================================================================================
    Public Sub StartProf100()

        '================================================================================================================================================================
        ' One field cap 191
        '================================================================================================================================================================
        Prof100.dimRecord = New List(Of sProfRecord)
        ' Prof100 gets only its lists here, with no Id, dimensions or Name; each list starts
        ' empty, so later code can add records and rectangles without first checking for Nothing.
        Prof100.propRecord = New List(Of sProfRecord)
        Prof100.effRecord = New List(Of sProfRecord)
        Prof100.capRecord = New List(Of sProfRecord)
        Prof100.iRect = New List(Of sRect)
        Prof100.Rect = New List(Of sRect)
        Prof100.RectEff = New List(Of sRect)
        Prof100.RectN = New List(Of sRect)
        Prof100.RectMy1 = New List(Of sRect)
        Prof100.RectMy2 = New List(Of sRect)
        Prof100.RectMz = New List(Of sRect)
        Prof100.RectWeld = New List(Of sRect)
        Prof100.stressPoint = New List(Of sStress)

        ' Only propRecord and Tunn are created for the cap profiles 191 to 195 in this routine;
        ' dimRecord and the rectangle lists are not assigned for them here.
        Prof191.propRecord = New List(Of sProfRecord)
        Prof191.Tunn = New List(Of sTunn)
        Prof191.Id = 191
        Prof191.h = 170
        Prof191.bb = 200
        Prof191.k = 25
        Prof191.d = 25
        Prof191.t = 1.5
        ' Built from the values just assigned, giving "Cap1 170x200x1.5"; Prof192 to Prof195 get
        ' no Name in this routine.
        Prof191.Name = "Cap1 " & Prof191.h & "x" & Prof191.bb & "x" & Prof191.t
        ' Runs after every Prof191 field above is set, so Prof190 receives Id 191, the dimensions
        ' and the Name as they stand at this point.
        Prof190 = Prof191

        '================================================================================================================================================================
        ' One field cap 192
        ' turned 180 gr
        '================================================================================================================================================================
        Prof192.propRecord = New List(Of sProfRecord)
        Prof192.Tunn = New List(Of sTunn)
        Prof192.Id = 192
        Prof192.h = 240 '205-340*
        Prof192.bt = 120 '90-130*
        Prof192.bb = 140 '110-200*
        Prof192.c = 30 '10-30*
        Prof192.sa = 120
        Prof192.bsa = 25
        Prof192.hsa = 25
        Prof192.k = 25
        Prof192.t = 1.5
        '================================================================================================================================================================
        ' One field cap 193
        '================================================================================================================================================================
        Prof193.propRecord = New List(Of sProfRecord)
        Prof193.Tunn = New List(Of sTunn)
        Prof193.Id = 193
        Prof193.h = 420
        Prof193.bt = 120
        Prof193.bb = 120
        Prof193.c = 40
        Prof193.sa = 290
        Prof193.bsa = 25
        Prof193.hsa = 25
        Prof193.k = 30
        Prof193.t = 1.5
        '================================================================================================================================================================
        ' Flange buckles 194
        '================================================================================================================================================================
        Prof194.propRecord = New List(Of sProfRecord)
        Prof194.Tunn = New List(Of sTunn)
        Prof194.Id = 194
        Prof194.h = 118
        Prof194.bt = 60
        Prof194.bb = 150
        Prof194.c = 35
        Prof194.d = 25
        Prof194.f = 60
        Prof194.k = 35
        Prof194.t = 1.5
        '================================================================================================================================================================
        ' One field cap 195
        ' turned 180 gr
        ' inverted cap
        '================================================================================================================================================================
        Prof195.propRecord = New List(Of sProfRecord)
        Prof195.Tunn = New List(Of sTunn)
        Prof195.Id = 195
        Prof195.h = 240
        Prof195.bt = 120
        Prof195.bb = 140
        Prof195.c = 30
        Prof195.d = 10
        Prof195.sa = 120
        Prof195.bsa = 25
        Prof195.hsa = 25
        Prof195.f = 50
        Prof195.k = 25
        Prof195.t = 1.5
    End Sub
End Module
