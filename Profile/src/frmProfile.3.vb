Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Threading.Thread

Imports Globals.GlobalMain
Imports Globals.GlobalConst
Imports Globals.GlobalWritePrint
Imports Globals.GlobalVariables
Imports Globals.GlobalProfile
Imports Globals.GlobalProfile200

Imports HELPERS.mDrawProfile
Imports HELPERS.mLittfunctions
Imports HELPERS.mTextbox
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Partial Public Class frmProfile
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reuses two label/textbox pairs for the 300-series ids. 301 shows h and b, 302 only b, 303
    ''' only D, and 310 shows D and t. An id not listed changes no label, text or visibility.
    ''' </summary>
    Public Sub writeProf300(ByVal prof As sProf)
        Select Case prof.Id
            Case 301
                lbl302.Visible = True
                txt302.Visible = True
                lbl301.Text = "h  ="
                ' The "#0.0" format always gives one decimal and at least one integer digit. For
                ' example 200 becomes "200.0" and 0.5 becomes "0.5".
                txt301.Text = Format(prof.h, "#0.0")
                lbl302.Text = "b  ="
                txt302.Text = Format(prof.b, "#0.0")
            Case 302
                ' 302 and 303 need a single dimension, so the second pair is hidden rather than
                ' relabelled.
                lbl302.Visible = False
                txt302.Visible = False
                lbl301.Text = "b  ="
                txt301.Text = Format(prof.b, "#0.0")
            Case 303
                lbl302.Visible = False
                txt302.Visible = False
                lbl301.Text = "D  ="
                txt301.Text = Format(prof.d, "#0.0")

            Case 310
                lbl302.Visible = True
                txt302.Visible = True
                lbl301.Text = "D  ="
                txt301.Text = Format(prof.d, "#0.0")
                lbl302.Text = "t  ="
                txt302.Text = Format(prof.t, "#0.0")
        End Select
    End Sub
    ''' <summary>
    ''' Hides every optional control first, then shows only what the id needs. Switching from a 410
    ''' section to a 401 section therefore never leaves the 410 inputs visible.
    ''' </summary>
    Public Sub writeProf400(ByVal prof As sProf)
        grb410.Visible = False
        lvwProf400Dim.Visible = False

        lbl403.Visible = False
        txt403.Visible = False
        lbl404.Visible = False
        txt404.Visible = False
        lbl405.Visible = False
        txt405.Visible = False
        txtPlb.Text = Format(prof.plb, "#0.0")
        txtPlt.Text = Format(prof.plt, "#0.0")
        Dim j As Integer
        Select Case prof.Id
            ' Ids 401 to 405 show their dimensions read-only, in a list moved onto grb410's
            ' rectangle.
            Case 401 To 405
                lvwProf400Dim.Visible = True
                With lvwProf400Dim
                    lvwProf400Dim.Left = grb410.Left
                    lvwProf400Dim.Top = grb410.Top
                    lvwProf400Dim.Width = grb410.Width
                    lvwProf400Dim.Height = grb410.Height

                    .View = View.Details
                    ' ListView.Clear removes columns as well as items. That is why both columns
                    ' are added again on each call, and repeated calls never stack extra columns.
                    .Clear()
                    .GridLines = True  'fala le griglie
                    .Alignment = ListViewAlignment.Left
                    ' With OwnerDraw on, rows and headers are painted through the list's draw
                    ' events instead of by the control.
                    .OwnerDraw = True
                    .FullRowSelect = False

                    .Columns.Add("Symbol ")
                    .Columns.Add(" Value ")
                    ' Widths follow the header text alone, because no rows exist yet. The padding
                    ' spaces in the header strings are what widen the columns.
                    .AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

                    Dim itm As ListViewItem
                    ' An empty dimRecord makes the loop run 0 To -1, which leaves the list with
                    ' headers only.
                    For j = 0 To prof.dimRecord.Count - 1
                        itm = .Items.Add(prof.dimRecord(j).Symbol)
                        itm.SubItems.Add(prof.dimRecord(j).Value)
                    Next
                End With
            ' For 410, dimRecord entry j goes to lbl400(j) and txt400(j) by position. The editable
            ' inp field is shown here, not the Value text used by the lists, so dimRecord must not
            ' be longer than those arrays.
            Case 410
                grb410.Visible = True
                lbl403.Visible = True
                txt403.Visible = True
                lbl404.Visible = True
                txt404.Visible = True
                lbl405.Visible = True
                txt405.Visible = True
                For j = 0 To prof.dimRecord.Count - 1
                    lbl400(j).Text = prof.dimRecord(j).Symbol
                    txt400(j).Text = Format(prof.dimRecord(j).inp, "#0.0")
                Next
            ' 411 uses one input pair fewer than 410, so lbl405/txt405 stay hidden from the reset
            ' above.
            Case 411
                grb410.Visible = True
                lbl403.Visible = True
                txt403.Visible = True
                lbl404.Visible = True
                txt404.Visible = True
                For j = 0 To prof.dimRecord.Count - 1
                    lbl400(j).Text = prof.dimRecord(j).Symbol
                    txt400(j).Text = Format(prof.dimRecord(j).inp, "#0.0")
                Next
            ' For 412, only the hiding and the plb/plt values above apply.
            Case 412
        End Select
    End Sub

    ''' <summary>
    ''' Fills the 100-series dimension list the same way as the 401 to 405 case, without moving the
    ''' control.
    ''' </summary>
    Public Sub writeProf100(ByVal prof As sProf)
        With lvwProf100Dim
            .View = View.Details
            .Clear()
            .GridLines = True  'fala le griglie
            .Alignment = ListViewAlignment.Left
            .OwnerDraw = True
            .FullRowSelect = False

            .Columns.Add("Symbol ")
            .Columns.Add(" Value ")
            .AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

            Dim itm As ListViewItem
            Dim j As Integer
            For j = 0 To prof.dimRecord.Count - 1
                itm = .Items.Add(prof.dimRecord(j).Symbol)
                itm.SubItems.Add(prof.dimRecord(j).Value)
            Next
        End With
    End Sub
    ''' <summary>
    ''' Builds the properties list from propRecord. A record with an empty Value is a heading: a
    ''' single light-blue item in Font_A8b with no second column.
    ''' </summary>
    Public Sub writelvwProfProp(ByRef prof As Globals.GlobalProfile.sProf)

        With lvwProfProp
            Dim itm As ListViewItem
            ' BeginUpdate holds back repainting until EndUpdate, so the list is redrawn once after
            ' the rebuild rather than once per row.
            .BeginUpdate()
            .Clear()
            .View = View.Details
            .LabelEdit = False
            .AllowColumnReorder = True
            .OwnerDraw = True
            .FullRowSelect = True
            .GridLines = True
            .Sorting = SortOrder.None
            .Alignment = ListViewAlignment.Left
            .Columns.Add(" Symbol    ")
            .Columns.Add(" Value")
            Dim j As Integer
            For j = 0 To prof.propRecord.Count - 1
                If prof.propRecord(j).Value = "" Then
                    Dim itmx As New ListViewItem
                    itmx.BackColor = Color.LightBlue
                    itmx.Font = Font_A8b
                    itmx.Text = prof.propRecord(j).Symbol
                    .Items.Add(itmx)
                Else
                    itm = .Items.Add(prof.propRecord(j).Symbol)
                    itm.SubItems.Add(prof.propRecord(j).Value)
                End If

            Next
            ' The effective-section block is added only when respProgram is below 500 and
            ' effRecord has entries. An empty effRecord adds not even the heading row.
            If respProgram < 500 Then
                If prof.effRecord.Count = 0 Then
                Else
                    Dim itmx As New ListViewItem
                    itmx.BackColor = Color.LightBlue
                    itmx.Font = Font_A8b
                    itmx.Text = " Effective Section "
                    .Items.Add(itmx)
                    For j = 0 To prof.effRecord.Count - 1
                        itm = .Items.Add(prof.effRecord(j).Symbol)
                        itm.SubItems.Add(prof.effRecord(j).Value)
                    Next
                End If
            End If
            .AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
            .EndUpdate()
        End With
    End Sub
    ''' <summary>
    ''' Builds the capacities list as plain symbol/value pairs, with no heading rows.
    ''' </summary>
    Public Sub writelvwProfCap(ByRef prof As Globals.GlobalProfile.sProf)
        With lvwProfCap
            .BeginUpdate()
            .Clear()
            .View = View.Details
            .LabelEdit = False
            .AllowColumnReorder = True
            .OwnerDraw = True
            .FullRowSelect = True
            .GridLines = True
            .Sorting = SortOrder.None
            .Alignment = ListViewAlignment.Left
            .Columns.Add(" Symbol")
            .Columns.Add(" Value")
            Dim j As Integer
            For j = 0 To prof.capRecord.Count - 1
                Dim itm As ListViewItem = .Items.Add(prof.capRecord(j).Symbol)
                itm.SubItems.Add(prof.capRecord(j).Value)
            Next
            .AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
            .EndUpdate()
        End With
    End Sub

    ''' <summary>
    ''' Draws into a new off-screen bitmap sized to Pic1, then assigns it to Pic1, so the box only
    ''' ever shows a finished drawing. FontSize is set to 8 and passed to DrawProfile together with
    ''' the bitmap and its Graphics.
    ''' </summary>
    Public Sub DrawProfilePic(ByRef prof As sProf)

        prof.hmax = prof.hmax
        If Pic1.Width <= 0 OrElse Pic1.Height <= 0 Then Exit Sub
        Dim b1 As Bitmap = New Bitmap(Pic1.Width, Pic1.Height)
        grA = Graphics.FromImage(b1)
        grA.Clear(Color.White)
        grA.SmoothingMode = SmoothingMode.AntiAlias
        FontSize = 8
        prof.hmax = prof.hmax
        Call DrawProfile(prof, b1, FontSize, grA)
        ' The Graphics is disposed once drawing ends; the bitmap stays in use as Pic1's image.
        grA.Dispose()
        ReleaseImage(Pic1)
        Pic1.Image = b1

    End Sub

    Private Sub frmProfC_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
    End Sub

    Private Sub SplitContainer1_SplitterMoved(sender As System.Object, e As System.Windows.Forms.SplitterEventArgs)
    End Sub

    ''' <summary>
    ''' Each node is added with its key equal to its text, so a node can be found later by its key
    ''' through Nodes(key). Children follow the dictionary's enumeration order, and every node uses
    ''' image 0.
    ''' </summary>
    Public Sub writeTreeHprofiles()

        treeHprof.ImageList = ImageListDatabase
        treeHprof.Nodes.Clear()
        Dim rootNode As TreeNode
        Dim tNode As TreeNode
        rootNode = treeHprof.Nodes.Add("HEA", "HEA", 0, 0)
        For Each kvp In ProfData101
            tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 0, 0)
        Next
        rootNode = treeHprof.Nodes.Add("HEB", "HEB", 0, 0)
        For Each kvp In ProfData102
            tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 0, 0)
        Next
        rootNode = treeHprof.Nodes.Add("HEM", "HEM", 0, 0)
        For Each kvp In ProfData103
            tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 0, 0)
        Next
        rootNode = treeHprof.Nodes.Add("IPE", "IPE", 0, 0)
        For Each kvp In ProfData104
            tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 0, 0)
        Next

        ' IPN is listed only when respProgram is below 500.
        If respProgram < 500 Then
            rootNode = treeHprof.Nodes.Add("IPN", "IPN", 0, 0)
            For Each kvp In ProfData105
                tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 0, 0)
            Next

        End If

    End Sub

    ''' <summary>
    ''' Uses ImageListStPlate: image 0 for equal angles, 1 for unequal angles, 2 for both ship-angle
    ''' standards and 3 for bulb flats. The last three roots are added without children.
    ''' </summary>
    Public Sub writeTreeStPlate()

        treeStPlate.ImageList = ImageListStPlate
        treeStPlate.Nodes.Clear()
        Dim rootNode As TreeNode
        Dim tNode As TreeNode
        rootNode = treeStPlate.Nodes.Add("L-eq", "L-eq", 0, 0)
        For Each kvp In ProfData161
            tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 0, 0)
        Next
        rootNode = treeStPlate.Nodes.Add("L-uneq", "L-uneq", 1, 1)
        For Each kvp In ProfData162
            tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 1, 1)
        Next
        rootNode = treeStPlate.Nodes.Add("L-ship(ISO)", "L-ship(ISO)", 2, 2)
        For Each kvp In ProfData163
            tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 2, 2)
        Next
        rootNode = treeStPlate.Nodes.Add("L-ship(JIS)", "L-ship(JIS)", 2, 2)
        For Each kvp In ProfData164
            tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 2, 2)
        Next

        rootNode = treeStPlate.Nodes.Add("BulbFlat", "BulbFlat", 3, 3)
        For Each kvp In ProfData165
            tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 3, 3)
        Next
        rootNode = treeStPlate.Nodes.Add("L-profile", "L-profile", 0, 0)
        rootNode = treeStPlate.Nodes.Add("T-profile", "T-profile", 0, 0)
        rootNode = treeStPlate.Nodes.Add("Flatbar", "Flatbar", 0, 0)
    End Sub
    ''' <summary>
    ''' Reads the same ProfData161 and ProfData162 dictionaries as the L-eq and L-uneq roots in
    ''' writeTreeStPlate. Here they use images 8 and 9 of ImageListDatabase instead.
    ''' </summary>
    Public Sub writeTreeLprofiles()
        treeLProf.Nodes.Clear()
        treeLProf.ImageList = ImageListDatabase
        Dim tNode As TreeNode

        Dim rootNode = treeLProf.Nodes.Add("L-eq", "L-eq", 8, 8)
        For Each kvp In ProfData161
            tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 8, 8)
        Next

        rootNode = treeLProf.Nodes.Add("L-uneq", "L-uneq", 9, 9)
        For Each kvp In ProfData162
            tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 9, 9)
        Next

    End Sub

    ''' <summary>
    ''' UPE is always listed. UPN is left out when respProgram is from 500 to 520 inclusive, so 510
    ''' shows only UPE while 499 or 521 show both.
    ''' </summary>
    Public Sub writeTreeUprofiles()
        treeUprof.Nodes.Clear()
        treeUprof.ImageList = ImageListDatabase

        Dim tNode As TreeNode
        Dim rootNode = treeUprof.Nodes.Add("UPE", "UPE", 1, 1)
        For Each kvp In ProfData131
            tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 1, 1)
        Next
        ' 131 UPE,    132 UPN
        If respProgram >= 500 And respProgram <= 520 Then
        Else
            rootNode = treeUprof.Nodes.Add("UPN", "UPN", 1, 1)
            For Each kvp In ProfData132
                tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 1, 1)
            Next
        End If

    End Sub
    ''' <summary>
    ''' One root per hollow-section family, with images 2 to 5 in the order SHSh, RHSh, SHSc, RHSc.
    ''' </summary>
    Public Sub writeTreeRHSprofiles()

        treeRHSprof.Nodes.Clear()
        treeRHSprof.ImageList = ImageListDatabase

        Dim tNode As TreeNode
        Dim rootNode = treeRHSprof.Nodes.Add("SHSh", "SHSh", 2, 2)
        For Each kvp In ProfData141
            tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 2, 2)
        Next

        rootNode = treeRHSprof.Nodes.Add("RHSh", "RHSh", 3, 3)
        For Each kvp In ProfData142
            tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 3, 3)
        Next

        rootNode = treeRHSprof.Nodes.Add("SHSc", "SHSc", 4, 4)
        For Each kvp In ProfData143
            tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 4, 4)
        Next

        rootNode = treeRHSprof.Nodes.Add("RHSc", "RHSc", 5, 5)
        For Each kvp In ProfData144
            tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 5, 5)
        Next

    End Sub
    ''' <summary>
    ''' The root keys "CHSh" and "CHCc" differ from their display texts "CHS-H" and "CHS-C". A
    ''' lookup by key must use the key, not the shown text.
    ''' </summary>
    Public Sub writeTreeTubeprofiles()
        treeTubeProf.Nodes.Clear()
        treeTubeProf.ImageList = ImageListDatabase

        Dim tNode As TreeNode
        Dim rootNode = treeTubeProf.Nodes.Add("CHSh", "CHS-H", 6, 6)

        For Each kvp In ProfData151
            tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 6, 6)
        Next

        rootNode = treeTubeProf.Nodes.Add("CHCc", "CHS-C", 7, 7)
        For Each kvp In ProfData152
            tNode = rootNode.Nodes.Add(kvp.Key, kvp.Key, 7, 7)
        Next

    End Sub
    ''' <summary>
    ''' Shared by the welded section's six input boxes and the stiffener's five, each with its
    ''' dimRecord index in its Tag, and by the stiffened plate's width and thickness. The text is
    ''' parsed with convertDecimal. A value of at least 1 is shown with one decimal and stored
    ''' unrounded in that record's inp, or in plb or plt, and then the section is recomputed.
    ''' </summary>
    Private Sub txt201_Validated(sender As Object, e As System.EventArgs) Handles _
        txt201.Validated, txt202.Validated, txt203.Validated, txt204.Validated, txt205.Validated, txt206.Validated,
        txt401.Validated, txt402.Validated, txt403.Validated, txt404.Validated, txt405.Validated, txtPlb.Validated, txtPlt.Validated
        Dim tb As TextBox
        Dim value As Single
        Dim index As Integer
        tb = CType(sender, TextBox)
        index = CInt(CType(sender, TextBox).Tag)
        Try
            value = CSng(convertDecimal(tb.Text))
            ' For an input of "0.5", the box is reset to "1" and refocused and the handler
            ' returns. The record keeps its previous inp and UpdateProf is not called.
            If value < 1 Then
                MessageBox.Show(" input >= 1mm", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                tb.Text = CStr(1)
                tb.Focus()
                Exit Sub
            End If
            ' For an input of "12.34", the box shows "12.3" while inp receives 12.34.
            tb.Text = Format(value, "#0.0")
            If tb Is txtPlb Then
                Prof.plb = value
            ElseIf tb Is txtPlt Then
                Prof.plt = value
            Else
                Dim rec As sProfRecord
                ' The record is read out, changed and written back whole, replacing entry index.
                rec = Prof.dimRecord(index)
                rec.inp = value
                Prof.dimRecord(index) = rec
            End If
        Catch ex As Exception
            MessageBox.Show(" You Must Enter a numeric number ", "Weld", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            tb.Focus()
            Exit Sub
        End Try
        UpdateProf(Prof)
    End Sub

    Private Sub tabProf_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tabProf.SelectedIndexChanged
        Exit Sub
    End Sub
    ''' <summary>
    ''' Copies Prof202 into Prof200 and makes that the current section before recomputing it.
    ''' </summary>
    Private Sub BtnGp2_Click(sender As System.Object, e As System.EventArgs)
        Prof200 = Prof202
        Prof = Prof200
        UpdateProf(Prof)
    End Sub
    Private Sub BtnGp2_LostFocus(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub Button6_Click_1(sender As System.Object, e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        ' The dialog previews whatever document is assigned, so the document must be set before
        ' ShowDialog.
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.ShowDialog()

    End Sub
    Private Sub lstDim_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub frmProfile_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs)
        ' Recomputes the current section on every repaint. Together with Invalidate in the resize
        ' handler, resizing the form leads to a recompute.
        UpdateProf(Prof)
    End Sub

    Private Sub frmProfile_Resize(sender As System.Object, e As System.EventArgs)
        Invalidate()
    End Sub
    Private Sub Pic1_Click_2(sender As System.Object, e As System.EventArgs)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Each call prints one page. Setting HasMorePages to False ends the job after it.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage_1(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Dim PrintOb As New Helpers.cPrintProfile(e)
        PrintOb.PrintSection()
        e.HasMorePages = False
    End Sub

    Private Sub printdialog1_PrintClick(ByVal sender As Object, ByVal e As EventArgs) Handles PrintToolStripMenuItem.Click
        Try
            ' The dialog edits the settings of the document it is given. The chosen settings are
            ' then copied back before Print, and any failure is shown with the form's ToString as
            ' caption.
            PrintDialog1.Document = PrintDocument1

            If PrintDialog1.ShowDialog() = DialogResult.OK Then
                PrintDocument1.PrinterSettings = (PrintDialog1.PrinterSettings)
                PrintDocument1.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ToString())
        End Try
    End Sub
    Private Sub SplitContainer1_SplitterMoved_1(sender As System.Object, e As System.Windows.Forms.SplitterEventArgs)
        Exit Sub
    End Sub

    ''' <summary>
    ''' When called off the UI thread, re-invokes itself on the form's thread through Invoke and
    ''' returns. The dialog is then opened there, seeded with the document's current printer
    ''' settings and allowing a page range, and color printing is turned on before Print.
    ''' </summary>
    Private Sub ShowPrintDialog()
        If Me.InvokeRequired Then
            Dim d As ShowPrintDialogDelegate = New ShowPrintDialogDelegate(AddressOf ShowPrintDialog)
            Me.Invoke(d)
            Return
        End If
        PrintDialog1.PrinterSettings = PrintDocument1.PrinterSettings
        PrintDialog1.AllowSomePages = True
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.DefaultPageSettings.Color = True
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub Button2_Click_1(sender As System.Object, e As System.EventArgs)
        ' Same preview path as Button6_Click_1: attach PrintDocument1, then open the preview.
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub frmProfile_GiveFeedback(sender As System.Object, e As System.Windows.Forms.GiveFeedbackEventArgs)
        Exit Sub
    End Sub
    Private Sub frmProfile_Closed(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub cboProf_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        Exit Sub
    End Sub

    Private Sub lstBoxData_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        Exit Sub
    End Sub

    Private Sub cboProf_SelectedValueChanged(sender As System.Object, e As System.EventArgs)
        Exit Sub
    End Sub

    Private Sub cboMat_SizeChanged(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub cboMat_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
    End Sub

    Private Sub txt201_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt201.TextChanged
    End Sub

    ''' <summary>
    ''' Moves focus between the txt200 boxes, or the stiffener's txt400 boxes, in dimRecord order,
    ''' wrapping at both ends. With 4 records, Enter or Down in box 3 goes to box 0, and Up in box 0
    ''' goes to box 3. SuppressKeyPress is set only for Enter and Down, so those keys go no further
    ''' into the textbox.
    ''' </summary>
    Private Sub txt201_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles _
        txt201.KeyDown, txt202.KeyDown, txt203.KeyDown, txt204.KeyDown, txt205.KeyDown, txt206.KeyDown,
        txt401.KeyDown, txt402.KeyDown, txt403.KeyDown, txt404.KeyDown, txt405.KeyDown

        Dim index As Integer = CInt(CType(sender, TextBox).Tag)
        Dim boxes() As TextBox = txt200
        If CType(sender, TextBox).Parent Is grb410 Then boxes = txt400
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.SuppressKeyPress = True
                If index = Prof.dimRecord.Count - 1 Then
                    boxes(0).Focus()
                Else
                    boxes(index + 1).Focus()
                End If
            Case Keys.Up
                If index = 0 Then
                    boxes(Prof.dimRecord.Count - 1).Focus()
                Else
                    boxes(index - 1).Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Shifts the mouse point by OrigoX and OrigoY into drawing coordinates, then returns 2 if it
    ''' falls in mTextBox.rect and 1 otherwise. With OrigoX 50 and OrigoY 20, the point (80, 40) is
    ''' tested as (30, 20).
    ''' </summary>
    Private Function GetMouseOverType(ByVal x As Integer, ByVal y As Integer) As Integer

        If mTextBox.rect.Contains(CInt(x - GlobalWritePrint.OrigoX), CInt(y - GlobalWritePrint.OrigoY)) = True Then
            Return 2
        Else
            Return 1
        End If

    End Function

    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        ' The section is recomputed first, so the name checked and stored reflects the latest
        ' edits.
        UpdateProf(Prof)

        ' Duplicates are detected only by name, against the names shown in lboxProfList.
        If lboxProfList.Items.Contains(Prof.Name) Then
            MessageBox.Show(" The database contains already that profile ", Main.ProgName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        Else
            ' New sections go to the front of ProfListSteel. The list box is then refilled from
            ' all names so its order matches the list.
            ProfListSteel.Insert(0, Prof)
            lboxProfList.Items.Clear()
            lboxProfList.Items.AddRange(ProfListSteel.Select(Function(c) c.Name).ToArray)
            ' Prof becomes the first list entry, the section just added; after a duplicate the
            ' edited section stays as it is.
            Prof = ProfListSteel.Item(0)
        End If
    End Sub

End Class
