Imports Globals

''' <summary>
''' Edits the two weld records GlobalWeld.weldD1 (weld A) and weldD2 (weld B) through two matching
''' sets of controls. The constructor raises Initializing, builds the controls and calls WriteInput
''' to copy both records into them, so handlers fired while loading exit early instead of writing
''' back. After that, each user edit goes through a handler that checks it against the record's
''' other sizes, stores it and calls UpdateCalcWeld, which runs calcWeldDetail and repaints every
''' open form. The weld type index decides which size inputs, recommendation buttons and keyboard
''' path are in use.
''' </summary>
Public Class frmWeldDetail

#Region "SubRoutines"

    ''' <summary>
    ''' True from the start of the constructor until its end. Every handler that writes to
    ''' GlobalWeld or recalculates checks it first, so combo selections, spin-box values and check
    ''' states set while loading do not echo back into the records or start calculations. Only the
    ''' constructor sets it, so a later call to WriteInput runs with it False.
    ''' </summary>
    Private Initializing As Boolean
    Public box As Form                 'used for to draw on screen

#End Region

    ''' <summary>
    ''' Order matters: the flag goes up before InitializeComponent and WriteInput, and the records
    ''' are calculated once with UpdateCalcWeld before any edit, so other forms start from results
    ''' that match the loaded values.
    ''' </summary>
    Public Sub New()

        ' Initialize the components.
        Initializing = True

        ' Initialize the components.
        Initializing = True
        InitializeComponent()
        '========================================
        Call WriteInput()
        '
        '========================================
        Call UpdateCalcWeld()
        '
        Me.lblweldA_fuk.Text = "fuk = " & Format(GlobalWeld.weldD1.fuk, "#0") & " MPa"
        Me.lblweldb_fuk.Text = "fuk = " & Format(GlobalWeld.weldD2.fuk, "#0") & " MPa"
        '
        If GlobalMain.Main.Demo Then
            ' In demo mode the material combos are disabled, so their SelectionChangeCommitted
            ' handlers cannot run and MatData stays as loaded.
            Me.cboMatA.Enabled = False
            Me.cboMatB.Enabled = False
        End If
        '
        '
        Initializing = False

    End Sub

    ''' <summary>
    ''' Copies both weld records into the controls: material, weld type, id, thickness, stresses,
    ''' throat sizes, recommendation captions, the simplified flag and, for weld B only, the
    ''' inactive flag. It only reads GlobalWeld and SetupWeld. If called after construction,
    ''' Initializing is False, so each assignment that changes a control raises that control's
    ''' handler, which stores the value again, may run its range check and recalculates.
    ''' </summary>
    Public Sub WriteInput()
        'material
        Me.cboMatA.DataSource = Nothing
        ' The DataSource is cleared first so the combo can be rebound when WriteInput runs again.
        ' Key as both display and value member makes SelectedValue the dictionary key; it is
        ' matched here against the material name and used to index MatSteelData in
        ' cboMatA_SelectionChangeCommitted.
        Me.cboMatA.DataSource = New BindingSource(MatSteelData, Nothing)
        Me.cboMatA.DisplayMember = "Key"
        Me.cboMatA.ValueMember = "Key"
        Me.cboMatA.SelectedValue = GlobalWeld.weldD1.Mat.MatData.Name
        Me.lblweldA_fuk.Text = "fuk = " & Format(GlobalWeld.weldD1.fuk, "#0") & " MPa"
        '
        'weld
        Dim i, maxnum As Integer
        Dim Tip As String
        'string array to store weld types
        Dim Cinematism(ImageListWeld.Images.Count - 1) As String
        For i = 0 To ImageListWeld.Images.Count - 1
            Cinematism(i) = GlobalWeld.Weldtypes_Double(i)
        Next i
        '
        Me.cboWeldA.DrawMode = DrawMode.OwnerDrawVariable
        ' OwnerDrawVariable hands the painting of each entry to cboWeldA_DrawItem, which puts an
        ' ImageListWeld icon beside the text; DropDownList stops the user from typing a type that
        ' is not in the list.
        Me.cboWeldA.DropDownStyle = ComboBoxStyle.DropDownList
        ' One row per icon, so the list opens without scrolling for up to that many entries.
        Me.cboWeldA.MaxDropDownItems = ImageListWeld.Images.Count
        ' Item height is 1.1 times the icon height, leaving a margin into which DrawItem shifts
        ' the icon down; a 16-pixel icon gives 17.6, which the Integer property rounds to 18.
        Me.cboWeldA.ItemHeight = 1.1 * ImageListWeld.ImageSize.Height
        '
        '
        'add a combobox item
        Me.cboWeldA.DataSource = Nothing
        Me.cboWeldA.DisplayMember = "Key"
        Me.cboWeldA.ValueMember = "Key"
        ' Bound after the members are set, this replaces the three entries added in the designer
        ' with the contents of GlobalWeld.Weldtypes_Double. The record's type is then used
        ' directly as the list index, so it must lie between 0 and the item count minus one, or
        ' the SelectedIndex assignment throws.
        Me.cboWeldA.DataSource = New BindingSource(GlobalWeld.Weldtypes_Double, Nothing)
        '
        Me.cboWeldA.SelectedIndex = GlobalWeld.weldD1.type
        txt10.Text = GlobalWeld.weldD1.id
        '
        Me.nudtA.Value = GlobalWeld.weldD1.t
        ' Stresses are shown with one decimal; the Validated handlers parse this rounded text and
        ' store it.
        txt12.Text = Format(GlobalWeld.weldD1.Sig, "#0.0")
        txt13.Text = Format(GlobalWeld.weldD1.Tau, "#0.0")
        '
        'Fillet
        Me.nudaA.Value = GlobalWeld.weldD1.aFW
        'Part Pen
        Me.nudsA.Value = GlobalWeld.weldD1.s
        ' Each spin box only takes values inside its designer range: t, a and s from 1 to 150, and
        ' z from 0 to 150, since nudzA has no Minimum. A stored size outside its box's range makes
        ' that Value assignment throw.
        Me.nudzA.Value = GlobalWeld.weldD1.z
        '
        Select Case GlobalWeld.weldD1.type
            ' Types 0 and 1 use only the fillet throat a, so the part-penetration group and its
            ' button are hidden; 2 and 3 use only s and z; 4 shows both. The same mapping is
            ' repeated in cboweldA_SelectionChangeCommitted and must change with it. A type
            ' outside 0 to 4 matches no case and leaves visibility as it was.
            Case 0, 1
                grb10.Visible = False
                lbl14.Visible = True
                Me.nudaA.Visible = True
                Me.btnAFw.Visible = True
                Me.btnAPP.Visible = False
            Case 2, 3
                grb10.Visible = True
                lbl14.Visible = False
                Me.nudaA.Visible = False
                Me.btnAFw.Visible = False
                Me.btnAPP.Visible = True
            Case 4
                grb10.Visible = True
                lbl14.Visible = True
                Me.nudaA.Visible = True
                Me.btnAFw.Visible = True
                Me.btnAPP.Visible = True
        End Select
        '
        '
        Me.btnAFw.Text = "Fillet: " & Format(SetupWeld.weldA_aFactor, "#0.00")
        ' The captions show the SetupWeld factors that btnAFw_Click and btnAPP_Click multiply by
        ' the plate thickness, so they match what a click applies; a factor of 0.7 reads as
        ' Fillet: 0.70.
        Tip = "PP: s = " & Format(SetupWeld.weldA_sFactor, "#0.00") & "  ;"
        Tip = Tip & "z = " & Format(SetupWeld.weldA_zFactor, "#0.00")
        btnAPP.Text = Tip
        '
        '
        If GlobalWeld.weldD1.respSimplified Then
            ' When the state changes while Initializing is False, this raises
            ' ChkWeldAsimpl_CheckedChanged, which writes the same flag back and recalculates.
            Me.ChkWeldAsimpl.Checked = True
        Else
            Me.ChkWeldAsimpl.Checked = False
        End If
        '
        '
        'material
        Me.cboMatB.DataSource = Nothing
        ' Same binding as weld A, against the same MatSteelData dictionary. Each combo gets its
        ' own BindingSource, so the two selections move independently instead of sharing one
        ' current position.
        Me.cboMatB.DataSource = New BindingSource(MatSteelData, Nothing)
        Me.cboMatB.DisplayMember = "Key"
        Me.cboMatB.ValueMember = "Key"
        Me.cboMatB.SelectedValue = GlobalWeld.weldD2.Mat.MatData.Name
        Me.lblweldb_fuk.Text = "fuk = " & Format(GlobalWeld.weldD2.fuk, "#0") & " MPa"
        '
        'weld
        Me.cboWeldB.DrawMode = DrawMode.OwnerDrawVariable
        Me.cboWeldB.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cboWeldB.MaxDropDownItems = ImageListWeld.Images.Count
        Me.cboWeldB.ItemHeight = 1.1 * ImageListWeld.ImageSize.Height
        '
        'add a combobox item
        Me.cboWeldB.DataSource = Nothing
        ' As for weld A, SelectedIndex below takes weldD2.type directly, so it must be a valid
        ' list index.
        Me.cboWeldB.DisplayMember = "Key"
        Me.cboWeldB.ValueMember = "Key"
        '
        Me.cboWeldB.DataSource = New BindingSource(GlobalWeld.Weldtypes_Double, Nothing)
        '
        Me.cboWeldB.SelectedIndex = GlobalWeld.weldD2.type
        txt20.Text = GlobalWeld.weldD2.id
        Me.nudtB.Value = GlobalWeld.weldD2.t
        txt22.Text = Format(GlobalWeld.weldD2.Sig, "#0.0")
        txt23.Text = Format(GlobalWeld.weldD2.Tau, "#0.0")
        'Fillet
        Me.nudaB.Value = GlobalWeld.weldD2.aFW
        'Part Pen
        Me.nudsB.Value = GlobalWeld.weldD2.s
        Me.nudzB.Value = GlobalWeld.weldD2.z
        '
        Select Case GlobalWeld.weldD2.type
            ' Same type-to-visibility mapping as weld A, applied to weld B's controls; it is
            ' repeated in cboWeldB_SelectionChangeCommitted.
            Case 0, 1
                grb20.Visible = False
                lbl24.Visible = True
                Me.nudaB.Visible = True
                Me.btnBFw.Visible = True
                Me.btnBPP.Visible = False
            Case 2, 3
                grb20.Visible = True
                lbl24.Visible = False
                Me.nudaB.Visible = False
                Me.btnBFw.Visible = False
                Me.btnBPP.Visible = True
            Case 4
                grb20.Visible = True
                lbl24.Visible = True
                Me.nudaB.Visible = True
                Me.btnBFw.Visible = True
                Me.btnBPP.Visible = True
        End Select
        '
        '
        Me.btnBFw.Text = "Fillet: " & Format(SetupWeld.weldB_aFactor, "#0.00")
        ' Weld B has its own factors in SetupWeld, so the two recommendation panels can differ for
        ' the same thickness.
        Tip = "PP: s = " & Format(SetupWeld.weldB_sFactor, "#0.00") & "  ;"
        Tip = Tip & "z = " & Format(SetupWeld.weldB_zFactor, "#0.00")
        btnBPP.Text = Tip
        '
        '
        If GlobalWeld.weldD2.respSimplified Then
            chkWeldBSimpl.Checked = True
        Else
            chkWeldBSimpl.Checked = False
        End If
        '
        '
        'inactive
        If GlobalWeld.weldD2.respInactive Then
            ' An inactive weld B hides its whole panel grb2, while chk2 sits outside that panel
            ' and stays visible so the weld can be switched back on.
            chk2.Checked = True
            Me.grb2.Visible = False
        Else
            chk2.Checked = False
            Me.grb2.Visible = True
        End If
        '
        '
    End Sub

    ''' <summary>
    ''' Every handler that stores a value ends here. calcWeldDetail works on the global records,
    ''' then each open form is repainted so drawings and results pick up the new values. A click
    ''' that also changes a spin box reaches this method twice: once through the spin box's handler
    ''' and once directly.
    ''' </summary>
    Public Sub UpdateCalcWeld()

        'call to update other variables
        '========================================
        Call calcWeldDetail()
        '
        'refresh all forms
        '========================================
        Dim prForm As Form
        ' Refresh invalidates and repaints each form at once, this one included.
        For Each PrForm In Application.OpenForms
            PrForm.Refresh()
        Next
    End Sub

    ''' <summary>
    ''' Fires only on a user choice, not on the SelectedIndex set in WriteInput. The index is stored
    ''' first because the visibility switch below and the key handlers read the type from weldD1.
    ''' </summary>
    Private Sub cboweldA_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboWeldA.SelectionChangeCommitted
        If initializing Then Exit Sub
        '
        GlobalWeld.weldD1.type = Me.cboWeldA.SelectedIndex
        '
        Select Case GlobalWeld.weldD1.type

            Case 0, 1
                grb10.Visible = False
                lbl14.Visible = True
                Me.nudaA.Visible = True
                Me.btnAFw.Visible = True
                Me.btnAPP.Visible = False
            Case 2, 3
                grb10.Visible = True
                lbl14.Visible = False
                Me.nudaA.Visible = False
                Me.btnAFw.Visible = False
                Me.btnAPP.Visible = True
            Case 4
                grb10.Visible = True
                lbl14.Visible = True
                Me.nudaA.Visible = True
                Me.btnAFw.Visible = True
                Me.btnAPP.Visible = True
        End Select
        '
        Call UpdateCalcWeld()

    End Sub

    Private Sub txt11_KeyDown(sender As Object, e As KeyEventArgs)

        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt12.Focus()
            Case Keys.Up
                cboMatA.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Runs when focus leaves the box after validation. If convertDecimal fails, the Catch shows a
    ''' message and returns focus, leaving weldD1.Sig unchanged. A negative value is replaced in the
    ''' box by 0 but not stored, so Sig keeps its previous value until the box is validated again.
    ''' </summary>
    Private Sub txt12_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt12.Validated
        'check numeric
        '
        Dim newvalue As Single
        Dim ctl As TextBox = txt12
        '
        Try
            newvalue = convertDecimal(ctl.Text)
            If newvalue < 0 Then
                MsgBox(" Sig >= 0 ")
                ctl.Text = 0
                ctl.Focus()
                Exit Sub
            Else
                ' Reading the formatted text back makes the stored value equal the value shown:
                ' 12.34 is displayed as 12.3 and stored as 12.3.
                ctl.Text = Format(newvalue, "#0.0")
                newvalue = ctl.Text
            End If
        Catch Err As Exception
            MsgBox(" You Must Enter a numeric number ")
            ctl.Focus()
            Exit Sub
        End Try
        '
        GlobalWeld.weldD1.Sig = newvalue
        Call UpdateCalcWeld()

    End Sub

    Private Sub txt102_TabStopChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub txt32_TextChanged(sender As Object, e As EventArgs) Handles txt13.TextChanged
    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles grb1.Enter
    End Sub

    Private Sub frmWeld_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub

    ''' <summary>
    ''' Same checks, rounding and storage as txt12_Validated, applied to weld A's Tau.
    ''' </summary>
    Private Sub txt13_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt13.Validated
        'check numeric
        '
        Dim newvalue As Single
        Dim ctl As TextBox = txt13
        '
        Try
            newvalue = convertDecimal(ctl.Text)
            If newvalue < 0 Then
                MsgBox(" Tau >= 0 ")
                ctl.Text = 0
                ctl.Focus()
                Exit Sub
            Else
                ctl.Text = Format(newvalue, "#0.0")
                newvalue = ctl.Text
            End If
        Catch Err As Exception
            MsgBox(" You Must Enter a numeric number ")
            ctl.Focus()
            Exit Sub
        End Try
        GlobalWeld.weldD1.Tau = newvalue
        Call UpdateCalcWeld()

    End Sub

    Private Sub txt31_TextChanged(sender As Object, e As EventArgs) Handles txt12.TextChanged
    End Sub

    ''' <summary>
    ''' Replaces the record's material data with the dictionary entry for the chosen key. The label
    ''' is written after UpdateCalcWeld, so it shows weldD1.fuk as it reads once the recalculation
    ''' has run.
    ''' </summary>
    Private Sub cboMatA_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboMatA.SelectionChangeCommitted
        If initializing Then Exit Sub
        '
        GlobalWeld.weldD1.Mat.MatData = MatSteelData(cboMatA.SelectedValue)
        Call UpdateCalcWeld()
        Me.lblweldA_fuk.Text = "fuk = " & Format(GlobalWeld.weldD1.fuk, "#0") & " MPa"

    End Sub

    ''' <summary>
    ''' The id is stored as typed, with no checks; empty text is stored too.
    ''' </summary>
    Private Sub txt10_Validated(sender As Object, e As EventArgs) Handles txt10.Validated
        '
        GlobalWeld.weldD1.id = txt10.Text
        Call UpdateCalcWeld()

    End Sub

    Private Sub txt02_TextChanged(sender As Object, e As EventArgs) Handles txt20.TextChanged
    End Sub

    ''' <summary>
    ''' Weld B's id, stored as typed, like weld A's.
    ''' </summary>
    Private Sub txt20_Validated(sender As Object, e As EventArgs) Handles txt20.Validated
        '
        GlobalWeld.weldD2.id = txt20.Text
        Call UpdateCalcWeld()
    End Sub

    Private Sub cbowelda_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles cboWeldA.MeasureItem
    End Sub

    ''' <summary>
    ''' Paints one entry of the owner-drawn type list; e.Index is -1 when there is no item to draw,
    ''' and the outer test skips that case. The icon is taken from ImageListWeld at the item's own
    ''' index, so the list order must match the image order and there must be at least as many
    ''' images as items.
    ''' </summary>
    Private Sub cboWeldA_DrawItem(sender As Object, e As DrawItemEventArgs) Handles cboWeldA.DrawItem
        If e.Index >= 0 Then
            Dim rect = e.Bounds

            Dim index As Integer
            If e.Index >= 0 Then
                index = e.Index
            Else
                index = 0
            End If

            ' A selected entry gets the BlueHatch brush with white text, any other a white
            ' background with black text. The text starts at 1.3 times the icon width so the icon
            ' at the left edge does not cover it: 20.8 pixels for a 16-pixel icon.
            If (e.State And DrawItemState.Selected) <> 0 Then
                e.Graphics.FillRectangle(GlobalWritePrint.BlueHatch, rect)  'background
                e.Graphics.DrawString(cboWeldA.Items(index).ToString(), e.Font, Brushes.White, e.Bounds.Left + 1.3 * ImageListWeld.Images(e.Index).Width, e.Bounds.Top)
            Else
                e.Graphics.FillRectangle(Brushes.White, rect)  'background
                e.Graphics.DrawString(cboWeldA.Items(index).ToString(), e.Font, Brushes.Black, e.Bounds.Left + 1.3 * ImageListWeld.Images(e.Index).Width, e.Bounds.Top)
            End If
            ' The icon is drawn last, over the background, and moved down by a tenth of its
            ' height: 1.6, rounded to 2 pixels, for a 16-pixel icon.
            e.Graphics.DrawImage(ImageListWeld.Images(e.Index), e.Bounds.Left, e.Bounds.Top + CInt(0.1 * ImageListWeld.Images(e.Index).Height))
        End If

    End Sub

    Private Sub txt14_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt11_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt10_TextChanged(sender As Object, e As EventArgs) Handles txt10.TextChanged

    End Sub

    ''' <summary>
    ''' The id box is the first and last stop of weld A's keyboard cycle. Enter or Down goes to the
    ''' material; Up goes back to the last size input, which is z for types above 1 and a for types
    ''' 0 and 1.
    ''' </summary>
    Private Sub txt10_KeyDown(sender As Object, e As KeyEventArgs) Handles txt10.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                cboMatA.Focus()
            Case Keys.Up
                If GlobalWeld.weldD1.type > 1 Then
                    nudzA.Focus()
                Else
                    nudaA.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter and Down move to the next field, Up to the previous one. SuppressKeyPress keeps the
    ''' key from reaching the box, so Enter does not beep in the single-line text box.
    ''' </summary>
    Private Sub txt12_KeyDown(sender As Object, e As KeyEventArgs) Handles txt12.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt13.Focus()
            Case Keys.Up
                nudtA.Focus()
        End Select
    End Sub

    Private Sub txt13_KeyDown(sender As Object, e As KeyEventArgs) Handles txt13.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                cboWeldA.Focus()
            Case Keys.Up
                txt12.Focus()
        End Select
    End Sub

    Private Sub cboMat1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMatA.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Suppressing the key makes Down move focus to the thickness instead of stepping the combo to
    ''' its next material.
    ''' </summary>
    Private Sub cboMat1_KeyDown(sender As Object, e As KeyEventArgs) Handles cboMatA.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                Me.nudtA.Focus()
            Case Keys.Up
                txt10.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' Enter or Down goes to the first size input the current type shows: a for types 0, 1 and 4, s
    ''' for types 2 and 3, matching the visibility rules in WriteInput.
    ''' </summary>
    Private Sub cboFillet1_KeyDown(sender As Object, e As KeyEventArgs) Handles cboWeldA.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                Select Case GlobalWeld.weldD1.type
                    Case 0, 1, 4
                        Me.nudaA.Focus()
                    Case 2, 3
                        Me.nudsA.Focus()
                End Select
                e.SuppressKeyPress = True
            Case Keys.Up
                txt13.Focus()
        End Select


    End Sub

    Private Sub txt15_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt16_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt25_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Weld B counterpart of cboMatA_SelectionChangeCommitted, with the same order: recalculate,
    ''' then update the label.
    ''' </summary>
    Private Sub cboMatB_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboMatB.SelectionChangeCommitted
        If initializing Then Exit Sub
        '
        GlobalWeld.weldD2.Mat.MatData = MatSteelData(cboMatB.SelectedValue)
        Call UpdateCalcWeld()
        Me.lblweldb_fuk.Text = "fuk = " & Format(GlobalWeld.weldD2.fuk, "#0") & " MPa"

    End Sub

    Private Sub txt21_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt22_TextChanged(sender As Object, e As EventArgs) Handles txt22.TextChanged

    End Sub

    Private Sub txt10_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txt10.Validating

    End Sub

    ''' <summary>
    ''' Start and end of weld B's keyboard cycle; it mirrors txt10_KeyDown using weldD2's type.
    ''' </summary>
    Private Sub txt20_KeyDown(sender As Object, e As KeyEventArgs) Handles txt20.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                cboMatB.Focus()
            Case Keys.Up
                If GlobalWeld.weldD2.type > 1 Then
                    nudzB.Focus()
                Else
                    nudaB.Focus()
                End If
        End Select

    End Sub

    Private Sub txt22_KeyDown(sender As Object, e As KeyEventArgs) Handles txt22.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt23.Focus()
            Case Keys.Up
                nudtB.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Same checks, rounding and storage as txt12_Validated, writing weld B's Sig.
    ''' </summary>
    Private Sub txt22_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt22.Validated
        'check numeric
        '
        Dim newvalue As Single
        Dim ctl As TextBox = txt22
        '
        Try
            newvalue = convertDecimal(ctl.Text)
            If newvalue < 0 Then
                MsgBox(" Sig >= 0 ")
                ctl.Text = 0
                ctl.Focus()
                Exit Sub
            Else
                ctl.Text = Format(newvalue, "#0.0")
                newvalue = ctl.Text
            End If
        Catch Err As Exception
            MsgBox(" You Must Enter a numeric number ")
            ctl.Focus()
            Exit Sub
        End Try
        GlobalWeld.weldD2.Sig = newvalue
        Call UpdateCalcWeld()

    End Sub

    Private Sub txt23_TextChanged(sender As Object, e As EventArgs) Handles txt23.TextChanged
    End Sub

    Private Sub txt23_KeyDown(sender As Object, e As KeyEventArgs) Handles txt23.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                cboWeldB.Focus()
            Case Keys.Up
                txt22.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Weld B's Tau, handled like txt13_Validated.
    ''' </summary>
    Private Sub txt23_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt23.Validated
        'check numeric

        Dim newvalue As Single
        Dim ctl As TextBox = txt23
        '
        Try
            newvalue = convertDecimal(ctl.Text)
            If newvalue < 0 Then
                MsgBox(" Tau >= 0 ")
                ctl.Text = 0
                ctl.Focus()
                Exit Sub
            Else
                ctl.Text = Format(newvalue, "#0.0")
                newvalue = ctl.Text
            End If
        Catch Err As Exception
            MsgBox(" You Must Enter a numeric number ")
            ctl.Focus()
            Exit Sub
        End Try
        GlobalWeld.weldD2.Tau = newvalue
        Call UpdateCalcWeld()

    End Sub

    Private Sub txt14_Layout(sender As Object, e As LayoutEventArgs)

    End Sub

    Private Sub txt24_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt26_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cboWeldA_MouseHover(sender As Object, e As EventArgs) Handles cboWeldA.MouseHover
    End Sub

    Private Sub cboWeldB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboWeldB.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Same drawing as cboWeldA_DrawItem, reading weld B's list items and the shared ImageListWeld.
    ''' </summary>
    Private Sub cboWeldB_DrawItem(sender As Object, e As DrawItemEventArgs) Handles cboWeldB.DrawItem
        If e.Index >= 0 Then
            Dim rect = e.Bounds

            Dim index As Integer
            If e.Index >= 0 Then
                index = e.Index
            Else
                index = 0
            End If

            If (e.State And DrawItemState.Selected) <> 0 Then
                e.Graphics.FillRectangle(GlobalWritePrint.BlueHatch, rect)  'background
                e.Graphics.DrawString(cboWeldB.Items(index).ToString(), e.Font, Brushes.White, e.Bounds.Left + 1.3 * ImageListWeld.Images(e.Index).Width, e.Bounds.Top)
            Else
                e.Graphics.FillRectangle(Brushes.White, rect)  'background
                e.Graphics.DrawString(cboWeldB.Items(index).ToString(), e.Font, Brushes.Black, e.Bounds.Left + 1.3 * ImageListWeld.Images(e.Index).Width, e.Bounds.Top)
            End If
            e.Graphics.DrawImage(ImageListWeld.Images(e.Index), e.Bounds.Left, e.Bounds.Top + CInt(0.1 * ImageListWeld.Images(e.Index).Height))
        End If
    End Sub

    ''' <summary>
    ''' Weld B counterpart of cboweldA_SelectionChangeCommitted; its type-to-visibility mapping must
    ''' stay the same as in WriteInput.
    ''' </summary>
    Private Sub cboWeldB_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboWeldB.SelectionChangeCommitted
        If initializing Then Exit Sub
        '
        GlobalWeld.weldD2.type = cboWeldB.SelectedIndex
        '
        Select Case GlobalWeld.weldD2.type

            Case 0, 1
                grb20.Visible = False
                lbl24.Visible = True
                Me.nudaB.Visible = True
                Me.btnBFw.Visible = True
                Me.btnBPP.Visible = False
            Case 2, 3
                grb20.Visible = True
                lbl24.Visible = False
                Me.nudaB.Visible = False
                Me.btnBFw.Visible = False
                Me.btnBPP.Visible = True
            Case 4
                grb20.Visible = True
                lbl24.Visible = True
                Me.nudaB.Visible = True
                Me.btnBFw.Visible = True
                Me.btnBPP.Visible = True
        End Select
        '
        Call UpdateCalcWeld()

    End Sub

    Private Sub cboWeldA_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboWeldA.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Reached only for changes after loading: it copies the check state to weldD1.respSimplified
    ''' and recalculates.
    ''' </summary>
    Private Sub ChkWeldAsimpl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkWeldAsimpl.CheckedChanged
        If Initializing Then Exit Sub
        '
        'general procedure
        If Me.ChkWeldAsimpl.Checked Then
            GlobalWeld.weldD1.respSimplified = True
        Else
            GlobalWeld.weldD1.respSimplified = False
        End If
        '
        'call to update other variables
        Call UpdateCalcWeld()

    End Sub

    Private Sub chkWeldBSimpl_CheckedChanged(sender As Object, e As EventArgs) Handles chkWeldBSimpl.CheckedChanged
        If Initializing Then Exit Sub
        '
        'general procedure
        If Me.chkWeldBSimpl.Checked Then
            GlobalWeld.weldD2.respSimplified = True
        Else
            GlobalWeld.weldD2.respSimplified = False
        End If
        '
        'call to update other variables
        Call UpdateCalcWeld()

    End Sub

    Private Sub grb2_Enter(sender As Object, e As EventArgs) Handles grb2.Enter
    End Sub

    Private Sub GroupBox5_Enter(sender As Object, e As EventArgs) Handles grp21.Enter
    End Sub

    Private Sub cboMatB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMatB.SelectedIndexChanged
    End Sub

    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles grb30.Enter
    End Sub

    Private Sub cboWeldA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboWeldA.KeyPress
    End Sub

    Private Sub cboWeldA_KeyUp(sender As Object, e As KeyEventArgs) Handles cboWeldA.KeyUp
    End Sub

    Private Sub chkWeldAFW_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub chkWeldBFW_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Applies the recommended fillet throat aFW = t × weldA_aFactor; for example, t = 10 with a
    ''' factor of 0.7 gives 7. The global is set before the spin box, so nudaA_ValueChanged, raised
    ''' when the box value changes, stores the same number.
    ''' </summary>
    Private Sub btnAFw_Click(sender As Object, e As EventArgs) Handles btnAFw.Click
        If Initializing Then Exit Sub
        '
        GlobalWeld.weldD1.aFW = GlobalWeld.weldD1.t * SetupWeld.weldA_aFactor
        Me.nudaA.Value = GlobalWeld.weldD1.aFW
        Call UpdateCalcWeld()
    End Sub




    ''' <summary>
    ''' Applies the recommended sizes s = t × weldA_sFactor and z = t × weldA_zFactor. Both globals
    ''' are written before the spin boxes, so nudzA_ValueChanged compares z with the new s. Setting
    ''' nudsA still runs its range check: for types 0 to 2, an s above t/2 is cut back to t/2, and
    ''' weldD1.s ends up holding that value rather than t × factor.
    ''' </summary>
    Private Sub btnAPP_Click(sender As Object, e As EventArgs) Handles btnAPP.Click
        GlobalWeld.weldD1.s = GlobalWeld.weldD1.t * SetupWeld.weldA_sFactor
        GlobalWeld.weldD1.z = GlobalWeld.weldD1.t * SetupWeld.weldA_zFactor
        Me.nudsA.Value = GlobalWeld.weldD1.s
        Me.nudzA.Value = GlobalWeld.weldD1.z
        Call UpdateCalcWeld()
    End Sub

    Private Sub chkWeldBPP_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Like btnAFw_Click for weld B, except that the spin box gets the value formatted to one
    ''' decimal. With t = 7 and a factor of 0.72 the global first holds 5.04, the box shows 5.0, and
    ''' nudaB_ValueChanged, raised by the changed box, then stores 5.
    ''' </summary>
    Private Sub btnBFw_Click(sender As Object, e As EventArgs) Handles btnBFw.Click
        If Initializing Then Exit Sub
        '
        GlobalWeld.weldD2.aFW = GlobalWeld.weldD2.t * SetupWeld.weldB_aFactor
        Me.nudaB.Value = Format(GlobalWeld.weldD2.aFW, "#0.0")
        Call UpdateCalcWeld()
    End Sub

    ''' <summary>
    ''' Weld B version of btnAPP_Click; the same order lets nudzB_ValueChanged check z against the
    ''' new s.
    ''' </summary>
    Private Sub btnBPP_Click(sender As Object, e As EventArgs) Handles btnBPP.Click
        GlobalWeld.weldD2.s = GlobalWeld.weldD2.t * SetupWeld.weldB_sFactor
        GlobalWeld.weldD2.z = GlobalWeld.weldD2.t * SetupWeld.weldB_zFactor

        Me.nudsB.Value = GlobalWeld.weldD2.s
        Me.nudzB.Value = GlobalWeld.weldD2.z
        Call UpdateCalcWeld()
    End Sub

    Private Sub GroupBox2_Enter(sender As Object, e As EventArgs) Handles GroupBox2.Enter
    End Sub

    Private Sub GroupBox1_Enter_1(sender As Object, e As EventArgs) Handles GroupBox1.Enter
    End Sub

    ''' <summary>
    ''' Marks weld B inactive or active and hides or shows its panel to match; the calculation runs
    ''' in both branches.
    ''' </summary>
    Private Sub chk2_CheckedChanged(sender As Object, e As EventArgs) Handles chk2.CheckedChanged
        If Initializing Then Exit Sub
        '
        If chk2.Checked Then
            GlobalWeld.weldD2.respInactive = True
            grb2.Visible = False
            Call UpdateCalcWeld()
        Else
            GlobalWeld.weldD2.respInactive = False
            grb2.Visible = True
            Call UpdateCalcWeld()
        End If


    End Sub

    ''' <summary>
    ''' Keeps the plate thickness consistent with s: type 2 needs t ≥ 2·s, types 3 and 4 need t ≥ s,
    ''' and types 0 and 1 have no check. On failure the box is set to the smallest allowed value,
    ''' which raises this handler again; that nested call passes, stores t and recalculates, and the
    ''' outer call exits. Example: type 2 with s = 4 and t entered as 6 gives 6 &lt; 8, so t becomes
    ''' 8.
    ''' </summary>
    Private Sub nudTA_ValueChanged(sender As Object, e As EventArgs) Handles nudtA.ValueChanged
        If Initializing Then Exit Sub

        Dim tmp As Single
        '
        tmp = Me.nudtA.Value
        If GlobalWeld.weldD1.type = 2 Then
            If tmp < 2 * GlobalWeld.weldD1.s Then
                MessageBox.Show(" t>=2*s  ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                Me.nudtA.Value = 2 * Me.nudsA.Value
                Me.nudtA.Focus()
                Exit Sub
            End If
        ElseIf GlobalWeld.weldD1.type = 3 Or GlobalWeld.weldD1.type = 4 Then
            If tmp < GlobalWeld.weldD1.s Then
                MessageBox.Show(" t>=s  ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                Me.nudtA.Value = Me.nudsA.Value
                Me.nudtA.Focus()
                Exit Sub
            End If
        End If
        GlobalWeld.weldD1.t = tmp
        Call UpdateCalcWeld()

    End Sub

    ''' <summary>
    ''' The fillet throat has no check against t; the designer range of 1 to 150 is its only limit.
    ''' </summary>
    Private Sub nudaA_ValueChanged(sender As Object, e As EventArgs) Handles nudaA.ValueChanged
        If Initializing Then Exit Sub

        Dim tmp As Single
        '
        tmp = Me.nudaA.Value
        GlobalWeld.weldD1.aFW = tmp
        Call UpdateCalcWeld()

    End Sub

    ''' <summary>
    ''' Caps s by the thickness: types 3 and 4 allow s up to t, the others up to t/2. A larger value
    ''' is replaced by the cap taken from nudtA, which raises this handler again to store it.
    ''' Example: type 2 with t = 10 and s entered as 6 exceeds 5, so the box and weldD1.s become 5.
    ''' </summary>
    Private Sub nudsA_ValueChanged(sender As Object, e As EventArgs) Handles nudsA.ValueChanged
        If Initializing Then Exit Sub

        Dim tmp As Single
        '
        tmp = Me.nudsA.Value
        If GlobalWeld.weldD1.type = 3 Or GlobalWeld.weldD1.type = 4 Then
            If tmp > GlobalWeld.weldD1.t Then
                MessageBox.Show(" s <= t  ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                Me.nudsA.Value = Me.nudtA.Value
                Me.nudsA.Focus()
                Exit Sub
            End If
        Else
            If tmp > GlobalWeld.weldD1.t / 2 Then
                MessageBox.Show(" s <= t/2 ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                Me.nudsA.Value = Me.nudtA.Value / 2
                Me.nudsA.Focus()
                Exit Sub
            End If
        End If
        GlobalWeld.weldD1.s = tmp
        Call UpdateCalcWeld()

    End Sub

    ''' <summary>
    ''' z may be at most 2·s for every type. A larger z is replaced by 2·s from nudsA and stored by
    ''' the re-raised handler; for example, s = 3 with z entered as 7 gives 7 &gt; 6, so z becomes
    ''' 6.
    ''' </summary>
    Private Sub nudzA_ValueChanged(sender As Object, e As EventArgs) Handles nudzA.ValueChanged
        If Initializing Then Exit Sub

        Dim tmp As Single
        '
        tmp = Me.nudzA.Value
        If tmp > 2 * GlobalWeld.weldD1.s Then
            MessageBox.Show(" z <= 2*s ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            Me.nudzA.Value = 2 * Me.nudsA.Value
            Me.nudzA.Focus()
            Exit Sub
        End If
        GlobalWeld.weldD1.z = tmp
        Call UpdateCalcWeld()

    End Sub

    ''' <summary>
    ''' Only Enter moves on; Up and Down keep their normal role of stepping the value by the
    ''' increment.
    ''' </summary>
    Private Sub nudTA_KeyDown(sender As Object, e As KeyEventArgs) Handles nudtA.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                e.SuppressKeyPress = True
                Me.txt12.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' After a, Enter goes to s for types 2 and 3 and otherwise back to the id box, where the cycle
    ''' starts again.
    ''' </summary>
    Private Sub nudaA_KeyDown(sender As Object, e As KeyEventArgs) Handles nudaA.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                e.SuppressKeyPress = True
                Select Case GlobalWeld.weldD1.type
                    Case 0, 1, 4
                        Me.txt10.Focus()
                    Case 2, 3
                        Me.nudsA.Focus()
                End Select
        End Select
    End Sub

    Private Sub nudzA_Move(sender As Object, e As EventArgs) Handles nudzA.Move
    End Sub

    ''' <summary>
    ''' z is the last input in weld A's cycle, so Enter returns to the id box.
    ''' </summary>
    Private Sub nudzA_KeyDown(sender As Object, e As KeyEventArgs) Handles nudzA.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                e.SuppressKeyPress = True
                Me.txt10.Focus()
        End Select

    End Sub

    Private Sub NumericUpDown1_KeyDown(sender As Object, e As KeyEventArgs) Handles nudtB.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                e.SuppressKeyPress = True
                Me.txt22.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Weld B version of nudTA_ValueChanged, with the same rules: t ≥ 2·s for type 2 and t ≥ s for
    ''' types 3 and 4.
    ''' </summary>
    Private Sub nudTB_ValueChanged(sender As Object, e As EventArgs) Handles nudtB.ValueChanged
        If Initializing Then Exit Sub

        Dim tmp As Single
        '
        tmp = Me.nudtB.Value
        If GlobalWeld.weldD2.type = 2 Then
            If tmp < 2 * GlobalWeld.weldD2.s Then
                MessageBox.Show(" t>=2*s  ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                Me.nudtB.Value = 2 * Me.nudsB.Value
                Me.nudtB.Focus()
                Exit Sub
            End If
        ElseIf GlobalWeld.weldD2.type = 3 Or GlobalWeld.weldD2.type = 4 Then
            If tmp < GlobalWeld.weldD2.s Then
                MessageBox.Show(" t>=s  ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                Me.nudtB.Value = Me.nudsB.Value
                Me.nudtB.Focus()
                Exit Sub
            End If
        End If
        GlobalWeld.weldD2.t = tmp
        Call UpdateCalcWeld()
    End Sub

    Private Sub nudaB_KeyDown(sender As Object, e As KeyEventArgs) Handles nudaB.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                e.SuppressKeyPress = True
                Select Case GlobalWeld.weldD2.type
                    Case 0, 1, 4
                        Me.txt20.Focus()
                    Case 2, 3
                        Me.nudsB.Focus()
                End Select
        End Select

    End Sub

    Private Sub nudaB_ValueChanged(sender As Object, e As EventArgs) Handles nudaB.ValueChanged
        If Initializing Then Exit Sub

        Dim tmp As Single
        '
        tmp = Me.nudaB.Value
        GlobalWeld.weldD2.aFW = tmp
        Call UpdateCalcWeld()
    End Sub

    ''' <summary>
    ''' Weld B version of nudsA_ValueChanged: s ≤ t for types 3 and 4, s ≤ t/2 otherwise, with the
    ''' same reset and re-raise.
    ''' </summary>
    Private Sub nudsB_ValueChanged(sender As Object, e As EventArgs) Handles nudsB.ValueChanged
        If Initializing Then Exit Sub

        Dim tmp As Single
        '
        tmp = Me.nudsB.Value
        If GlobalWeld.weldD2.type = 3 Or GlobalWeld.weldD2.type = 4 Then
            If tmp > GlobalWeld.weldD2.t Then
                MessageBox.Show(" s <= t  ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                Me.nudsB.Value = Me.nudtB.Value
                Me.nudsB.Focus()
                Exit Sub
            End If
        Else
            If tmp > GlobalWeld.weldD2.t / 2 Then
                MessageBox.Show(" s <= t/2 ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                Me.nudsB.Value = Me.nudtB.Value / 2
                Me.nudsB.Focus()
                Exit Sub
            End If
        End If
        GlobalWeld.weldD2.s = tmp
        Call UpdateCalcWeld()

    End Sub

    ''' <summary>
    ''' Weld B version of nudzA_ValueChanged, keeping z ≤ 2·s.
    ''' </summary>
    Private Sub nudzB_ValueChanged(sender As Object, e As EventArgs) Handles nudzB.ValueChanged
        If Initializing Then Exit Sub

        Dim tmp As Single
        '
        tmp = Me.nudzB.Value
        If tmp > 2 * GlobalWeld.weldD2.s Then
            MessageBox.Show(" z <= 2*s ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            Me.nudzB.Value = 2 * Me.nudsB.Value
            Me.nudzB.Focus()
            Exit Sub
        End If
        GlobalWeld.weldD2.z = tmp
        Call UpdateCalcWeld()

    End Sub

    Private Sub nudzB_KeyDown(sender As Object, e As KeyEventArgs) Handles nudzB.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                e.SuppressKeyPress = True
                Me.txt20.Focus()
        End Select
    End Sub

    Private Sub txt12_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txt12.PreviewKeyDown
    End Sub

    ''' <summary>
    ''' Weld B counterpart of cboFillet1_KeyDown: a for types 0, 1 and 4, s for types 2 and 3.
    ''' </summary>
    Private Sub cboWeldB_KeyDown(sender As Object, e As KeyEventArgs) Handles cboWeldB.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                Select Case GlobalWeld.weldD2.type
                    Case 0, 1, 4
                        Me.nudaB.Focus()
                    Case 2, 3
                        Me.nudsB.Focus()
                End Select
                e.SuppressKeyPress = True
            Case Keys.Up
                txt23.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' In the cycle s is followed by z; Up and Down still step the value.
    ''' </summary>
    Private Sub nudsA_KeyDown(sender As Object, e As KeyEventArgs) Handles nudsA.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                e.SuppressKeyPress = True
                Me.nudzA.Focus()
        End Select

    End Sub

    Private Sub nudsB_KeyDown(sender As Object, e As KeyEventArgs) Handles nudsB.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                e.SuppressKeyPress = True
                Me.nudzB.Focus()
        End Select

    End Sub

End Class
