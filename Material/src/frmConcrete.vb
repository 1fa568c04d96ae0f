Imports Globals

Public Class frmConcrete

    ''' <summary>
    ''' Copies the shared concrete settings into the two numeric boxes and rounds them for display:
    ''' "#0" shows Ek 30000.6 as "30001", and "#0.0" shows dens 24 as "24.0".
    ''' </summary>
    Public Sub WriteMatCon()

        txtConcEmod.Text = Format(GlobalMaterial.MatConcrete.Ek, "#0")


        txtConcdens.Text = Format(GlobalMaterial.MatConcrete.dens, "#0.0")

    End Sub

    ''' <summary>
    ''' Enter and Down move focus Name → Emod → dens → Name, and Up goes the other way. Moving focus
    ''' out of a box raises its Validated handler, which parses and stores that value.
    ''' </summary>
    Private Sub txtConcdens_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtConcdens.KeyDown

        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                txtConcName.Focus()
            Case Keys.Up
                txtConcEmod.Focus()
        End Select

    End Sub

    Private Sub txtConcdens_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)

    End Sub

    Private Sub txtConcdens_Validated(sender As System.Object, e As System.EventArgs) Handles txtConcdens.Validated

        Dim y As TextBox

        y = DirectCast(sender, TextBox)

        Try
            Dim singleTemp As Single
            ' Any exception from the conversion or CSng lands in the Catch below, so text that
            ' can't be parsed gets the same message as a negative value.
            singleTemp = CSng(GlobalVariables.convertDecimal(txtConcdens.Text))
            ' Zero passes this check. A negative value leaves GlobalMaterial unchanged and puts
            ' focus back in the box.
            If singleTemp < 0 Then
                MsgBox(" You Must Enter a positive number ")
                txtConcdens.Focus()
                Exit Sub
            End If

            ' The box is rounded to one decimal, but the unrounded Single is what gets stored:
            ' 24.37 shows as "24.4" while dens holds 24.37.
            txtConcdens.Text = Format(singleTemp, "#0.0")
            GlobalMaterial.MatConcrete.dens = singleTemp
        Catch ex As Exception
            MsgBox(" You Must Enter a positive number ")
            txtConcdens.Focus()

        End Try

    End Sub


    Private Sub txtConcEmod_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtConcEmod.KeyDown

        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                txtConcdens.Focus()
            Case Keys.Up
                txtConcName.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Follows the same parse, reject and store steps as the unit weight handler, but writes to Ek
    ''' and rounds the display to a whole number.
    ''' </summary>
    Private Sub txtConcEmod_Validated(sender As System.Object, e As System.EventArgs) Handles txtConcEmod.Validated

        Dim y As TextBox
        y = DirectCast(sender, TextBox)

        Try
            Dim singleTemp As Single
            singleTemp = CSng(GlobalVariables.convertDecimal(txtConcEmod.Text))
            If singleTemp < 0 Then
                MsgBox(" You Must Enter a positive number ")
                txtConcEmod.Focus()
                Exit Sub
            End If

            ' The display drops decimals, so 30000.4 shows as "30000" while Ek keeps 30000.4.
            txtConcEmod.Text = Format(singleTemp, "#0")
            GlobalMaterial.MatConcrete.Ek = singleTemp
        Catch ex As Exception
            MsgBox(" You Must Enter a positive number ")
            txtConcEmod.Focus()

        End Try
    End Sub

    Private Sub cboConc_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)


    End Sub

    Private Sub txtConcEmod_TextChanged_1(sender As System.Object, e As System.EventArgs) Handles txtConcEmod.TextChanged

    End Sub

    Private Sub txtConcdens_TextChanged_1(sender As System.Object, e As System.EventArgs) Handles txtConcdens.TextChanged

    End Sub

    Private Sub frmConcrete_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub txtConcName_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtConcName.TextChanged

    End Sub

    Private Sub txtConcName_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtConcName.KeyDown

        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                txtConcEmod.Focus()
            Case Keys.Up
                txtConcdens.Focus()

        End Select
    End Sub
End Class
