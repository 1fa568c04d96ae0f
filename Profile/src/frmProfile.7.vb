Imports Globals.GlobalProfile

Partial Public Class frmProfile

    ''' <summary>
    ''' Shows the section file last used in mnuRec1, the one that mnuRec1_Click opens; the text starts
    ''' with three characters that mnuRec1_Click cuts off before it opens the path.
    ''' </summary>
    Private Sub GetRecentFilesSection()
        mnuRec2.Available = False
        mnuRec3.Available = False
        mnuRec4.Available = False
        ' Available, not Visible: Visible reads False while the File menu is closed.
        mnuRec1.Available = RecentFilesSection.Count > 0
        If mnuRec1.Available Then
            mnuRec1.Text = "&1 " & RecentFilesSection(0)
        End If
    End Sub

    ''' <summary>
    ''' Reads the section list from the file and shows it in the list box and the recent files.
    ''' </summary>
    Private Sub OpenSection(ByVal path As String)
        OpenFileSection(path)
        writelboxProfList()
        GetRecentFilesSection()
    End Sub

    Private Sub SaveSection(ByVal path As String)
        SaveFileSection(path)
        GetRecentFilesSection()
    End Sub

    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        If OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then
            OpenSection(OpenFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Saves to the section file last opened or saved; without one, asks for a path as Save As.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        If String.IsNullOrEmpty(FileNamePathSection) Then
            SaveAsToolStripMenuItem_Click(sender, e)
        Else
            SaveSection(FileNamePathSection)
        End If
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        If SaveFileDialog1.ShowDialog(Me) = DialogResult.OK Then
            SaveSection(SaveFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Like tabProf_Click for the catalogue tabs: restores the section last picked in the chosen
    ''' tree (H/I, U, hollow, tube, angle) and refreshes the form.
    ''' </summary>
    Private Sub tabDatab_Click(sender As Object, e As EventArgs) Handles tabDatab.Click
        Select Case tabDatab.SelectedIndex
            Case 0
                Prof = Prof110
            Case 1
                Prof = Prof130
            Case 2
                Prof = Prof140
            Case 3
                Prof = Prof150
            Case 4
                Prof = Prof160
        End Select
        UpdateProf(Prof)
    End Sub

    ''' <summary>
    ''' Closing validates the active box only, as on Windows: Mono's closing validates every box.
    ''' </summary>
    Public Overrides Function ValidateChildren() As Boolean
        Return Validate(True)
    End Function

End Class
