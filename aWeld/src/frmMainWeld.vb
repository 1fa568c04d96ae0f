Imports Helpers
Imports Globals
''' <summary>
''' Form behind the weld input screen. The constructor copies GlobalWeld.weldD1 into the controls
''' and draws the sketch. Each Validated handler parses one box, rejects bad input, rounds it to one
''' decimal, writes it back to weldD1 and calls UpdateCalcWeld. The KeyDown handlers move focus
''' between boxes; leaving a box is what fires its Validated check.
''' </summary>
Public Class frmMainWeld

    ''' <summary>
    ''' Stays True for the whole constructor, so cbo01_SelectionChangeCommitted ignores any
    ''' selection event raised while WriteInput sets cbo01.SelectedIndex. It is cleared only after
    ''' the first draw.
    ''' </summary>
    Dim Initializing As Boolean = True
    Public Sub New()

        ' This call is required by the designer.


        Initializing = True
        InitializeComponent()
        ' Needs the controls from InitializeComponent, and must run before DrawWeldPic so the
        ' boxes already show the stored values.
        WriteInput()
        UpdateCalcWeld()
        DrawWeldPic()
        Initializing = False
    End Sub

    Private Sub MaterialToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub frmMainWeld_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Sub UpdateCalcWeld()
        mCalcWeld.calcWeldDetail()
        DrawWeldPic()
    End Sub

    Private Sub txt01_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt01.Validated
        Dim txt As TextBox = txt01
        Dim x01 As Single
        Try
            ' If the text cannot be converted, or Format or the read-back fails, control jumps to
            ' the Catch. The message is shown, focus returns to the box, and weldD1 is left
            ' unchanged.
            x01 = convertDecimal(txt.Text)
            ' Values below 1 are rejected and focus is sent back. For example, 0.5 leaves weldD1.t
            ' at its previous value.
            If x01 < 1 Then
                MsgBox(" Input >1 ")
                txt.Focus()
                Exit Sub
            End If
            ' The value is rounded to one decimal for display and then read back from the text, so
            ' the stored number matches what is shown. For example, 12.34 becomes "12.3", and 12.3
            ' is stored.
            txt.Text = Format(x01, "#0.0")
            x01 = txt.Text
        Catch ex As Exception
            MsgBox(" You Must Enter a positive number ")
            txt.Focus()
            Exit Sub
        End Try

        GlobalWeld.weldD1.t = x01

        UpdateCalcWeld()
    End Sub

    ''' <summary>
    ''' Same parse, check and round-trip as txt01, but the result goes to weldD1.aFW.
    ''' </summary>
    Private Sub txt101_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt101.Validated
        Dim txt As TextBox = txt101
        Dim x01 As Single
        Try
            x01 = convertDecimal(txt.Text)
            If x01 < 1 Then
                MsgBox(" Input >1 ")
                txt.Focus()
                Exit Sub
            End If
            txt.Text = Format(x01, "#0.0")
            x01 = txt.Text
        Catch ex As Exception
            MsgBox(" You Must Enter a positive number ")
            txt.Focus()
            Exit Sub
        End Try
        GlobalWeld.weldD1.aFW = x01
        UpdateCalcWeld()
    End Sub

    Sub DrawWeldPic()
        ' The bitmap is sized to Pic1's current client size, so a later resize does not rescale
        ' the sketch until this method runs again.
        Dim newBitmap As New Bitmap(Pic1.Width, Pic1.Height)
        Dim dc As Graphics
        dc = Graphics.FromImage(newBitmap)
        dc.Clear(Color.White)

        ' Writes the shared GlobalWritePrint.FontSize, so any other code that reads it afterwards
        ' sees 8.
        GlobalWritePrint.FontSize = 8
        Dim drawCSs As cDrawWeld = New cDrawWeld(newBitmap, GlobalWritePrint.FontSize, dc)
        drawCSs.DrawWeldDetail(GlobalWeld.weldD1, SetupWeld.weldA_Gap)

        ' The Graphics is disposed once the sketch is drawn.
        dc.Dispose()
        ReleaseImage(Pic1)
        Pic1.Image = newBitmap

    End Sub
    Sub WriteInput()


        txt01.Text = Format(GlobalWeld.weldD1.t, "#0.0")
        txt02.Text = Format(GlobalWeld.weldD1.Sig, "#0.0")
        txt03.Text = Format(GlobalWeld.weldD1.Tau, "#0.0")
        cbo01.Items.Clear()
        ' Replaces the designer's three items with GlobalWeld.Weldtypes_Double. SelectedIndex is
        ' then taken from weldD1.type, so that type must be a valid index into this list, or
        ' ComboBox throws.
        cbo01.Items.AddRange(GlobalWeld.Weldtypes_Double)
        cbo01.SelectedIndex = GlobalWeld.weldD1.type
        txt101.Text = Format(GlobalWeld.weldD1.aFW, "#0.0")
        txt102.Text = Format(GlobalWeld.weldD1.s, "#0.0")
        txt103.Text = Format(GlobalWeld.weldD1.z, "#0.0")
        ' Only type 3 shows the part-penetration group. The KeyDown handlers use the same test to
        ' decide whether txt102 and txt103 are part of the focus loop.
        If GlobalWeld.weldD1.type = 3 Then
            grpPartPen.Visible = True
        Else
            grpPartPen.Visible = False
        End If

    End Sub

    Private Sub CalcWeldToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CalcWeldToolStripMenuItem.Click
        UpdateCalcWeld()
    End Sub

    ''' <summary>
    ''' File menu: New restarts the weld records; Open and Save As go through the file dialogs,
    ''' Save reuses the last project file (Main.FileName) and asks for one only when there is none.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewToolStripMenuItem.Click
        GlobalWeld.StartWeld()
        WriteInput()
        UpdateCalcWeld()
    End Sub

    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        Dim openDialog As New OpenFileDialog
        If openDialog.ShowDialog(Me) = DialogResult.OK Then
            GlobalFile.Openfile(openDialog.FileName)
            WriteInput()
            UpdateCalcWeld()
        End If
        openDialog.Dispose()
    End Sub

    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        If String.IsNullOrEmpty(GlobalMain.Main.FileName) Then
            SaveAsToolStripMenuItem_Click(sender, e)
        Else
            GlobalFile.Savefile(GlobalMain.Main.FileName)
        End If
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        Dim saveDialog As New SaveFileDialog
        If saveDialog.ShowDialog(Me) = DialogResult.OK Then
            GlobalFile.Savefile(saveDialog.FileName)
        End If
        saveDialog.Dispose()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub
    Private Sub txt201_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt201.Validated
        Dim txt As TextBox = txt201
        Dim x01 As Single
        Try
            x01 = convertDecimal(txt.Text)
            If x01 < 1 Then
                MsgBox(" Input >1 ")
                txt.Focus()
                Exit Sub
            End If
            txt.Text = Format(x01, "#0.0")
            x01 = txt.Text
        Catch ex As Exception
            MsgBox(" You Must Enter a positive number ")
            txt.Focus()
            Exit Sub
        End Try
        GlobalWeld.weldD2.s = x01

        UpdateCalcWeld()
    End Sub
    Private Sub txt202_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt202.Validated
        Dim txt As TextBox = txt202
        Dim x01 As Single
        Try
            x01 = convertDecimal(txt.Text)
            ' Unlike txt201, zero is accepted here. Only negative values are rejected.
            If x01 < 0 Then
                MsgBox(" Input >= 0 ")
                txt.Focus()
                Exit Sub
            End If
            txt.Text = Format(x01, "#0.0")
            x01 = txt.Text
        Catch ex As Exception
            MsgBox(" You Must Enter a positive number ")
            txt.Focus()
            Exit Sub
        End Try
        GlobalWeld.weldD2.z = x01

        UpdateCalcWeld()
    End Sub

    Private Sub cbo01_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbo01.SelectionChangeCommitted
        If Initializing Then Exit Sub
        ' Stores the list index as the weld type. WriteInput then reloads every box, rebuilds
        ' cbo01's items and resets the part-pen group's visibility.
        GlobalWeld.weldD1.type = cbo01.SelectedIndex
        WriteInput()
        UpdateCalcWeld()
    End Sub
    Private Sub cbo02_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbo02.SelectionChangeCommitted

    End Sub

    Private Sub txt102_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt102.Validated
        Dim txt As TextBox = txt102
        Dim x01 As Single
        Try
            x01 = convertDecimal(txt.Text)
            If x01 < 1 Then
                MsgBox(" Input >1 ")
                txt.Focus()
                Exit Sub
            End If
            txt.Text = Format(x01, "#0.0")
            x01 = txt.Text
        Catch ex As Exception
            MsgBox(" You Must Enter a positive number ")
            txt.Focus()
            Exit Sub
        End Try
        ' The s value must be at least 1, the same lower limit as t and aFW.
        GlobalWeld.weldD1.s = x01

        UpdateCalcWeld()
    End Sub

    Private Sub txt103_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt103.Validated
        Dim txt As TextBox = txt103
        Dim x01 As Single
        Try
            x01 = convertDecimal(txt.Text)
            ' The z value may be 0. Only negative values are rejected.
            If x01 < 0 Then
                MsgBox(" Input >=0 ")
                txt.Focus()
                Exit Sub
            End If
            txt.Text = Format(x01, "#0.0")
            x01 = txt.Text
        Catch ex As Exception
            MsgBox(" You Must Enter a positive number ")
            txt.Focus()
            Exit Sub
        End Try
        GlobalWeld.weldD1.z = x01

        UpdateCalcWeld()
    End Sub

    Private Sub txt02_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt02.Validated
        Dim txt As TextBox = txt02
        Dim x01 As Single
        Try
            x01 = convertDecimal(txt.Text)
            If x01 < 0 Then
                MsgBox(" Input >=0 ")
                txt.Focus()
                Exit Sub
            End If
            txt.Text = Format(x01, "#0.0")
            x01 = txt.Text
        Catch ex As Exception
            MsgBox(" You Must Enter a positive number ")
            txt.Focus()
            Exit Sub
        End Try
        GlobalWeld.weldD1.Sig = x01

        UpdateCalcWeld()
    End Sub

    Private Sub txt03_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt03.Validated
        Dim txt As TextBox = txt03
        Dim x01 As Single
        Try
            x01 = convertDecimal(txt.Text)
            If x01 < 0 Then
                MsgBox(" Input >=0 ")
                txt.Focus()
                Exit Sub
            End If
            txt.Text = Format(x01, "#0.0")
            x01 = txt.Text
        Catch ex As Exception
            MsgBox(" You Must Enter a positive number ")
            txt.Focus()
            Exit Sub
        End Try
        GlobalWeld.weldD1.Tau = x01

        UpdateCalcWeld()
    End Sub

    ''' <summary>
    ''' Enter or Down moves through the loop txt01 → txt101 → txt102 → txt103 → txt01, and Up moves
    ''' the opposite way. SuppressKeyPress stops the Enter key from reaching the TextBox.
    ''' </summary>
    Private Sub txt101_KeyDown(sender As Object, e As KeyEventArgs) Handles txt101.KeyDown

        Select Case e.KeyCode
            ' assume all the internal tex_Validate handles error

            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                ' When the weld type is not 3, the part-pen boxes are hidden, so focus wraps
                ' straight back to txt01.
                If GlobalWeld.weldD1.type = 3 Then
                    txt102.Focus()
                Else
                    txt01.Focus()
                End If

            Case Keys.Up
                txt01.Focus()
            Case Else
                Exit Sub
        End Select

    End Sub
    Private Sub txt102_KeyDown(sender As Object, e As KeyEventArgs) Handles txt102.KeyDown

        Select Case e.KeyCode
            ' assume all the internal tex_Validate handles error

            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt103.Focus()

            Case Keys.Up
                txt101.Focus()
            Case Else
                Exit Sub
        End Select

    End Sub
    Private Sub txt103_KeyDown(sender As Object, e As KeyEventArgs) Handles txt103.KeyDown

        Select Case e.KeyCode
            ' assume all the internal tex_Validate handles error

            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt01.Focus()

            Case Keys.Up
                txt102.Focus()
            Case Else
                Exit Sub
        End Select

    End Sub

    Private Sub txt01_KeyDown(sender As Object, e As KeyEventArgs) Handles txt01.KeyDown

        Select Case e.KeyCode
            ' assume all the internal tex_Validate handles error

            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt101.Focus()

            Case Keys.Up
                ' Going up from txt01 lands on txt103 only when the part-pen boxes are visible;
                ' otherwise it goes to txt101.
                If GlobalWeld.weldD1.type = 3 Then
                    txt103.Focus()

                Else
                    txt101.Focus()

                End If
            Case Else
                Exit Sub
        End Select

    End Sub

    Private Sub txt02_TextChanged(sender As Object, e As EventArgs) Handles txt02.TextChanged

    End Sub

    Private Sub txt01_TextChanged(sender As Object, e As EventArgs) Handles txt01.TextChanged

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub

    Private Sub grb1_Enter(sender As Object, e As EventArgs) Handles grb1.Enter

    End Sub
End Class
