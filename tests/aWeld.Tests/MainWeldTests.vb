Imports Globals

Public Class MainWeldTests

    <Fact>
    Public Sub MainWindow_TakesTheThroatAndLoadsRecalculatesAndRedraws()
        Using f = Open("")
            Dim uf As Single = GlobalWeld.weldD1.UF_EC41a
            Dim sketch = Picture(f, "Pic1")
            Enter(f, "txt101", "20")
            Assert.Equal(20.0F, GlobalWeld.weldD1.aFW)
            Assert.True(GlobalWeld.weldD1.UF_EC41a < uf)
            Assert.NotSame(sketch, Picture(f, "Pic1"))
            uf = GlobalWeld.weldD1.UF_EC41a
            Enter(f, "txt02", "100")
            Enter(f, "txt03", "50")
            Assert.Equal(100.0F, GlobalWeld.weldD1.Sig)
            Assert.Equal(50.0F, GlobalWeld.weldD1.Tau)
            Assert.NotEqual(uf, GlobalWeld.weldD1.UF_EC41a)
            ' weld 2's s and z go to the second weld's record
            Enter(f, "txt201", "6")
            Enter(f, "txt202", "3")
            Assert.Equal(6.0F, GlobalWeld.weldD2.s)
            Assert.Equal(3.0F, GlobalWeld.weldD2.z)
        End Using
    End Sub

    <Theory>
    <InlineData("txt01", "0.5")>
    <InlineData("txt101", "abc")>
    <InlineData("txt102", "0")>
    <InlineData("txt103", "-1")>
    Public Sub MainWindow_RefusesABadSizeAndKeepsTheRecord(box As String, text As String)
        Using f = Open("")
            Dim before = GlobalWeld.weldD1
            Using closer As New ModalCloser
                Enter(f, box, text)
                Assert.True(closer.Count > 0)
            End Using
            Assert.Equal(before, GlobalWeld.weldD1)
        End Using
    End Sub

    <Fact>
    Public Sub MainWindow_TypeChangeAndFileNewReloadTheBoxes()
        Using f = Open("")
            Dim cbo = Ctl(Of ComboBox)(f, "cbo01")
            cbo.SelectedIndex = 3
            Fire(f, "cbo01_SelectionChangeCommitted")
            Assert.Equal(3, GlobalWeld.weldD1.type)
            Assert.True(Ctl(Of GroupBox)(f, "grpPartPen").Visible)

            Fire(f, "NewToolStripMenuItem_Click")
            Assert.Equal(0, GlobalWeld.weldD1.type)
            Assert.Equal(0, cbo.SelectedIndex)
            Assert.False(Ctl(Of GroupBox)(f, "grpPartPen").Visible)
        End Using
    End Sub

End Class
