Imports Globals
Imports Globals.GlobalSetupSteelWeld
Imports Setting

Public Class SetupTests
    Implements IDisposable

    ''' <summary>The other tests find the start's record again.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        GlobalSetupSteelWeld.StartSetupWeld()
    End Sub

    <Fact>
    Public Sub Building_KeepsWeldBGrooveAngle()
        Restart()
        SetupWeld.weldB_Grooveangle = 50
        Using f As New frmSetupWeld
            Assert.Equal(50.0F, SetupWeld.weldB_Grooveangle)
            Assert.Equal(50D, Ctl(Of NumericUpDown)(f, "nudalfaB").Value)
        End Using
    End Sub

    ''' <summary>
    ''' A country of the table brings its factors and locks them; User keeps and takes typed ones.
    ''' </summary>
    <Theory>
    <InlineData("Norway", 1.05F, False)>
    <InlineData("User", 1.1F, True)>
    Public Sub ChoosingCountry_SetsFactors(country As String, gm0 As Single, typed As Boolean)
        Restart()
        SetupWeld.gm0 = 1.1
        Using f As New frmSetupWeld
            Ctl(Of ComboBox)(f, "cboWeld").SelectedItem = country
            Fire(f, "cboWeld_SelectionChangeCommitted", Ctl(Of ComboBox)(f, "cboWeld"))
            Assert.Equal(country, SetupWeld.CountryName)
            Assert.Equal(gm0, SetupWeld.gm0)
            Assert.Equal(typed, Ctl(Of NumericUpDown)(f, "nudgm0").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SavedDefault_ComesBackAtStart()
        Restart()
        Dim file As String = GlobalMain.Main.ProgramDatafolder & "SetupWeld.dat"
        Try
            Using f As New frmSetupWeld
                Ctl(Of ComboBox)(f, "cboWeld").SelectedItem = "Norway"
                Fire(f, "cboWeld_SelectionChangeCommitted", Ctl(Of ComboBox)(f, "cboWeld"))
                Ctl(Of NumericUpDown)(f, "nudalfaB").Value = 55
                Ctl(Of CheckBox)(f, "chkLongWeld").Checked = False
                Fire(f, "Button1_Click_1")
            End Using
            Restart()
            Assert.Equal("Norway", SetupWeld.CountryName)
            Assert.Equal(55.0F, SetupWeld.weldB_Grooveangle)
            Assert.False(SetupWeld.resplongweld)
            Assert.Equal(1.05F, SetupSteel.Country.gm0)
            Assert.Equal(1.0F, SetupSteel.shearFactor)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

End Class
