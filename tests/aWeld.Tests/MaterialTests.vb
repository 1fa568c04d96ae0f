Imports Globals
Imports Globals.GlobalMaterial
Imports Material

Public Class MaterialTests
    Implements IDisposable

    ''' <summary>The other tests find the start's record again.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        GlobalMaterial.StartMaterialSteel()
    End Sub

    ''' <summary>
    ''' The grade combo is locked in demo, so the user grade is the one the form opens with.
    ''' </summary>
    Private Shared Function UserGradeForm() As frmMaterial
        Restart()
        MatSteel.MatData = MatSteelData("User1")
        Return New frmMaterial
    End Function

    <Fact>
    Public Sub UserStrength_ReachesTheGrade()
        Using f = UserGradeForm()
            Enter(f, "txtfyk", "300")
            Enter(f, "txtfuk", "300")
            Assert.Equal(300.0F, MatSteel.User1fyk)
            Assert.Equal(300.0F, MatSteel.User1fuk)
        End Using
    End Sub

    <Theory>
    <InlineData("txtfuk", "400")>
    <InlineData("txtfyk", "40")>
    <InlineData("txtdens", "1500")>
    <InlineData("txtEk", "5000")>
    <InlineData("txtdens", "x")>
    Public Sub BadValue_IsRefused(box As String, text As String)
        Using f = UserGradeForm()
            MatSteel.User1fyk = 420
            Dim before As sMat = MatSteel
            Using closer As New ModalCloser
                Enter(f, box, text)
                Assert.True(closer.Count > 0)
            End Using
            Assert.Equal(before, MatSteel)
        End Using
    End Sub

    ''' <summary>
    ''' A shorter record saved over a longer one comes back at the next start, under the demo grade.
    ''' </summary>
    <Fact>
    Public Sub SavedDefault_ComesBackAtStart()
        Dim file As String = Nothing
        Try
            Using f = UserGradeForm()
                file = GlobalMain.Main.ProgramDatafolder & "MaterialSteel.dat"
                Enter(f, "txtName", New String("x"c, 5000))
                Fire(f, "Button1_Click")
                Enter(f, "txtName", "Mat9")
                Enter(f, "txtdens", "7800")
                Fire(f, "Button1_Click")
            End Using
            Restart()
            Assert.Equal("Mat9", MatSteel.User1Desc)
            Assert.Equal(7800.0F, MatSteel.dens)
            Assert.Equal(MatSteelData.Values(0).Name, MatSteel.MatData.Name)
        Finally
            If file IsNot Nothing Then IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub Concrete_TakesValuesAndRefusesNegative()
        Restart()
        Using f As New frmConcrete
            f.WriteMatCon()
            Assert.Equal("0", Ctl(Of TextBox)(f, "txtConcEmod").Text)
            Enter(f, "txtConcEmod", "30000")
            Assert.Equal(30000.0F, CSng(MatConcrete.Ek))
            Using closer As New ModalCloser
                Enter(f, "txtConcdens", "-25")
                Assert.True(closer.Count > 0)
            End Using
            Assert.Equal(0.0F, MatConcrete.dens)
        End Using
    End Sub

End Class
