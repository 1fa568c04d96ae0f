Imports Microsoft.Win32
Imports Helpers.AutoSizeFormClass
Imports Globals
Imports Globals.GlobalVariables
Imports Globals.GlobalProfile

Partial Public Class frmProfile
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True again at the start of New and cleared only as the constructor's last step, so
    ''' every control change made during setup happens while it is True.
    ''' </summary>
    Public Initializing As Boolean = True
    Public MouseDown As Boolean = False
    Dim rect As Rectangle = New Rectangle(125, 125, 50, 50)
    Dim IsDragging As Boolean = False
    Dim StartPoint As New Point
    Dim LastPoint As New Point

    Sub New()

        ' This call is required by the Windows Form Designer.
        Initializing = True


        InitializeComponent()
        ' Set after InitializeComponent, so this 1000 by 800 size replaces whatever size the
        ' designer code gave the form.
        Me.Width = 1000
        Me.Height = 800
        Dim Pic1width As Single = Pic1.Width
        ' SystemEvents is a static source, so this subscription lasts beyond the form's own event
        ' wiring; the handler below resets the form font when window preferences change.
        AddHandler SystemEvents.UserPreferenceChanged, New UserPreferenceChangedEventHandler(AddressOf SystemEvents_userpreferencechangeseventhandler)
        ' The menu strip stays visible only when respProgram is 500 or less.
        If Globals.GlobalMain.Main.respProgram > 500 Then MenuStrip1.Visible = False


        ' Add any initialization after the InitializeComponent() call.

        Globals.GlobalVariables.lbl200(0) = lbl201
        Globals.GlobalVariables.lbl200(1) = lbl202
        Globals.GlobalVariables.lbl200(2) = lbl203
        Globals.GlobalVariables.lbl200(3) = lbl204
        Globals.GlobalVariables.lbl200(4) = lbl205
        Globals.GlobalVariables.lbl200(5) = lbl206
        ' The six txt200 slots pair by index with the lbl200 slots, giving writeProf200 one label
        ' and one text box for each dimension record, up to six.
        Globals.GlobalVariables.txt200(0) = txt201
        Globals.GlobalVariables.txt200(1) = txt202
        Globals.GlobalVariables.txt200(2) = txt203
        Globals.GlobalVariables.txt200(3) = txt204
        Globals.GlobalVariables.txt200(4) = txt205
        Globals.GlobalVariables.txt200(5) = txt206
        ' txt300 starts at txt321, not txt320: writeProf320 writes the profile name to txt320
        ' itself and dimension record n to txt300(n), so eleven records at most have a box.
        Globals.GlobalVariables.txt300(0) = txt321
        Globals.GlobalVariables.txt300(1) = txt322
        Globals.GlobalVariables.txt300(2) = txt323
        Globals.GlobalVariables.txt300(3) = txt324
        Globals.GlobalVariables.txt300(4) = txt325
        Globals.GlobalVariables.txt300(5) = txt326
        Globals.GlobalVariables.txt300(6) = txt327
        Globals.GlobalVariables.txt300(7) = txt328
        Globals.GlobalVariables.txt300(8) = txt329
        Globals.GlobalVariables.txt300(9) = txt330
        Globals.GlobalVariables.txt300(10) = txt331
        ' lbl400 and txt400 follow the same index pairing, five slots each.
        Globals.GlobalVariables.lbl400(0) = lbl401
        Globals.GlobalVariables.lbl400(1) = lbl402
        Globals.GlobalVariables.lbl400(2) = lbl403
        Globals.GlobalVariables.lbl400(3) = lbl404
        Globals.GlobalVariables.lbl400(4) = lbl405
        Globals.GlobalVariables.txt400(0) = txt401
        Globals.GlobalVariables.txt400(1) = txt402
        Globals.GlobalVariables.txt400(2) = txt403
        Globals.GlobalVariables.txt400(3) = txt404
        Globals.GlobalVariables.txt400(4) = txt405
        GlobalVariables.mTextBox.dx = 0
        GlobalVariables.mTextBox.dy = 0
        SetupGui()
        ' Prof must be Prof100 before the tree search below, because the initial hot rolled node
        ' is found by Prof's name.
        Globals.GlobalProfile.Prof = Globals.GlobalProfile.Prof100

        '################  Section 100 Dropdown  #######################
        treeHprof.SelectedNode = GlobalVariables.SearchTheTreeView(treeHprof, GlobalProfile.Prof.Name)
        treeHprof.Select()
        Me.ActiveControl = treeHprof

        ' Fills the property views for Prof100 before the material combo is bound.
        UpdateProf(GlobalProfile.Prof)

        ' Clearing DataSource first drops the old binding, so the combo rebinds cleanly to the
        ' steel material dictionary.
        cboMat.DataSource = Nothing
        cboMat.DataSource = New BindingSource(GlobalMaterial.MatSteelData, Nothing)
        ' Binding a dictionary yields key/value pairs, so "Key", the material name, is both the
        ' displayed text and the value that UpdateGui later uses to index MatSteelData.
        cboMat.DisplayMember = "Key"
        cboMat.ValueMember = "Key"
        If GlobalMain.Main.Demo = True Then cboMat.Enabled = False


        ' Selects the current steel by name; this only works after ValueMember is set above.
        cboMat.SelectedValue = GlobalMaterial.MatSteel.MatData.Name


        ' writelboxProfList sets Prof to the first entry of ProfListSteel as a side effect.
        writelboxProfList()

        ' Puts Prof back to Prof100, undoing the change made by writelboxProfList.
        Globals.GlobalProfile.Prof = Globals.GlobalProfile.Prof100

        Initializing = False

    End Sub

    Protected Overrides Function ProcessDialogKey(
ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Escape closes the form, and the key is still passed to the base class afterwards.
        Select Case keyData

            Case Keys.Escape
                Me.Close()

        End Select
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    Private Sub SystemEvents_userpreferencechangeseventhandler(ByVal sender As Object, ByVal e As Microsoft.Win32.UserPreferenceChangedEventArgs)
        ' Only the Window preference category triggers a font reset, to the system icon title
        ' font.
        If e.Category = UserPreferenceCategory.Window Then
            Dim newFont As Font = SystemFonts.IconTitleFont
            Me.Font = newFont
        End If
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Dispose()
    End Sub
    Sub ClickHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' DirectCast throws InvalidCastException when sender is not a Button; the message shows
        ' the button's Tag.
        MessageBox.Show("you have clicked button " & CStr(DirectCast(sender, Button).Tag))
    End Sub
    Sub writelboxProfList()
        ' ProfListSteel needs at least one entry, or this index throws.
        GlobalProfile.Prof = GlobalProfile.ProfListSteel(0)

        lboxProfList.Items.Clear()
        ' Names are added in list order, so a list box index matches the same index in
        ' ProfListSteel.
        lboxProfList.Items.AddRange(GlobalProfile.ProfListSteel.Select(Function(c) c.Name).ToArray())

    End Sub
    ''' <summary>
    ''' prof is passed ByRef. The method sets the material from prof, picks the tab and item from
    ''' the Id range, and then calls UpdateProf for every Id, including Ids that match no case.
    ''' </summary>
    Sub UpdateGui(ByRef prof As sProf)
        '       '####### Clear treeview selected highlight ##########
        treeHprof.CollapseAll()
        treeUprof.CollapseAll()
        treeRHSprof.CollapseAll()
        treeLProf.CollapseAll()
        treeTubeProf.CollapseAll()
        treeStPlate.CollapseAll()
        '        '************

        If GlobalMain.Main.Demo = True Then cboMat.Enabled = False


        ' Sets Materal to sProf_Material each time Selection changes
        cboMat.SelectedValue = prof.MatName
        ' The material is read back through the combo's SelectedValue, so the dictionary key used
        ' is the one the binding actually selected.
        GlobalMaterial.MatSteel.MatData = GlobalMaterial.MatSteelData(cboMat.SelectedValue)

        ' Ids are grouped in ranges: 100-199 database profiles, 200-235 welded, 300-310 other,
        ' 400-420 stiffened plate, and 320 on its own tab. For example, 145 falls in the 140-149
        ' band and opens tab 0 with subtab 2, the RHS tree.
        Select Case prof.Id

            Case 100 To 199
                tabProf.SelectedIndex = 0
                prof.Name = prof.Name

                Select Case prof.Id

                    Case 100 To 129  '####  Hot Rolled Section ####'
                        tabDatab.SelectedIndex = 0
                        ' When the name is missing from the tree, a message is shown and the tree
                        ' keeps its old selection.
                        If (SearchTheTreeView(treeHprof, prof.Name)) Is Nothing Then
                            MessageBox.Show("No Match Found")
                        Else
                            treeHprof.SelectedNode = SearchTheTreeView(treeHprof, prof.Name)
                        End If
                        treeHprof.Nodes.Find(prof.Name, True)
                        treeHprof.Select()
                        Me.ActiveControl = treeHprof


                    Case 130 To 139 '#### Ufield Channel Section ####'
                        tabDatab.SelectedIndex = 1
                        If SearchTheTreeView(treeUprof, prof.Name) Is Nothing Then
                            MessageBox.Show("No Match Found")
                        Else
                            treeUprof.SelectedNode = SearchTheTreeView(treeUprof, prof.Name)
                        End If
                        Me.ActiveControl = treeUprof
                    Case 140 To 149 '############   RHS Section ################'
                        tabDatab.SelectedIndex = 2
                        If SearchTheTreeView(treeRHSprof, prof.Name) Is Nothing Then
                            MessageBox.Show("No Match Found")
                        Else
                            treeRHSprof.SelectedNode = SearchTheTreeView(treeRHSprof, prof.Name)
                        End If
                        treeRHSprof.Select()
                        Me.ActiveControl = treeRHSprof
                    Case 150 To 159   '#####  Pipe Section  ######
                        tabDatab.SelectedIndex = 3
                        If SearchTheTreeView(treeTubeProf, prof.Name) Is Nothing Then
                            MessageBox.Show("No Match Found")
                        Else
                            treeTubeProf.SelectedNode = SearchTheTreeView(treeTubeProf, prof.Name)
                        End If
                        treeTubeProf.Select()
                        Me.ActiveControl = treeTubeProf

                    ' Ids 168-199 still switch to tab 0 but select no tree node.
                    Case 160 To 167 '#### L Angle Section 
                        tabDatab.SelectedIndex = 4
                        If SearchTheTreeView(treeLProf, prof.Name) Is Nothing Then
                            MessageBox.Show("No Match Found")
                        Else
                            treeLProf.SelectedNode = SearchTheTreeView(treeLProf, prof.Name)
                        End If
                        treeLProf.Select()
                        Me.ActiveControl = treeLProf
                End Select


            Case 200 To 235
                tabProf.SelectedIndex = 1

                ' Only five Ids map to list rows, in order 201, 202, 210, 220, 221 to rows 0 to 4;
                ' for example, 210 selects row 2. Any other Id in 200-235 leaves the selection
                ' unchanged.
                Select Case prof.Id

                    Case Is = 201
                        lvwWelded.Items.Item(0).Selected = True
                    Case Is = 202
                        lvwWelded.Items.Item(1).Selected = True
                    Case Is = 210
                        lvwWelded.Items.Item(2).Selected = True
                    Case Is = 220
                        lvwWelded.Items.Item(3).Selected = True
                    Case Is = 221
                        lvwWelded.Items.Item(4).Selected = True
                End Select
                lvwWelded.Select()
                Me.ActiveControl = lvwWelded


            Case 300 To 310
                tabProf.SelectedIndex = 2
                ' Ids 301-305 map to rows 0-4 through Id - 301 (303 gives row 2); every Id above
                ' 305 shares row 3.
                If prof.Id > 305 Then
                    lvwOther.Items.Item(3).Selected = True
                Else
                    lvwOther.Items.Item(prof.Id - 301).Selected = True
                End If
                lvwOther.Select()
                Me.ActiveControl = lvwOther

            Case 400 To 420
                tabProf.SelectedIndex = 3
                Select Case prof.Id
                    ' Select Case takes the first matching case, so 401-420 catches every Id from
                    ' 410 to 415 before the next case is tested.
                    Case 401 To 420
                        ' Stiffened plates are matched by NameStiff rather than Name.
                        If SearchTheTreeView(treeStPlate, prof.NameStiff) Is Nothing Then
                            MessageBox.Show("No Match Found")
                        Else
                            treeStPlate.SelectedNode = SearchTheTreeView(treeStPlate, prof.NameStiff)
                        End If
                        treeStPlate.Select()
                        Me.ActiveControl = treeStPlate
                    Case 410 To 415
                End Select

            ' 320 lies outside the 300-310 range above, so it reaches this case.
            Case 320

                tabProf.SelectedIndex = 5

                writeProf300(prof)
        End Select
        ' Runs after the tab and selection are set, so the property views are always refreshed
        ' with prof, whatever branch ran.
        UpdateProf(prof)
        Return
    End Sub
    Sub writeProf200(ByVal prof As sProf)


        ' All six slots are shown first, so slots hidden by an earlier, shorter profile reappear.
        For Prop = 0 To 5
            GlobalVariables.lbl200(Prop).Visible = True
            GlobalVariables.txt200(Prop).Visible = True
        Next

        For Prop = 0 To prof.dimRecord.Count - 1
            GlobalVariables.lbl200(Prop).Text = prof.dimRecord(Prop).Symbol
            ' "#0.0" rounds to one decimal, so 12.345 is shown as 12.3 and 0.25 as 0.3.
            GlobalVariables.txt200(Prop).Text = Format(prof.dimRecord(Prop).inp, "#0.0")
        Next

        ' Slots from Count up to 5 are hidden; with four records, slots 4 and 5 are hidden.
        If prof.dimRecord.Count <> 6 Then

            For Prop = prof.dimRecord.Count To 5

                GlobalVariables.lbl200(Prop).Visible = False
                GlobalVariables.txt200(Prop).Visible = False
            Next
        End If


    End Sub
    ''' <summary>
    ''' Unlike writeProf200, this hides no unused boxes, so boxes past dimRecord.Count keep their
    ''' earlier text.
    ''' </summary>
    Sub writeProf320(ByVal prof As sProf)

        txt320.Text = prof.Name
        For Prop = 0 To prof.dimRecord.Count - 1
            ' Scientific format with three decimals: 0.0123 is shown as 1.230E-2 and 1500 as
            ' 1.500E+3.
            GlobalVariables.txt300(Prop).Text = Format(prof.dimRecord(Prop).inp, "0.000E+0")
        Next

    End Sub
End Class
