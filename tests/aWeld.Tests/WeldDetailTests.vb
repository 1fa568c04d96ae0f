Imports Globals

Public Class WeldDetailTests

    ''' <summary>
    ''' A steel grade of the test's own, so that the calculation doesn't hang on the data files.
    ''' </summary>
    Private Shared Sub StartWithGrade()
        Dim grade As New GlobalMaterial.sMatDat With {.Name = "S355 / test", .Desc = "test", .fyklist = New List(Of GlobalMaterial.sfyk)}
        grade.fyklist.Add(New GlobalMaterial.sfyk With {.t = 40, .fyk = 355, .fuk = 470})
        grade.fyklist.Add(New GlobalMaterial.sfyk With {.t = 80, .fyk = 335, .fuk = 470})
        GlobalMaterial.MatSteel.MatData = grade
        GlobalSetupSteelWeld.StartSetupWeld()
        GlobalWeld.StartWeld()
    End Sub

    <Fact>
    Public Sub CalcWeldDetail_FilletUtilisationFallsAsTheThroatGrows()
        StartWithGrade()
        mCalcWeld.calcWeldDetail()
        Dim first As Single = GlobalWeld.weldD1.UF_EC41a
        Assert.Equal(355.0F, GlobalWeld.weldD1.fyk)
        Assert.True(first > 0)

        GlobalWeld.weldD1.aFW = 2 * GlobalWeld.weldD1.aFW
        mCalcWeld.calcWeldDetail()
        Assert.True(GlobalWeld.weldD1.UF_EC41a < first)
    End Sub

End Class
