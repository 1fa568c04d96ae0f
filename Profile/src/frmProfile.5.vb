Imports Globals

Partial Public Class frmProfile
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On release after a press that GetMouseOverType reported as 2, the label offset becomes the
    ''' drop point minus the press point. For example, a press at (40,30) and a drop at (65,10) give
    ''' mTextX = 25 and mTextY = -20. The diagram is then redrawn. Any other stage leaves MouseDown
    ''' unchanged.
    ''' </summary>
    Private Sub Pic1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)

        Select Case MouseDownStage
            Case 2

                'image has been draggged 
                'record mouse drop point
                MouseUpPt = e.Location

                ' Each drag replaces the offset rather than adding to the previous one, so the
                ' offset is always measured from this drag's press point.
                mTextX = MouseUpPt.X - MouseDownPt.X
                mTextY = MouseUpPt.Y - MouseDownPt.Y

                DrawProfilePic(Prof)

                MouseDown = False

        End Select

    End Sub

    Private Sub rbtnMyneg_CheckedChanged_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub rbtnMypos_CheckedChanged_2(sender As Object, e As EventArgs)

    End Sub

    Private Sub rbtnMz_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub rbtnN_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Pic1_ParentChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs)

    End Sub


    Private Sub Pic2_Click_4(sender As Object, e As EventArgs)

    End Sub

    Private Sub rbtnN_CheckedChanged_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub Pic2_Click_6(sender As Object, e As EventArgs)

    End Sub

    Private Sub rbtnN_DoubleClick(sender As Object, e As EventArgs)


    End Sub

    Private Sub rbtnMypos_CheckedChanged_3(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' The response buttons each store a code in Prof.respShow and redraw. N, Mypos, Myneg and Mz
    ''' use 20 to 23; Sign and Val use 10 and 11.
    ''' </summary>
    Private Sub rbtnN_Click(sender As Object, e As EventArgs)
        If Initializing Then Exit Sub
        Prof.respShow = 20
        DrawProfilePic(Prof)
    End Sub

    Private Sub rbtnMyneg_CheckedChanged_2(sender As Object, e As EventArgs)


    End Sub


    Private Sub rbtnMz_Click(sender As Object, e As EventArgs)
        If Initializing Then Exit Sub

        Prof.respShow = 23
        DrawProfilePic(Prof)
    End Sub


    Private Sub TabProfProp_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' The diagram is redrawn at the new size unless the form is still initializing.
    ''' </summary>
    Private Sub Pic2_Resize(sender As Object, e As EventArgs) Handles Pic1.Resize
        If Initializing Then Exit Sub
        DrawProfilePic(Prof)
    End Sub

    Private Sub rbtnMypos_Click(sender As Object, e As EventArgs)
        If Initializing Then Exit Sub
        Prof.respShow = 21
        DrawProfilePic(Prof)
    End Sub

    Private Sub rbtnVal_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub rbtnSign_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub rbtnMyneg_Click(sender As Object, e As EventArgs)
        If Initializing Then Exit Sub
        Prof.respShow = 22
        DrawProfilePic(Prof)
    End Sub

    Private Sub Pic1_Click(sender As Object, e As EventArgs) Handles Pic1.Click

    End Sub

    Private Sub TabProfProp_Resize(sender As Object, e As EventArgs)

    End Sub

    Private Sub rbtnSign_Click(sender As Object, e As EventArgs)
        If Initializing Then Exit Sub
        Prof.respShow = 10
        DrawProfilePic(Prof)
    End Sub

    Private Sub rbtnVal_Click(sender As Object, e As EventArgs)
        If Initializing Then Exit Sub
        Prof.respShow = 11
        DrawProfilePic(Prof)
    End Sub


    ''' <summary>
    ''' The pointer is hit-tested on press. Only type 2 records the start point and begins a drag;
    ''' other results leave MouseDown as it was.
    ''' </summary>
    Private Sub Pic2_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)

        MouseDownStage = GetMouseOverType(e.X, e.Y)

        If MouseDownStage = 2 Then
            MouseDownPt = e.Location
            MouseDown = True
        End If

    End Sub

    Private Sub chkRotate_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Type 1 restores the default cursor and type 2 shows a hand; other results keep the current
    ''' cursor. During a drag the end point follows the pointer and the whole form is repainted,
    ''' which runs Pic2_Paint.
    ''' </summary>
    Private Sub Pic2_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        'hit testing & change cursor
        Select Case GetMouseOverType(e.X, e.Y)
            Case 1
                Me.Cursor = Cursors.Default
            Case 2
                Me.Cursor = Cursors.Hand
        End Select

        If MouseDown Then
            MouseUpPt.X = e.X
            MouseUpPt.Y = e.Y
            Me.Refresh()
        End If

    End Sub

    Private Sub GroupBox2_Enter(sender As Object, e As EventArgs) Handles GroupBox2.Enter

    End Sub

    ''' <summary>
    ''' This mirrors Pic1_MouseUp for Pic2: the offset from press to drop goes to mTextX and mTextY,
    ''' then Prof is redrawn with it.
    ''' </summary>
    Private Sub Pic2_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)

        Select Case MouseDownStage
            Case 2

                'image has been draggged 
                'record mouse drop point
                MouseUpPt = e.Location

                mTextX = MouseUpPt.X - MouseDownPt.X
                mTextY = MouseUpPt.Y - MouseDownPt.Y

                DrawProfilePic(Prof)

                MouseDown = False

        End Select

    End Sub

    ''' <summary>
    ''' Only the rubber-band line from the press point to the current pointer position is drawn
    ''' here, and only during a drag; the section diagram itself comes from DrawProfilePic.
    ''' </summary>
    Private Sub Pic2_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Pic1.Paint
        If MouseDown Then
            e.Graphics.DrawLine(BluePen, MouseDownPt.X, MouseDownPt.Y, MouseUpPt.X, MouseUpPt.Y)
        End If
    End Sub

    Private Sub txt203_TextChanged(sender As Object, e As EventArgs) Handles txt203.TextChanged

    End Sub

    Private Sub tabDatab_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabDatab.SelectedIndexChanged

    End Sub

    Private Sub txt611_MouseDown(sender As Object, e As MouseEventArgs)

    End Sub


    Private Sub treeHprof_KeyPress(sender As Object, e As KeyPressEventArgs) Handles treeHprof.KeyPress

    End Sub

    Private Sub txt206_TextChanged(sender As Object, e As EventArgs) Handles txt206.TextChanged

    End Sub

    Private Sub lbl203_Click(sender As Object, e As EventArgs) Handles lbl203.Click

    End Sub


    ''' <summary>
    ''' Enter on the tree builds left-click arguments at the selected node's bounds and calls the
    ''' NodeMouseClick handler directly, so the keyboard takes the same path as a click. The node
    ''' itself is passed as sender.
    ''' </summary>
    Private Sub treeHprof_KeyDown(sender As Object, e As KeyEventArgs) Handles treeHprof.KeyDown
        If e.KeyCode = Keys.Enter Then 'Enter
            Dim nodeSelected As TreeNode
            nodeSelected = treeHprof.SelectedNode
            Dim PointX As Integer = nodeSelected.Bounds.X
            Dim PointY As Integer = nodeSelected.Bounds.Y
            Dim mevent As New TreeNodeMouseClickEventArgs(nodeSelected, MouseButtons.Left, 1, PointX, PointY)

            treeHprof_NodeMouseClick(nodeSelected, mevent)
        End If
    End Sub

    ''' <summary>
    ''' ShowPrintDialog runs on a new thread started here. The handler returns without waiting for
    ''' it.
    ''' </summary>
    Private Sub printPreview_click(sender As Object, e As EventArgs)
        Dim printThread As New Threading.Thread(AddressOf ShowPrintDialog)
        printThread.Start()
    End Sub

    Private Sub SplitContainer6_Panel2_Paint(sender As Object, e As PaintEventArgs) Handles SplitContainer6.Paint

    End Sub

    Private Sub SplitContainer6_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer6.SplitterMoved

    End Sub

    Private Sub lboxProfList_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt202_Invalidated(sender As Object, e As InvalidateEventArgs) Handles txt202.Invalidated

    End Sub

    Private Sub cboMat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMat.SelectedIndexChanged

    End Sub

    Private Sub treeHprof_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles treeHprof.NodeMouseClick

    End Sub

    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub Other_Click(sender As Object, e As EventArgs) Handles Other.Click

    End Sub

    Private Sub txt301_TextChanged(sender As Object, e As EventArgs) Handles txt301.TextChanged

    End Sub


    Private Sub txt302_TextChanged(sender As Object, e As EventArgs) Handles txt302.TextChanged

    End Sub

    Private Sub GroupBox8_Enter(sender As Object, e As EventArgs) Handles grb300.Enter

    End Sub

    Private Sub grp320_Enter(sender As Object, e As EventArgs)

    End Sub

    Private Sub lboxProfList_HandleCreated(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user changes the selection, not when code sets
    ''' it. The material data is looked up by the selected value's string, stored in
    ''' MatSteel.MatData, and the section is recalculated with it.
    ''' </summary>
    Private Sub cboMat_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboMat.SelectionChangeCommitted

        MatSteel.MatData = MatSteelData(CStr(cboMat.SelectedValue))
        UpdateProf(Prof)
    End Sub

    ''' <summary>
    ''' The text is parsed with convertDecimal, values below 1 are rejected, and the value is routed
    ''' by Prof.Id. For 301 it goes to h, for 302 to b, and for 303, 310 and 311 to d. Other Ids
    ''' leave Prof unchanged, but UpdateProf still runs.
    ''' </summary>
    Private Sub txt301_Validated(sender As Object, e As EventArgs) Handles txt301.Validated
        Dim value As Single
        With txt301
            Try
                value = convertDecimal(.Text)

                ' The box is reset to 1 and focus returns to it, but the handler exits before Prof
                ' is touched, so Prof keeps its earlier value until the box validates again.
                If value < 1 Then
                    MessageBox.Show(" input >= 1mm", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
                    .Text = 1
                    .Focus()
                    Exit Sub
                End If

                ' Formatting and then reparsing rounds the stored value to what the box shows. For
                ' example, "12.46" becomes "12.5" and the value 12.5.
                .Text = Format(value, "#0.0")

                value = CType(.Text, Single)

            Catch excpt As Exception
                MsgBox(" You Must Enter a numeric number ")
                .Focus()

                Exit Sub
            End Try

            Select Case Prof.Id
                Case 301
                    Prof.h = value
                Case 302
                    Prof.b = value
                Case 303
                    Prof.d = value
                Case 310
                    Prof.d = value
                Case 311
                    Prof.d = value

            End Select

            UpdateProf(Prof)

        End With


    End Sub

    ''' <summary>
    ''' Zero and negatives are rejected here, unlike txt301's minimum of 1, and the text is not
    ''' reset. Ids 301 and 302 write b, 310 writes t, and other Ids write nothing before UpdateProf.
    ''' </summary>
    Private Sub txt302_Validated(sender As Object, e As EventArgs) Handles txt302.Validated
        Dim value As Single
        With txt302
            Try
                value = convertDecimal(.Text)

                If value <= 0 Then
                    MsgBox(" You Must Enter a numeric number ")
                    .Focus()
                    Exit Sub
                End If

                .Text = Format(value, "#0.0")

                value = CType(.Text, Single)

            Catch excpt As Exception
                MsgBox(" You Must Enter a numeric number ")
                .Focus()
                Exit Sub
            End Try

            Select Case Prof.Id
                Case 301
                    Prof.b = value
                Case 302
                    Prof.b = value
                Case 310
                    Prof.t = value

            End Select

            UpdateProf(Prof)

        End With

    End Sub


    ''' <summary>
    ''' Enter, Up and Down are swallowed and focus moves to txt301. Leaving this box in that way
    ''' raises its Validated event, so the typed value is applied.
    ''' </summary>
    Private Sub txt302_KeyDown(sender As Object, e As KeyEventArgs) Handles txt302.KeyDown
        Dim iID As Integer = CInt(CType(sender, System.Windows.Forms.TextBox).Tag)

        Select Case e.KeyCode
            Case Keys.Enter, Keys.Up, Keys.Down
                e.SuppressKeyPress = True
                txt301.Focus()
        End Select

    End Sub

    Private Sub txt324_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt323_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt331_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' This is a shared handler: the sender's Tag gives the index into Prof.dimRecord. Zero is
    ''' accepted and negatives are rejected. The box shows three decimals in exponent form, so
    ''' 1234.6 displays as "1.235E+3", but the unrounded parsed value is what goes into inp.
    ''' </summary>
    Private Sub txt324_Validated(sender As Object, e As EventArgs)
        Dim value As Single
        Dim txt As TextBox = CType(sender, System.Windows.Forms.TextBox)
        Dim iID As Integer = CInt(CType(sender, System.Windows.Forms.TextBox).Tag)
        Dim recProf As sProfRecord

        Try
            value = convertDecimal(txt.Text)
            'no need to check whether value=0
            If value < 0 Then
                MsgBox(" Input > 0 ")
                txt.Focus()
                Exit Sub
            Else
                txt.Text = Format(value, "0.000E+0")
                ' The record is read out, its inp is changed, and it is written back to
                ' dimRecord(iID) before the recalculation.
                recProf = Prof.dimRecord(iID)
                recProf.inp = value
                Prof.dimRecord(iID) = recProf
            End If

        Catch excpt As Exception
            MsgBox(" You Must Enter a numeric number ")
            txt.Focus()
            Exit Sub
        End Try

        UpdateProf(Prof)

    End Sub

    Private Sub txt3_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt1_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt321_TextChanged(sender As Object, e As EventArgs)


    End Sub


    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        OpenProfListSteel()
        writelboxProfList()
    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub GroupBox4_Enter(sender As Object, e As EventArgs) Handles GroupBox4.Enter

    End Sub

    Private Sub grb410_Enter(sender As Object, e As EventArgs) Handles grb410.Enter

    End Sub

    Private Sub BuiltUp_Click(sender As Object, e As EventArgs) Handles BuiltUp.Click

    End Sub

    ''' <summary>
    ''' The group nodes "L-eq" and "L-uneq" are ignored. For a leaf, the parent's text chooses
    ''' ProfData161 or ProfData162, and the leaf's name is the lookup key. If the parent matches
    ''' neither, Prof stays as it was but is still recalculated and copied.
    ''' </summary>
    Private Sub treeLProf_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeLProf.AfterSelect
        Select Case e.Node.Name
            Case "L-eq"
                Exit Sub
            Case "L-uneq"
                Exit Sub
            Case Else


        End Select

        Select Case treeLProf.SelectedNode.Parent.Text
            Case "L-eq"

                If e.Node.Name = "L-eq" Then Exit Sub
                Prof = ProfData161(e.Node.Name)
            Case "L-uneq"

                If e.Node.Name = "L-uneq" Then Exit Sub
                Prof = ProfData162(e.Node.Name)

        End Select

        UpdateProf(Prof)

        ' Prof160 receives the section after UpdateProf, so it holds the recalculated values.
        Prof160 = Prof

    End Sub

    Private Sub txt328_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub treeStiffPlate_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeStPlate.AfterSelect

    End Sub

    Private Sub treeStPlate_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles treeStPlate.NodeMouseClick

    End Sub

    Private Sub txt327_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub lvwWelded_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwWelded.SelectedIndexChanged


    End Sub

    Private Sub txt330_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub lvwOther_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwOther.SelectedIndexChanged

    End Sub


    Private Sub treeHprof_Click(sender As Object, e As EventArgs) Handles treeHprof.Click

    End Sub

    Private Sub treeRHSprof_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles treeRHSprof.NodeMouseClick

    End Sub

    Private Sub lboxProfList_ChangeUICues(sender As Object, e As UICuesEventArgs)

    End Sub

    Private Sub txt205_TextChanged(sender As Object, e As EventArgs) Handles txt205.TextChanged

    End Sub

    Private Sub txtfyk_TextChanged(sender As Object, e As EventArgs)

    End Sub


    Private Sub txt204_TextChanged(sender As Object, e As EventArgs) Handles txt204.TextChanged

    End Sub

    Private Sub txt401_TextChanged(sender As Object, e As EventArgs) Handles txt401.TextChanged, txt402.TextChanged, txt403.TextChanged, txt405.TextChanged

    End Sub

    Private Sub txtPlb_TextChanged(sender As Object, e As EventArgs) Handles txtPlb.TextChanged

    End Sub

    Private Sub txtPlt_TextChanged(sender As Object, e As EventArgs) Handles txtPlt.TextChanged

    End Sub

    Private Sub rbtn501_CheckedChanged(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Focused indexes 0 to 3 map to Prof301, Prof302, Prof303 and Prof310. Any other index keeps
    ''' the current Prof. Recalculation runs before writeProf300, so writeProf300 receives the
    ''' updated section.
    ''' </summary>
    Private Sub lvwOther_Click(sender As Object, e As EventArgs) Handles lvwOther.Click
        Select Case lvwOther.FocusedItem.Index()
            Case 0
                Prof = Prof301
            Case 1
                Prof = Prof302
            Case 2
                Prof = Prof303
            Case 3
                Prof = Prof310
        End Select

        UpdateProf(Prof)

        writeProf300(Prof)

    End Sub


    Private Sub tabProf_QueryContinueDrag(sender As Object, e As QueryContinueDragEventArgs) Handles tabProf.QueryContinueDrag

    End Sub

    Private Sub tabProf_Move(sender As Object, e As EventArgs) Handles tabProf.Move

    End Sub

    Private Sub tabProf_Leave(sender As Object, e As EventArgs) Handles tabProf.Leave

    End Sub

    Private Sub tabProf_Selected(sender As Object, e As TabControlEventArgs) Handles tabProf.Selected

    End Sub

    Private Sub DgvBup1_Load(sender As Object, e As EventArgs)


    End Sub


    ''' <summary>
    ''' A click in column 1 sets iRect(iRow).Check from the first selected cell, comparing its value
    ''' with "True", and then recalculates. Clicks in other columns change nothing after the commit.
    ''' </summary>
    Private Sub Dgv501_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv501.CellContentClick
        Dim iRow As Integer


        If InitializingDGV Then Exit Sub
        Dim recRect As sRect

        ' The following code will end editing as soon as any cell changes
        If Dgv501.Columns(e.ColumnIndex).Name = "Check" Then
            ' The pending checkbox edit is committed first, so the cell value read below already
            ' holds the new state.
            Dgv501.CommitEdit(CType(0, DataGridViewDataErrorContexts))
        End If

        iRow = e.RowIndex

        Select Case e.ColumnIndex
            Case 1 'check
                recRect = Prof.iRect(iRow)

                If Dgv501.SelectedCells.Item(0).Value = "True" Then 'checked
                    recRect.Check = True
                    Prof.iRect(iRow) = recRect
                Else
                    recRect.Check = False
                    Prof.iRect(iRow) = recRect

                End If
                UpdateProf(Prof)
        End Select

    End Sub

    ''' <summary>
    ''' The row and column come from CurrentCell rather than from e. Column 1 is left to the check
    ''' handlers. Columns 2 and 3 reject negatives but allow zero; columns 4 and 5 take any sign.
    ''' Cancelling keeps the user in the cell, and each accepted value is written to iRect(iRow)
    ''' before UpdateProf.
    ''' </summary>
    Private Sub Dgv501_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles Dgv501.CellValidating
        Dim iCol, iRow As Integer
        Dim value As Single

        If InitializingDGV Then Exit Sub

        With Dgv501

            iCol = .CurrentCell.ColumnIndex
            iRow = .CurrentCell.RowIndex
        End With

        Select Case iCol
            Case 1
                Exit Sub
            Case 2 To 5

                Dim recRect As sRect

                recRect = Prof.iRect(iRow)

                Try

                    ' Non-numeric text makes this conversion throw, which leads to the message and
                    ' cancel in the Catch block.
                    value = CType(e.FormattedValue, Single)
                    Select Case iCol
                        Case 2 'B
                            If value < 0 Then
                                MsgBox(" You Must Enter a positive number ")
                                e.Cancel = True

                                Exit Sub
                            Else
                                recRect.b = value

                                Prof.iRect(iRow) = recRect

                            End If

                        Case 3 'H
                            If value < 0 Then
                                MsgBox(" You Must Enter a positive number ")
                                e.Cancel = True

                                Exit Sub
                            Else
                                recRect.h = value
                                Prof.iRect(iRow) = recRect
                            End If

                        Case 4 'Y
                            recRect.y = value
                            Prof.iRect(iRow) = recRect
                        Case 5 'Z
                            recRect.z = value
                            Prof.iRect(iRow) = recRect

                    End Select
                Catch excpt As Exception
                    MsgBox(" You Must Enter a numeric number ")
                    e.Cancel = True

                    Exit Sub

                End Try

                UpdateProf(Prof)
        End Select

    End Sub

    Private Sub SplitContainer2_Panel1_Paint(sender As Object, e As PaintEventArgs) Handles SplitContainer2.Paint

    End Sub

    Private Sub lvwStPlate_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Committing as soon as the checkbox cell becomes dirty makes the new state visible to
    ''' CellContentClick without leaving the cell.
    ''' </summary>
    Private Sub Dgv501_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles Dgv501.CurrentCellDirtyStateChanged
        If Dgv501.CurrentCell.ColumnIndex() = 1 Then ' Desired Column
            If Dgv501.IsCurrentCellDirty Then
                Dgv501.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every key press raised on the grid itself is marked handled.
    ''' </summary>
    Private Sub Dgv501_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Dgv501.KeyPress
        e.Handled = True
    End Sub

    Private Sub General_Click(sender As Object, e As EventArgs) Handles General.Click

    End Sub

    Private Sub StiffPl_Click(sender As Object, e As EventArgs) Handles StiffPl.Click

    End Sub

    Private Sub chkFlangebuck_CheckedChanged(sender As Object, e As EventArgs) Handles chkFlangebuck.CheckedChanged
        SetupSteel.respFlangebuck = chkFlangebuck.Checked
        UpdateProf(Prof)
    End Sub

End Class
