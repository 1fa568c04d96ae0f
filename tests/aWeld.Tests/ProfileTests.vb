Imports System.Drawing.Printing
Imports Globals

''' <summary>
''' The section dialog as the start builds it: a section picked or typed, the section file, the
''' printed page and OK.
''' </summary>
Public Class ProfileTests

    Private Shared Function OpenDialog() As Form
        Dim f = Open("profile")
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>What CalcProfile gives for a copy of the section, with lists of its own.</summary>
    Private Shared Function Calculated(p As GlobalProfile.sProf) As GlobalProfile.sProf
        p.dimRecord = New List(Of GlobalVariables.sProfRecord)(p.dimRecord)
        p.propRecord = New List(Of GlobalVariables.sProfRecord)
        Profile.mCalcProfile.CalcProfile(p)
        Return p
    End Function

    <Fact>
    Public Sub CatalogueSection_PickedInTree_ShowsWhatCalcProfileComputes()
        Dim f = OpenDialog()
        Assert.False(Ctl(Of Button)(f, "btnAdd").Enabled)      ' demo keeps the list locked
        Assert.False(Ctl(Of Button)(f, "btnDelete").Enabled)
        Ctl(Of TabControl)(f, "tabDatab").SelectedIndex = 2
        Application.DoEvents()
        Dim tree = Ctl(Of TreeView)(f, "treeRHSprof")
        Dim node = tree.Nodes("SHSh").Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "SHSh 200x200x10")

        tree.SelectedNode = node

        Dim p = GlobalProfile.Prof
        Dim expected = Calculated(GlobalProfile.ProfData141(node.Text))
        Assert.Equal(node.Text, p.Name)
        Assert.Equal(expected.Iy, p.Iy)
        Assert.Equal(expected.Wply, p.Wply)
        ' the moduli and Ix in mm3 and mm4, as Iy: Wel = 2 Iy / h, Wpl above Wel, Ix above Iy
        Assert.InRange(p.Wely1, 0.99F * 2 * p.Iy / p.h, 1.01F * 2 * p.Iy / p.h)
        Assert.InRange(p.Wply, p.Wely1, 1.5F * p.Wely1)
        Assert.InRange(p.Ix, p.Iy, 2 * p.Iy)
        Assert.Equal(1, p.ScMz)                                 ' a stocky hollow section is class 1 about z
        Assert.Equal(4, Calculated(GlobalProfile.ProfData142("RHSh 400x200x8")).ScMz)   ' its 400 mm walls are slender
        Assert.Equal(GlobalProfile.Prof.propRecord.Count, Ctl(Of ListView)(f, "lvwProfProp").Items.Count)
        Assert.Equal(node.Text, Ctl(Of TextBox)(f, "txtProfName").Text)
        Assert.NotNull(Ctl(Of PictureBox)(f, "Pic1").Image)
        f.Close()
    End Sub

    <Fact>
    Public Sub WeldedSection_TypedHeight_IsRecalculated()
        Dim f = OpenDialog()
        Dim welded = Ctl(Of ListView)(f, "lvwWelded")
        welded.Items(0).Focused = True
        Fire(f, "lvwWelded_Click", welded)

        Enter(f, "txt201", "500")

        Dim p = GlobalProfile.Prof
        Assert.Equal(201, p.Id)
        Assert.Equal(500.0F, p.h)
        Assert.StartsWith("IGA 500x", p.Name)
        Assert.Equal(Calculated(p).Iy, p.Iy)
        ' the label box beside the drawing writes the height as its box shows it
        Dim label = GetType(Helpers.mDrawProfile).GetMethod("LabelLines", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, {p})
        Assert.Contains("h = " & Ctl(Of TextBox)(f, "txt201").Text & " mm", CType(label, List(Of String)))
        ' a thicker flange takes the strength of its own thickness band at once
        Enter(f, "txt204", "50")
        Assert.Equal(50.0F, GlobalProfile.Prof.tmax)
        Assert.Equal(Calculated(GlobalProfile.Prof).fyk, GlobalProfile.Prof.fyk)
        f.Close()
    End Sub

    <Theory>
    <InlineData("0.5")>
    <InlineData("abc")>
    Public Sub WeldedSection_BadHeight_IsRefused(typed As String)
        Dim f = OpenDialog()
        Dim welded = Ctl(Of ListView)(f, "lvwWelded")
        welded.Items(0).Focused = True
        Fire(f, "lvwWelded_Click", welded)
        Dim before = GlobalProfile.Prof.h

        Using closer As New ModalCloser
            Enter(f, "txt201", typed)
            Assert.True(closer.Count > 0)
        End Using

        Assert.Equal(before, GlobalProfile.Prof.h)
        Assert.Equal(before, GlobalProfile.Prof.dimRecord(0).inp)
        f.Close()
    End Sub

    <Fact>
    Public Sub SectionFile_SavedThenOpenedFromRecentFiles_GivesBackTheList()
        Dim f = OpenDialog()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "aWeld-sections-test.sec")
        Dim names = GlobalProfile.ProfListSteel.Select(Function(p) p.Name).ToList()

        GlobalFile.FileNamePathSection = path & ".old"
        Fire(f, "SaveToolStripMenuItem_Click")
        GlobalFile.FileNamePathSection = path
        Fire(f, "SaveToolStripMenuItem_Click")
        Assert.False(Ctl(Of ToolStripMenuItem)(f, "mnuRec2").Available)   ' only mnuRec1 opens a file
        GlobalProfile.ProfListSteel.RemoveAt(0)
        Using closer As New ModalCloser
            Fire(f, "mnuRec1_Click")
            Assert.Equal(0, closer.Count)
        End Using

        Assert.Equal(names, GlobalProfile.ProfListSteel.Select(Function(p) p.Name))
        Assert.Equal(names, Ctl(Of ListBox)(f, "lboxProfList").Items.Cast(Of String))
        Assert.Equal("&1 " & path, Ctl(Of ToolStripMenuItem)(f, "mnuRec1").Text)
        IO.File.Delete(path)
        IO.File.Delete(path & ".old")
        f.Close()
    End Sub

    ''' <summary>
    ''' The tube tables read under a culture whose decimal mark is a comma, as the program may
    ''' start on such a machine: a diameter such as 21.3 keeps its decimals, as the thickness does.
    ''' Windows keeps the thread's culture and Application.CurrentCulture one; Mono keeps two.
    ''' </summary>
    <Fact>
    Public Sub TubeTable_ReadUnderACommaCulture_KeepsTheDiameter()
        StartOnce()
        Dim culture = Application.CurrentCulture, threadCulture = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Application.CurrentCulture = New Globalization.CultureInfo("de-DE")
            Threading.Thread.CurrentThread.CurrentCulture = Application.CurrentCulture
            GlobalProfile.ProfData151.Clear()
            GlobalProfile.ReadProfTubeH()
            Assert.Equal(21.3F, GlobalProfile.ProfData151.Values(0).d)
        Finally
            Application.CurrentCulture = culture
            Threading.Thread.CurrentThread.CurrentCulture = threadCulture
            GlobalProfile.ProfData151.Clear()
            GlobalProfile.ReadProfTubeH()
        End Try
    End Sub

    <Fact>
    Public Sub SectionList_ClickedWithNothingSelected_KeepsTheSection()
        Dim f = OpenDialog()
        Dim list = Ctl(Of ListBox)(f, "lboxProfList")
        list.SelectedIndex = -1
        Dim before = GlobalProfile.Prof.Name
        Fire(f, "lboxProfList_Click", list)
        Assert.Equal(before, GlobalProfile.Prof.Name)
        f.Close()
    End Sub

    <Fact>
    Public Sub DefaultList_SavedThenOpened_MeetInOneFolder()
        Dim f = OpenDialog()
        Dim names = GlobalProfile.ProfListSteel.Select(Function(p) p.Name).ToList()

        Ctl(Of Button)(f, "Button1").PerformClick()
        GlobalProfile.ProfListSteel.RemoveAt(0)
        Ctl(Of Button)(f, "Button4").PerformClick()

        Assert.Equal(names, Ctl(Of ListBox)(f, "lboxProfList").Items.Cast(Of String))
        IO.File.Delete(GlobalMain.Main.ProgramDatafolder & "ProfListSteel.dat")
        f.Close()
    End Sub

    ''' <summary>
    ''' Mono's PrintDocument.Print wants an installed printer even for a preview, so the page is
    ''' drawn as the document hands it to its PrintPage handler, on a bitmap. Each list, at the
    ''' foot of its half of the page, has a line of ink for its title and one for each row.
    ''' </summary>
    <Fact>
    Public Sub PrintPage_ShowsEachRowOfTheListsOnALineOfItsOwn()
        Dim f = OpenDialog()
        Dim tree = Ctl(Of TreeView)(f, "treeHprof")
        tree.SelectedNode = tree.Nodes("HEB").Nodes(3)
        Dim doc = Ctl(Of PrintDocument)(f, "PrintDocument1")
        Dim m As New Rectangle(50, 50, 727, 1069)

        Using page As New Bitmap(827, 1169), g = Graphics.FromImage(page)
            g.Clear(Color.White)
            Fire(f, "PrintDocument1_PrintPage", doc, New PrintPageEventArgs(g, m, New Rectangle(0, 0, 827, 1169), doc.DefaultPageSettings))

            Assert.InRange(LinesAtFoot(page, m.X, m.X + m.Width \ 2), GlobalProfile.Prof.dimRecord.Count, Integer.MaxValue)
            Assert.InRange(LinesAtFoot(page, m.X + m.Width \ 2, m.Right), GlobalProfile.Prof.propRecord.Count, Integer.MaxValue)
        End Using
        f.Close()
    End Sub

    ''' <summary>
    ''' The lines of ink between x0 and x1 in the block at the foot of the page: runs of pixel rows
    ''' with a dark pixel, counted upwards until a blank wider than a line parts the block from the
    ''' drawing.
    ''' </summary>
    Private Shared Function LinesAtFoot(page As Bitmap, x0 As Integer, x1 As Integer) As Integer
        Dim lines = 0, blank = 0
        For y = page.Height - 1 To 0 Step -1
            Dim row = y
            If Enumerable.Range(x0, x1 - x0).Any(Function(x) page.GetPixel(x, row).GetBrightness() < 0.5F) Then
                If lines = 0 OrElse blank > 0 Then lines += 1
                blank = 0
            ElseIf lines > 0 Then
                blank += 1
                If blank > 12 Then Exit For
            End If
        Next
        Return lines
    End Function

    ''' <summary>
    ''' The joint window's section button opens the dialog, where the second section is moved up:
    ''' OK hands back the list with it first, which makes it the joint's section; Cancel hands back
    ''' the old list and the joint keeps its section.
    ''' </summary>
    <Theory>
    <InlineData("btmOk")>
    <InlineData("btnCancel")>
    Public Sub OkButton_HandsTheListBack(button As String)
        Using window = Open("joint"), clock As New Timer With {.Interval = 300}
            Dim kept As New List(Of GlobalProfile.sProf)(GlobalProfile.ProfListSteel)
            Dim names = kept.Select(Function(p) p.Name).ToList()
            AddHandler clock.Tick, Sub()
                                       Dim f = Application.OpenForms.OfType(Of Profile.frmProfile)().FirstOrDefault(Function(x) x.Modal)
                                       If f Is Nothing Then Return        ' the dialog is not up yet
                                       clock.Stop()
                                       Ctl(Of ListBox)(f, "lboxProfList").SelectedIndex = 1
                                       Ctl(Of Button)(f, "btnUp").PerformClick()
                                       Ctl(Of Button)(f, button).PerformClick()
                                   End Sub
            clock.Start()
            GlobalProfile.Prof = kept(2)
            Try
                Fire(Hosted(Of frmWeldJoint)(window), "btnSection_Click")

                Dim handed = If(button = "btmOk", {names(1), names(0)}.Concat(names.Skip(2)).ToList(), names)
                Assert.Equal(handed, GlobalProfile.ProfListSteel.Select(Function(p) p.Name))
                Assert.Equal(handed(0), GlobalProfile.ProfWeld.Name)
                If button = "btnCancel" Then Assert.Equal(names(2), GlobalProfile.Prof.Name)   ' the working section as it was
            Finally
                GlobalProfile.ProfListSteel.Clear()
                GlobalProfile.ProfListSteel.AddRange(kept)
            End Try
        End Using
    End Sub

End Class
