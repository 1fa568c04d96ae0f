Imports System.Math
Imports Microsoft.VisualBasic
Imports Globals
Imports Globals.GlobalVariables
Imports Helpers
Imports Profile

''' <summary>
''' Connects the shared joint state to this panel in both directions. The constructor and writeInput
''' copy the weld profile, both welds' types and sizes, the copehole setting and the design forces
''' from GlobalProfile and GlobalWeld into the controls, and they set which controls are visible for
''' the profile id. Each change handler writes its value back to those globals and ends with
''' UpdateCalcWeld, which recalculates the joint and repaints every open form. The Initializing flag
''' keeps the handlers idle while the constructor loads the controls. Weld types are indices 0 to 3
''' into an owner-drawn list that shows one ImageWeld1 picture per entry.
''' </summary>
Public Class frmWeldJoint
    ''' <summary>
    ''' True only while the constructor runs. Handlers that test it return at once, so the values
    ''' being loaded are neither written back nor recalculated.
    ''' </summary>
    Dim Initializing As Boolean
    Public Sub New()

        ' Set before InitializeComponent, so any change events raised while the designer code and
        ' writeInput assign control values are ignored.
        Initializing = True

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        GlobalProfile.ProfWeld = GlobalProfile.ProfListSteel(0)

        ' The controls are filled before the joint is calculated, so a weld 1 type that writeInput
        ' changes for profile id 302 is the one calculated.
        Call writeInput()

        Call UpdateCalcWeld()


        ' Cleared only after writeInput has finished. From here on, every value change in a
        ' control writes to the globals and triggers a recalculation.
        Initializing = False
    End Sub

    Private Sub frmJoint_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Runs the joint check on the current global state, then repaints every open form so that any
    ''' form drawing from that state shows the new result. Every input handler ends here.
    ''' </summary>
    Public Sub UpdateCalcWeld()
        Call mCalcWeldJoint.calcWeldJoint()
        For Each F As Form In Application.OpenForms
            F.Refresh()
        Next
    End Sub


    ''' <summary>
    ''' Loads the global state into the controls and sets control visibility for the current
    ''' ProfWeld. It is called from the constructor, after a section change in cboProfile and after
    ''' the section dialog returns OK. Outside the constructor Initializing is False, so assigning
    ''' Checked or Value here raises those controls' change handlers. They write the same values
    ''' back and each one recalculates.
    ''' </summary>
    Sub writeInput()
        Dim i As Integer
        Dim vH() As String
        ' The list is filled in ProfListSteel order, so combo index i always means
        ' ProfListSteel(i). cboProfile_SelectionChangeCommitted relies on this to map
        ' SelectedIndex back to a profile.
        With cboProfile
            .Items.Clear()
            Dim s As String
            s = GlobalProfile.ProfListSteel(0).Name
            For i = 0 To GlobalProfile.ProfListSteel.Count - 1
                .Items.Add(GlobalProfile.ProfListSteel(i).NameMat)
            Next i
            ' Selects the entry of the section in use, matched by its NameMat text.
            .SelectedItem = GlobalProfile.ProfWeld.NameMat
        End With

        ' The copehole group is shown only for profiles whose respCopehole is set.
        If GlobalProfile.ProfWeld.respCopehole = True Then
            grbCopehole.Visible = True
        Else
            grbCopehole.Visible = False
        End If

        ' Select Case takes the first matching case, so the explicit id list and 302 take
        ' precedence over the 100 To 320 range. For the listed ids the end-weld box shows only
        ' when weld 1 type is 0 or 1. For id 302, type 0 becomes 1 and type 2 becomes 3, so only
        ' types 1 and 3 remain. Any other id from 100 to 320 hides the box, and ids outside every
        ' case leave its visibility unchanged.
        Select Case GlobalProfile.ProfWeld.id
            Case 101, 102, 103, 104, 105, 131, 132, 161, 162, 201, 202, 210, 220, 221, 301
                If GlobalWeld.weldJ1.type < 2 Then chkEndWeld.Visible = True Else chkEndWeld.Visible = False
            Case 302
                chkEndWeld.Visible = False
                If GlobalWeld.weldJ1.type = 0 Then
                    GlobalWeld.weldJ1.type = 1
                ElseIf GlobalWeld.weldJ1.type = 2 Then
                    GlobalWeld.weldJ1.type = 3
                End If
            Case 100 To 320
                chkEndWeld.Visible = False
        End Select

        ' Weld 2 is shown by default and hidden for the listed ids, so only weld 1 takes input for
        ' those profiles.
        grb2.Visible = True
        Select Case GlobalProfile.ProfWeld.id
            Case 150 To 153, 160 To 165, 310, 301, 302, 303
                grb2.Visible = False
        End Select

        ' For the listed ids the Mz and Vy boxes are hidden, and for other ids from 101 to 320 all
        ' five load boxes show. The Up and Down key handlers test txt4.Visible so that focus skips
        ' the hidden boxes.
        Select Case GlobalProfile.ProfWeld.id
            Case 131, 132, 161, 162, 210, 301, 302
                lbl4.Visible = False
                txt4.Visible = False
                lbl5.Visible = False
                txt5.Visible = False
            Case 101 To 320
                lbl4.Visible = True
                txt4.Visible = True
                lbl5.Visible = True
                txt5.Visible = True
        End Select

        ' The "#0" format rounds to a whole number, for example 429.6 shows as "fuk = 430".
        lblweld_fuk.Text = "fuk = " & Format(GlobalProfile.ProfWeld.fuk, "#0")

        If GlobalWeld.weldJoint.respEndweld = True Then
            chkEndWeld.Checked = True
        Else
            chkEndWeld.Checked = False
        End If

        ' The radius is loaded only when the copehole option is on. Setting nudcope.Value throws
        ' ArgumentOutOfRangeException if Copehole lies outside the control's 5 to 150 range.
        If GlobalWeld.weldJoint.respCopehole = True Then
            chkCope.Checked = True
            lblCope1.Visible = True
            lblCope2.Visible = True
            nudcope.Visible = True
            nudcope.Value = GlobalWeld.weldJoint.Copehole
        Else
            chkCope.Checked = False
            lblCope1.Visible = False
            lblCope2.Visible = False
            nudcope.Visible = False
        End If

        ' One name is taken per image, so Weldtypes_Joint must hold at least as many entries as
        ' ImageWeld1. Every list index then has a picture for the DrawItem handlers to draw.
        ReDim vH(ImageWeld1.Images.Count - 1)
        For i = 0 To ImageWeld1.Images.Count - 1
            vH(i) = GlobalWeld.Weldtypes_Joint(i)
        Next i
        With cboWeld1
            ' DropDownList stops free typing, so SelectedIndex is always a valid type index.
            ' OwnerDrawFixed hands the drawing of each item to cboWeld1_DrawItem.
            .DropDownStyle = ComboBoxStyle.DropDownList
            ' Give the ComboBox a large drop down region. 
            .DrawMode = DrawMode.OwnerDrawFixed
            .MaxDropDownItems = ImageWeld1.Images.Count
            ' Items are 10 percent taller than the images. With the default 16-pixel images, 1.1 ×
            ' 16 = 17.6, which the Integer property rounds to 18.
            .ItemHeight = 1.1 * ImageWeld1.ImageSize.Height
            ' Initialize the ComboBox. 
            .DataSource = Nothing
            .DisplayMember = "Key"
            .ValueMember = "Key"
            ' Binding replaces the designer's item strings with the entries of vH, rebuilding the
            ' list from scratch each time writeInput runs.
            .DataSource = New BindingSource(vH, Nothing)


            ' weldJ1.type doubles as the combo index, so a type beyond the list raises
            ' ArgumentOutOfRangeException. Types 0 and 1 use the throat a (nuda1), types 2 and 3
            ' use s and z in grb10, and type 4 shows both. cboWeld1_SelectionChangeCommitted uses
            ' the same mapping.
            .SelectedIndex = GlobalWeld.weldJ1.type
            Select Case GlobalWeld.weldJ1.type
                Case 0, 1
                    grb10.Visible = False
                    lbl10.Visible = True
                    nuda1.Visible = True
                Case 2, 3
                    grb10.Visible = True
                    lbl10.Visible = False
                    nuda1.Visible = False
                Case 4
                    grb10.Visible = True
                    lbl10.Visible = True
                    nuda1.Visible = True
            End Select
            ' Each size must lie within its control's designer range (a from 2 to 150, s from 1 to
            ' 150, z from 0 to 150), or the Value assignment throws.
            txt0.Text = GlobalWeld.weldJoint.id
            nuda1.Value = GlobalWeld.weldJ1.aFW
            nuds1.Value = GlobalWeld.weldJ1.s
            nudz1.Value = GlobalWeld.weldJ1.z
            ' Weld 1 is referenced to the flange thickness tf1 and weld 2 to the web thickness tw.
            ' nuds1_ValueChanged checks s against the same tf1.
            lblt1.Text = "Ref thickness: " & Format(GlobalProfile.ProfWeld.tf1, "#0.0") & " mm"
        End With
        With cboWeld2
            .DropDownStyle = ComboBoxStyle.DropDownList
            ' Give the ComboBox a large drop down region. 
            .DrawMode = DrawMode.OwnerDrawFixed
            .MaxDropDownItems = ImageWeld1.Images.Count
            .ItemHeight = 1.1 * ImageWeld1.ImageSize.Height
            ' Initialize the ComboBox. 
            .DataSource = Nothing
            .DisplayMember = "Key"
            .ValueMember = "Key"
            .DataSource = New BindingSource(vH, Nothing)

            ' Same index-to-type mapping and visibility rules as for weld 1, driven by
            ' weldJ2.type.
            .SelectedIndex = GlobalWeld.weldJ2.type
            Select Case GlobalWeld.weldJ2.type
                Case 0, 1
                    grb20.Visible = False
                    lbl20.Visible = True
                    nuda2.Visible = True
                Case 2, 3
                    grb20.Visible = True
                    lbl20.Visible = False
                    nuda2.Visible = False
                Case 4
                    grb20.Visible = True
                    lbl20.Visible = True
                    nuda2.Visible = True

            End Select
            nuda2.Value = GlobalWeld.weldJ2.aFW
            nuds2.Value = GlobalWeld.weldJ2.s
            nudz2.Value = GlobalWeld.weldJ2.z
            lblt2.Text = "Ref thickness: " & Format(GlobalProfile.ProfWeld.tw, "#0.0") & " mm"
        End With


        ' Format rounds only the displayed text. For example, N = 12.34 shows as 12.3 while
        ' weldJoint.N stays 12.34 until the box is validated, which stores the rounded value.
        txt1.Text = Format(GlobalWeld.weldJoint.N, "#0.0")
        txt2.Text = Format(GlobalWeld.weldJoint.My, "#0.0")
        txt3.Text = Format(GlobalWeld.weldJoint.Vz, "#0.0")
        txt4.Text = Format(GlobalWeld.weldJoint.Mz, "#0.0")
        txt5.Text = Format(GlobalWeld.weldJoint.Vy, "#0.0")

        If GlobalWeld.weldJoint.respSimplified = True Then
            ChkWeldsimpl.Checked = True
        Else
            ChkWeldsimpl.Checked = False
        End If
    End Sub


    Private Sub cboWeld1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboWeld1.SelectedIndexChanged

    End Sub

    Private Sub txt15_TextChanged(sender As Object, e As EventArgs)

    End Sub
    Private Sub cboProfile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboProfile.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted is raised only by a user choice, not by the SelectedItem assignment
    ''' in writeInput, so this handler does not re-enter itself. The index maps straight into
    ''' ProfListSteel because writeInput filled the list in that order.
    ''' </summary>
    Private Sub cboProfile_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboProfile.SelectionChangeCommitted
        If Initializing Then Exit Sub

        GlobalProfile.ProfWeld = GlobalProfile.ProfListSteel(cboProfile.SelectedIndex)
        Call writeInput()
        Call UpdateCalcWeld()
        lblweld_fuk.Text = "fuk = " & Format(GlobalProfile.ProfWeld.fuk, "#0")
        lblt1.Text = "Ref thickness: " & Format(GlobalProfile.ProfWeld.tf1, "#0.0") & " mm"
        lblt2.Text = "Ref thickness: " & Format(GlobalProfile.ProfWeld.tw, "#0.0") & " mm"
    End Sub
    ''' <summary>
    ''' Stores the chosen index as weld 1's type, switches between the a input and the s/z inputs,
    ''' then applies the profile-id rules. For id 302 a chosen type 0 becomes 1 and type 2 becomes
    ''' 3, in both the combo and the global, before recalculating.
    ''' </summary>
    Private Sub cboWeld1_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboWeld1.SelectionChangeCommitted
        If Initializing Then Exit Sub

        GlobalWeld.weldJ1.type = cboWeld1.SelectedIndex
        Select Case cboWeld1.SelectedIndex
            Case 0, 1
                grb10.Visible = False
                lbl10.Visible = True
                nuda1.Visible = True
            Case 2, 3
                grb10.Visible = True
                lbl10.Visible = False
                nuda1.Visible = False
            Case 4

        End Select
        Select Case GlobalProfile.ProfWeld.id

            Case 101, 102, 103, 104, 105, 131, 132, 161, 162, 201, 202, 210, 220, 221, 301
                If GlobalWeld.weldJ1.type < 2 Then chkEndWeld.Visible = True Else chkEndWeld.Visible = False
            Case 302
                chkEndWeld.Visible = False
                If GlobalWeld.weldJ1.type = 0 Then
                    cboWeld1.SelectedIndex = 1
                    GlobalWeld.weldJ1.type = 1
                ElseIf GlobalWeld.weldJ1.type = 2 Then
                    cboWeld1.SelectedIndex = 3
                    GlobalWeld.weldJ1.type = 3
                End If
            Case 100 To 320
                chkEndWeld.Visible = False
        End Select

        Call UpdateCalcWeld()
    End Sub
    Private Sub cboWeld1_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles cboWeld1.MeasureItem

    End Sub

    ''' <summary>
    ''' Draws the item's image at the left with its name to the right. The selected item gets a
    ''' BlueHatch fill with white text, and other items get a white fill with black text. Index -1
    ''' means there is no item to draw. For a 16-pixel image the text starts 1.3 × 16 = 20.8 pixels
    ''' from the left, and the image is lowered by CInt(1.6) = 2 pixels inside the 18-pixel item.
    ''' </summary>
    Private Sub cboWeld1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles cboWeld1.DrawItem
        If e.Index < 0 Then Exit Sub
        Dim r As Rectangle
        r = e.Bounds
        Dim i As Integer
        If e.Index >= 0 Then
            i = e.Index
        Else
            i = 0
        End If

        If CBool(e.State And DrawItemState.Selected) Then
            e.Graphics.FillRectangle(GlobalWritePrint.BlueHatch, r)
            e.Graphics.DrawString(cboWeld1.Items(i).ToString, e.Font, Brushes.White, e.Bounds.Left + ImageWeld1.Images(e.Index).Width * 1.3, e.Bounds.Top)
        Else
            e.Graphics.FillRectangle(Brushes.White, r)
            e.Graphics.DrawString(cboWeld1.Items(i).ToString, e.Font, Brushes.Black, e.Bounds.Left + ImageWeld1.Images(e.Index).Width * 1.3, e.Bounds.Top)
        End If
        e.Graphics.DrawImage(ImageWeld1.Images(e.Index), e.Bounds.Left, e.Bounds.Top + CInt(ImageWeld1.Images(e.Index).Height * 0.1))
    End Sub


    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs)

    End Sub


    Private Sub txt11_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt20_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cboMat_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cboWeld2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboWeld2.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user choice, so no Initializing test is needed
    ''' here. The index becomes weld 2's type with the same visibility mapping as weld 1, but no
    ''' profile-id rules are applied.
    ''' </summary>
    Private Sub cboWeld2_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboWeld2.SelectionChangeCommitted
        GlobalWeld.weldJ2.type = cboWeld2.SelectedIndex
        Select Case cboWeld2.SelectedIndex
            Case 0, 1
                grb20.Visible = False
                lbl20.Visible = True
                nuda2.Visible = True
            Case 2, 3
                grb20.Visible = True
                lbl20.Visible = False
                nuda2.Visible = False
            Case 4

        End Select

        Call UpdateCalcWeld()
    End Sub
    Private Sub txt12_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt1_TextChanged(sender As Object, e As EventArgs) Handles txt1.TextChanged
    End Sub
    ''' <summary>
    ''' Runs once focus has left the box. The text is parsed, rewritten to one decimal, and that
    ''' rounded text is read back, so the stored force matches what is shown: "12.34" becomes "12.3"
    ''' and N = 12.3. If parsing throws, a message appears, focus returns to the box and N keeps its
    ''' old value.
    ''' </summary>
    Private Sub txt1_Validated(sender As Object, e As EventArgs) Handles txt1.Validated
        Dim y As Single
        With txt1
            Try
                y = convertDecimal(.Text)
                If IsNumeric(y) = False Then
                    Exit Sub
                Else
                    .Text = Format(y, "#0.0")
                    y = .Text
                End If
            Catch ex As Exception
                MsgBox(" You Must Enter a numeric number ")
                .Focus()
                Exit Sub
            End Try
        End With

        GlobalWeld.weldJoint.N = y
        Call UpdateCalcWeld()
    End Sub
    ''' <summary>
    ''' Enter and Down move on to txt2. Up wraps around to the last visible load box, which is txt5
    ''' when the moment and Vy boxes show and txt3 otherwise. SuppressKeyPress stops the key from
    ''' also reaching the text box.
    ''' </summary>
    Private Sub txt1_KeyDown(sender As Object, e As KeyEventArgs) Handles txt1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt2.Focus()
            Case Keys.Up
                e.SuppressKeyPress = True
                If txt4.Visible Then txt5.Focus() Else txt3.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Same drawing as cboWeld1_DrawItem. Both lists are bound to the same vH, so their indices
    ''' match the same ImageWeld1 pictures.
    ''' </summary>
    Private Sub cboWeld2_DrawItem(sender As Object, e As DrawItemEventArgs) Handles cboWeld2.DrawItem
        If e.Index < 0 Then Exit Sub
        Dim r As Rectangle
        r = e.Bounds
        Dim i As Integer
        If e.Index >= 0 Then
            i = e.Index
        Else
            i = 0
        End If


        If CBool(e.State And DrawItemState.Selected) Then
            e.Graphics.FillRectangle(GlobalWritePrint.BlueHatch, r)
            e.Graphics.DrawString(cboWeld2.Items(i).ToString, e.Font, Brushes.White, e.Bounds.Left + ImageWeld1.Images(e.Index).Width * 1.3, e.Bounds.Top)
        Else
            e.Graphics.FillRectangle(Brushes.White, r)
            e.Graphics.DrawString(cboWeld2.Items(i).ToString, e.Font, Brushes.Black, e.Bounds.Left + ImageWeld1.Images(e.Index).Width * 1.3, e.Bounds.Top)
        End If
        e.Graphics.DrawImage(ImageWeld1.Images(e.Index), e.Bounds.Left, e.Bounds.Top + CInt(ImageWeld1.Images(e.Index).Height * 0.1))
    End Sub

    ''' <summary>
    ''' Copies the checkbox into respEndweld and recalculates. It also fires when writeInput sets
    ''' Checked after construction.
    ''' </summary>
    Private Sub chkEndWeld_CheckedChanged(sender As Object, e As EventArgs) Handles chkEndWeld.CheckedChanged
        If Initializing Then Exit Sub
        If chkEndWeld.Checked = True Then
            GlobalWeld.weldJoint.respEndweld = True
        Else
            GlobalWeld.weldJoint.respEndweld = False
        End If
        Call UpdateCalcWeld()
    End Sub

    Private Sub TextBox11_TextChanged(sender As Object, e As EventArgs) Handles txt4.TextChanged

    End Sub
    Private Sub txt2_TextChanged(sender As Object, e As EventArgs) Handles txt2.TextChanged
    End Sub
    ''' <summary>
    ''' Same parse, round and read-back steps as txt1_Validated, storing My.
    ''' </summary>
    Private Sub txt2_Validated(sender As Object, e As EventArgs) Handles txt2.Validated
        Dim y As Single
        With txt2
            Try
                y = convertDecimal(.Text)
                If IsNumeric(y) = False Then
                    Exit Sub
                Else
                    .Text = Format(y, "#0.0")
                    y = .Text
                End If
            Catch ex As Exception
                MsgBox(" You Must Enter a numeric number ")
                .Focus()
                Exit Sub
            End Try
        End With

        GlobalWeld.weldJoint.My = y
        Call UpdateCalcWeld()
    End Sub
    Private Sub txt3_TextChanged(sender As Object, e As EventArgs) Handles txt3.TextChanged
    End Sub
    ''' <summary>
    ''' Same steps as txt1_Validated, storing Vz.
    ''' </summary>
    Private Sub txt3_Validated(sender As Object, e As EventArgs) Handles txt3.Validated
        Dim y As Single
        With txt3
            Try
                y = convertDecimal(.Text)
                If IsNumeric(y) = False Then
                    Exit Sub
                Else
                    .Text = Format(y, "#0.0")
                    y = .Text
                End If
            Catch ex As Exception
                MsgBox(" You Must Enter a numeric number ")
                .Focus()
                Exit Sub
            End Try
        End With
        GlobalWeld.weldJoint.Vz = y
        Call UpdateCalcWeld()
    End Sub

    Private Sub txt0_TextChanged(sender As Object, e As EventArgs) Handles txt0.TextChanged
    End Sub
    ''' <summary>
    ''' The joint id is stored exactly as typed, with no parsing.
    ''' </summary>
    Private Sub txt0_Validated(sender As Object, e As EventArgs) Handles txt0.Validated
        GlobalWeld.weldJoint.id = txt0.Text
        Call UpdateCalcWeld()
    End Sub

    ''' <summary>
    ''' Saves Prof and the contents of the section list before opening the profile dialog. OK makes
    ''' the first section the weld profile, clears ResultsOK, reloads the panel and recalculates.
    ''' Cancel puts back the saved Prof and list entries. Any other dialog result leaves both as the
    ''' dialog set them.
    ''' </summary>
    Private Sub btnSection_Click(sender As Object, e As EventArgs) Handles btnSection.Click
        Dim dlg As DialogResult

        GlobalProfile.ProfBu = GlobalProfile.Prof
        GlobalProfile.ProfListSteelbu.Clear()
        GlobalProfile.ProfListSteelbu.AddRange(GlobalProfile.ProfListSteel)

        Dim frm As New frmProfile
        dlg = frm.ShowDialog(Me)

        If dlg = DialogResult.OK Then
            ResultsOK = False
            GlobalProfile.ProfWeld = GlobalProfile.ProfListSteel(0)
            Call writeInput()
            Call UpdateCalcWeld()
        ElseIf dlg = DialogResult.Cancel Then
            GlobalProfile.Prof = GlobalProfile.ProfBu
            GlobalProfile.ProfListSteel.Clear()
            GlobalProfile.ProfListSteel.AddRange(GlobalProfile.ProfListSteelbu)
        End If
    End Sub
    Private Sub cboProfile_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboProfile.SelectedValueChanged
    End Sub

    Private Sub GroupBox5_Enter(sender As Object, e As EventArgs) Handles GroupBox5.Enter

    End Sub

    Private Sub txtRat_TextChanged(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Toggles respCopehole and the radius input. When the option is switched on, the stored radius
    ''' is loaded into nudcope, which throws if it lies outside 5 to 150. If the loaded value
    ''' differs from the one shown, nudcope_ValueChanged fires and stores the same value again.
    ''' </summary>
    Private Sub chkcope_CheckedChanged(sender As Object, e As EventArgs) Handles chkCope.CheckedChanged
        If Initializing Then Exit Sub

        If chkCope.Checked = True Then
            GlobalWeld.weldJoint.respCopehole = True
            lblCope1.Visible = True
            lblCope2.Visible = True
            nudcope.Value = GlobalWeld.weldJoint.Copehole
            nudcope.Visible = True
        Else
            GlobalWeld.weldJoint.respCopehole = False
            lblCope1.Visible = False
            lblCope2.Visible = False
            nudcope.Visible = False
        End If

        Call UpdateCalcWeld()
    End Sub
    Private Sub txtRat_KeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                cboWeld1.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Copies the checkbox into respSimplified and recalculates.
    ''' </summary>
    Private Sub ChkWeldsimpl_CheckedChanged(sender As Object, e As EventArgs) Handles ChkWeldsimpl.CheckedChanged
        If Initializing Then Exit Sub

        If ChkWeldsimpl.Checked = True Then
            GlobalWeld.weldJoint.respSimplified = True
        Else
            GlobalWeld.weldJoint.respSimplified = False
        End If
        Call UpdateCalcWeld()
    End Sub

    Private Sub txt2_KeyDown(sender As Object, e As KeyEventArgs) Handles txt2.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt3.Focus()
            Case Keys.Up
                txt1.Focus()
        End Select
    End Sub

    Private Sub txt3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt3.KeyPress
    End Sub
    ''' <summary>
    ''' Down from txt3 goes to txt4 when the moment box is visible, otherwise it wraps to txt1. The
    ''' Enter and arrow handlers link the load boxes in a loop: txt1, txt2, txt3, then txt4 and txt5
    ''' when shown, and back to txt1.
    ''' </summary>
    Private Sub txt3_KeyDown(sender As Object, e As KeyEventArgs) Handles txt3.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                If txt4.Visible Then txt4.Focus() Else txt1.Focus()
            Case Keys.Up
                txt2.Focus()
        End Select
    End Sub

    Private Sub txt20_KeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                txt1.Focus()
        End Select
    End Sub

    Private Sub txt4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt4.KeyPress
    End Sub
    Private Sub txt4_KeyDown(sender As Object, e As KeyEventArgs) Handles txt4.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt5.Focus()
            Case Keys.Up
                txt3.Focus()
        End Select
    End Sub
    Private Sub txt5_TextChanged(sender As Object, e As EventArgs) Handles txt5.TextChanged
    End Sub
    ''' <summary>
    ''' The last load box wraps back to the first.
    ''' </summary>
    Private Sub txt5_KeyDown(sender As Object, e As KeyEventArgs) Handles txt5.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt1.Focus()
            Case Keys.Up
                txt4.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Same steps as txt1_Validated, storing Mz.
    ''' </summary>
    Private Sub txt4_Validated(sender As Object, e As EventArgs) Handles txt4.Validated
        Dim y As Single
        With txt4
            Try
                y = convertDecimal(.Text)
                If IsNumeric(y) = False Then
                    Exit Sub
                Else
                    .Text = Format(y, "#0.0")
                    y = .Text
                End If
            Catch ex As Exception
                MsgBox(" You Must Enter a numeric number ")
                .Focus()
                Exit Sub
            End Try
        End With
        GlobalWeld.weldJoint.Mz = y
        Call UpdateCalcWeld()
    End Sub
    ''' <summary>
    ''' Same steps as txt1_Validated, storing Vy.
    ''' </summary>
    Private Sub txt5_Validated(sender As Object, e As EventArgs) Handles txt5.Validated
        Dim y As Single
        With txt5
            Try
                y = convertDecimal(.Text)
                If IsNumeric(y) = False Then
                    Exit Sub
                Else
                    .Text = Format(y, "#0.0")
                    y = .Text
                End If
            Catch ex As Exception
                MsgBox(" You Must Enter a numeric number ")
                .Focus()
                Exit Sub
            End Try
        End With
        GlobalWeld.weldJoint.Vy = y
        Call UpdateCalcWeld()
    End Sub

    Private Sub cboProfile_MouseMove(sender As Object, e As MouseEventArgs) Handles cboProfile.MouseMove
    End Sub

    ''' <summary>
    ''' The control already limits the value to its 2 to 150 range, so it is stored as is and
    ''' recalculated.
    ''' </summary>
    Private Sub nuda1_ValueChanged(sender As Object, e As EventArgs) Handles nuda1.ValueChanged
        If Initializing Then Exit Sub
        Dim y As Single
        y = nuda1.Value

        GlobalWeld.weldJ1.aFW = y
        Call UpdateCalcWeld()
    End Sub

    ''' <summary>
    ''' For weld type 3, s may not exceed tf1; for any other type it may not exceed tf1/2. For
    ''' example, with tf1 = 10.7, type 3 allows 10.7 and the others allow 5.35. On a breach the
    ''' control is set to the limit and the handler exits without storing. Setting the value raises
    ''' this handler again with the limit, which passes the check and is stored.
    ''' </summary>
    Private Sub nuds1_ValueChanged(sender As Object, e As EventArgs) Handles nuds1.ValueChanged
        If Initializing Then Exit Sub
        Dim y As Single
        y = nuds1.Value

        If GlobalWeld.weldJ1.type = 3 Then
            If y > GlobalProfile.ProfWeld.tf1 Then
                MessageBox.Show(" s <= t  ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                nuds1.Value = GlobalProfile.ProfWeld.tf1
                nuds1.Focus()
                Exit Sub
            End If
        Else
            If y > GlobalProfile.ProfWeld.tf1 / 2 Then
                MessageBox.Show(" s <= t/2 ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                nuds1.Value = GlobalProfile.ProfWeld.tf1 / 2
                nuds1.Focus()
                Exit Sub
            End If
        End If
        GlobalWeld.weldJ1.s = y
        Call UpdateCalcWeld()
    End Sub

    ''' <summary>
    ''' z may not exceed twice the stored s, so s = 6 allows z up to 12. Entering 13 resets the
    ''' control to twice nuds1's value, which raises this handler again, and that value is stored
    ''' and recalculated.
    ''' </summary>
    Private Sub nudz1_ValueChanged(sender As Object, e As EventArgs) Handles nudz1.ValueChanged
        If Initializing Then Exit Sub
        Dim y As Single
        y = nudz1.Value

        If y > 2 * GlobalWeld.weldJ1.s Then
            MessageBox.Show(" z <= 2*s ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            nudz1.Value = 2 * nuds1.Value
            nudz1.Focus()
        Else
            GlobalWeld.weldJ1.z = y
            Call UpdateCalcWeld()
        End If
    End Sub
    ''' <summary>
    ''' Enter jumps from the throat size to the first load box.
    ''' </summary>
    Private Sub nuda1_KeyDown(sender As Object, e As KeyEventArgs) Handles nuda1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                txt1.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Enter moves between s and z in a loop.
    ''' </summary>
    Private Sub nuds1_KeyDown(sender As Object, e As KeyEventArgs) Handles nuds1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                nudz1.Focus()
        End Select
    End Sub

    Private Sub nudz1_KeyDown(sender As Object, e As KeyEventArgs) Handles nudz1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                nuds1.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Stores the copehole radius, which the control keeps within 5 to 150, then recalculates.
    ''' </summary>
    Private Sub nudcope_ValueChanged(sender As Object, e As EventArgs) Handles nudcope.ValueChanged
        If Initializing Then Exit Sub

        Dim y As Single
        y = nudcope.Value

        GlobalWeld.weldJoint.Copehole = y
        Call UpdateCalcWeld()

    End Sub

    Private Sub nudcope_KeyDown(sender As Object, e As KeyEventArgs) Handles nudcope.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                cboWeld1.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Stores weld 2's throat, which the control keeps within 2 to 150, then recalculates.
    ''' </summary>
    Private Sub nuda2_ValueChanged(sender As Object, e As EventArgs) Handles nuda2.ValueChanged
        If Initializing Then Exit Sub

        Dim y As Single
        y = nuda2.Value

        GlobalWeld.weldJ2.aFW = y
        Call UpdateCalcWeld()
    End Sub

    Private Sub grb10_Enter(sender As Object, e As EventArgs) Handles grb10.Enter

    End Sub

    ''' <summary>
    ''' Stores weld 2's s and recalculates. nudz2 checks z against this stored value.
    ''' </summary>
    Private Sub nuds2_ValueChanged(sender As Object, e As EventArgs) Handles nuds2.ValueChanged
        If Initializing Then Exit Sub

        Dim y As Single
        y = nuds2.Value
        GlobalWeld.weldJ2.s = y

        Call UpdateCalcWeld()
    End Sub

    ''' <summary>
    ''' Same z ≤ 2s rule as weld 1, using weld 2's stored s and nuds2's value for the reset.
    ''' </summary>
    Private Sub nudz2_ValueChanged(sender As Object, e As EventArgs) Handles nudz2.ValueChanged
        If Initializing Then Exit Sub

        Dim y As Single
        y = nudz2.Value

        If y > 2 * GlobalWeld.weldJ2.s Then
            MessageBox.Show(" z <= 2*s ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            nudz2.Value = 2 * nuds2.Value
            nudz2.Focus()
        Else
            GlobalWeld.weldJ2.z = y
            Call UpdateCalcWeld()
        End If
    End Sub
    Private Sub nuda2_KeyDown(sender As Object, e As KeyEventArgs) Handles nuda2.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                txt1.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Enter moves between weld 2's s and z in a loop.
    ''' </summary>
    Private Sub nuds2_KeyDown(sender As Object, e As KeyEventArgs) Handles nuds2.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                nudz2.Focus()
        End Select
    End Sub

    Private Sub nudz2_KeyDown(sender As Object, e As KeyEventArgs) Handles nudz2.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                nuds2.Focus()
        End Select
    End Sub
    Private Sub frmWeldJoint_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    End Sub
    Private Sub frmWeldJoint_Invalidated(sender As Object, e As InvalidateEventArgs) Handles Me.Invalidated
    End Sub

    Private Sub frmWeldJoint_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
    End Sub

End Class
