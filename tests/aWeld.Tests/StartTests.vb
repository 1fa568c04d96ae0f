Imports Globals

Public Class StartTests

    <Fact>
    Public Sub Start_RunsAsDemoWithTheDemoGradeAndCalculates()
        StartOnce()
        GlobalWeld.StartWeld()
        Assert.True(GlobalMain.Main.Demo)
        Assert.Equal(GlobalMaterial.MatSteelData.Values(0).Name, GlobalMaterial.MatSteel.MatData.Name)
        Assert.Equal(GlobalProfile.ProfListSteel(0).Name, GlobalProfile.ProfWeld.Name)
        Assert.True(GlobalWeld.WeldFatList.ContainsKey(22))

        mCalcWeld.calcWeldDetail()
        ' S235 at 40 mm lies in the band above 16 mm.
        Assert.Equal(225.0F, GlobalWeld.weldD1.fyk)
        Assert.True(GlobalWeld.weldD1.UF_EC41a > 0)
    End Sub

End Class
