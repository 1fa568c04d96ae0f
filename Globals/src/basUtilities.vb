Option Strict On
Option Explicit On

Imports System.Drawing.Imaging
Imports System.Windows.Forms


''' <summary>
''' Provides independent Windows Forms helpers that share no state. The two capture functions each
''' return a new bitmap that the caller owns and must dispose. The watermark routine draws into a
''' Graphics supplied by the caller, such as one from a paint handler. A public function and its
''' private recursive helper walk a tree view's nodes to find the furthest right edge of any node.
''' </summary>
Public Module basUtilities

    ''' <summary>
    ''' Capture control.
    ''' 
    ''' Including border.
    ''' </summary>
    Public Function CaptureControlRectangle(ByVal c As Control) As Bitmap

        ' Including border.
        Dim rect As Rectangle = c.ClientRectangle
        ' The client rectangle excludes the border, so two border widths are added; with a 1-pixel
        ' border, a 100 by 50 client area gives a 102 by 52 bitmap.
        rect.Width += SystemInformation.BorderSize.Width * 2
        rect.Height += SystemInformation.BorderSize.Width * 2

        ' -- Capture.
        Dim bm As Bitmap = New Bitmap(rect.Width, rect.Height, PixelFormat.Format32bppArgb)
        ' Renders the control into the bitmap within rect, which starts at the client origin 0,0.
        c.DrawToBitmap(bm, rect)

        Return bm
    End Function

    ''' <summary>
    ''' Empties the picture box and disposes the image it showed, so that a redraw handing it a new
    ''' bitmap does not leave the old one behind.
    ''' </summary>
    Public Sub ReleaseImage(ByVal pic As PictureBox)
        Dim oldImage As Image = pic.Image
        pic.Image = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Public Function CaptureFromScreen(ByVal bounds As Rectangle) As Bitmap

        ' Uses the default pixel format, unlike the control capture above.
        Dim bm As Bitmap = New Bitmap(bounds.Width, bounds.Height)
        Try
            Using g As Graphics = Graphics.FromImage(bm)

                ' Copies the screen area whose top-left corner is at bounds.X, bounds.Y to the bitmap
                ' origin, using the bitmap's size, which equals the size of bounds.
                g.CopyFromScreen(bounds.X, bounds.Y, 0, 0, bm.Size,
                   CopyPixelOperation.SourceCopy)
            End Using
        Catch
            bm.Dispose()
            Throw
        End Try

        Return bm
    End Function

    ''' <summary>
    ''' Draw watermark.
    ''' </summary>
    Public Sub DrawWaterMark(ByVal g As Graphics, ByVal c As Control, Optional ByVal txt As String = "Welcome to")

        Using s As StringFormat = New StringFormat()
            s.Alignment = StringAlignment.Center
            s.LineAlignment = StringAlignment.Center

            Using font_ As Font = New Font(c.Font.FontFamily, c.Font.Size * 3, FontStyle.Bold)
                ' Draws the prefix, a space, then the control's Name, centred both ways in the
                ' client area at three times the control's font size.
                g.DrawString(txt + " " + c.Name, font_, Brushes.DarkSlateGray, c.ClientRectangle, s)
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Set splitter bar color for splitter container.
    ''' 
    ''' Ref: Myvb.pdf
    ''' </summary>
    Public Sub SetSplitterBarColor(ByVal spltCont As SplitContainer, ByVal color As Color)

        With spltCont

            .Panel1.BackColor = Color.Black
            .Panel2.BackColor = Color.Black
            ' The container's colour shows only through the bar between the panels, because both
            ' panels are then set back to the system control colour.
            .BackColor = color
            .Panel1.BackColor = SystemColors.Control
            .Panel2.BackColor = SystemColors.Control

        End With

    End Sub

    Public Function GetTreeViewMaxExpandedWidth(ByVal tvw As TreeView) As Integer

        ' Starts at zero, so a tree with no root nodes returns 0.
        Dim max_branch_width As Integer = 0
        For Each nd As TreeNode In tvw.Nodes
            max_branch_width = Math.Max(max_branch_width, GetTreeViewMaxBranchWidth(nd))
        Next nd
        Return max_branch_width
    End Function

    ' Return the maximum branch width for this subtree.
    Private Function GetTreeViewMaxBranchWidth(ByVal nd As TreeNode) As Integer
        ' Bounds.Right is in the tree view's client coordinates, so it includes indentation, and
        ' deeper nodes can reach further right.
        Dim max_branch_width As Integer = nd.Bounds.Right

        ' Recurses into every child without checking whether the node is expanded.
        For Each child_nd As TreeNode In nd.Nodes
            max_branch_width = Math.Max(
                max_branch_width,
                GetTreeViewMaxBranchWidth(child_nd))
        Next child_nd

        Return max_branch_width
    End Function

End Module
