' Tests drive the weld detail window and the detail calculation through the shared GlobalWeld
' records. Each test sets a control, fires a handler or types into a box, then checks the stored
' weldD1/weldD2 fields or the sketch. A raised ModalCloser count shows that refused input brought
' up a dialog. The calculation theory calls Fresh before it writes its own field values.
Imports Globals

Public Class WeldDetailTests

    <Fact>
    Public Sub DetailWindow_TakesTheInputsAndRedrawsTheSketches()
        Using w = Open("detail")
            Dim f = Hosted(Of frmWeldDetail)(w), pic = Hosted(Of frmWeldDetailPic)(w)
            ' The sketch image and the utilisation are read before the change, so a redraw and a
            ' rise can be seen afterwards.
            Dim sketch = Picture(pic, "Pic1"), uf As Single = GlobalWeld.weldD1.UF_EC41a
            Ctl(Of NumericUpDown)(f, "nudaA").Value = 12
            Assert.Equal(12.0F, GlobalWeld.weldD1.aFW)
            Assert.True(GlobalWeld.weldD1.UF_EC41a > uf)
            ' A different image object in Pic1 shows that the sketch was redrawn after the spinner
            ' changed.
            Assert.NotSame(sketch, Picture(pic, "Pic1"))

            Fire(f, "btnAFw_Click")
            ' The button replaces the typed throat with the thickness times the setup factor.
            Assert.Equal(GlobalWeld.weldD1.t * SetupWeld.weldA_aFactor, GlobalWeld.weldD1.aFW)
            Enter(f, "txt22", "150")
            Assert.Equal(150.0F, GlobalWeld.weldD2.Sig)
        End Using
    End Sub

    <Theory>
    <InlineData("txt12", "-5")>
    <InlineData("txt13", "x")>
    <InlineData("txt23", "-1")>
    Public Sub DetailWindow_RefusesABadStressAndKeepsTheRecords(box As String, text As String)
        Using w = Open("detail")
            ' Both records are snapshotted before the refused entry, and neither may differ
            ' afterwards.
            Dim before = {GlobalWeld.weldD1, GlobalWeld.weldD2}
            Using closer As New ModalCloser
                Enter(Hosted(Of frmWeldDetail)(w), box, text)
                Assert.True(closer.Count > 0)
            End Using
            Assert.Equal(before, {GlobalWeld.weldD1, GlobalWeld.weldD2})
        End Using
    End Sub

    ''' <summary>A size past its limit is refused and the box set back to the limit, which is stored.</summary>
    <Theory>
    <InlineData("nudtB", 30, "t", 40)>
    <InlineData("nudsA", 25, "s", 20)>
    <InlineData("nudzA", 40, "z", 34)>
    Public Sub DetailWindow_SetsASizePastItsLimitBackToTheLimit(box As String, value As Integer, field As String, limit As Single)
        Using w = Open("detail")
            Using closer As New ModalCloser
                Ctl(Of NumericUpDown)(Hosted(Of frmWeldDetail)(w), box).Value = value
                Assert.True(closer.Count > 0)
            End Using
            ' Boxes whose names end in B belong to weld 2 and all others to weld 1. The field is
            ' then read by name through reflection.
            Dim weld As Object = If(box.EndsWith("B"), GlobalWeld.weldD2, GlobalWeld.weldD1)
            Assert.Equal(limit, weld.GetType().GetField(field).GetValue(weld))
        End Using
    End Sub

    ''' <summary>Sig = 100 on t = 10 with a = 5, or s = 6 and z = 4 at 45°: the throat, area and force of each type.</summary>
    <Theory>
    <InlineData(0, 5.0, 50.0, 500.0)>
    <InlineData(1, 5.0, 25.0, 1000.0)>
    <InlineData(2, 8.3205, 60.0, 500.0)>
    <InlineData(3, 8.3205, 30.0, 1000.0)>
    <InlineData(4, 8.3205, 55.0, 1000.0)>
    Public Sub CalcWeldDetail_ThroatAreaAndForceOfEachType(type As Integer, aa As Double, ax As Double, fz As Double)
        Fresh()
        With GlobalWeld.weldD1
            .type = type : .Sig = 100 : .Tau = 0 : .t = 10 : .aFW = 5 : .s = 6 : .z = 4
        End With
        mCalcWeld.calcWeldDetail()
        Dim w = GlobalWeld.weldD1
        ' Type 4 is checked on aaL and not on aa, to two decimals.
        Assert.Equal(aa, CDbl(If(type = 4, w.aaL, w.aa)), 2)
        Assert.Equal(ax, CDbl(w.Ax), 3)
        Assert.Equal(fz, CDbl(w.Fz), 3)
        ' With aa = 8.3205 and fz = 1000, FzL must be 1000 × 8.3205 / 13.3205, about 624.6, to one
        ' decimal.
        If type = 4 Then Assert.Equal(fz * aa / (aa + 5), CDbl(w.FzL), 1)
    End Sub

End Class
