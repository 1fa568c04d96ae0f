Imports System.Drawing
Imports Globals
Imports Globals.GlobalSetupSteelWeld
Imports Globals.GlobalWritePrint
Imports Helpers
''' <summary>
''' Dialog that edits the shared SetupWeld settings in place. Each control's change handler copies
''' its new value straight into SetupWeld, so nothing is collected when the dialog closes. The
''' groove and gap sketches are redrawn whenever an angle, gap or betaW value changes.
''' </summary>
Public Class frmSetupWeld

    ''' <summary>
    ''' True only while the constructor fills the controls. Every change handler that checks it
    ''' returns early, so loading stored values into the controls does not write them back into
    ''' SetupWeld or trigger a redraw.
    ''' </summary>
    Private Initializing As Boolean
    Public Sub New()
        ' Initializing keeps the event handlers from running while the controls are filled.
        Initializing = True
        InitializeComponent()
        ' The combo list must exist before WriteInput and DrawWeld run. writecboWeld sets
        ' SelectedItem from SetupWeld.CountryName, and DrawWeld then runs after every control
        ' already holds its stored value.
        writecboWeld()
        WriteInput()
        DrawWeld()
        Initializing = False
    End Sub
    ''' <summary>
    ''' Escape closes the form even though no CancelButton is set. The key is still passed on to the
    ''' base class afterwards, so normal dialog-key handling continues.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    Private Sub frmSetup_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Fills cboWeld with one country name per flag image. Item i is drawn with image i, so the
    ''' order of SetupSteelData.Values must match the CountryList order, and SetupSteelData must
    ''' hold at least as many entries as there are images.
    ''' </summary>
    Public Sub writecboWeld()
        'Image list with the country flags

        Dim nudCast(CountryList.Images.Count - 1) As String

        For i = 0 To CountryList.Images.Count - 1

            ' The array is sized by the image count, not by the number of entries in
            ' SetupSteelData, so any entries beyond the image count never appear in the list.
            nudCast(i) = SetupSteelData.Values(i).CountryName

        Next

        ' With OwnerDrawVariable, the list is sized by cboWeld_MeasureItem and painted by
        ' cboWeld_DrawItem below. DropDownList makes the selection pick-only, with no typed text.
        ' Width is the image width plus 130, and row height is the image height times 1.2; for a
        ' 16 px image that gives 146 px and 19.2, stored as 19.
        cboWeld.DrawMode = DrawMode.OwnerDrawVariable

        cboWeld.DropDownStyle = ComboBoxStyle.DropDownList
        'set width
        cboWeld.Width = CountryList.ImageSize.Width + 130
        'set number of items in drop down list
        cboWeld.MaxDropDownItems = CountryList.Images.Count
        'set height of rows in drop down list
        cboWeld.ItemHeight = CountryList.ImageSize.Height * 1.2
        'set data source

        cboWeld.DataSource = Nothing
        ' The DataSource is cleared first so the members can be set before the new binding. The
        ' list binds over the plain string array of names.
        cboWeld.DisplayMember = "Key"
        cboWeld.ValueMember = "Key"
        cboWeld.DataSource = New BindingSource(nudCast, Nothing)
        ' Selects the entry whose text equals the stored country name. Setting it in code does not
        ' raise SelectionChangeCommitted, so the stored gm0 and gm2 are not overwritten.
        cboWeld.SelectedItem = SetupWeld.CountryName

    End Sub
    ''' <summary>
    ''' Copies every SetupWeld value into its control. Each value must lie within its control's
    ''' range, or setting Value throws: 0.5 to 2 for gm0, gm2 and betaW; 35 to 60 for the groove
    ''' angles; 0 to 5 for the gaps; 0.2 to 0.5 for the s, z and a factors.
    ''' </summary>
    Public Sub WriteInput()

        ' The window title shows the selected country name instead of a fixed caption.
        Me.Text = SetupWeld.CountryName

        nudgm0.Value = SetupWeld.gm0 '[-]  (1993-1-1) values for different countries
        nudgm2.Value = SetupWeld.gm2 '[-]  (1933-1-8) values for different countries
        ' Only a country name containing "User" lets gm0 and gm2 be edited. For every other
        ' country these two values come from the code table in cboWeld_SelectionChangeCommitted.
        If SetupWeld.CountryName.Contains("User") Then
            nudgm0.Enabled = True
            nudgm2.Enabled = True
        Else
            nudgm0.Enabled = False
            nudgm2.Enabled = False
        End If

        ' The betaW label and box are shown only when user input is selected. The stored value is
        ' loaded either way, so it survives switching the option off and on.
        If SetupWeld.respbetaweld = True Then
            chkBetaw.Checked = True
            lblbetaw.Visible = True
            nudbetaW.Visible = True
        Else
            chkBetaw.Checked = False
            lblbetaw.Visible = False
            nudbetaW.Visible = False
        End If
        nudbetaW.Value = SetupWeld.betaweld

        ' Mirrors the long-weld flag onto the checkbox.
        If SetupWeld.resplongweld = True Then chkLongWeld.Checked = True Else chkLongWeld.Checked = False 'longweld no--> none 

        ' Groove angles and gaps, loaded per weld A and B.
        nudalfaA.Value = SetupWeld.weldA_Grooveangle 'grooveangle
        nudalfaB.Value = SetupWeld.weldB_Grooveangle 'grooveangle
        nudgapA.Value = SetupWeld.weldA_Gap 'gap
        nudgapB.Value = SetupWeld.weldB_Gap 'gap

        nudweldA_s.Value = SetupWeld.weldA_sFactor
        nudweldA_z.Value = SetupWeld.weldA_zFactor

        nudweldA_a.Value = SetupWeld.weldA_aFactor

        nudweldB_s.Value = SetupWeld.weldB_sFactor
        nudweldB_z.Value = SetupWeld.weldB_zFactor

        nudweldB_a.Value = SetupWeld.weldB_aFactor

    End Sub
    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub RichTextBox1_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub rbtnCC1_CheckedChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub rbtnCC2_CheckedChanged(sender As System.Object, e As System.EventArgs)

    End Sub
    'Bitmaps of the current picture box sizes are created
    'and drawn in the picture boxes.
    Public Sub DrawWeld()

        'draw weld groove
        Dim bmp_tmp As Bitmap = New Bitmap(picGroove.Width, picGroove.Height)
        ' Draws on an off-screen bitmap the size of picGroove. The bitmap is then handed to the
        ' picture box, so the sketch does not have to be repainted by a Paint handler.
        Dim g_tmp As Graphics = Graphics.FromImage(bmp_tmp)

        ' Only the groove sketch gets anti-aliasing; the gap sketch below uses the default
        ' smoothing mode.
        g_tmp.Clear(Color.White)
        g_tmp.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        'set up a temporary graphic for showing colours and values.
        FontSize = 8
        ' FontSize is set to 8 just before each cDrawWeld is built, which draws through the
        ' Graphics passed in.
        Dim DrawWeldPad As cDrawWeld = New cDrawWeld(bmp_tmp, FontSize, g_tmp)
        DrawWeldPad.DrawWeldGroove()
        ' The Graphics is released once drawing ends, while the bitmap stays alive as the picture
        ' box image.
        g_tmp.Dispose()
        ReleaseImage(picGroove)
        picGroove.Image = bmp_tmp

        'draw weld gap
        Dim bmp_tmp2 As Bitmap = New Bitmap(picGap.Width, picGap.Height)
        ' Same steps for the fillet gap sketch, on a bitmap the size of picGap.
        Dim g_tmp2 As Graphics = Graphics.FromImage(bmp_tmp2)

        g_tmp2.Clear(Color.White)

        'set up a temporary graphic for showing colours and values.
        FontSize = 8
        Dim DrawWeldPad2 As cDrawWeld = New cDrawWeld(bmp_tmp2, FontSize, g_tmp2)
        DrawWeldPad2.DrawWeldGap()
        g_tmp2.Dispose()
        ReleaseImage(picGap)
        picGap.Image = bmp_tmp2

    End Sub
    

    ''' <summary>
    ''' DialogResult is Cancel, so clicking closes the dialog with that result. This handler does
    ''' not undo values the change handlers have already written into SetupWeld.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

    End Sub

    Private Sub Label2_Click(sender As System.Object, e As System.EventArgs)

    End Sub

  
    Private Sub txtDefLimitRoof_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub txtDefLimitWall_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup

    End Sub

    Private Sub txtAlfa_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub TabPage1_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' DialogResult is OK, so the dialog closes with OK. The settings are already in SetupWeld at
    ''' this point.
    ''' </summary>
    Private Sub btmOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btmOk.Click

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub cboMat_SelectedIndexChanged(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub grpCon_Enter(sender As System.Object, e As System.EventArgs)

    End Sub

   

    Private Sub cboWeld_SelectedIndexChanged(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub txtgm2_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub txtweldA_FW_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    
    Private Sub txtweldB_PP_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Stores the betaW user-input flag and shows or hides the label and value box to match. The
    ''' value in nudbetaW is kept while hidden.
    ''' </summary>
    Private Sub chkBetaw_CheckedChanged(sender As Object, e As EventArgs) Handles chkBetaw.CheckedChanged
        If Initializing = True Then Exit Sub

        If chkBetaw.Checked = True Then
            SetupWeld.respbetaweld = True
            lblbetaw.Visible = True
            nudbetaW.Visible = True
            nudbetaW.Visible = True
        Else
            SetupWeld.respbetaweld = False
            lblbetaw.Visible = False
            nudbetaW.Visible = False
            nudbetaW.Visible = False
        End If
    End Sub

   

    Private Sub btnInfoKol_Click(sender As System.Object, e As System.EventArgs)
        Dim frmInfoScrew As New frmInfoScrew()
        frmInfoScrew.Show()
    End Sub

    Private Sub txtbetaw_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub cboWeld_SelectedIndexChanged_1(sender As System.Object, e As System.EventArgs)

    End Sub

  
    Private Sub GroupBox4_Enter(sender As System.Object, e As System.EventArgs) Handles GroupBox4.Enter

    End Sub

    Private Sub txtweldB_FW_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Bound to the Save as Default button. It calls SaveSetupWeld on the current contents of
    ''' SetupWeld.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SaveSetupWeld()
    End Sub

    ''' <summary>
    ''' The s, z and a factor handlers each copy their Decimal value into SetupWeld without a
    ''' redraw.
    ''' </summary>
    Private Sub nudweldA_s_ValueChanged(sender As Object, e As EventArgs) Handles nudweldA_s.ValueChanged
        If Initializing = True Then Exit Sub
        SetupWeld.weldA_sFactor = nudweldA_s.Value
    End Sub

    Private Sub nudweldA_z_ValueChanged(sender As Object, e As EventArgs) Handles nudweldA_z.ValueChanged
        If Initializing = True Then Exit Sub
        SetupWeld.weldA_zFactor = nudweldA_z.Value
    End Sub

    Private Sub nudweldA_a_ValueChanged(sender As Object, e As EventArgs) Handles nudweldA_a.ValueChanged
        If Initializing = True Then Exit Sub
        SetupWeld.weldA_aFactor = nudweldA_a.Value
    End Sub

    Private Sub nudweldB_s_ValueChanged(sender As Object, e As EventArgs) Handles nudweldB_s.ValueChanged
        If Initializing = True Then Exit Sub
        SetupWeld.weldB_sFactor = nudweldB_s.Value
    End Sub

    Private Sub nudweldB_z_ValueChanged(sender As Object, e As EventArgs) Handles nudweldB_z.ValueChanged
        If Initializing = True Then Exit Sub
        SetupWeld.weldB_zFactor = nudweldB_z.Value
    End Sub

    Private Sub nudweldB_a_ValueChanged(sender As Object, e As EventArgs) Handles nudweldB_a.ValueChanged
        If Initializing = True Then Exit Sub
        SetupWeld.weldB_aFactor = nudweldB_a.Value
    End Sub

   

    Private Sub rbtn0_ClientSizeChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Opens a new, modeless info window on every click.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim frmInfoWeldLongWeld As New frmInfoWeldLongWeld()
        frmInfoWeldLongWeld.Show()
    End Sub

    ''' <summary>
    ''' Mirrors the checkbox state into SetupWeld.resplongweld.
    ''' </summary>
    Private Sub chkLongWeld_CheckedChanged(sender As Object, e As EventArgs) Handles chkLongWeld.CheckedChanged
        If Initializing = True Then Exit Sub
        If chkLongWeld.Checked = True Then SetupWeld.resplongweld = True Else SetupWeld.resplongweld = False
    End Sub

    Private Sub cboWeld_SelectedIndexChanged_2(sender As Object, e As EventArgs) Handles cboWeld.SelectedIndexChanged

    End Sub

   
    ''' <summary>
    ''' Runs only for a selection the user makes, not for the SelectedItem set in writecboWeld.
    ''' </summary>
    Private Sub cboWeld_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWeld.SelectionChangeCommitted
        If Initializing = True Then Exit Sub
        ' SelectedValue is the chosen name string and is used as the key into SetupSteelData.
        Dim data As sSetupSteelData = SetupSteelData(cboWeld.SelectedValue)
        SetupWeld.CountryName = data.CountryName
        ' For a User entry, the gm0 and gm2 already typed in are kept; any other country copies
        ' its code values over them.
        If SetupWeld.CountryName.Contains("User") Then
        Else
            SetupWeld.gm0 = data.gm0
            SetupWeld.gm2 = data.gm2
        End If
        ' Initializing is False here, so each control that WriteInput changes raises its own
        ' handler. That handler writes the same value back into SetupWeld and, for angles, gaps
        ' and betaW, redraws the sketches.
        WriteInput()

    End Sub


    ''' <summary>
    ''' Row size for the owner-drawn list. For a 16 px image this gives a height of 19.2 (stored as
    ''' 19) and a width of 22.4 (stored as 22).
    ''' </summary>
    Private Sub cboWeld_MeasureItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles cboWeld.MeasureItem
        e.ItemHeight = CountryList.ImageSize.Height * 1.2
        e.ItemWidth = CountryList.ImageSize.Width * 1.4
    End Sub

    ''' <summary>
    ''' Paints one list row: the background, then the name to the right of the flag, then the flag
    ''' itself.
    ''' </summary>
    Private Sub cboWeld_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboWeld.DrawItem
        ' A negative index means there is no item to draw, such as an empty list.
        If e.Index < 0 Then Exit Sub

        Dim rect As Rectangle = e.Bounds
        Dim index As Integer = If(e.Index >= 0, e.Index, 0)
        ' A selected row gets the BlueHatch fill with white text, and other rows get white with
        ' black text. The text starts at 1.4 times the image width, for example 22.4 px for a 16
        ' px flag.
        If (e.State And DrawItemState.Selected) <> 0 Then
            e.Graphics.FillRectangle(GlobalWritePrint.BlueHatch, rect)
            e.Graphics.DrawString(Me.cboWeld.Items(index).ToString(), e.Font, Brushes.White, CSng(e.Bounds.Left + CountryList.Images(e.Index).Width * 1.4), CSng(e.Bounds.Top))

        Else
            e.Graphics.FillRectangle(Brushes.White, rect)
            e.Graphics.DrawString(Me.cboWeld.Items(index).ToString(), e.Font, Brushes.Black, CSng(e.Bounds.Left + CountryList.Images(e.Index).Width * 1.4), CSng(e.Bounds.Top))
        End If

        'draw the picture from the the ImageList.
        e.Graphics.DrawImage(CountryList.Images(e.Index), e.Bounds.Left, e.Bounds.Top + CInt(CountryList.Images(e.Index).Height * 0.1))

    End Sub

    Private Sub cboWeld_SizeChanged(sender As Object, e As EventArgs) Handles cboWeld.SizeChanged


    End Sub

   

    Private Sub GroupBox2_Enter(sender As Object, e As EventArgs) Handles GroupBox2.Enter
        
    End Sub

    Private Sub cboWeld_Invalidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles cboWeld.Invalidated

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs)

    End Sub


   

    Private Sub frmSetupWeld_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

    End Sub

    Private Sub frmSetupWeld_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' The Decimal is converted to Single before storing. Like the other value handlers, it is
    ''' skipped while the constructor is filling the controls.
    ''' </summary>
    Private Sub nudgm0_ValueChanged(sender As Object, e As EventArgs) Handles nudgm0.ValueChanged
        If Initializing = True Then Exit Sub

        Dim d As Single = CSng(nudgm0.Value)
        SetupWeld.gm0 = d
    End Sub

    ''' <summary>
    ''' The Enter handlers move focus along a fixed chain: gm0, gm2, then betaW if visible,
    ''' otherwise alfaA. SuppressKeyPress stops the Enter keystroke from reaching the control.
    ''' </summary>
    Private Sub nudgm0_KeyDown(sender As Object, e As KeyEventArgs) Handles nudgm0.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                nudgm2.Focus()
        End Select
    End Sub

  
    Private Sub nudgm2_ValueChanged(sender As Object, e As EventArgs) Handles nudgm2.ValueChanged
        If Initializing = True Then Exit Sub

        Dim d As Single = CSng(nudgm2.Value)
        SetupWeld.gm2 = d
    End Sub

    Private Sub nudgm2_KeyDown(sender As Object, e As KeyEventArgs) Handles nudgm2.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                ' Skips the betaW box when it is hidden, since a hidden control cannot take focus.
                If nudbetaW.Visible = True Then
                    nudbetaW.Focus()
                Else
                    nudalfaA.Focus()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Stores betaW and redraws both sketches.
    ''' </summary>
    Private Sub nudbetaW_ValueChanged(sender As Object, e As EventArgs) Handles nudbetaW.ValueChanged
        If Initializing = True Then Exit Sub

        Dim d As Single = CSng(nudbetaW.Value)
        SetupWeld.betaweld = d
        DrawWeld()
    End Sub

    Private Sub nudbetaW_KeyDown(sender As Object, e As KeyEventArgs) Handles nudbetaW.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                nudalfaA.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Groove angle and gap changes for weld A redraw both sketches after being stored.
    ''' </summary>
    Private Sub nudalfaA_ValueChanged(sender As Object, e As EventArgs) Handles nudalfaA.ValueChanged
        If Initializing = True Then Exit Sub

        Dim d As Single = CSng(nudalfaA.Value)
        SetupWeld.weldA_Grooveangle = d
        DrawWeld()
    End Sub

    Private Sub nudgapA_ValueChanged(sender As Object, e As EventArgs) Handles nudgapA.ValueChanged
        If Initializing = True Then Exit Sub

        Dim d As Single = CSng(nudgapA.Value)
        SetupWeld.weldA_Gap = d
        DrawWeld()
    End Sub

    ''' <summary>
    ''' Weld A chain: alfaA, s, z, gapA, a, then back to alfaA.
    ''' </summary>
    Private Sub nudalfaA_KeyDown(sender As Object, e As KeyEventArgs) Handles nudalfaA.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                nudweldA_s.Focus()
        End Select
    End Sub

    Private Sub nudweldA_s_KeyPress(sender As Object, e As KeyPressEventArgs) Handles nudweldA_s.KeyPress

    End Sub
    Private Sub nudweldA_s_KeyDown(sender As Object, e As KeyEventArgs) Handles nudweldA_s.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                nudweldA_z.Focus()
        End Select
    End Sub

    Private Sub nudweldA_z_KeyDown(sender As Object, e As KeyEventArgs) Handles nudweldA_z.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                nudgapA.Focus()
        End Select
    End Sub

    Private Sub nudgapA_KeyDown(sender As Object, e As KeyEventArgs) Handles nudgapA.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                nudweldA_a.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Closes the weld A chain by returning to its first field.
    ''' </summary>
    Private Sub nudweldA_a_KeyDown(sender As Object, e As KeyEventArgs) Handles nudweldA_a.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                nudalfaA.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Stores the weld B groove angle and redraws both sketches.
    ''' </summary>
    Private Sub nudalfaB_ValueChanged(sender As Object, e As EventArgs) Handles nudalfaB.ValueChanged
        If Initializing = True Then Exit Sub

        Dim d As Single = CSng(nudalfaB.Value)
        SetupWeld.weldB_Grooveangle = d
        DrawWeld()
    End Sub

    Private Sub nudgapB_ValueChanged(sender As Object, e As EventArgs) Handles nudgapB.ValueChanged
        If Initializing = True Then Exit Sub

        Dim d As Single = CSng(nudgapB.Value)
        SetupWeld.weldB_Gap = d
        DrawWeld()
    End Sub

    Private Sub nudalfaA_Invalidated(sender As Object, e As InvalidateEventArgs) Handles nudalfaA.Invalidated

    End Sub

    ''' <summary>
    ''' Weld B chain: alfaB, s, z, gapB, a, then back to alfaB.
    ''' </summary>
    Private Sub nudalfaB_KeyDown(sender As Object, e As KeyEventArgs) Handles nudalfaB.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                nudweldB_s.Focus()
        End Select
    End Sub

    Private Sub nudweldB_z_MouseClick(sender As Object, e As MouseEventArgs) Handles nudweldB_z.MouseClick

    End Sub

    Private Sub nudweldB_z_KeyDown(sender As Object, e As KeyEventArgs) Handles nudweldB_z.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                nudgapB.Focus()
        End Select
    End Sub

    Private Sub nudgapB_KeyDown(sender As Object, e As KeyEventArgs) Handles nudgapB.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                nudweldB_a.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Closes the weld B chain by returning to alfaB.
    ''' </summary>
    Private Sub nudweldB_a_KeyDown(sender As Object, e As KeyEventArgs) Handles nudweldB_a.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                nudalfaB.Focus()
        End Select
    End Sub

    Private Sub frmSetupWeld_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated

    End Sub

    Private Sub nudweldB_s_KeyDown(sender As Object, e As KeyEventArgs) Handles nudweldB_s.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                nudweldB_z.Focus()
        End Select
    End Sub

   
    Private Sub frmSetupWeld_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

    End Sub

   
    Private Sub frmSetupWeld_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp

    End Sub

    Private Sub frmSetupWeld_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

    End Sub

   

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
