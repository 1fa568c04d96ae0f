Partial Public Class frmProfile

    ''' <summary>
    ''' Shows the section files last used in mnuRec1 to mnuRec4; the text starts with three
    ''' characters that mnuRec1_Click cuts off before it opens the path.
    ''' </summary>
    Private Sub GetRecentFilesSection()
        Dim items() As ToolStripMenuItem = {mnuRec1, mnuRec2, mnuRec3, mnuRec4}
        For i = 0 To items.Length - 1
            items(i).Visible = i < RecentFilesSection.Count
            If items(i).Visible Then items(i).Text = "&" & (i + 1) & " " & RecentFilesSection(i)
        Next
    End Sub

End Class
