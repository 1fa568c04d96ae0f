Imports Globals

Public Class WeldJointTests

    <Fact>
    Public Sub Joint_LoadN_StoresAndRecalculatesTheSeams()
        Using window = Open("joint")
            Dim before As Single = GlobalProfile.ProfWeld.weldPoint(0).SigN
            Enter(Hosted(Of frmWeldJoint)(window), "txt1", "560")
            Assert.Equal(560.0F, GlobalWeld.weldJoint.N)
            Assert.Equal(2 * before, GlobalProfile.ProfWeld.weldPoint(0).SigN, 2)
        End Using
    End Sub

    <Fact>
    Public Sub Joint_SectionChosen_IsCalculatedAndShown()
        Using window = Open("joint")
            Dim form = Hosted(Of frmWeldJoint)(window)
            Dim combo = Ctl(Of ComboBox)(form, "cboProfile")
            combo.SelectedIndex = 1
            Fire(form, "cboProfile_SelectionChangeCommitted", combo)
            Assert.Equal(GlobalProfile.ProfListSteel(1).Name, GlobalProfile.ProfWeld.Name)
            Assert.Equal(GlobalProfile.ProfListSteel(1).NameMat, combo.Text)
        End Using
    End Sub

    ''' <summary>
    ''' The first section (tf1 = 8.5) with fillet welds: s within tf1/2, z within 2s, loads numbers.
    ''' </summary>
    <Theory>
    <InlineData("nuds1", "9", "weldJ1", "s")>
    <InlineData("nudz1", "30", "weldJ1", "z")>
    <InlineData("txt1", "abc", "weldJoint", "N")>
    Public Sub Joint_RefusesABadValue(control As String, bad As String, record As String, name As String)
        Using window = Open("joint"), closer As New ModalCloser
            Enter(Hosted(Of frmWeldJoint)(window), control, bad)
            Assert.True(closer.Count > 0)
            Assert.NotEqual(CSng(Val(bad)), CSng(Field(record, name)))
        End Using
    End Sub

    ''' <summary>
    ''' The start's HEA 140 with fillet welds both sides and end welds, against one change each.
    ''' </summary>
    <Theory>
    <InlineData("end weld off")>
    <InlineData("cope hole on")>
    <InlineData("part-pen")>
    <InlineData("single fillet")>
    <InlineData("RHS")>
    Public Sub CalcWeldJoint_EachBranchGivesItsOwnResult(change As String)
        Fresh()
        Dim before = Result()
        Select Case change
            Case "end weld off" : GlobalWeld.weldJoint.respEndweld = False
            Case "cope hole on" : GlobalWeld.weldJoint.respCopehole = True
            Case "part-pen" : GlobalWeld.weldJ1.type = 2 : GlobalWeld.weldJ2.type = 2
            Case "single fillet" : GlobalWeld.weldJ1.type = 1 : GlobalWeld.weldJ2.type = 1
            Case "RHS" : GlobalProfile.ProfWeld = mMaterial.CalcMaterialProf1(GlobalProfile.ProfData141.Values(20))
        End Select
        Assert.NotEqual(before, Result())
    End Sub

    ''' <summary>
    ''' A tube's seam at 45 degrees takes its part of the shear Vy, as the weld force shows.
    ''' </summary>
    <Fact>
    Public Sub CalcWeldJoint_TubeShearVy_CountsAtThe45DegreePoint()
        Fresh()
        GlobalProfile.ProfWeld = mMaterial.CalcMaterialProf1(GlobalProfile.ProfData151.Values(20))
        GlobalWeld.weldJoint.Vy = 100
        mCalcWeldJoint.calcWeldJoint()
        With GlobalProfile.ProfWeld.weldPoint(1)
            Assert.True(.Fwed > .Fz / 1000)
        End With
    End Sub

    ''' <summary>
    ''' A section chosen in the joint's combo, as the section dialog hands it on: the box girder
    ''' 220 offers end welds to fillet welds, as the weld type choice does; the square bar 302
    ''' turns weld 1's double part-pen weld into a single one, and the picture shows that type.
    ''' </summary>
    <Theory>
    <InlineData(220)>
    <InlineData(302)>
    Public Sub Joint_SectionChosen_TakesItsWeldTypeRules(id As Integer)
        Using window = Open("joint")
            Dim form = Hosted(Of frmWeldJoint)(window)
            Dim p = If(id = 220, GlobalProfile200.Prof220, mGlobalProfile300.Prof302)
            Profile.mCalcProfile.CalcProfile(p)
            If id = 302 Then GlobalWeld.weldJ1.type = 2
            GlobalProfile.ProfListSteel.Insert(0, p)
            Try
                form.writeInput()
                Dim combo = Ctl(Of ComboBox)(form, "cboProfile")
                combo.SelectedIndex = 0
                Fire(form, "cboProfile_SelectionChangeCommitted", combo)
                If id = 220 Then
                    Assert.True(Ctl(Of CheckBox)(form, "chkEndWeld").Visible)
                Else
                    Assert.Equal(3, GlobalWeld.weldJ1.type)
                    Dim pic = Hosted(Of frmWeldJointPic)(window)
                    Dim shown = Png(Picture(pic, "pic1"))
                    pic.DrawPic()
                    Assert.Equal(Png(Picture(pic, "pic1")), shown)
                End If
            Finally
                GlobalProfile.ProfListSteel.RemoveAt(0)
                GlobalProfile.ProfWeld = GlobalProfile.ProfListSteel(0)
            End Try
        End Using
    End Sub

    Private Shared Function Png(image As Image) As Byte()
        Using stream As New IO.MemoryStream
            image.Save(stream, Imaging.ImageFormat.Png)
            Return stream.ToArray()
        End Using
    End Function

    Private Shared Function Result() As String
        mCalcWeldJoint.calcWeldJoint()
        With GlobalProfile.ProfWeld
            Return String.Join(" ", .Ax_Weld, .Az_Weld, .weldPoint(0).UF_EC41a, .weldPoint(1).UF_EC41a)
        End With
    End Function

End Class
