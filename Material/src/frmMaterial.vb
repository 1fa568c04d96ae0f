Imports Microsoft.win32
Imports Globals
Imports Globals.GlobalWritePrint
Imports Globals.GlobalVariables
Imports Globals.GlobalMaterial
Imports Helpers


''' <summary>
''' Displays and edits the shared MatSteel settings directly. The combo lists the keys of
''' MatSteelData. The stiffness and density boxes and the user group read from MatSteel. Each box's
''' Validated handler writes an accepted value straight back into MatSteel, and DrawMaterialPic
''' redraws the diagram from a fresh bitmap.
''' </summary>
Public Class frmMaterial


    Private matLocal As sMat
    ''' <summary>
    ''' The order matters here. writeCboMat selects the current grade by name before the boxes are
    ''' filled. The user group is shown and filled only for a user grade, and the diagram is drawn
    ''' last. Setting SelectedValue in code does not raise SelectionChangeCommitted, so the
    ''' constructor repeats the visibility and drawing steps itself.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_userpreferencechangeseventhandler

        writeCboMat()
        WriteInput()
        ' The test is a substring match. Any grade whose name contains "User" shows the group, and
        ' WriteUserinput then decides between User1 and User2.
        If MatSteel.MatData.Name.Contains("User") Then
            grbUser.Visible = True
            WriteUserinput()
        Else
            grbUser.Visible = False
        End If
        DrawMaterialPic()
    End Sub
    ''' <summary>
    ''' Escape closes the form, but the key still goes on to the base class. The base class's return
    ''' value decides whether the key counts as handled.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.Escape
                Me.Close()
        End Select

        Return MyBase.ProcessDialogKey(keyData)
    End Function
    Private Sub frmMaterial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' This runs for every user preference change but reacts only to the Window category, resetting
    ''' the form font to the system icon title font.
    ''' </summary>
    Private Sub SystemEvents_userpreferencechangeseventhandler(ByVal sender As Object, ByVal e As UserPreferenceChangedEventArgs)
        If e.Category = UserPreferenceCategory.Window Then
            Me.Font = SystemFonts.IconTitleFont
        End If

    End Sub
    ''' <summary>
    ''' Only a name containing "User1" reads the User1 fields. Every other name, including User2,
    ''' reads the User2 fields, so callers call this only after the "User" test has passed.
    ''' </summary>
    Public Sub WriteUserinput()
        If MatSteel.MatData.Name.Contains("User1") Then
            txtName.Text = MatSteel.User1Desc
            txtfyk.Text = MatSteel.User1fyk
            txtfuk.Text = MatSteel.User1fuk

        Else
            txtName.Text = MatSteel.User2Desc
            txtfyk.Text = MatSteel.User2fyk
            txtfuk.Text = MatSteel.User2fuk
        End If
    End Sub
    ''' <summary>
    ''' The data source is cleared before rebinding so the combo drops its old binding. The keys
    ''' serve as both display text and value, so SelectedValue, and the lookup
    ''' MatSteelData(cboMat.SelectedValue), work by key. In demo mode the combo is disabled, so the
    ''' grade loaded here cannot be changed.
    ''' </summary>
    Public Sub writeCboMat()
        cboMat.DataSource = Nothing
        cboMat.DataSource = New BindingSource(MatSteelData, Nothing)
        cboMat.DisplayMember = "Key"
        cboMat.ValueMember = "Key"
        If GlobalMain.Main.Demo Then
            cboMat.Enabled = False
        End If

        cboMat.SelectedValue = MatSteel.MatData.Name
    End Sub
    Public Sub WriteInput()

        ' Stiffness is shown in scientific form with three decimals. For example, 210000 displays
        ' as "2.100E+5".
        txtEk.Text = Format(MatSteel.Ek, "0.000E+0")
        txtdens.Text = Format(MatSteel.dens, "")

    End Sub
    ''' <summary>
    ''' The diagram is rendered off screen into a bitmap the size of pic1, then swapped into the
    ''' picture box. FontSize is set to 8 on the shared GlobalWritePrint before DrawMaterial is
    ''' built, because the constructor receives that value. It is redrawn after a grade change and
    ''' after fyk or fuk are accepted, but not after stiffness or density edits.
    ''' </summary>
    Private Sub DrawMaterialPic()

        Dim bmp As New Bitmap(pic1.Width, pic1.Height) 'Bild erstellen mit größeß des Picture Objektes
        Dim g As Graphics = Graphics.FromImage(bmp)

        GlobalWritePrint.FontSize = 8

        g.Clear(Color.White)
        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Dim steel As New DrawMaterial(bmp, GlobalWritePrint.FontSize, g)
        steel.DrawMaterialSteel()

        ReleaseImage(pic1)
        pic1.Image = bmp
        g.Dispose()


    End Sub

    Private Sub frmMaterial_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Nothing is passed to SaveMaterialSteel. Whatever it stores comes from the shared state
        ' that the Validated handlers of this form have already updated.
        SaveMaterialSteel()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click


        ' btnOK carries DialogResult.OK from the designer. Accepted edits are already in MatSteel,
        ' so nothing has to be copied back before closing.
        Me.Close()

    End Sub

    Private Sub txtfyk_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtEmod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtfuk_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtStDens_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtTifc90k_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtTifvk_Invalidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.InvalidateEventArgs)

    End Sub
    Private Sub txtTifc0k_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub txtTifc0k_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub
    Private Sub txtTifc0k_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub
    Private Sub cboSteel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtStEmod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub

    Private Sub TreeSteel_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)

    End Sub

    Private Sub cboConc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub pic1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic1.Click

    End Sub

    Private Sub lboxMatList_RegionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Label32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtConcDesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lboxMatList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dgvSteel_CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub txtTiE0_Validated(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub


    Private Sub txtTiDens_Validated(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub txtConcEmod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtConcdens_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub txtConcdens_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    End Sub

    ''' <summary>
    ''' The Cancel result comes from the designer. This handler restores nothing, so values that the
    ''' Validated handlers already wrote into MatSteel remain there.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click


    End Sub

    Private Sub dgvSteel1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub lboxMatlist_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub lboxMatlist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' This fires only on a user's choice in the combo. The chosen key replaces MatSteel.MatData,
    ''' and then the user group and the diagram are brought in line with the new grade.
    ''' </summary>
    Private Sub cboMat_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMat.SelectionChangeCommitted
        MatSteel.MatData = MatSteelData(cboMat.SelectedValue)


        If MatSteel.MatData.Name.Contains("User") Then
            grbUser.Visible = True
            WriteUserinput()
        Else
            grbUser.Visible = False
        End If
        DrawMaterialPic()

    End Sub

    Private Sub txtdens_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdens.TextChanged

    End Sub

    Private Sub txtdens_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtdens.Validating


    End Sub
    ''' <summary>
    ''' Validated runs each time focus leaves the box, whether or not the text changed. A parse
    ''' failure from convertDecimal lands in the catch.
    ''' </summary>
    Private Sub txtdens_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtdens.Validated
        Dim aa As TextBox = sender

        Try
            Dim value As Single = convertDecimal(aa.Text)
            ' If the density is too low, the box is reset to 2000 and focus returns to it, but
            ' MatSteel.dens is not written. For example, entering 1500 leaves the stored density
            ' unchanged until the box is validated again.
            If value < 2000 Then
                MessageBox.Show(" Dens >= 2000 kg/m3 ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                aa.Text = 2000
                aa.Focus()
                Exit Sub
            End If
            ' Only the text is rounded. Entering 7850.4 shows "7850", but 7850.4 is stored.
            aa.Text = Format(value, "#0")
            MatSteel.dens = value


        Catch excep As Exception
            MsgBox(" You Must Enter a positive number ")
            aa.Focus()

        End Try

    End Sub

    Private Sub txtE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEk.TextChanged

    End Sub

    Private Sub txtE_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtEk.Validated
        Dim aa As TextBox = sender

        Try
            Dim value As Single = convertDecimal(aa.Text)
            ' Values below 10000 are reset in the box without being stored, in the same way as the
            ' density check.
            If value < 10000 Then
                MessageBox.Show(" Ek > 10000 MPa ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                aa.Text = 10000
                aa.Focus()
                Exit Sub
            End If
            ' The display keeps four significant digits while the stored value keeps full
            ' precision. For example, 210123 is stored but shown as "2.101E+5". Leaving the box
            ' again later re-parses that text and stores 210100.
            aa.Text = Format(value, "0.000E+0")
            MatSteel.Ek = value


        Catch excep As Exception
            MsgBox(" You Must Enter a positive number ")
            aa.Focus()

        End Try

    End Sub

    Private Sub txtfyk_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtfyk.TextChanged


    End Sub

    Private Sub txtfyk_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtfyk.Validated
        Dim aa As TextBox = sender
        Try
            Dim value As Single = convertDecimal(aa.Text)
            ' The lower bound here is 50. fyk is not compared with fuk here; that ordering is
            ' checked only when fuk is validated.
            If value < 50 Then
                MessageBox.Show(" fyk >= 50 MPa ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                aa.Text = 50
                aa.Focus()
                Exit Sub
            End If

            aa.Text = Format(value, "#0")
            ' The target follows the same rule as WriteUserinput: "User1" in the name selects
            ' User1, and anything else writes User2.
            If MatSteel.MatData.Name.Contains("User1") Then
                MatSteel.User1fyk = value
            Else
                MatSteel.User2fyk = value
            End If

        Catch excep As Exception
            MsgBox(" You Must Enter a positive number ")
            aa.Focus()
            Exit Sub

        End Try

        ' The diagram is redrawn only when the value was accepted, because every rejection path
        ' leaves with Exit Sub first.
        DrawMaterialPic()
    End Sub

    Private Sub txtfuk_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtfuk.TextChanged

    End Sub

    Private Sub txtName_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Validated

        ' Unlike the strength handlers, a name containing neither "User1" nor "User2" updates
        ' nothing.
        If MatSteel.MatData.Name.Contains("User1") Then
            MatSteel.User1Desc = txtName.Text
        ElseIf MatSteel.MatData.Name.Contains("User2") Then
            MatSteel.User2Desc = txtName.Text
        End If

    End Sub

    Private Sub cboMat_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMat.SizeChanged

    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged

    End Sub

    Private Sub cboMat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMat.SelectedIndexChanged

    End Sub

    Private Sub txtfuk_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtfuk.Validating


    End Sub

    Private Sub txtfuk_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtfuk.Validated
        Dim aa As TextBox = sender

        Try
            Dim value As Single = convertDecimal(aa.Text)

            ' fuk must first reach 50 and then be at least the stored fyk of the same user grade;
            ' equal values pass. For example, with fyk 355, entering 300 shows the message, keeps
            ' 300 in the box, stores nothing and skips the redraw.
            If value < 50 Then
                MessageBox.Show(" fuk >= 50 MPa ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                aa.Text = 50
                aa.Focus()
                Exit Sub
            Else
                If MatSteel.MatData.Name.Contains("User1") Then
                    If value < MatSteel.User1fyk Then
                        MsgBox(" fuk >= fyk MPa ")

                        aa.Focus()
                        Exit Sub
                    End If
                ElseIf value < MatSteel.User2fyk Then
                    MsgBox(" fuk >= fyk MPa ")
                    aa.Focus()
                    Exit Sub
                End If
            End If

            aa.Text = Format(value, "#0")

            If MatSteel.MatData.Name.Contains("User1") Then
                MatSteel.User1fuk = value
            Else
                MatSteel.User2fuk = value
            End If

        Catch excep As Exception

            MsgBox(" You Must Enter a positive number ")
            aa.Focus()
            Exit Sub
        End Try
        DrawMaterialPic()
    End Sub

    ''' <summary>
    ''' Within the user group, Enter and Down move forward in the cycle Name, fyk, fuk, Name, and Up
    ''' moves backward. SuppressKeyPress on Enter keeps the text box from receiving the key as
    ''' input.
    ''' </summary>
    Private Sub txtfyk_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtfyk.KeyDown
        Dim TextBoxa As TextBox = DirectCast(sender, TextBox)
        Dim aa As Integer = TextBoxa.Tag
        Select Case e.KeyCode

            Case Keys.Enter
                e.SuppressKeyPress = True

                txtfuk.Focus()

            Case Keys.Down, Keys.Down

                e.SuppressKeyPress = True

                txtfuk.Focus()

            Case Keys.Up
                txtName.Focus()
        End Select

    End Sub

    Private Sub txtfuk_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtfuk.KeyDown
        Dim TextBoxa As TextBox = DirectCast(sender, TextBox)
        Dim aa As Integer = TextBoxa.Tag

        Select Case e.KeyCode

            Case Keys.Enter, Keys.Down

                e.SuppressKeyPress = True
                txtName.Focus()

            Case Keys.Up
                txtfyk.Focus()
        End Select

    End Sub

    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown

        Dim TextBoxa As TextBox = DirectCast(sender, TextBox)
        Dim aa As Integer = TextBoxa.Tag

        Select Case e.KeyCode

            Case Keys.Enter, Keys.Down

                e.SuppressKeyPress = True
                txtfyk.Focus()

            Case Keys.Up
                txtfuk.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' There are only two boxes in this pair, so Enter, Down and Up all jump from stiffness to
    ''' density; txtdens_KeyDown mirrors this.
    ''' </summary>
    Private Sub txtEk_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEk.KeyDown
        Dim TextBoxa As TextBox = DirectCast(sender, TextBox)
        Dim aa As Integer = TextBoxa.Tag

        Select Case e.KeyCode

            Case Keys.Enter, Keys.Down

                e.SuppressKeyPress = True
                txtdens.Focus()

            Case Keys.Up
                txtdens.Focus()
        End Select
    End Sub

    Private Sub grbUser_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grbUser.Enter

    End Sub

    Private Sub txtdens_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtdens.KeyDown
        Dim TextBoxa As TextBox = DirectCast(sender, TextBox)
        Dim aa As Integer = TextBoxa.Tag
        Select Case e.KeyCode

            Case Keys.Enter, Keys.Down

                e.SuppressKeyPress = True
                txtEk.Focus()

            Case Keys.Up
                txtEk.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' The help button's click is turned into a plain close of the form.
    ''' </summary>
    Private Sub frmMaterial_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked

        Me.Close()
    End Sub

    Private Sub frmMaterial_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

    End Sub

    Private Sub frmMaterial_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Closing validates the active box only, as on Windows: Mono's closing validates every box.
    ''' </summary>
    Public Overrides Function ValidateChildren() As Boolean
        Return Validate(True)
    End Function
End Class
