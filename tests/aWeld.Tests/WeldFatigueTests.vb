Imports Globals

Public Class WeldFatigueTests

    <Fact>
    Public Sub Fatigue_SigmaAndSizeS_StoreAndGiveForceAndRootGap()
        Using window = Open("fatigue")
            Dim form = Hosted(Of frmWeldFatigue)(window)
            Enter(form, "txt12", "150")
            Enter(form, "nuds", "10")
            Assert.Equal(150.0F, GlobalWeld.weldDF.Sig)
            Assert.Equal(150.0F * 40 / 2, GlobalWeld.weldDF.Fz)
            Assert.Equal(20.0F, GlobalWeld.weldDF.root)
            Assert.Equal("2a (root gap) = 20.0", Ctl(Of Label)(form, "lbl_r").Text)
            ' a smaller s takes z down to its limit 2s
            Enter(form, "nuds", "3")
            Assert.Equal(6.0F, GlobalWeld.weldDF.z)
        End Using
    End Sub

    ''' <summary>
    ''' Start values t = 40, s = 17, z = 8, Sig = 200: t must exceed 2s, s stay within t/2, z within
    ''' 2s, Sig be a number not below 0.
    ''' </summary>
    <Theory>
    <InlineData("nudT", "30", "t")>
    <InlineData("nuds", "25", "s")>
    <InlineData("nudz", "40", "z")>
    <InlineData("txt12", "-5", "Sig")>
    <InlineData("txt12", "abc", "Sig")>
    Public Sub Fatigue_RefusesABadValue(control As String, bad As String, name As String)
        Using window = Open("fatigue"), closer As New ModalCloser
            Dim form = Hosted(Of frmWeldFatigue)(window)
            Enter(form, control, bad)
            Assert.True(closer.Count > 0)
            Assert.NotEqual(CSng(Val(bad)), CSng(Field("weldDF", name)))
            ' a spinner shows the value kept
            If control <> "txt12" Then Assert.Equal(CSng(Field("weldDF", name)), CSng(Ctl(Of NumericUpDown)(form, control).Value))
        End Using
    End Sub

    <Fact>
    Public Sub ReadWeldDataFatigue_KeepsEveryCurveWithEveryRow()
        Fresh()
        Dim lines = IO.File.ReadAllLines(GlobalMain.Main.ProgramDatafolder & "Weld_DNV_FatigueData.csv")
        Dim head = lines(0).Split(";"c)
        Dim last = lines.Last().Split(";"c)
        Assert.Equal(head.Length - 1, GlobalWeld.WeldFatList.Count)
        Assert.All(GlobalWeld.WeldFatList.Values, Sub(c) Assert.Equal(lines.Length - 1, c.Count))
        Assert.Equal(CSng(Val(last.Last())), GlobalWeld.WeldFatList(CInt(head.Last())).Last().x)
    End Sub

End Class
