Imports Globals

Public Class ProjectFileTests

    ''' <summary>File Save writes the project under Main.FileName; opening it gives the records back.</summary>
    <Fact>
    Public Sub SaveThenOpen_GivesBackTheRecords()
        Dim path = IO.Path.GetTempFileName()
        Using f = Open("")
            GlobalWeld.weldD1.t = 33 : GlobalWeld.weldC2.l = 777 : SetupWeld.gm2 = 1.4F
            GlobalMain.Main.FileName = path
            Fire(f, "SaveToolStripMenuItem_Click")

            GlobalWeld.StartWeld() : GlobalSetupSteelWeld.StartSetupWeld() : GlobalMain.Main.FileName = ""
            GlobalFile.Openfile(path)
            Assert.Equal({33.0F, 777.0F, 1.4F}, {GlobalWeld.weldD1.t, GlobalWeld.weldC2.l, SetupWeld.gm2})
            Assert.Equal(path, GlobalMain.Main.FileName)
        End Using
        IO.File.Delete(path)
    End Sub

End Class
