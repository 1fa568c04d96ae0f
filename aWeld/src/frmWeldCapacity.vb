Imports Globals

''' <summary>
''' Form that edits the two weld records GlobalWeld.weldC1 (group "Weld A") and GlobalWeld.weldC2
''' (group "Weld B"). WriteInput copies the stored values into the controls. Each handler checks one
''' input, writes it back to its record and calls UpdateCalcWeld. The records, not the controls,
''' hold the state between calls.
''' </summary>
Public Class frmWeldCapacity
    ''' <summary>
    ''' True only while the constructor fills the controls. The change handlers return at once while
    ''' it is set, so loading values into controls does not write them back to the records or start
    ''' recalculations.
    ''' </summary>
    Private Initializing As Boolean


    Public Sub New()
        ' Set before InitializeComponent and WriteInput, because both assign control values that
        ' raise CheckedChanged and SelectedIndexChanged events.
        Initializing = True
        Initializing = True
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' The calculation runs before the controls are filled, so values read back from the
        ' records, such as fuk for the material labels, come from a finished calculation.
        UpdateCalcWeld()
        ' Must follow InitializeComponent, which creates the controls that WriteInput fills from
        ' weldC1 and weldC2.
        WriteInput()

        ' In demo mode both material lists are disabled, so each weld keeps the steel grade loaded
        ' from its record.
        If GlobalMain.Main.Demo Then
            cboMatA.Enabled = False
            cboMatB.Enabled = False
        End If
        ' Cleared only after loading, so from now on user changes reach the handlers. A later call
        ' to WriteInput runs with the flag false: any checkbox whose state then changes runs its
        ' handler, which writes the loaded value back and recalculates.
        Initializing = False

    End Sub

    '#### Update #### 
    Public Sub UpdateCalcWeld()

        ' Recalculates through mCalcWeld.calcWeldCapacity, then repaints every open form of the
        ' application, this one included, so any window that draws from the weld records shows the
        ' new values. Every handler that stores an input ends with this call.
        mCalcWeld.calcWeldCapacity()
        mCalcWeld.calcWeldCapacity()
        For Each frm As Form In Application.OpenForms

            ' Refresh invalidates and redraws at once, so the repaint happens before the calling
            ' handler returns rather than on a later paint message.
            frm.Refresh()
        Next frm

    End Sub

    '#### Write Form #####
    Public Sub WriteInput()

        '######### MAT #################

        cboMatA.DataSource = Nothing
        ' Detaching the old binding and then binding a fresh BindingSource over
        ' GlobalMaterial.MatSteelData lets WriteInput run more than once. Key serves both as the
        ' shown text and as SelectedValue, which the material handlers use to look the entry up
        ' again.
        cboMatA.DataSource = New BindingSource(GlobalMaterial.MatSteelData, Nothing)
        cboMatA.DisplayMember = "Key"
        cboMatA.ValueMember = "Key"


        ' Selects the entry whose Key equals the name of weld A's current material data, so the
        ' keys of MatSteelData and MatData.Name must match for the stored grade to show.
        cboMatA.SelectedValue = GlobalWeld.weldC1.Mat.MatData.Name
        ' Shows weld A's fuk rounded to a whole number, e.g. 360.4 becomes "fuk = 360 MPa".
        lblweldA_fuk.Text = "fuk = " & Format(GlobalWeld.weldC1.fuk, "#0") & " MPa"

        '+++++++++++++++++++++++++++++++++++++


        Dim i As Integer
        ' One slot per image in ImageListWeld; with the two images set in the designer, the array
        ' has indexes 0 and 1.
        Dim Inname(ImageListWeld.Images.Count - 1) As String

        For i = 0 To ImageListWeld.Images.Count - 1

            ' Reads entry i of GlobalWeld.Weldtypes_Single, so the type list needs at least as
            ' many entries as the image list has images.
            Inname(i) = GlobalWeld.Weldtypes_Single(i)
        Next

        ' Owner drawing lets the DrawItem handler put the matching image in front of each type
        ' name. DropDownList blocks free text, so only listed types can be chosen.
        cboWeldA.DrawMode = DrawMode.OwnerDrawVariable
        cboWeldA.DropDownStyle = ComboBoxStyle.DropDownList
        ' Allows as many visible rows as there are images, so every type fits without a scroll
        ' bar.
        cboWeldA.MaxDropDownItems = ImageListWeld.Images.Count
        ' Rows are a tenth taller than the images, leaving room for the 0.1 × height top offset
        ' used when drawing. For a 16-pixel image, 1.1 × 16 = 17.6, which VB rounds to 18 on
        ' assignment to the Integer ItemHeight.
        cboWeldA.ItemHeight = 1.1 * ImageListWeld.ImageSize.Height

        '++++++++++++++++++


        cboWeldA.DataSource = Nothing
        ' The keys of Weldtypes_Single become the item texts. Binding replaces the three items
        ' entered in the designer.
        cboWeldA.DisplayMember = "Key"
        cboWeldA.ValueMember = "Key"

        cboWeldA.DataSource = New BindingSource(GlobalWeld.Weldtypes_Single, Nothing)


        ' Type 1 maps to list index 0 with the fillet sizes shown. Any other type maps to index 1
        ' with the partial-penetration sizes shown, so exactly one size group is visible at a
        ' time.
        If GlobalWeld.weldC1.type = 1 Then

            cboWeldA.SelectedIndex = 0
            grbfillet1.Visible = True
            grbPartPen1.Visible = False
        Else
            ' Index 1 is used for every type other than 1, including type 3, which the type
            ' handler stores for this index.
            cboWeldA.SelectedIndex = 1
            grbfillet1.Visible = False
            grbPartPen1.Visible = True
        End If


        ' The id is copied as it is. Sizes get one decimal, matching the rounding the Validated
        ' handlers apply, e.g. a stored 4 is shown as 4.0.
        txt10.Text = GlobalWeld.weldC1.id

        txt12.Text = Format(GlobalWeld.weldC1.a_start, "#0.0")
        txt13.Text = Format(GlobalWeld.weldC1.a_end, "#0.0")
        txt14.Text = Format(GlobalWeld.weldC1.s_start, "#0.0")
        txt15.Text = Format(GlobalWeld.weldC1.s_end, "#0.0")
        txt16.Text = Format(GlobalWeld.weldC1.z_start, "#0.0")
        ' The length is shown as a whole number, e.g. 150.4 appears as "150", as in
        ' txt17_Validated.
        txt17.Text = Format(GlobalWeld.weldC1.l, "#0")

        ' respStep 0 checks the "0.5" button and 1 checks the "1" button. Any other value leaves
        ' both buttons as they were.
        If GlobalWeld.weldC1.respStep = 0 Then
            rbtn10.Checked = True
        ElseIf GlobalWeld.weldC1.respStep = 1 Then
            rbtn11.Checked = True
        End If

        ' Assigns the checkbox in both branches, so it always mirrors respSimplified.
        If GlobalWeld.weldC1.respSimplified Then
            chkSimpl1.Checked = True
        Else
            chkSimpl1.Checked = False
        End If


        ' ################################ WELD B #####################################################
        '######## MAT ################


        cboMatB.DataSource = Nothing
        ' Weld B gets its own BindingSource over the same MatSteelData, so its current position
        ' moves independently of weld A's list.
        cboMatB.DataSource = New BindingSource(GlobalMaterial.MatSteelData, Nothing)
        cboMatB.DisplayMember = "Key"
        cboMatB.ValueMember = "Key"

        ' Same key lookup as weld A, using weld B's material name.
        cboMatB.SelectedValue = GlobalWeld.weldC2.Mat.MatData.Name
        lblweldB_fuk.Text = "fuk = " & Format(GlobalWeld.weldC2.fuk, "#0") & " MPa"

        '++++++++++++++++++++++++++++++++++++++++

        cboWeldB.DrawMode = DrawMode.OwnerDrawVariable
        ' Same owner-drawn setup as cboWeldA, sharing ImageListWeld, so both lists show the same
        ' images per index.
        cboWeldB.DropDownStyle = ComboBoxStyle.DropDownList
        cboWeldB.MaxDropDownItems = ImageListWeld.Images.Count
        cboWeldB.ItemHeight = 1.1 * ImageListWeld.ImageSize.Height

        cboWeldB.DataSource = Nothing
        cboWeldB.DisplayMember = "Key"
        cboWeldB.ValueMember = "Key"
        ' Bound after DisplayMember and ValueMember, as for weld A, so the keys of
        ' Weldtypes_Single become the items.
        cboWeldB.DataSource = New BindingSource(GlobalWeld.Weldtypes_Single, Nothing)


        ' Same mapping as weld A: type 1 selects index 0 and the fillet group, any other type
        ' index 1 and the partial-penetration group.
        If GlobalWeld.weldC2.type = 1 Then
            cboWeldB.SelectedIndex = 0
            grbfillet2.Visible = True
            grbPartPen2.Visible = False
        Else
            cboWeldB.SelectedIndex = 1
            grbfillet2.Visible = False
            grbPartPen2.Visible = True
        End If

        ' Weld B fields are shown with the same formats as weld A: id as is, sizes with one
        ' decimal, length whole.
        txt20.Text = GlobalWeld.weldC2.id

        txt22.Text = Format(GlobalWeld.weldC2.a_start, "#0.0")
        txt23.Text = Format(GlobalWeld.weldC2.a_end, "#0.0")
        txt24.Text = Format(GlobalWeld.weldC2.s_start, "#0.0")
        txt25.Text = Format(GlobalWeld.weldC2.s_end, "#0.0")
        txt26.Text = Format(GlobalWeld.weldC2.z_start, "#0.0")
        txt27.Text = Format(GlobalWeld.weldC2.l, "#0")

        ' Same step mapping as weld A: 0 checks the "0.5" button, 1 checks the "1" button.
        If GlobalWeld.weldC2.respStep = 0 Then
            rbtn20.Checked = True
        ElseIf GlobalWeld.weldC2.respStep = 1 Then
            rbtn21.Checked = True
        End If

        If GlobalWeld.weldC2.respSimplified Then
            chkSimpl2.Checked = True
        Else
            chkSimpl2.Checked = False
        End If


        ' An inactive weld B hides the whole weld B group and checks chk2, so its inputs cannot be
        ' edited until chk2 is cleared again.
        If GlobalWeld.weldC2.respInactive = True Then
            chk2.Checked = True
            grb20.Visible = False
        Else
            chk2.Checked = False
            grb20.Visible = True
        End If
    End Sub


    Private Sub cboWeld1_SelectedIndexChanged(sender As Object, e As EventArgs)


    End Sub

    Private Sub frmWeldCapacity_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Draws one entry of cboWeldA. The image at the same index in ImageListWeld goes at the left
    ''' with the type text to its right. A selected row gets the GlobalWritePrint.BlueHatch fill
    ''' with white text, any other row a white fill with black text.
    ''' </summary>
    Private Sub cboWeld1_DrawItem(sender As Object, e As DrawItemEventArgs)

        ' The index is -1 when there is no item to draw; returning here keeps Items(i) and
        ' Images(e.Index) in range.
        If e.Index < 0 Then
            Return
        End If
        Dim r As Rectangle = e.Bounds
        Dim i As Integer = If(e.Index >= 0, e.Index, 0)
        If (e.State And DrawItemState.Selected) <> 0 Then
            e.Graphics.FillRectangle(GlobalWritePrint.BlueHatch, r)
            ' For a 16-pixel-wide image, the text starts 1.3 × 16 = 20.8 pixels from the row's
            ' left edge, just clear of the image.
            e.Graphics.DrawString(cboWeldA.Items(i).ToString(), e.Font,
                                  System.Drawing.Brushes.White, e.Bounds.Left + 1.3 * ImageListWeld.Images(e.Index).Width, e.Bounds.Top)

        Else
            e.Graphics.FillRectangle(System.Drawing.Brushes.White, r)
            e.Graphics.DrawString(cboWeldA.Items(i).ToString(), e.Font,
                                  System.Drawing.Brushes.Black, e.Bounds.Left + 1.3 * ImageListWeld.Images(e.Index).Width, e.Bounds.Top)

        End If

        ' The image is drawn last, over the filled background, 0.1 of its height below the row
        ' top, e.g. 1.6 pixels for a 16-pixel image. Every item index needs an image at that index
        ' in ImageListWeld.
        e.Graphics.DrawImage(ImageListWeld.Images(e.Index), e.Bounds.Left, CSng(e.Bounds.Top + 0.1 * ImageListWeld.Images(e.Index).Height))

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user's choice, not when WriteInput sets
    ''' SelectedIndex, so the stored type changes only through the user.
    ''' </summary>
    Private Sub cboWeldA_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboWeldA.SelectionChangeCommitted
        If Initializing Then
            Return
        End If

        ' Index 0 stores type 1 and shows the fillet group; index 1 stores type 3 and shows the
        ' partial-penetration group. Any other index leaves the type and the groups as they were,
        ' but still recalculates.
        Select Case cboWeldA.SelectedIndex

            Case Is = 0
                GlobalWeld.weldC1.type = 1
                grbfillet1.Visible = True
                grbPartPen1.Visible = False


            Case Is = 1
                GlobalWeld.weldC1.type = 3
                grbfillet1.Visible = False
                grbPartPen1.Visible = True

        End Select

        UpdateCalcWeld()

    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub cboMat1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMatA.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Looks the chosen key up in GlobalMaterial.MatSteelData and assigns that entry as weld A's
    ''' material data, then recalculates.
    ''' </summary>
    Private Sub cboMatA_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboMatA.SelectionChangeCommitted
        If Initializing Then
            Return
        End If

        GlobalWeld.weldC1.Mat.MatData = GlobalMaterial.MatSteelData(cboMatA.SelectedValue)
        UpdateCalcWeld()
        ' The label is refreshed after UpdateCalcWeld, so it shows weldC1.fuk as it stands after
        ' the recalculation.
        lblweldA_fuk.Text = "fuk = " & Format(GlobalWeld.weldC1.fuk, "#0") & " MPa"

    End Sub

    Private Sub txt14_TextChanged(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Parses weld A's start s, requires at least 1 mm, rounds it to one decimal and stores it in
    ''' weldC1.s_start. Below 1, the box is reset to 1 and refocused without storing, so the record
    ''' keeps its old value until the box validates again. Unparsable text shows a message,
    ''' refocuses and changes nothing.
    ''' </summary>
    Private Sub txt14_Validated(sender As Object, e As EventArgs) Handles txt14.Validated
        Dim value As Single

        With txt14
            Try
                ' GlobalVariables.convertDecimal does the parsing, and any exception it throws
                ' lands in the Catch below.
                value = GlobalVariables.convertDecimal(.Text)


                If value < 1 Then
                    MessageBox.Show(" s >= 1mm", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    ' VB converts the integer 1 to the text "1".
                    .Text = 1
                    ' With focus back in the box, leaving it again raises Validated again, and
                    ' that pass stores the corrected value.
                    .Focus()
                    Exit Sub
                End If

                ' Formatting and reading the text back makes the stored value equal the displayed
                ' one, e.g. 3.46 is shown as "3.5" and 3.5 is stored.
                .Text = Format(value, "#0.0")
                value = .Text
            Catch ex As Exception
                MessageBox.Show(" You Must Enter a numeric number ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                .Focus()
                Exit Sub

            End Try

            GlobalWeld.weldC1.s_start = value

        End With
        ' Reached only after a value was stored, because every early exit above also skips the
        ' recalculation.
        UpdateCalcWeld()

    End Sub

    ''' <summary>
    ''' Same steps as txt14_Validated for weld A's end s, with the added rule that s_end is not
    ''' below s_start.
    ''' </summary>
    Private Sub txt15_Validated(sender As Object, e As EventArgs) Handles txt15.Validated
        Dim value As Single

        With txt15
            Try
                value = GlobalVariables.convertDecimal(.Text)

                If value < 1 Then
                    MessageBox.Show(" s >= 1mm", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    .Text = 1
                    .Focus()
                    Exit Sub
                End If

                ' Compared with the stored weldC1.s_start, not the text in txt14. With s_start
                ' 5.0, an entry of 4 is refused and the box takes txt14's text, so leaving it
                ' again offers the start value.
                If value < GlobalWeld.weldC1.s_start Then
                    MessageBox.Show("  s-end >= s-start ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    txt15.Text = txt14.Text
                    .Focus()
                    Exit Sub
                End If

                .Text = Format(value, "#0.0")
                value = .Text
            Catch ex As Exception
                MessageBox.Show(" You Must Enter a numeric number ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                .Focus()
                Exit Sub

            End Try

            GlobalWeld.weldC1.s_end = value

        End With
        UpdateCalcWeld()


    End Sub

    ''' <summary>
    ''' Enter and Down move to the end value, and Up goes back to the type list. SuppressKeyPress
    ''' keeps Enter from reaching the single-line box, which would otherwise beep.
    ''' </summary>
    Private Sub txt14_KeyDown(sender As Object, e As KeyEventArgs) Handles txt14.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt15.Focus()
            Case Keys.Up
                cboWeldA.Focus()
        End Select
    End Sub

    Private Sub cboWeldB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboWeldB.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' Weld B counterpart of the weld A type handler: index 0 stores type 1 with the fillet group,
    ''' index 1 stores type 3 with the partial-penetration group.
    ''' </summary>
    Private Sub cboWeldB_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboWeldB.SelectionChangeCommitted
        If Initializing Then
            Return
        End If

        Select Case cboWeldB.SelectedIndex

            Case Is = 0
                GlobalWeld.weldC2.type = 1
                grbfillet2.Visible = True
                grbPartPen2.Visible = False

            Case Is = 1
                GlobalWeld.weldC2.type = 3
                grbfillet2.Visible = False
                grbPartPen2.Visible = True

        End Select

        UpdateCalcWeld()


    End Sub

    ''' <summary>
    ''' Mirrors the checkbox into weldC1.respSimplified and recalculates. It listens to
    ''' CheckedChanged, which WriteInput's assignments also raise, so the Initializing check is what
    ''' keeps loading from writing back.
    ''' </summary>
    Private Sub chkSimpl1_CheckedChanged(sender As Object, e As EventArgs) Handles chkSimpl1.CheckedChanged
        If Initializing Then
            Return
        End If

        If chkSimpl1.Checked Then

            GlobalWeld.weldC1.respSimplified = True

        Else

            GlobalWeld.weldC1.respSimplified = False

        End If
        UpdateCalcWeld()
    End Sub

    ''' <summary>
    ''' Weld B counterpart, writing weldC2.respSimplified.
    ''' </summary>
    Private Sub chkSimpl2_CheckedChanged(sender As Object, e As EventArgs) Handles chkSimpl2.CheckedChanged
        If Initializing Then
            Return
        End If

        If chkSimpl2.Checked Then

            GlobalWeld.weldC2.respSimplified = True

        Else

            GlobalWeld.weldC2.respSimplified = False

        End If
        UpdateCalcWeld()
    End Sub


    Private Sub txt10_TextChanged(sender As Object, e As EventArgs) Handles txt10.TextChanged

    End Sub

    ''' <summary>
    ''' Stores weld A's id exactly as typed, with no checks, then recalculates.
    ''' </summary>
    Private Sub txt10_Validated(sender As Object, e As EventArgs) Handles txt10.Validated

        GlobalWeld.weldC1.id = txt10.Text()
        UpdateCalcWeld()
    End Sub


    Private Sub txt20_TextChanged(sender As Object, e As EventArgs) Handles txt20.TextChanged


    End Sub


    ''' <summary>
    ''' Stores weld B's id exactly as typed, with no checks, then recalculates.
    ''' </summary>
    Private Sub txt20_Validated(sender As Object, e As EventArgs) Handles txt20.Validated
        GlobalWeld.weldC2.id = txt20.Text()
        UpdateCalcWeld()
    End Sub


    Private Sub cboMatA_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboMatA.SelectedValueChanged

    End Sub

    ''' <summary>
    ''' Runs on every index change of the weld B material list, including changes caused by binding
    ''' in WriteInput once Initializing is false. It takes the same steps as
    ''' cboMatB_SelectionChangeCommitted: it stores the selected material, recalculates and
    ''' refreshes the label.
    ''' </summary>
    Private Sub cboMatB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMatB.SelectedIndexChanged
        If Initializing Then
            Return
        End If

        GlobalWeld.weldC2.Mat.MatData = GlobalMaterial.MatSteelData(cboMatB.SelectedValue)
        UpdateCalcWeld()
        lblweldB_fuk.Text = "fuk = " & Format(GlobalWeld.weldC2.fuk, "#0") & " MPa"

    End Sub


    Private Sub txt24_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Weld B counterpart of txt14_Validated: start s of at least 1 mm, rounded to one decimal and
    ''' stored in weldC2.s_start.
    ''' </summary>
    Private Sub txt24_Validated(sender As Object, e As EventArgs) Handles txt24.Validated

        Dim value As Single

        With txt24
            Try
                value = GlobalVariables.convertDecimal(.Text)


                If value < 1 Then
                    MessageBox.Show(" s >= 1mm", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    .Text = 1
                    .Focus()
                    Exit Sub
                End If

                .Text = Format(value, "#0.0")
                value = .Text
            Catch ex As Exception
                MessageBox.Show(" You Must Enter a numeric number ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                .Focus()
                Exit Sub

            End Try

            GlobalWeld.weldC2.s_start = value

        End With
        UpdateCalcWeld()

    End Sub

    Private Sub txt25_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt26_TextChanged(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' Enter or Down moves on to the material list. Up goes back to the last size box of the weld's
    ''' type: end throat txt13 for type 1, otherwise z-start txt16. No SuppressKeyPress here, so the
    ''' key still reaches the box.
    ''' </summary>
    Private Sub txt10_KeyDown(sender As Object, e As KeyEventArgs) Handles txt10.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                cboMatA.Focus()
            Case Keys.Up
                If GlobalWeld.weldC1.type = 1 Then
                    txt13.Focus()
                Else
                    txt16.Focus()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Weld B counterpart: Enter or Down goes to cboMatB; Up goes to txt23 for type 1, otherwise to
    ''' txt26.
    ''' </summary>
    Private Sub txt20_KeyDown(sender As Object, e As KeyEventArgs) Handles txt20.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                cboMatB.Focus()
            Case Keys.Up
                If GlobalWeld.weldC2.type = 1 Then
                    txt23.Focus()
                Else
                    txt26.Focus()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Same drawing as for weld A, reading the text from cboWeldB and the image at the same index
    ''' from the shared ImageListWeld.
    ''' </summary>
    Private Sub cboWeldB_DrawItem(sender As Object, e As DrawItemEventArgs) Handles cboWeldB.DrawItem
        If e.Index < 0 Then
            Return
        End If
        Dim r As Rectangle = e.Bounds
        Dim i As Integer = If(e.Index >= 0, e.Index, 0)
        If (e.State And DrawItemState.Selected) <> 0 Then
            e.Graphics.FillRectangle(GlobalWritePrint.BlueHatch, r)
            e.Graphics.DrawString(cboWeldB.Items(i).ToString(), e.Font, Brushes.White, e.Bounds.Left + 1.3 * ImageListWeld.Images(e.Index).Width, e.Bounds.Top)
        Else
            e.Graphics.FillRectangle(System.Drawing.Brushes.White, r)
            e.Graphics.DrawString(cboWeldB.Items(i).ToString(), e.Font, Brushes.Black, e.Bounds.Left + 1.3 * ImageListWeld.Images(e.Index).Width, e.Bounds.Top)

        End If

        e.Graphics.DrawImage(ImageListWeld.Images(e.Index), e.Bounds.Left, CSng(e.Bounds.Top + 0.1 * ImageListWeld.Images(e.Index).Height))
    End Sub

    Private Sub frmWeldCapacity_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

    End Sub

    Private Sub frmWeldCapacity_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub


    ''' <summary>
    ''' Moves among weld B's partial-penetration boxes: Enter and Down go on to z-start, and Up goes
    ''' back to start s.
    ''' </summary>
    Private Sub txt25_KeyDown(sender As Object, e As KeyEventArgs) Handles txt25.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt26.Focus()
            Case Keys.Up
                txt24.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Down leaves the partial-penetration group for the weld B length box; Up returns to end s.
    ''' </summary>
    Private Sub txt26_KeyDown(sender As Object, e As KeyEventArgs) Handles txt26.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt27.Focus()
            Case Keys.Up
                txt25.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Up from weld B's first partial-penetration box returns to its type list.
    ''' </summary>
    Private Sub txt24_KeyDown(sender As Object, e As KeyEventArgs) Handles txt24.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt25.Focus()
            Case Keys.Up
                cboWeldB.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Stores whether weld B is inactive, hides or shows its group to match, and recalculates in
    ''' both cases.
    ''' </summary>
    Private Sub chk2_CheckedChanged(sender As Object, e As EventArgs) Handles chk2.CheckedChanged
        If Initializing Then
            Return
        End If

        If chk2.Checked Then
            GlobalWeld.weldC2.respInactive = True
            grb20.Visible = False
            UpdateCalcWeld()
        Else
            GlobalWeld.weldC2.respInactive = False
            grb20.Visible = True
            UpdateCalcWeld()
        End If
    End Sub

    ''' <summary>
    ''' Weld B counterpart of cboMatA_SelectionChangeCommitted: key lookup in MatSteelData,
    ''' recalculation, then the label from the recalculated weldC2.fuk.
    ''' </summary>
    Private Sub cboMatB_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboMatB.SelectionChangeCommitted

        If Initializing Then
            Return
        End If

        GlobalWeld.weldC2.Mat.MatData = GlobalMaterial.MatSteelData(cboMatB.SelectedValue)
        UpdateCalcWeld()
        lblweldB_fuk.Text = "fuk = " & Format(GlobalWeld.weldC2.fuk, "#0") & " MPa"

    End Sub

    Private Sub grb20_Enter(sender As Object, e As EventArgs) Handles grb20.Enter

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs)

    End Sub


    Private Sub txt26_TextChanged_1(sender As Object, e As EventArgs) Handles txt26.TextChanged

    End Sub

    ''' <summary>
    ''' Weld B's z-start must not be negative, so zero is accepted. An entry of -1 resets the box to
    ''' "0" and refocuses without storing; valid values are rounded to one decimal and stored in
    ''' weldC2.z_start.
    ''' </summary>
    Private Sub txt26_Validated(sender As Object, e As EventArgs) Handles txt26.Validated
        Dim value As Single

        With txt26
            Try
                value = GlobalVariables.convertDecimal(.Text)


                If value < 0 Then
                    MessageBox.Show(" z >= 0 mm", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    txt26.Text = 0
                    .Focus()
                    Exit Sub
                End If

                .Text = Format(value, "#0.0")
                value = .Text
            Catch ex As Exception
                MessageBox.Show(" You Must Enter a numeric number ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                .Focus()
                Exit Sub

            End Try

            GlobalWeld.weldC2.z_start = value

        End With
        UpdateCalcWeld()
    End Sub


    Private Sub txt25_TextChanged_1(sender As Object, e As EventArgs) Handles txt25.TextChanged

    End Sub

    ''' <summary>
    ''' Weld B counterpart of txt15_Validated: end s of at least 1 mm and not below the stored
    ''' weldC2.s_start.
    ''' </summary>
    Private Sub txt25_Validated(sender As Object, e As EventArgs) Handles txt25.Validated
        Dim value As Single

        With txt25
            Try
                value = GlobalVariables.convertDecimal(.Text)

                If value < 1 Then
                    MessageBox.Show(" s >= 1mm", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    .Text = 1
                    .Focus()
                    Exit Sub
                End If

                ' Compared with the stored start value, not txt24's text; a refused entry takes
                ' txt24's text.
                If value < GlobalWeld.weldC2.s_start Then
                    MessageBox.Show("  s-end >= s-start ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    txt25.Text = txt24.Text
                    .Focus()
                    Exit Sub
                End If

                .Text = Format(value, "#0.0")
                value = .Text
            Catch ex As Exception
                MessageBox.Show(" You Must Enter a numeric number ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                .Focus()
                Exit Sub

            End Try

            GlobalWeld.weldC2.s_end = value

        End With
        UpdateCalcWeld()

    End Sub

    Private Sub txt24_TextChanged_1(sender As Object, e As EventArgs) Handles txt24.TextChanged

    End Sub


    Private Sub txt22_TextChanged(sender As Object, e As EventArgs) Handles txt22.TextChanged

    End Sub


    Private Sub cboWeldA_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboWeldA.SelectedIndexChanged

    End Sub

    Private Sub cboWeldA_DrawItem(sender As Object, e As DrawItemEventArgs) Handles cboWeldA.DrawItem

        If e.Index < 0 Then
            Return
        End If
        Dim r As Rectangle = e.Bounds
        Dim i As Integer = If(e.Index >= 0, e.Index, 0)
        If (e.State And DrawItemState.Selected) <> 0 Then
            e.Graphics.FillRectangle(GlobalWritePrint.BlueHatch, r)

            e.Graphics.DrawString(cboWeldA.Items(i).ToString(), e.Font,
                                  System.Drawing.Brushes.White, e.Bounds.Left + 1.3 * ImageListWeld.Images(e.Index).Width, e.Bounds.Top)

        Else
            e.Graphics.FillRectangle(System.Drawing.Brushes.White, r)
            e.Graphics.DrawString(cboWeldA.Items(i).ToString(), e.Font,
                                  System.Drawing.Brushes.Black, e.Bounds.Left + 1.3 * ImageListWeld.Images(e.Index).Width, e.Bounds.Top)

        End If

        e.Graphics.DrawImage(ImageListWeld.Images(e.Index), e.Bounds.Left, CSng(e.Bounds.Top + 0.1 * ImageListWeld.Images(e.Index).Height))

    End Sub

    Private Sub rbtn10_CheckedChanged(sender As Object, e As EventArgs) Handles rbtn10.CheckedChanged

    End Sub

    ''' <summary>
    ''' Click fires only on user clicks, not when WriteInput sets Checked, so loading values never
    ''' writes respStep. The "0.5" button stores 0.
    ''' </summary>
    Private Sub rbtn10_Click(sender As Object, e As EventArgs) Handles rbtn10.Click
        If Initializing Then
            Return
        End If
        GlobalWeld.weldC1.respStep = 0
        UpdateCalcWeld()

    End Sub

    Private Sub rbtn11_CheckedChanged(sender As Object, e As EventArgs) Handles rbtn11.CheckedChanged

    End Sub

    ''' <summary>
    ''' The "1" button stores respStep 1 for weld A.
    ''' </summary>
    Private Sub rbtn11_Click(sender As Object, e As EventArgs) Handles rbtn11.Click
        If Initializing Then
            Return
        End If
        GlobalWeld.weldC1.respStep = 1
        UpdateCalcWeld()

    End Sub

    Private Sub rbtn20_CheckedChanged(sender As Object, e As EventArgs) Handles rbtn20.CheckedChanged

    End Sub

    ''' <summary>
    ''' The "0.5" button of weld B stores respStep 0.
    ''' </summary>
    Private Sub rbtn20_Click(sender As Object, e As EventArgs) Handles rbtn20.Click
        If Initializing Then
            Return
        End If
        GlobalWeld.weldC2.respStep = 0
        UpdateCalcWeld()

    End Sub

    Private Sub rbtn21_CheckedChanged(sender As Object, e As EventArgs) Handles rbtn21.CheckedChanged

    End Sub

    ''' <summary>
    ''' The "1" button of weld B stores respStep 1.
    ''' </summary>
    Private Sub rbtn21_Click(sender As Object, e As EventArgs) Handles rbtn21.Click
        If Initializing Then
            Return
        End If
        GlobalWeld.weldC2.respStep = 1
        UpdateCalcWeld()

    End Sub

    ''' <summary>
    ''' Weld A's z-start must not be negative, so zero is accepted. A negative entry resets the box
    ''' to "0" and refocuses without storing; valid values are rounded to one decimal and stored in
    ''' weldC1.z_start.
    ''' </summary>
    Private Sub txt16_Validated(sender As Object, e As EventArgs) Handles txt16.Validated

        Dim value As Single

        With txt16
            Try
                value = GlobalVariables.convertDecimal(.Text)


                If value < 0 Then
                    MessageBox.Show(" z >= 0 mm", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    txt16.Text = 0
                    .Focus()
                    Exit Sub
                End If

                .Text = Format(value, "#0.0")
                value = .Text
            Catch ex As Exception
                MessageBox.Show(" You Must Enter a numeric number ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                .Focus()
                Exit Sub

            End Try

            GlobalWeld.weldC1.z_start = value

        End With
        UpdateCalcWeld()
    End Sub

    Private Sub txt14_TextChanged_1(sender As Object, e As EventArgs) Handles txt14.TextChanged

    End Sub

    Private Sub txt12_TextChanged(sender As Object, e As EventArgs) Handles txt12.TextChanged

    End Sub

    ''' <summary>
    ''' Weld A's start throat a must be at least 2 mm. A smaller entry resets the box to "2" and
    ''' refocuses without storing; valid values are rounded to one decimal, e.g. 4.25 to "4.3", and
    ''' stored in weldC1.a_start.
    ''' </summary>
    Private Sub txt12_Validated(sender As Object, e As EventArgs) Handles txt12.Validated
        Dim value As Single

        With txt12
            Try
                value = GlobalVariables.convertDecimal(.Text)


                If value < 2 Then
                    MessageBox.Show(" a >= 2 mm", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    txt12.Text = 2
                    .Focus()
                    Exit Sub
                End If

                .Text = Format(value, "#0.0")
                value = .Text
            Catch ex As Exception
                MessageBox.Show(" You Must Enter a numeric number ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                .Focus()
                Exit Sub

            End Try

            GlobalWeld.weldC1.a_start = value

        End With
        UpdateCalcWeld()

    End Sub

    Private Sub txt13_TextChanged(sender As Object, e As EventArgs) Handles txt13.TextChanged

    End Sub

    ''' <summary>
    ''' Weld A's end throat a must be at least 2 mm and not below the stored a_start. The minimum is
    ''' checked first, so an entry of 1 always gets the 2 mm message.
    ''' </summary>
    Private Sub txt13_Validated(sender As Object, e As EventArgs) Handles txt13.Validated
        Dim value As Single

        With txt13
            Try
                value = GlobalVariables.convertDecimal(.Text)


                If value < 2 Then
                    MessageBox.Show(" a >= 2 mm", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    txt13.Text = 2
                    .Focus()
                    Exit Sub
                End If

                ' With a_start 5.0, an entry of 4 passes the 2 mm check but is refused here; the
                ' box takes txt12's text and nothing is stored.
                If value < GlobalWeld.weldC1.a_start Then
                    MessageBox.Show("  a >= a-start ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    txt13.Text = txt12.Text
                    .Focus()
                    Exit Sub
                End If

                .Text = Format(value, "#0.0")
                value = .Text
            Catch ex As Exception
                MessageBox.Show(" You Must Enter a numeric number ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                .Focus()
                Exit Sub

            End Try

            GlobalWeld.weldC1.a_end = value

        End With
        UpdateCalcWeld()
    End Sub

    ''' <summary>
    ''' Weld B counterpart of txt12_Validated, storing weldC2.a_start with the same 2 mm minimum.
    ''' </summary>
    Private Sub txt22_Validated(sender As Object, e As EventArgs) Handles txt22.Validated
        Dim value As Single

        With txt22
            Try
                value = GlobalVariables.convertDecimal(.Text)


                If value < 2 Then
                    MessageBox.Show(" a >= 2 mm", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    txt22.Text = 2
                    .Focus()
                    Exit Sub
                End If

                .Text = Format(value, "#0.0")
                value = .Text
            Catch ex As Exception
                MessageBox.Show(" You Must Enter a numeric number ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                .Focus()
                Exit Sub

            End Try

            GlobalWeld.weldC2.a_start = value

        End With
        UpdateCalcWeld()
    End Sub

    Private Sub txt23_TextChanged(sender As Object, e As EventArgs) Handles txt23.TextChanged

    End Sub

    ''' <summary>
    ''' Weld B counterpart of txt13_Validated: at least 2 mm and not below the stored
    ''' weldC2.a_start.
    ''' </summary>
    Private Sub txt23_Validated(sender As Object, e As EventArgs) Handles txt23.Validated
        Dim value As Single

        With txt23
            Try
                value = GlobalVariables.convertDecimal(.Text)


                If value < 2 Then
                    MessageBox.Show(" a >= 2 mm", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    txt23.Text = 2
                    .Focus()
                    Exit Sub
                End If

                If value < GlobalWeld.weldC2.a_start Then
                    MessageBox.Show("  a >= a-start ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    txt23.Text = txt22.Text
                    .Focus()
                    Exit Sub
                End If

                .Text = Format(value, "#0.0")
                value = .Text
            Catch ex As Exception
                MessageBox.Show(" You Must Enter a numeric number ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                .Focus()
                Exit Sub

            End Try

            GlobalWeld.weldC2.a_end = value

        End With
        UpdateCalcWeld()
    End Sub

    ''' <summary>
    ''' Enter and Down go to the end throat; Up returns to the type list.
    ''' </summary>
    Private Sub txt12_KeyDown(sender As Object, e As KeyEventArgs) Handles txt12.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt13.Focus()
            Case Keys.Up
                cboWeldA.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Weld B: Enter and Down go to end throat txt23; Up returns to cboWeldB.
    ''' </summary>
    Private Sub txt22_KeyDown(sender As Object, e As KeyEventArgs) Handles txt22.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt23.Focus()
            Case Keys.Up
                cboWeldB.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Down from weld B's last fillet box wraps round to the id box txt20, skipping the length box.
    ''' </summary>
    Private Sub txt23_KeyDown(sender As Object, e As KeyEventArgs) Handles txt23.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt20.Focus()
            Case Keys.Up
                txt22.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Down from weld A's last fillet box wraps round to the id box txt10, skipping the length box.
    ''' </summary>
    Private Sub txt13_KeyDown(sender As Object, e As KeyEventArgs) Handles txt13.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt10.Focus()
            Case Keys.Up
                txt12.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter and Down go on to z-start; Up goes back to start s.
    ''' </summary>
    Private Sub txt15_KeyDown(sender As Object, e As KeyEventArgs) Handles txt15.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt16.Focus()
            Case Keys.Up
                txt14.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Down leaves the partial-penetration group for the weld A length box.
    ''' </summary>
    Private Sub txt16_KeyDown(sender As Object, e As KeyEventArgs) Handles txt16.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt17.Focus()
            Case Keys.Up
                txt15.Focus()
        End Select
    End Sub

    Private Sub txt20_LostFocus(sender As Object, e As EventArgs) Handles txt20.LostFocus

    End Sub

    Private Sub txt23_LostFocus(sender As Object, e As EventArgs) Handles txt23.LostFocus

    End Sub

    Private Sub txt15_Layout(sender As Object, e As LayoutEventArgs) Handles txt15.Layout

    End Sub

    Private Sub txt15_TextChanged(sender As Object, e As EventArgs) Handles txt15.TextChanged

    End Sub

    Private Sub txt16_TextChanged(sender As Object, e As EventArgs) Handles txt16.TextChanged

    End Sub

    Private Sub txt25_LostFocus(sender As Object, e As EventArgs) Handles txt25.LostFocus

    End Sub

    Private Sub txt17_TextChanged(sender As Object, e As EventArgs) Handles txt17.TextChanged

    End Sub

    ''' <summary>
    ''' Weld A's length must be at least 20. It is rounded to a whole number before storing, e.g.
    ''' 123.6 shows as "124" and 124 is stored in weldC1.l. A smaller entry resets the box to "20"
    ''' and refocuses without storing.
    ''' </summary>
    Private Sub txt17_Validated(sender As Object, e As EventArgs) Handles txt17.Validated
        Dim value As Single

        With txt17
            Try
                value = GlobalVariables.convertDecimal(.Text)


                If value < 20 Then
                    MessageBox.Show(" Input >= 20 ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    txt17.Text = 20
                    .Focus()
                    Exit Sub
                End If

                .Text = Format(value, "#0")
                value = .Text
            Catch ex As Exception
                MessageBox.Show(" You Must Enter a numeric number ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                .Focus()
                Exit Sub

            End Try

            GlobalWeld.weldC1.l = value

        End With
        UpdateCalcWeld()
    End Sub

    Private Sub txt27_TextChanged(sender As Object, e As EventArgs) Handles txt27.TextChanged

    End Sub

    ''' <summary>
    ''' Weld B counterpart: at least 20, rounded to a whole number and stored in weldC2.l.
    ''' </summary>
    Private Sub txt27_Validated(sender As Object, e As EventArgs) Handles txt27.Validated
        Dim value As Single

        With txt27
            Try
                value = GlobalVariables.convertDecimal(.Text)


                If value < 20 Then
                    MessageBox.Show(" Input >= 20 ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    txt27.Text = 20
                    .Focus()
                    Exit Sub
                End If

                .Text = Format(value, "#0")
                value = .Text
            Catch ex As Exception
                MessageBox.Show(" You Must Enter a numeric number ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                .Focus()
                Exit Sub

            End Try

            GlobalWeld.weldC2.l = value

        End With
        UpdateCalcWeld()

    End Sub

    Private Sub txt16_Layout(sender As Object, e As LayoutEventArgs) Handles txt16.Layout

    End Sub

    ''' <summary>
    ''' Down from the length box wraps round to the id box. Up always goes to z-start txt16,
    ''' whichever size group is visible.
    ''' </summary>
    Private Sub txt17_KeyDown(sender As Object, e As KeyEventArgs) Handles txt17.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt10.Focus()
            Case Keys.Up
                txt16.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Weld B: Down wraps round to id box txt20, and Up always goes to z-start txt26.
    ''' </summary>
    Private Sub txt27_KeyDown(sender As Object, e As KeyEventArgs) Handles txt27.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt20.Focus()
            Case Keys.Up
                txt26.Focus()
        End Select
    End Sub
End Class
