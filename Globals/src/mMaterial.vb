''' <summary>
''' Material values that the section and weld calculations read: fyk and fuk from the grade's
''' thickness table at the part's thickness (each row holds the upper thickness of its band; a
''' part thicker than the last band takes the last row), or the User1/User2 strengths.
''' </summary>
Public Module mMaterial

    Private Sub Strength(ByRef mat As sMat, t As Single, ByRef fyk As Single, ByRef fuk As Single)
        If mat.MatData.fyklist Is Nothing Then mat = MatSteel
        Select Case mat.MatData.Name
            Case "User1"
                fyk = mat.User1fyk
                fuk = mat.User1fuk
                Return
            Case "User2"
                fyk = mat.User2fyk
                fuk = mat.User2fuk
                Return
        End Select
        For Each band As sfyk In mat.MatData.fyklist
            fyk = band.fyk
            fuk = band.fuk
            If t <= band.t Then Exit For
        Next
    End Sub

    ''' <summary>
    ''' betaW of EN 1993-1-8, interpolated between 235→0.8, 275→0.85, 355→0.9 and 420→1.0, or the
    ''' value of the setup where the user gives it.
    ''' </summary>
    Private Function BetaWeld(fyk As Single) As Single
        If SetupWeld.respbetaweld Then Return SetupWeld.betaweld
        Dim fykValues() As Single = {235, 275, 355, 420}
        Dim betaValues() As Single = {0.8, 0.85, 0.9, 1.0}
        If fyk <= fykValues(0) Then Return betaValues(0)
        For i = 1 To fykValues.Length - 1
            If fyk <= fykValues(i) Then
                Return betaValues(i - 1) + (betaValues(i) - betaValues(i - 1)) * (fyk - fykValues(i - 1)) / (fykValues(i) - fykValues(i - 1))
            End If
        Next
        Return 1.0
    End Function

    Public Function CalcMaterialProf1(prof As sProf) As sProf
        Strength(prof.Mat, prof.tmax, prof.fyk, prof.fuk)
        prof.MatName = prof.Mat.MatData.Name
        prof.MatDesc = prof.Mat.MatData.Desc
        prof.NameMat = prof.Name & " " & prof.MatName
        prof.epsilon = CSng(Math.Sqrt(235 / prof.fyk))
        prof.gm0 = SetupSteel.Country.gm0
        If prof.fyk <= 460 Then
            prof.neta = 1.2
        Else
            prof.neta = 1.0
        End If
        prof.betaweld = BetaWeld(prof.fyk)
        prof.shearfactor = SetupSteel.shearFactor
        Return prof
    End Function

    Public Function CalcMaterialWeld(weld As sWeld) As sWeld
        Strength(weld.Mat, weld.t, weld.fyk, weld.fuk)
        weld.MatName = weld.Mat.MatData.Name
        weld.betaweld = BetaWeld(weld.fyk)
        Return weld
    End Function

End Module
