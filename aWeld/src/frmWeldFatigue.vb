Imports Globals
Imports Globals.GlobalWeld
Imports Globals.GlobalMain
Imports Globals.GlobalVariables
Imports Globals.GlobalMessages
Imports Globals.GlobalMaterial

Public Class frmWeldFatigue

    ''' <summary>
    ''' Stays True while the constructor runs. The ValueChanged, CheckedChanged and
    ''' SelectionChangeCommitted handlers exit early while it is set, so filling the controls does
    ''' not run the limit checks or recalculate against half-loaded values.
    ''' </summary>
    Dim Initializing As Boolean = True
    Public box As Form

    Sub New()

        ' This must be set before InitializeComponent and WriteInput, because both assign control
        ' values that raise the change handlers.
        Initializing = True
        InitializeComponent()

        ' WriteInput must fill the controls from weldDF first. UpdateCalcWeld then calculates and
        ' writes the root-gap label.
        WriteInput()
        UpdateCalcWeld()

        lbl_fuk.Text = "fuk = " & Format(GlobalWeld.weldDF.fuk, "#0") & " MPa"
        Initializing = False
    End Sub

    Private Sub txt12_TextChanged(sender As Object, e As EventArgs) Handles txt12.TextChanged

    End Sub

    Private Sub frmWeldDetailFatigue_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Sub WriteInput()

        ' Clearing the DataSource first makes a repeated call rebind to the current MatSteelData.
        ' Over a dictionary each item is a KeyValuePair, so "Key" is both the text shown and the
        ' SelectedValue.
        cboMatA.DataSource = Nothing
        cboMatA.DataSource = New BindingSource(GlobalMaterial.MatSteelData, Nothing)
        cboMatA.DisplayMember = "Key"
        cboMatA.ValueMember = "Key"
        cboMatA.SelectedValue = GlobalWeld.weldDF.Mat.MatData.Name

        lbl_fuk.Text = "fuk = " & Format(GlobalWeld.weldDF.fuk, "#0") & " MPa"

        txt10.Text = GlobalWeld.weldDF.id

        ' Assigning a NumericUpDown value outside Minimum..Maximum throws. Here t must be 6..50, s
        ' 1..25 and z 0..50.
        nudT.Value = GlobalWeld.weldDF.t

        txt12.Text = Format(GlobalWeld.weldDF.Sig, "#0.0")

        nuds.Value = GlobalWeld.weldDF.s
        nudz.Value = GlobalWeld.weldDF.z

        ' write btn  ----------------------------------------
        Dim i_coeff As Integer
        Dim s_coeff_txt As String

        '''    btnAPP
        s_coeff_txt = " s = " & Format(GlobalSetupSteelWeld.SetupWeld.weldA_sFactor, "#0.00") & "  ;"
        ' The button shows the factors that btnAPP_Click multiplies by t.
        s_coeff_txt = s_coeff_txt & "z = " & Format(GlobalSetupSteelWeld.SetupWeld.weldA_zFactor, "#0.00")
        btnAPP.Text = s_coeff_txt

        If GlobalWeld.weldDF.respSimplified Then
            ChkWeldAsimpl.Checked = True
        Else
            ChkWeldAsimpl.Checked = False
        End If

        ' In demo mode the material cannot be changed.
        If GlobalMain.Main.Demo Then
            cboMatA.Enabled = False
        End If

    End Sub

    Private Sub txt13_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt11_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Public Sub UpdateCalcWeld()

        ' The root label is written after the calculation returns, so it shows the value present
        ' once the calculation is done.
        mCalcWeld.calcWeldDetailFatigue()

        ' refresh form
        For Each frm As Form In Application.OpenForms
            ' Every open form is redrawn, not only this one, so other views pick up the new
            ' results.
            frm.Refresh()
        Next


        lbl_r.Text = "2a (root gap) = " & Format(GlobalWeld.weldDF.root, "#0.0")

    End Sub


    ''' <summary>
    ''' Runs when focus leaves the box. Any exception from convertDecimal lands in the Catch, and
    ''' focus returns to the box.
    ''' </summary>
    Private Sub txt12_Validated(sender As Object, e As EventArgs) Handles txt12.Validated
        'check value and update
        Dim vv As Single

        With txt12
            Try
                vv = convertDecimal(.Text)

                ' A negative entry resets the text to 0 and leaves weldDF.Sig unchanged.
                If vv < 0 Then
                    MsgBox(" Sig >= 0 ")
                    .Text = 0
                    .Focus()
                    Exit Sub
                End If

                ' The value is rounded to one decimal and read back so the stored Sig matches the
                ' display. For example, 12.36 becomes "12.4" and then 12.4.
                .Text = Format(vv, "#0.0")
                vv = .Text

            Catch ex As Exception
                MsgBox(" You Must Enter a numeric number ")
                .Focus()
                Exit Sub
            End Try

            GlobalWeld.weldDF.Sig = vv

            UpdateCalcWeld()

        End With
    End Sub

    Private Sub cboMatA_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMatA.SelectedIndexChanged

    End Sub

    Private Sub cboMatA_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboMatA.SelectionChangeCommitted

        ' SelectionChangeCommitted is raised only by user selection, not by setting SelectedValue
        ' in WriteInput.
        If Initializing Then
            Exit Sub
        End If

        ' The SelectedValue is the dictionary key, so it is used directly as the lookup key.
        GlobalWeld.weldDF.Mat.MatData = GlobalMaterial.MatSteelData.Item(CStr(cboMatA.SelectedValue))

        UpdateCalcWeld()
        lbl_fuk.Text = "fuk = " & Format(GlobalWeld.weldDF.fuk, "#0") & " MPa"

    End Sub

    Private Sub txt14_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt11_KeyDown(sender As Object, e As KeyEventArgs)

        With e

            Select Case CInt(.KeyCode)
                Case Keys.Down, Keys.Enter, 13, Keys.Down
                    e.SuppressKeyPress = True
                    Me.txt12.Focus()

                Case Keys.Up
                    Me.cboMatA.Focus()

            End Select
        End With
    End Sub


    Private Sub txt12_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt12.KeyPress

    End Sub

    ''' <summary>
    ''' The Enter/Down keys move focus through nudT, then txt12, then nuds, nudz and txt10, then
    ''' cboMatA. Up moves back. SuppressKeyPress stops the Enter from also reaching the text box.
    ''' </summary>
    Private Sub txt12_KeyDown(sender As Object, e As KeyEventArgs) Handles txt12.KeyDown

        With e

            Select Case CInt(.KeyCode)
                Case Keys.Down, Keys.Enter, 13, Keys.Down
                    e.SuppressKeyPress = True
                    Me.nuds.Focus()

                Case Keys.Up
                    Me.nudT.Focus()

            End Select
        End With
    End Sub

    Private Sub grb1_Enter(sender As Object, e As EventArgs) Handles grb1.Enter

    End Sub

    Private Sub txt10_TextChanged(sender As Object, e As EventArgs) Handles txt10.TextChanged

    End Sub

    Private Sub txt10_KeyDown(sender As Object, e As KeyEventArgs) Handles txt10.KeyDown

        With e

            Select Case CInt(.KeyCode)
                Case Keys.Down, Keys.Enter, 13, Keys.Down
                    Me.cboMatA.Focus()

                Case Keys.Up
                    Me.nudz.Focus()

            End Select
        End With
    End Sub

    ''' <summary>
    ''' This applies the recommended sizes, for example t = 20 with an s factor of 0.3 gives s = 6.
    ''' Assigning the spinners then raises their ValueChanged handlers, which check s and z against
    ''' their limits. A value above a spinner's Maximum throws.
    ''' </summary>
    Private Sub btnAPP_Click(sender As Object, e As EventArgs) Handles btnAPP.Click
        GlobalWeld.weldDF.s = GlobalWeld.weldDF.t * GlobalSetupSteelWeld.SetupWeld.weldA_sFactor
        GlobalWeld.weldDF.z = GlobalWeld.weldDF.t * GlobalSetupSteelWeld.SetupWeld.weldA_zFactor
        nuds.Value = GlobalWeld.weldDF.s
        nudz.Value = GlobalWeld.weldDF.z

        UpdateCalcWeld()

    End Sub

    Private Sub ChkWeldAsimpl_CheckedChanged(sender As Object, e As EventArgs) Handles ChkWeldAsimpl.CheckedChanged

        If Initializing Then
            Exit Sub
        End If

        ' The checkbox state is copied into respSimplified before recalculating.
        If ChkWeldAsimpl.Checked Then
            GlobalWeld.weldDF.respSimplified = True
        Else
            GlobalWeld.weldDF.respSimplified = False
        End If
        UpdateCalcWeld()

    End Sub

    Private Sub GroupBox2_Enter(sender As Object, e As EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub nudT_ValueChanged(sender As Object, e As EventArgs) Handles nudT.ValueChanged
        Dim dval As Integer

        If Initializing Then
            Exit Sub
        End If

        ' Converting the Decimal to Integer is exact here, because nudT shows no decimal places.
        dval = nudT.Value
        ' t must be strictly greater than 2s. With s = 6 the smallest accepted t is 13. On
        ' rejection weldDF.t keeps its old value and the spinner is reset to that stored value.
        If dval <= 2 * GlobalWeld.weldDF.s Then
            MessageBox.Show(" t>=2*s  ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            nudT.Value = GlobalWeld.weldDF.t
            nudT.Focus()
            Exit Sub
        End If

        GlobalWeld.weldDF.t = dval
        UpdateCalcWeld()

    End Sub

    Private Sub nudT_KeyDown(sender As Object, e As KeyEventArgs) Handles nudT.KeyDown

        With e

            Select Case CInt(.KeyCode)
                Case Keys.Enter
                    e.SuppressKeyPress = True
                    Me.txt12.Focus()

                Case Keys.Up

            End Select
        End With
    End Sub

    Private Sub nuds_ValueChanged(sender As Object, e As EventArgs) Handles nuds.ValueChanged
        Dim dval As Single

        If Initializing Then
            Exit Sub
        End If

        dval = nuds.Value
        ' s may be at most t/2. With t = 13 the largest accepted s is 6.5. On rejection the
        ' spinner is reset to half of nudT, and Decimal division keeps the half, for example 6.5.
        If dval > GlobalWeld.weldDF.t / 2 Then
            MessageBox.Show(" s <= t/2 ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            nuds.Value = nudT.Value / 2
            nuds.Focus()
            Exit Sub
        End If


        GlobalWeld.weldDF.s = dval
        If GlobalWeld.weldDF.z > 2 * dval Then
            GlobalWeld.weldDF.z = 2 * dval
            nudz.Value = 2 * nuds.Value
        End If
        UpdateCalcWeld()

    End Sub

    Private Sub nuds_KeyDown(sender As Object, e As KeyEventArgs) Handles nuds.KeyDown

        With e

            Select Case CInt(.KeyCode)
                Case Keys.Enter
                    e.SuppressKeyPress = True
                    Me.nudz.Focus()

                Case Keys.Up

            End Select
        End With
    End Sub

    Private Sub nudz_ValueChanged(sender As Object, e As EventArgs) Handles nudz.ValueChanged
        Dim dval As Single

        If Initializing Then
            Exit Sub
        End If

        dval = nudz.Value
        ' z may be at most 2s. With s = 6 the largest accepted z is 12. On rejection weldDF.z
        ' keeps its old value and the spinner is reset to twice the s spinner.
        If dval > 2 * GlobalWeld.weldDF.s Then
            MessageBox.Show(" z <= 2*s ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            nudz.Value = 2 * nuds.Value
            nudz.Focus()
            Exit Sub
        End If


        GlobalWeld.weldDF.z = dval
        UpdateCalcWeld()

    End Sub


    Private Sub nudz_KeyDown(sender As Object, e As KeyEventArgs) Handles nudz.KeyDown

        With e

            Select Case CInt(.KeyCode)
                Case Keys.Enter
                    e.SuppressKeyPress = True
                    ' Enter on the last weld size wraps focus back to the Id box.
                    Me.txt10.Focus()

                Case Keys.Up

            End Select
        End With
    End Sub

End Class
