Option Strict Off
Option Explicit On
Imports Globals
Imports Helpers
Imports System
Imports System.Linq
Imports System.Math
Imports System.Drawing
Imports System.Windows.Forms


Partial Public Class frmProfile
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Moves the selected profile one place later in the steel list, then rebuilds the list box
    ''' from the list so names and order match again.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        Dim ind As Integer = lboxProfList.SelectedIndex

        ' No selection means there is nothing to move. With a single item there is nowhere to move
        ' it. The last item is left as it is, with no message.
        If ind = -1 Then
            MessageBox.Show(" No Profile selected ", GlobalMain.Main.ProgName, System.Windows.Forms.MessageBoxButtons.OK,
                            System.Windows.Forms.MessageBoxIcon.Exclamation, System.Windows.Forms.MessageBoxDefaultButton.Button2)
        ElseIf GlobalProfile.ProfListSteel.Count = 1 Then
            MessageBox.Show(" Only one item in list ", GlobalMain.Main.ProgName, System.Windows.Forms.MessageBoxButtons.OK,
                            System.Windows.Forms.MessageBoxIcon.Exclamation, System.Windows.Forms.MessageBoxDefaultButton.Button2)
        ElseIf ind <> GlobalProfile.ProfListSteel.Count - 1 Then
            ' Insert-then-remove swap. For [A,B,C] with ind 0, Insert(2, A) gives [A,B,A,C], and
            ' RemoveAt(0) then gives [B,A,C]. The copy goes in two places ahead because the
            ' original still sits at ind during the insert.
            GlobalProfile.ProfListSteel.Insert(ind + 2, GlobalProfile.ProfListSteel(ind))
            GlobalProfile.ProfListSteel.RemoveAt(ind)
            ' The list box is cleared and refilled rather than patched, so it always mirrors
            ' ProfListSteel after the reorder.
            lboxProfList.Items.Clear()
            For i = 0 To GlobalProfile.ProfListSteel.Count - 1
                lboxProfList.Items.Add(GlobalProfile.ProfListSteel.Item(i).Name)
            Next
            ' Keeps the moved profile selected at its new position, so repeated clicks keep moving
            ' the same item.
            lboxProfList.SelectedIndex = ind + 1
        End If
    End Sub


    ''' <summary>
    ''' Stores the profile being edited into its per-type slot and into its group's "current" slot
    ''' (Prof100, Prof200, Prof300 or Prof400). tabProf_Click restores from those group slots. Ids
    ''' with no matching case are not stored anywhere.
    ''' </summary>
    Private Sub btmOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Select Case GlobalProfile.Prof.Id
            ' For rolled sections, only the group slot exists. The dimension editor is rewritten
            ' as well.
            Case 100 To 163
                GlobalProfile.Prof100 = GlobalProfile.Prof
                writeProf100(GlobalProfile.Prof)
            Case 201
                GlobalProfile200.Prof201 = GlobalProfile.Prof
                GlobalProfile200.Prof200 = GlobalProfile.Prof
            Case 202
                GlobalProfile200.Prof202 = GlobalProfile.Prof
                GlobalProfile200.Prof200 = GlobalProfile.Prof
            Case 301
                mGlobalProfile300.Prof301 = GlobalProfile.Prof
                mGlobalProfile300.Prof300 = GlobalProfile.Prof
            Case 302
                mGlobalProfile300.Prof302 = GlobalProfile.Prof
                mGlobalProfile300.Prof300 = GlobalProfile.Prof
            Case 303
                mGlobalProfile300.Prof303 = GlobalProfile.Prof
                mGlobalProfile300.Prof300 = GlobalProfile.Prof
            Case 310
                mGlobalProfile300.Prof310 = GlobalProfile.Prof
                mGlobalProfile300.Prof300 = GlobalProfile.Prof
            Case 320
                mGlobalProfile300.Prof320 = GlobalProfile.Prof
                mGlobalProfile300.Prof300 = GlobalProfile.Prof
            Case 401
                GlobalProfile400.Prof401 = GlobalProfile.Prof
                GlobalProfile400.Prof400 = GlobalProfile.Prof
            Case 402
                GlobalProfile400.Prof402 = GlobalProfile.Prof
                GlobalProfile400.Prof400 = GlobalProfile.Prof
            Case 403
                GlobalProfile400.Prof403 = GlobalProfile.Prof
                GlobalProfile400.Prof400 = GlobalProfile.Prof
            Case 410
                GlobalProfile400.Prof410 = GlobalProfile.Prof
                GlobalProfile400.Prof400 = GlobalProfile.Prof
            Case 411
                GlobalProfile400.Prof411 = GlobalProfile.Prof
                GlobalProfile400.Prof400 = GlobalProfile.Prof
        End Select
    End Sub

    Private Sub frmProfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        GetRecentFilesSection()

    End Sub
    ''' <summary>
    ''' Prints a single page. cPrintProfile draws the profile sheet onto the page graphics passed in
    ''' through e.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim prtProfdoc As New cPrintProfile(e)
        prtProfdoc.PrintSection()
        ' Specifies that no more pages exist to print.
        e.HasMorePages = False

    End Sub

    Private Sub PrintPreviewDialog1_Load_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewDialog1.Load

    End Sub

    Private Sub Database_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Database.Click

    End Sub

    Private Sub cboMat_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cboMat_SelectedIndexChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lvwProf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub cboTimb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Moves the selected profile one place earlier in the steel list, mirroring btnDown_Click.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        Dim ind As Integer = lboxProfList.SelectedIndex

        If ind = -1 Then
            MessageBox.Show(" No Profile selected ", GlobalMain.Main.ProgName, System.Windows.Forms.MessageBoxButtons.OK,
                            System.Windows.Forms.MessageBoxIcon.Exclamation, System.Windows.Forms.MessageBoxDefaultButton.Button2)
        ElseIf GlobalProfile.ProfListSteel.Count = 1 Then
            MsgBox(" Only one item in list ")
        ElseIf ind <> 0 Then
            ' For [A,B,C] with ind 2, Insert(1, C) gives [A,C,B,C]. The original has shifted to
            ' ind + 1, so RemoveAt(ind + 1) removes it and gives [A,C,B].
            GlobalProfile.ProfListSteel.Insert(ind - 1, GlobalProfile.ProfListSteel(ind))
            GlobalProfile.ProfListSteel.RemoveAt(ind + 1)
            lboxProfList.Items.Clear()
            For i = 0 To GlobalProfile.ProfListSteel.Count - 1
                lboxProfList.Items.Add(GlobalProfile.ProfListSteel.Item(i).Name)
            Next
            ' The first item is left in place when ind is 0. Otherwise the moved item stays
            ' selected.
            lboxProfList.SelectedIndex = ind - 1
        End If

    End Sub
    ''' <summary>
    ''' Removes the selected profile from both the steel list and the list box at the same index.
    ''' The list is never allowed to become empty.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        ' The count check comes before the selection check, so a one-item list is refused even
        ' when nothing is selected.
        If GlobalProfile.ProfListSteel.Count = 1 Then
            MessageBox.Show(" List must have one Profile ", GlobalMain.Main.ProgName, System.Windows.Forms.MessageBoxButtons.OK,
                            System.Windows.Forms.MessageBoxIcon.Exclamation, System.Windows.Forms.MessageBoxDefaultButton.Button2)

        ElseIf lboxProfList.SelectedIndex = -1 Then
            MessageBox.Show(" No Profile selected ", GlobalMain.Main.ProgName, System.Windows.Forms.MessageBoxButtons.OK,
                            System.Windows.Forms.MessageBoxIcon.Exclamation, System.Windows.Forms.MessageBoxDefaultButton.Button2)

        Else
            Dim Ind = lboxProfList.SelectedIndex
            GlobalProfile.ProfListSteel.RemoveAt(Ind)
            lboxProfList.Items.RemoveAt(Ind)

            ' Selection after removal is set by comparing with the new count. From [A,B,C],
            ' deleting index 1 leaves [A,C]; Ind 1 equals the new last index, so C is selected.
            ' Deleting index 2 leaves [A,B], and Ind - 1 selects B.
            If Ind = GlobalProfile.ProfListSteel.Count - 1 Then
                lboxProfList.SelectedIndex = Ind
            Else
                lboxProfList.SelectedIndex = Ind - 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads a rolled section from the database tree by the series prefix in the node text. Select
    ''' Case True takes the first matching prefix. Text with no listed prefix leaves
    ''' GlobalProfile.Prof unchanged, but it is still recalculated and shown.
    ''' </summary>
    Private Sub treeEuDatabase_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
        Select Case True

            Case e.Node.Text.Contains("HEA ")
                GlobalProfile.Prof = GlobalProfile.ProfData101(e.Node.Text)
            Case e.Node.Text.Contains("HEB ")
                GlobalProfile.Prof = GlobalProfile.ProfData102(e.Node.Text)
            Case e.Node.Text.Contains("HEM ")
                GlobalProfile.Prof = GlobalProfile.ProfData103(e.Node.Text)
            Case e.Node.Text.Contains("IPE ")
                GlobalProfile.Prof = GlobalProfile.ProfData104(e.Node.Text)
            Case e.Node.Text.Contains("IPN ")
                GlobalProfile.Prof = GlobalProfile.ProfData105(e.Node.Text)
            Case e.Node.Text.Contains("UPE ")
                GlobalProfile.Prof = GlobalProfile.ProfData131(e.Node.Text)
            Case e.Node.Text.Contains("UPN ")
                GlobalProfile.Prof = GlobalProfile.ProfData132(e.Node.Text)
            Case e.Node.Text.Contains("SHS-H")
                GlobalProfile.Prof = GlobalProfile.ProfData141(e.Node.Text)

            Case e.Node.Text.Contains("RHS-H")
                GlobalProfile.Prof = GlobalProfile.ProfData142(e.Node.Text)

        End Select
        ' The H-group slot is set here before UpdateProf. UpdateProf also stores ids 100 to 199
        ' there after calculation.
        GlobalProfile.Prof100 = GlobalProfile.Prof
        UpdateProf(GlobalProfile.Prof)
    End Sub


    Private Sub SplitContainer3_Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer3.Paint

    End Sub

    Private Sub SplitContainer3_Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer3.Paint

    End Sub


    Private Sub lvwProp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub
    Private Sub lvwProfProp_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Owner-drawn header for the dimensions list: a steel-blue band with the column text in white
    ''' bold Arial 9, vertically centred in the header bounds.
    ''' </summary>
    Private Sub lvwProfDim_DrawColumnHeader(sender As Object, e As DrawListViewColumnHeaderEventArgs) Handles lvwProf100Dim.DrawColumnHeader, lvwProf400Dim.DrawColumnHeader
        Dim stSF As StringFormat = New StringFormat()
        stSF.LineAlignment = StringAlignment.Center


        e.DrawBackground()
        e.Graphics.FillRectangle(System.Drawing.Brushes.SteelBlue, e.Bounds)
        Dim F As Font = New Font("Arial", 9, System.Drawing.FontStyle.Bold)
        e.Graphics.DrawString(e.Header.Text, F, Brushes.White, e.Bounds, stSF)
    End Sub

    ''' <summary>
    ''' Rows use the default drawing. Every odd row gets a gainsboro background, which gives
    ''' alternating stripes; the sub-items share the row's style so the whole row is shaded. The
    ''' colour is set only once: setting it repaints the row, which would draw it again endlessly.
    ''' </summary>
    Private Sub lvwProfDim_DrawItem(sender As Object, e As DrawListViewItemEventArgs) Handles lvwProf100Dim.DrawItem, lvwProf400Dim.DrawItem
        e.DrawDefault = True
        If e.ItemIndex Mod 2 = 1 AndAlso e.Item.BackColor <> Color.Gainsboro Then
            e.Item.BackColor = Color.Gainsboro
            e.Item.UseItemStyleForSubItems = True
        End If
    End Sub

    Private Sub lvwDim_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwProf100Dim.SelectedIndexChanged, lvwProf400Dim.SelectedIndexChanged

    End Sub

    Private Sub lvwDim_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles lvwProf100Dim.ItemCheck

    End Sub

    Private Sub lvwDim_CausesValidationChanged(sender As Object, e As EventArgs) Handles lvwProf100Dim.CausesValidationChanged

    End Sub

    Private Sub lvwProf_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs)

    End Sub

    ''' <summary>
    ''' Same alternating-row striping as the other owner-drawn lists.
    ''' </summary>
    Private Sub lvwProfList_DrawItem(sender As Object, e As DrawListViewItemEventArgs)
        e.DrawDefault = True
        e.DrawDefault = True
        If e.ItemIndex Mod 2 = 1 Then
            e.Item.BackColor = Color.Gainsboro
            e.Item.UseItemStyleForSubItems = True
        End If
    End Sub


    ''' <summary>
    ''' Same steel-blue header style as the dimensions list, applied to the properties list.
    ''' </summary>
    Private Sub lvwProfProp_DrawColumnHeader(sender As Object, e As DrawListViewColumnHeaderEventArgs) Handles lvwProfProp.DrawColumnHeader
        Dim stSF As StringFormat = New StringFormat()
        stSF.LineAlignment = StringAlignment.Center
        e.DrawBackground()
        e.Graphics.FillRectangle(System.Drawing.Brushes.SteelBlue, e.Bounds)
        Dim F As Font = New Font("Arial", 9, System.Drawing.FontStyle.Bold)
        e.Graphics.DrawString(e.Header.Text, F, Brushes.White, e.Bounds, stSF)
    End Sub

    Private Sub treeW1_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub Welded_Click(sender As Object, e As EventArgs) Handles Welded.Click

    End Sub

    Private Sub treeW1_GotFocus(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Enter, Up and Down move the cursor out of this box: to txt302 when it is shown, otherwise to
    ''' lvwOther. Suppressing the key press stops the box from also handling the key.
    ''' </summary>
    Private Sub txt301_KeyDown(sender As Object, e As KeyEventArgs) Handles txt301.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down, Keys.Up
                e.SuppressKeyPress = True
                If txt302.Visible Then
                    txt302.Focus()
                Else
                    lvwOther.Focus()
                End If
        End Select
        Return
    End Sub


    ''' <summary>
    ''' Alternating gainsboro rows for the properties list.
    ''' </summary>
    Private Sub lvwProfProp_DrawItem(sender As Object, e As DrawListViewItemEventArgs) Handles lvwProfProp.DrawItem
        e.DrawDefault = True
        If e.ItemIndex Mod 2 = 1 AndAlso e.Item.BackColor <> Color.Gainsboro Then
            e.Item.BackColor = Color.Gainsboro
            e.Item.UseItemStyleForSubItems = True
        End If
    End Sub
    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub pic2_Click_1(sender As Object, e As EventArgs)

    End Sub
    Private Sub lvwProfList_Resize(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' Sizes each owner-drawn combo item to the timber image list's image size, so every item is
    ''' exactly one image high and wide.
    ''' </summary>
    Private Sub cboTimb0_MeasureItem(sender As Object, e As MeasureItemEventArgs)
        e.ItemHeight = ImageListTimber.ImageSize.Height
        e.ItemWidth = ImageListTimber.ImageSize.Width
    End Sub

    ''' <summary>
    ''' Central refresh for the form. It rebuilds the dimensions of welded types from their inputs,
    ''' runs CalcProfile, refills the group's editor and stores the result in its group slots, then
    ''' refills the property list, the capacity list and the drawing. Because prof is ByRef, changes
    ''' made by ConvertProf200 and CalcProfile reach the caller's variable.
    ''' </summary>
    Public Sub UpdateProf(ByRef prof As GlobalProfile.sProf)


        ' Welded ids 201 to 221 keep their dimensions as entered records. Copying them into h, b1,
        ' b2, tw, tf1 and tf2 first means CalcProfile sees the latest input.
        Select Case prof.Id
            Case 201 To 221
                ConvertProf200(prof)
        End Select


        CalcProfile(prof)
        prof.hmax = prof.hmax

        ' Ids are grouped in ranges to choose the editor to refill. Ids such as 251 to 299 or 311
        ' to 319 match no case here; they are calculated and shown, but no editor is refilled and
        ' nothing is stored.
        Select Case prof.Id
            Case 100 To 199
                writeProf100(prof)
                GlobalProfile.Prof100 = prof

            Case 200 To 250
                writeProf200(prof)
                GlobalProfile200.Prof200 = prof
                ' Besides the group slot, each welded subtype keeps its own copy, so
                ' lvwWelded_Click can switch back to the last-edited version of each.
                Select Case prof.Id
                    Case 201
                        GlobalProfile200.Prof201 = prof

                    Case 202
                        GlobalProfile200.Prof202 = prof

                    Case 210
                        GlobalProfile200.Prof210 = prof

                    Case 220
                        GlobalProfile200.Prof220 = prof

                    Case 221
                        GlobalProfile200.Prof221 = prof
                End Select

            ' Id 320 is outside 300 To 310, so it has its own editor and slot and does not
            ' overwrite Prof300.
            Case 300 To 310
                writeProf300(prof)
                mGlobalProfile300.Prof300 = prof
                Select Case prof.Id
                    Case 301
                        mGlobalProfile300.Prof301 = prof

                    Case 302
                        mGlobalProfile300.Prof302 = prof

                    Case 303
                        mGlobalProfile300.Prof303 = prof

                    Case 310
                        mGlobalProfile300.Prof310 = prof

                End Select

            Case 320
                writeProf320(prof)
                mGlobalProfile300.Prof320 = prof

            ' Only the group slot Prof400 is updated for this range. The per-type 401 to 411 slots
            ' are set only in btmOk_Click.
            Case 400 To 420
                writeProf400(prof)
                GlobalProfile400.Prof400 = prof

        End Select

        writelvwProfProp(prof)
        ' The capacity list is filled only when respProgram is below 500. Values of 500 and above
        ' skip it.
        If GlobalMain.Main.respProgram < 500 Then writelvwProfCap(prof)
        ' respShow is set to 10 before drawing, so every refresh draws in the same mode.
        ' lvwProfCap_Click uses the same value.
        prof.respShow = 10
        prof.hmax = prof.hmax
        DrawProfilePic(prof)

        txtProfName.Text = prof.Name


    End Sub


    ''' <summary>
    ''' Shared validation for dimension text boxes. The box's Tag is the index of the dimRecord
    ''' entry it edits.
    ''' </summary>
    Private Sub txt611_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim txt As TextBox = CType(sender, TextBox)
        Dim result As Single
        Dim myIndex As Integer = CType(sender, TextBox).Tag


        Try
            result = convertDecimal(txt.Text)
            ' convertDecimal's result is checked for a negative value. Negative input, or input
            ' that makes convertDecimal throw, shows a message, returns focus to the box and skips
            ' the recalculation.
            If result < 0 Then
                MsgBox(" You Must Enter a numeric number ")

                txt.Focus()
                Exit Sub
            Else
                ' The display is rounded to whole units, but the stored value is the unrounded
                ' result. Input of 12.6 shows "13" while the record keeps 12.6.
                txt.Text = Format(result, "#0")

                ' The record is read into a local, changed, and assigned back, so the new value
                ' lands in GlobalProfile.Prof's record array.
                Dim rec As GlobalVariables.sProfRecord = GlobalProfile.Prof.dimRecord(myIndex)
                rec.Value = CStr(result)
                GlobalProfile.Prof.dimRecord(myIndex) = rec
            End If
        Catch ex As Exception
            MsgBox(" You Must Enter a numeric number ")
            txt.Focus()
            Exit Sub
        End Try
        ' Recalculates and redraws with the new dimension. For welded ids, ConvertProf200 picks
        ' the value up from the record.
        UpdateProf(GlobalProfile.Prof)

    End Sub

    Private Sub TabTimber_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Maps list rows 0 to 4 to the last saved version of each welded subtype: 201, 202, 210, 220,
    ''' 221. Any other row leaves GlobalProfile.Prof as it was. FocusedItem is assumed to exist when
    ''' the list is clicked.
    ''' </summary>
    Private Sub lvwWelded_Click(sender As Object, e As EventArgs) Handles lvwWelded.Click
        Select Case lvwWelded.FocusedItem.Index
            Case 0

                GlobalProfile.Prof = GlobalProfile200.Prof201

            Case 1
                GlobalProfile.Prof = GlobalProfile200.Prof202

            Case 2
                GlobalProfile.Prof = GlobalProfile200.Prof210

            Case 3
                GlobalProfile.Prof = GlobalProfile200.Prof220

            Case 4
                GlobalProfile.Prof = GlobalProfile200.Prof221

        End Select


        ' Fills the welded editor first, then UpdateProf recalculates. UpdateProf writes the
        ' editor again for ids 200 to 250.
        writeProf200(GlobalProfile.Prof)
        UpdateProf(GlobalProfile.Prof)

    End Sub

    Private Sub treeHprof_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeHprof.AfterSelect
        If Initializing Then Exit Sub
        Dim str As String = e.Node.Text
        Select Case True
            Case e.Node.Text.Contains("HEA ")
                GlobalProfile.Prof = GlobalProfile.ProfData101(e.Node.Text)
            Case e.Node.Text.Contains("HEB ")
                GlobalProfile.Prof = GlobalProfile.ProfData102(e.Node.Text)
            Case e.Node.Text.Contains("HEM ")
                GlobalProfile.Prof = GlobalProfile.ProfData103(e.Node.Text)
            Case e.Node.Text.Contains("IPE ")
                GlobalProfile.Prof = GlobalProfile.ProfData104(e.Node.Text)
            Case e.Node.Text.Contains("IPN ")
                GlobalProfile.Prof = GlobalProfile.ProfData105(e.Node.Text)

        End Select

        ' After the refresh, which also stores ids 100 to 199 in Prof100, the calculated profile
        ' is kept as the last H/I choice in Prof110; a group heading keeps the last choice.
        UpdateProf(GlobalProfile.Prof)
        If e.Node.Parent IsNot Nothing Then GlobalProfile.Prof110 = GlobalProfile.Prof

    End Sub

    ''' <summary>
    ''' Channel tree: UPE and UPN nodes load from separate tables. The calculated result is kept in
    ''' Prof130.
    ''' </summary>
    Private Sub treeUprof_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeUprof.AfterSelect
        Select Case True
            Case e.Node.Text.Contains("UPE ")
                GlobalProfile.Prof = GlobalProfile.ProfData131(e.Node.Text)
            Case e.Node.Text.Contains("UPN ")
                GlobalProfile.Prof = GlobalProfile.ProfData132(e.Node.Text)
        End Select
        UpdateProf(GlobalProfile.Prof)
        If e.Node.Parent IsNot Nothing Then GlobalProfile.Prof130 = GlobalProfile.Prof
    End Sub

    ''' <summary>
    ''' Hollow-section tree: hot-finished and cold-formed square and rectangular prefixes each use
    ''' their own table. The result is kept in Prof140.
    ''' </summary>
    Private Sub treeRHSprof_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeRHSprof.AfterSelect
        Select Case True
            Case e.Node.Text.Contains("SHSh ")
                GlobalProfile.Prof = GlobalProfile.ProfData141(e.Node.Text)
            Case e.Node.Text.Contains("RHSh ")
                GlobalProfile.Prof = GlobalProfile.ProfData142(e.Node.Text)
            Case e.Node.Text.Contains("SHSc ")
                GlobalProfile.Prof = GlobalProfile.ProfData143(e.Node.Text)
            Case e.Node.Text.Contains("RHSc ")
                GlobalProfile.Prof = GlobalProfile.ProfData144(e.Node.Text)

        End Select
        UpdateProf(GlobalProfile.Prof)
        If e.Node.Parent IsNot Nothing Then GlobalProfile.Prof140 = GlobalProfile.Prof
    End Sub

    ''' <summary>
    ''' Restores the profile last stored for the group of the chosen tab and refreshes the form. Tab
    ''' 4 is not listed, so choosing it recalculates whatever profile is current.
    ''' </summary>
    Private Sub tabProf_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabProf.Click
        Select Case tabProf.SelectedIndex
            Case 0
                GlobalProfile.Prof = GlobalProfile.Prof100
            Case 1
                GlobalProfile.Prof = GlobalProfile200.Prof200
            Case 2
                GlobalProfile.Prof = mGlobalProfile300.Prof300
            Case 3
                GlobalProfile.Prof = GlobalProfile400.Prof400
            Case 5
                GlobalProfile.Prof = mGlobalProfile300.Prof320
        End Select
        UpdateProf(GlobalProfile.Prof)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Writes the ordered steel profile list through GlobalProfile.SaveProfListSteel.
        GlobalProfile.SaveProfListSteel()
    End Sub

    Private Sub lvwProfList_MarginChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnCancel_Click_1(sender As Object, e As EventArgs)
        ' Disposing the form closes it and releases its controls.
        Me.Dispose()
    End Sub


    Private Sub tabProf_ParentChanged(sender As Object, e As EventArgs) Handles tabProf.ParentChanged

    End Sub

    Private Sub lvwProfCap_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Alternating gainsboro rows for the capacity list.
    ''' </summary>
    Private Sub lvwProfCap_DrawItem(sender As Object, e As DrawListViewItemEventArgs) Handles lvwProfCap.DrawItem

        e.DrawDefault = True
        If e.ItemIndex Mod 2 = 1 AndAlso e.Item.BackColor <> Color.Gainsboro Then
            e.Item.BackColor = Color.Gainsboro
            e.Item.UseItemStyleForSubItems = True
        End If
    End Sub

    ''' <summary>
    ''' Copies welded-section inputs from dimRecord into the named dimensions and builds the display
    ''' name. The record order differs by type. Symmetric types copy b1 to b2 and tf1 to tf2. For
    ''' example, id 201 with inputs 400, 200, 8, 12 is named "IGA 400x200x8x12".
    ''' </summary>
    Sub ConvertProf200(ByRef prof As GlobalProfile.sProf)
        Select Case prof.Id
            Case 201
                prof.h = prof.dimRecord(0).inp
                prof.b1 = prof.dimRecord(1).inp
                prof.tw = prof.dimRecord(2).inp
                prof.tf1 = prof.dimRecord(3).inp
                prof.b2 = prof.b1
                prof.tf2=prof.tf1
                prof.Name ="IGA "+ CStr(prof.h)+"x"+CStr(prof.b1)+"x"+CStr(prof.tw)+"x"+CStr(prof.tf1)
            Case 202
                prof.h = prof.dimRecord(0).inp
                prof.b1 = prof.dimRecord(1).inp
                ' Id 202 is the only type with separate flange widths and thicknesses. Its name
                ' shows them as b1/b2 and tf1/tf2.
                prof.b2 = prof.dimRecord(2).inp
                prof.tw = prof.dimRecord(3).inp
                prof.tf1 = prof.dimRecord(4).inp
                prof.tf2 = prof.dimRecord(5).inp
                prof.Name ="IGB "+ CStr(prof.h)+"x"+CStr(prof.b1)+"/"+CStr(prof.b2)+"x"+CStr(prof.tw)+"x"+CStr(prof.tf1)+"/"+CStr(prof.tf2)
            Case 210
                prof.h = prof.dimRecord(0).inp
                prof.b1 = prof.dimRecord(1).inp
                prof.b2 = prof.b1
                prof.tw = prof.dimRecord(2).inp
                prof.tf1 = prof.dimRecord(3).inp
                prof.tf2 = prof.tf1
                prof.Name ="CGA "+ CStr(prof.h)+"x"+CStr(prof.b1)+"x"+CStr(prof.tw)+"x"+CStr(prof.tf1)
            Case 220
                prof.h = prof.dimRecord(0).inp
                prof.b1 = prof.dimRecord(1).inp
                prof.b2 = prof.b1
                prof.tw = prof.dimRecord(2).inp
                prof.tf1 = prof.dimRecord(3).inp
                prof.tf2 = prof.tf1
                prof.Name = "BGA " + CStr(prof.h) + "x" + CStr(prof.b1) + "x" + CStr(prof.tw) + "x" + CStr(prof.tf1)

            Case 221
                prof.h = prof.dimRecord(0).inp
                prof.b1 = prof.dimRecord(1).inp
                prof.b2 = prof.b1
                prof.tw = prof.dimRecord(2).inp
                prof.tf1 = prof.dimRecord(3).inp
                prof.tf2 = prof.tf1
                ' Id 221 also reads a from record 4, but a is not part of the name, so two 221
                ' profiles can share a name and differ only in a.
                prof.a = prof.dimRecord(4).inp

                prof.Name = "BGB " + CStr(prof.h) + "x" + CStr(prof.b1) + "x" + CStr(prof.tw) + "x" + CStr(prof.tf1)

        End Select
    End Sub

    ''' <summary>
    ''' One-time setup of the form: fills the section trees, and pre-fills the welded and 320
    ''' editors so those tabs show data when first opened. GlobalProfile.Prof ends as Prof320.
    ''' </summary>
    Public Sub SetupGui()
        writeTreeHprofiles()
        writeTreeUprofiles()
        writeTreeRHSprofiles()
        writeTreeTubeprofiles()
        writeTreeLprofiles()
        writeTreeStPlate()
        GlobalProfile.Prof = GlobalProfile200.Prof200
        writeProf200(GlobalProfile.Prof)
        GlobalProfile.Prof = mGlobalProfile300.Prof320
        writeProf320(GlobalProfile.Prof)


        ' Demo mode blocks changes to the profile list.
        If GlobalMain.Main.Demo Then
            btnAdd.Enabled = False
            btnDelete.Enabled = False
        End If

        Select Case GlobalMain.Main.respProgram
            Case 500 To 520
                ' A TabPage added to another TabControl is taken out of tabProf. Pages 5, 4 and 3
                ' are moved in descending order so each index still refers to the intended page.
                ' The new TabControl is never placed on the form, so those tabs disappear from
                ' view.
                Dim Tabp As TabControl = New TabControl
                Tabp.TabPages.Add(tabProf.TabPages.Item(5))
                Tabp.TabPages.Add(tabProf.TabPages.Item(4))
                Tabp.TabPages.Add(tabProf.TabPages.Item(3))
                tabProf.Refresh()
                ' Each Remove shifts later items down, so removing item 5 five times deletes the
                ' original items 5 to 9. The list needs at least ten items.
                lvwWelded.Items.Item(5).Remove()
                lvwWelded.Items.Item(5).Remove()
                lvwWelded.Items.Item(5).Remove()
                lvwWelded.Items.Item(5).Remove()
                lvwWelded.Items.Item(5).Remove()
        End Select

    End Sub

    ''' <summary>
    ''' Redraws the section picture with respShow 10, without recalculating.
    ''' </summary>
    Private Sub lvwProfCap_Click(sender As Object, e As EventArgs)
        If Initializing Then Exit Sub
        GlobalProfile.Prof.respShow = 10
        DrawProfilePic(GlobalProfile.Prof)
    End Sub

    Private Sub rbtnMypos_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' A drag on Pic1 starts only when the press is on the shape (type 2). A press elsewhere
    ''' records the type but does not start a drag.
    ''' </summary>
    Private Sub Pic1_MouseDown(sender As Object, e As MouseEventArgs)
        MouseDownStage = GetMouseOverType(e.X, e.Y)
        If MouseDownStage = 2 Then
            MouseDownPt = e.Location
            MouseDown = True
        End If


    End Sub

    ''' <summary>
    ''' The cursor shows a hand over the shape. Other types returned by GetMouseOverType leave the
    ''' cursor as it is.
    ''' </summary>
    Private Sub Pic1_MouseMove(sender As Object, e As MouseEventArgs)

        Select Case GetMouseOverType(e.X, e.Y)
            Case 1 ' at home pos
                Me.Cursor = Cursors.Default

            Case 2 ' on shape
                Me.Cursor = Cursors.Hand

        End Select

        ' While dragging, the current point is recorded and the whole form is repainted so the
        ' drag can be shown.
        If MouseDown Then
            MouseUpPt.X = e.X
            MouseUpPt.Y = e.Y
            Me.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Fills rect in royal blue. A new brush is made on every paint.
    ''' </summary>
    Private Sub Pic3_Paint(sender As Object, e As PaintEventArgs)
        e.Graphics.FillRectangle(New SolidBrush(Color.RoyalBlue), rect)
    End Sub

    Private Sub Pic3_MouseDown(sender As Object, e As MouseEventArgs)
        MouseDown = True
    End Sub

    ''' <summary>
    ''' The rectangle's corner follows the cursor only while the button is held. The form is
    ''' repainted on every move either way.
    ''' </summary>
    Private Sub Pic3_MouseMove(sender As Object, e As MouseEventArgs)
        If MouseDown Then
            rect.Location = e.Location
        End If
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Ends the drag. This also clears the flag used by the Pic1 handlers.
    ''' </summary>
    Private Sub Pic3_MouseUp(sender As Object, e As MouseEventArgs)
        MouseDown = False
    End Sub

    Private Sub Pic3_MouseWheel(sender As Object, e As MouseEventArgs)

    End Sub

End Class
