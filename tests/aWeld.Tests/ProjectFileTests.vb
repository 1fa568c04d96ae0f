Imports Globals

Public Class ProjectFileTests

    ''' <summary>
    ''' File Save writes the project under Main.FileName; opening it gives the records back, but
    ''' the data folder and the trial switch stay this run's: the file was saved where the trial
    ''' was off and the data lay elsewhere.
    ''' </summary>
    <Fact>
    Public Sub SaveThenOpen_GivesBackTheRecords()
        Dim path = IO.Path.GetTempFileName()
        Using f = Open("")
            Dim running As GlobalMain.sMain = GlobalMain.Main
            Try
                GlobalWeld.weldD1.t = 33 : GlobalWeld.weldC2.l = 777 : SetupWeld.gm2 = 1.4F
                GlobalMain.Main.FileName = path
                GlobalMain.Main.Demo = False : GlobalMain.Main.ProgramDatafolder = "elsewhere"
                Fire(f, "SaveToolStripMenuItem_Click")
                GlobalMain.Main = running

                GlobalWeld.StartWeld() : GlobalSetupSteelWeld.StartSetupWeld()
                GlobalFile.Openfile(path)
                Assert.Equal({33.0F, 777.0F, 1.4F}, {GlobalWeld.weldD1.t, GlobalWeld.weldC2.l, SetupWeld.gm2})
                Assert.Equal(path, GlobalMain.Main.FileName)
                Assert.True(GlobalMain.Main.Demo)
                Assert.Equal(running.ProgramDatafolder, GlobalMain.Main.ProgramDatafolder)
            Finally
                GlobalMain.Main = running
                IO.File.Delete(path)
            End Try
        End Using
    End Sub

End Class
