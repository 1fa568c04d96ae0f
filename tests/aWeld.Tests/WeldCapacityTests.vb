Imports Globals

Public Class WeldCapacityTests

    <Fact>
    Public Sub CapacityWindow_StepsTheSizesAndRedraws()
        Using w = Open("capacity")
            Dim f = Hosted(Of frmWeldCapacity)(w), pic = Hosted(Of frmWeldCapacityPic)(w)
            Dim sketch = Picture(pic, "Pic1")
            Enter(f, "txt13", "6")
            Assert.True(GlobalWeld.weldC1.nStep)
            Assert.Equal({4.0F, 4.5F, 5.0F, 5.5F, 6.0F}, GlobalWeld.weldC1Res.Select(Function(r) r.a))
            Assert.NotSame(sketch, Picture(pic, "Pic1"))

            Fire(f, "rbtn11_Click")
            Assert.Equal(3, GlobalWeld.weldC1Res.Count)
            Enter(f, "txt26", "4")
            Assert.Equal(10.0F, GlobalWeld.weldC2Res.Last().z)
            Enter(f, "txt17", "1500")
            Assert.Equal(1500.0F, GlobalWeld.weldC1.l)
        End Using
    End Sub

    <Theory>
    <InlineData("txt12", "1")>
    <InlineData("txt13", "3")>
    <InlineData("txt15", "2")>
    <InlineData("txt16", "-1")>
    <InlineData("txt17", "10")>
    <InlineData("txt24", "x")>
    Public Sub CapacityWindow_RefusesABadValueAndKeepsTheRecords(box As String, text As String)
        Using w = Open("capacity")
            Dim before = {GlobalWeld.weldC1, GlobalWeld.weldC2}
            Using closer As New ModalCloser
                Enter(Hosted(Of frmWeldCapacity)(w), box, text)
                Assert.True(closer.Count > 0)
            End Using
            Assert.Equal(before, {GlobalWeld.weldC1, GlobalWeld.weldC2})
        End Using
    End Sub

    ''' <summary>Fillet a = 5 (limit 750 mm) and part-pen s = 6, z = 4 (throat 8.32, limit 1248 mm).</summary>
    <Theory>
    <InlineData(1, True, 1000, 0.93333)>
    <InlineData(1, True, 500, 1.0)>
    <InlineData(1, True, 4500, 0.1)>
    <InlineData(1, False, 1000, 1.0)>
    <InlineData(3, True, 1500, 0.95963)>
    <InlineData(3, False, 1500, 1.0)>
    Public Sub CalcWeldCapacity_LongWeldReducesTheForceAlong(type As Integer, longWeld As Boolean, l As Single, beta As Double)
        Fresh()
        SetupWeld.resplongweld = longWeld
        With GlobalWeld.weldC1
            .type = type : .a_start = 5 : .a_end = 5 : .s_start = 6 : .s_end = 6 : .z_start = 4 : .l = l
        End With
        mCalcWeld.calcWeldCapacity()
        Dim c = GlobalWeld.weldC1
        Assert.Equal(beta, CDbl(c.betalongweld), 4)
        Assert.Equal(beta, CDbl(c.Fx / (c.Taup * c.aa * c.l)), 4)
    End Sub

End Class
