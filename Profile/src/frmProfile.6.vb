Option Explicit On

Imports Globals
Imports Globals.GlobalMain
Imports Globals.GlobalProfile
Imports Globals.GlobalVariables

Partial Public Class frmProfile
    Inherits System.Windows.Forms.Form

    Public Delegate Sub ShowPrintDialogDelegate()

    Private Sub mnuRec1_Click(sender As Object, e As EventArgs) Handles mnuRec1.Click

        On Error GoTo L0
        ' The first three characters of the menu text are dropped and the rest is used as the
        ' section file path. A text shorter than three characters raises an error, which jumps to
        ' L0 like any failure in OpenFileSection.
        FileNamePathSection = mnuRec1.Text.Substring(3)
        OpenSection(FileNamePathSection)
' L0 is also reached after a successful open, with Err.Number 0, which matches no branch. 53
' shows its own message. Other non-zero error numbers, 62 included, show the error description.
L0:
        If Err.Number = 32755 Then : Exit Sub ' cancel was chosen
        ElseIf Err.Number = 53 Then : MsgBox("can't find file - ")
        ElseIf Err.Number <> 0 Then
            MsgBox(Err.Description)
        End If


    End Sub

    Private Sub toolStripSeparator2_Click(sender As Object, e As EventArgs) Handles toolStripSeparator2.Click

    End Sub

    Private Sub treeHprof_ClientSizeChanged(sender As Object, e As EventArgs) Handles treeHprof.ClientSizeChanged
    End Sub

    Private Sub txt501_TextChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub lboxProfList_Disposed(sender As Object, e As EventArgs)
    End Sub


    Private Sub lboxProfList_DragEnter(sender As Object, e As DragEventArgs)
    End Sub

    Private Sub tabProf_ClientSizeChanged(sender As Object, e As EventArgs) Handles tabProf.ClientSizeChanged

    End Sub

    Private Sub Dgv502_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub lboxProfList_ContextMenuStripChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub lboxProfList_CursorChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Dgv502_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)

    End Sub


    Private Sub Dgv502_CellValidated(sender As Object, e As DataGridViewCellEventArgs)
    End Sub

    Private Sub Dgv502_LostFocus(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt502y_TextChanged(sender As Object, e As EventArgs) Handles txt502y.TextChanged

    End Sub

    Private Sub Dgv502_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv502.CellContentClick

    End Sub

    Private Sub Dgv501_Click(sender As Object, e As EventArgs) Handles Dgv501.Click

    End Sub

    Private Sub txt320_TextChanged_1(sender As Object, e As EventArgs) Handles txt320.TextChanged

    End Sub

    Private Sub txtProfName_Validated(sender As Object, e As EventArgs) Handles txtProfName.Validated
        ' The edited name is stored only for profiles with Id 501 or 502; for any other Id the
        ' text in txtProfName is left out of Prof.
        Select Case Prof.Id
            Case 501
                Prof.Name = txtProfName.Text
            Case 502
                Prof.Name = txtProfName.Text
            Case Else
        End Select

    End Sub

    Private Sub txtProfName_TextChanged(sender As Object, e As EventArgs) Handles txtProfName.TextChanged

    End Sub


    Private Sub txt502y_KeyDown(sender As Object, e As KeyEventArgs) Handles txt502y.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                ' Suppressing the key press stops Enter from also reaching the text box once focus
                ' has moved. Up does not suppress, because it only leaves the box.
                e.SuppressKeyPress = True
                txt502z.Focus()
            Case Keys.Up
                Dgv501.Focus()
            Case Else
        End Select
    End Sub

    Private Sub txt502y_Validated(sender As Object, e As EventArgs) Handles txt502y.Validated

    End Sub

    Private Sub txt502z_KeyDown(sender As Object, e As KeyEventArgs) Handles txt502z.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                Dgv502.Focus()
            Case Keys.Up
                txt502y.Focus()
            Case Else
        End Select
    End Sub

    Private Sub txt502z_Validated(sender As Object, e As EventArgs) Handles txt502z.Validated

    End Sub

    Private Sub txt502y_KeyPress(sender As Object, e As KeyPressEventArgs)

    End Sub

    Private Sub Dgv502_CellValidating(ByVal sender As Object, ByVal e As Windows.Forms.DataGridViewCellValidatingEventArgs) Handles Dgv502.CellValidating

        If InitializingDGV Then Exit Sub
        Dim v As Single
        ' The row and column come from Dgv502.CurrentCell rather than from e, so the values are
        ' written to the record of the cell that is current while validation runs.
        Dim iCol As Integer = Dgv502.CurrentCell.ColumnIndex
        Dim iRow As Integer = Dgv502.CurrentCell.RowIndex
        Select Case iCol
            Case 1 To 3
                ' Grid row 0 maps to Prof.Tunn(1), so the tunnel records are 1-based. Each branch
                ' stores the edited record back into the same slot, so the change reaches Prof
                ' whatever kind of type sTunn is.
                Dim tunnRec As sTunn = Prof.Tunn(iRow + 1)


                Try
                    ' Text that cannot convert to Single, such as "abc" or an empty cell, throws
                    ' and lands in the Catch. There the cell is cancelled and focus stays in it
                    ' until a number is entered.
                    v = CType(e.FormattedValue, Single)
                    Select Case iCol
                        Case 1
                            tunnRec.y = v
                            Prof.Tunn(iRow + 1) = tunnRec
                        Case 2
                            tunnRec.z = v
                            Prof.Tunn(iRow + 1) = tunnRec
                        Case 3
                            ' Only the thickness column t rejects negatives. A y or z of -2 is
                            ' stored as typed, because the columns hold coordinates.
                            If v < 0 Then MsgBox(" You Must Enter a positive number ") : e.Cancel = True : Exit Sub
                            tunnRec.t = v
                            Prof.Tunn(iRow + 1) = tunnRec
                        Case Else
                    End Select
                Catch ex As Exception
                    MsgBox(" You Must Enter a positive number ")
                    e.Cancel = True
                    Exit Sub
                End Try
                ' The profile is recalculated only after a value has been stored. Columns outside
                ' 1 to 3 are never checked and never trigger a recalculation.
                UpdateProf(Prof)
            Case Else
        End Select
    End Sub

    Private Sub txt320_Validated(sender As Object, e As EventArgs) Handles txt320.Validated

        ' Unlike txtProfName_Validated, there is no Id check here. The name always goes into Prof
        ' and is mirrored into txtProfName, so the two boxes stay the same.
        Prof.Name = txt320.Text
        txtProfName.Text = Prof.Name

    End Sub
    Private Sub txt320_KeyDown(sender As Object, e As KeyEventArgs) Handles txt320.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                txt321.Focus()
            Case Keys.Up
                ' Up from txt320 wraps to txt331. With the shared handler below, the arrow keys
                ' cycle through txt320 and the dimension boxes.
                txt331.Focus()
            Case Else
        End Select
    End Sub

    Private Sub txt321_TextChanged_1(sender As Object, e As EventArgs) Handles txt321.TextChanged

    End Sub


    Private Sub txt321_KeyDown(ByVal sender As Object, ByVal e As Windows.Forms.KeyEventArgs) Handles txt321.KeyDown,
        txt322.KeyDown, txt323.KeyDown, txt324.KeyDown, txt325.KeyDown, txt326.KeyDown, txt327.KeyDown, txt328.KeyDown, txt329.KeyDown, txt330.KeyDown, txt331.KeyDown

        ' Each dimension box carries its index in Tag. The same index picks the neighbour in
        ' txt300 and the entry in Prof.dimRecord.
        Dim j As Integer = CType(sender, TextBox).Tag
        Dim s1 As String = CType(sender, TextBox).Name

        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                ' Moving past the last used dimension wraps to txt320. For example, with 4
                ' records, Down in the box tagged 3 goes to txt320 and not to txt300(4). Boxes
                ' beyond Count are never reached this way.
                If j = Prof.dimRecord.Count - 1 Then
                    txt320.Focus()
                Else
                    txt300(j + 1).Focus()
                End If

            Case Keys.Up
                ' Up from the first box, tag 0, also returns to txt320 instead of indexing
                ' txt300(-1).
                If j = 0 Then
                    txt320.Focus()
                Else
                    txt300(j - 1).Focus()
                End If
            Case Else
        End Select

    End Sub

    Private Sub txt321_LostFocus(sender As Object, e As EventArgs) Handles txt321.LostFocus

    End Sub

    Private Sub txt331_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txt321.Validated,
        txt322.Validated, txt323.Validated, txt324.Validated, txt325.Validated, txt326.Validated, txt327.Validated, txt328.Validated, txt329.Validated, txt330.Validated, txt331.Validated

        Dim s As TextBox = CType(sender, TextBox)
        Dim iVar As Integer = CType(sender, TextBox).Tag

        Dim v As Single
        Try
            ' A negative value or text that convertDecimal cannot parse puts focus back in the box
            ' and leaves Prof.dimRecord and the shown properties unchanged.
            If s.Text = Format(Prof.dimRecord(iVar).inp, "0.000E+0") Then Exit Sub
            v = convertDecimal(s.Text)
            If v < 0 Then MsgBox(" Input > 0 ") : s.Focus() : Exit Sub

            ' The box is rewritten in scientific form with three decimals, so 250 is shown as
            ' 2.500E+2. The stored value is the parsed Single, not the rounded text.
            s.Text = Format(v, "0.000E+0")

            ' The record is taken from the slot given by Tag, changed, and stored back into the
            ' same slot before UpdateProf recalculates from it.
            Dim rec As sProfRecord = Prof.dimRecord(iVar)
            rec.inp = v
            Prof.dimRecord(iVar) = rec
        Catch ex As Exception
            MsgBox(" You Must Enter a positive number ")
            s.Focus()
            Exit Sub
        End Try

        UpdateProf(Prof)

    End Sub


    Private Sub lvwOther_DragLeave(sender As Object, e As EventArgs) Handles lvwOther.DragLeave

    End Sub

    Private Sub BUTyp11_Click(sender As Object, e As EventArgs) Handles BUTyp1.Click

    End Sub


    Private Sub grb320_Enter(sender As Object, e As EventArgs) Handles grb320.Enter

    End Sub

    Private Sub TabPage4_KeyDown(sender As Object, e As KeyEventArgs)

    End Sub

    Private Sub TabPage4_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Welded_Enter(sender As Object, e As EventArgs) Handles Welded.Enter

    End Sub

    Private Sub Other_Enter(sender As Object, e As EventArgs) Handles Other.Enter

    End Sub

    Private Sub Database_Enter(sender As Object, e As EventArgs) Handles Database.Enter

    End Sub

    Private Sub StiffPl_Enter(sender As Object, e As EventArgs) Handles StiffPl.Enter

    End Sub

    Private Sub BuiltUp_Enter(sender As Object, e As EventArgs) Handles BuiltUp.Enter

    End Sub


    Private Sub General_CursorChanged(sender As Object, e As EventArgs) Handles General.CursorChanged

    End Sub

    Private Sub lvwProfCap_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles lvwProfCap.SelectedIndexChanged

    End Sub

    Private Sub General_Enter(sender As Object, e As EventArgs) Handles General.Enter

    End Sub


    Private Sub lvwProfProp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwProfProp.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The property list is rewritten on every splitter move and resize so that it fits the new
    ''' panel width. The capacity list is written only while respProgram is below 500; otherwise it
    ''' is left as it was.
    ''' </summary>
    Private Sub SplitContainer4_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer4.SplitterMoved

        writelvwProfProp(Prof)
        If respProgram < 500 Then
            writelvwProfCap(Prof)
        End If

    End Sub

    Private Sub treeUprof_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles treeUprof.NodeMouseClick
    End Sub

    Private Sub treeTubeProf_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles treeTubeProf.NodeMouseClick

    End Sub

    Private Sub treeTubeProf_Leave(sender As Object, e As EventArgs) Handles treeTubeProf.Leave

    End Sub

    ''' <summary>
    ''' The header is drawn by hand as white bold Arial 9 text on a SteelBlue fill, centred
    ''' vertically. The fill covers the default background drawn just before it.
    ''' </summary>
    Private Sub lvwProfCap_DrawColumnHeader(sender As Object, e As DrawListViewColumnHeaderEventArgs) Handles lvwProfCap.DrawColumnHeader

        Dim s As New StringFormat
        s.LineAlignment = StringAlignment.Center
        e.DrawBackground()
        e.Graphics.FillRectangle(Brushes.SteelBlue, e.Bounds)
        Dim font1 As New Font("Arial", 9, FontStyle.Bold)
        e.Graphics.DrawString(e.Header.Text, font1, Brushes.White, e.Bounds, s)
        font1.Dispose()
        s.Dispose()

    End Sub


    Private Sub treeTubeProf_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeTubeProf.AfterSelect

        ' Only node texts containing "CHSh " or "CHSc " load a new profile. For any other node,
        ' such as a group heading, Prof stays as it was, but it is still recalculated; Prof150
        ' is left as it was.
        Select Case True
            Case e.Node.Text.Contains("CHSh ")
                Prof = ProfData151(e.Node.Text)
            Case e.Node.Text.Contains("CHSc ")
                Prof = ProfData152(e.Node.Text)
        End Select

        UpdateProf(Prof)

        ' Prof150 keeps the most recent tube selection apart from Prof, which later picks from
        ' other lists overwrite.
        If e.Node.Parent IsNot Nothing Then Prof150 = Prof

    End Sub

    Private Sub ListViewProfList_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub SplitContainer2_Resize(sender As Object, e As EventArgs) Handles SplitContainer2.Resize

        writelvwProfProp(Prof)
        If respProgram < 500 Then
            writelvwProfCap(Prof)
        End If

    End Sub

    Private Sub SplitContainer4_Resize(sender As Object, e As EventArgs) Handles SplitContainer4.Resize

        writelvwProfProp(Prof)
        If respProgram < 500 Then
            writelvwProfCap(Prof)
        End If

    End Sub

    Private Sub treeUprof_Click(sender As Object, e As EventArgs) Handles treeUprof.Click

    End Sub

    Private Sub btmOk_Click_1(sender As Object, e As EventArgs) Handles btmOk.Click
        ' OK only closes the form. Edits have already reached Prof through the Validated and
        ' CellValidating handlers.
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

    End Sub

    Private Sub frmProfile_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    Private Sub frmProfile_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    End Sub
    Private Sub lboxProfList_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles lboxProfList.SelectedIndexChanged
    End Sub
    Private Sub frmProfile_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    Private Sub frmProfile_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Escape on key release closes the form the same way as the OK button.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub SplitContainer2_Click(sender As Object, e As EventArgs) Handles SplitContainer2.Click

    End Sub

    Private Sub lboxProfList_Click(sender As Object, e As EventArgs) Handles lboxProfList.Click

        If Initializing Then Exit Sub

        ' The list index is used directly as the index into ProfListSteel, so the list must be
        ' filled in the same order as that collection. The chosen profile then goes to UpdateGui
        ' rather than UpdateProf.
        If lboxProfList.SelectedIndex < 0 Then Exit Sub
        Prof = ProfListSteel(lboxProfList.SelectedIndex)

        UpdateGui(Prof)

    End Sub

End Class
