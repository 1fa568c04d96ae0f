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

    <Fact>
    Public Sub Openfile_KeepsThisRunsDataFolderAndTrialSwitch()
        StartOnce()
        Dim running As GlobalMain.sMain = GlobalMain.Main
        Dim path As String = IO.Path.GetTempFileName()
        Try
            GlobalMain.Main.ProgramDatafolder = "elsewhere"
            GlobalFile.Savefile(path)
            GlobalMain.Main = running

            GlobalFile.Openfile(path)
            Assert.True(GlobalMain.Main.Demo)
            Assert.Equal(running.ProgramDatafolder, GlobalMain.Main.ProgramDatafolder)
            Assert.Equal(path, GlobalMain.Main.FileName)
        Finally
            GlobalMain.Main = running
            IO.File.Delete(path)
        End Try
    End Sub

End Class
