Imports System.IO.Path
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic
Imports Globals.GlobalWritePrint

Public Module GlobalVariables

    Public ResultsOK As Boolean

    Public Const Sep As String = ";"

    ''' <summary>
    ''' Trigonometric values kept as Single constants rounded to five decimals; for example, sin15
    ''' is 0.25882.
    ''' </summary>
    Public Const sin15 As Single = 0.25882
    Public Const cos15 As Single = 0.96593
    Public Const sin30 As Single = 0.5
    Public Const cos30 As Single = 0.86603
    Public Const sin45 As Single = 0.70711
    Public Const cos45 As Single = 0.70711
    Public Const pi As Single = CSng(Math.PI)
    Public Const Ek As Single = 210000 ' N/mm2

    Public p200ninp As Integer

    Public Structure sFigure
        Public Mypoints() As PointF
        Public Rect() As RectangleF
        Public SigX() As PointF
    End Structure

    Public mTextBox As smText
    Public mTextX As Single = 0
    Public mTextY As Single = 0

    Public dgvCol As Integer

    <Serializable()>
    Public Structure sInputRecord
        Public lbl As String
        Public txt As Single
        Public Unit As String
        Public Comment As String
    End Structure

    <Serializable()>
    Public Structure sProfRecord
        Public Symbol As String
        Public Value As String
        Public inp As Single
        Public Unit As String
        Public Comment As String
        Public Font As Integer
    End Structure

    Public Structure sLine
        Public Dir As String
        Public Text As String
        Public X1, Y1, X2, Y2 As Single
    End Structure
    '
    Public inpRec100(10) As sInputRecord

    Public txt200(8) As TextBox
    Public lbl200(8) As Label

    Public txt300(10) As TextBox
    Public lbl300(10) As Label

    Public txt400(8) As TextBox
    Public lbl400(8) As Label

    Public lbl20(8) As Label
    Public txt20(8) As TextBox


    Public Function convertDecimal(str As String) As String
        ' Every call also stores the current culture's decimal separator in GlobalMain.DeciSep, so
        ' other code reading DeciSep sees the culture of the last call.
        GlobalMain.DeciSep = CChar(System.Windows.Forms.Application.CurrentCulture.NumberFormat.NumberDecimalSeparator)
        Dim strTemp As String = Replace(str, ".", GlobalMain.DeciSep)
        ' Both marks become the culture's separator, so under a comma culture both 1.35 and 1,35
        ' give 1,35. A thousands separator in the text is turned into a decimal mark as well.
        strTemp = Replace(strTemp, ",", GlobalMain.DeciSep)
        Return strTemp
    End Function

    Public Function calcDecimal(str As Single) As String

        Dim r As String = Nothing
        ' Picks a format by the magnitude of the absolute value: 3.14159 gives #0.000 and shows
        ' 3.142, -250.4 gives #0.0, and 12345 gives #0. NaN fails every test and returns Nothing.
        Dim tempSingle As Single = Math.Abs(str)

        If tempSingle < 10 Then
            r = "#0.000"
        ElseIf tempSingle < 100 Then
            r = "#0.00"
        ElseIf tempSingle < 1000 Then
            r = "#0.0"
        ElseIf tempSingle >= 1000 Then
            r = "#0"
        End If

        Return r

    End Function

    Public Function cboDropDownWidth(myCombo As ComboBox) As Integer

        Dim maxWidth As Integer = 0, temp As Integer = 0
        For Each obj In myCombo.Items
            temp = TextRenderer.MeasureText(myCombo.GetItemText(obj), myCombo.Font).Width
            If temp > maxWidth Then
                maxWidth = temp
            End If
        Next
        ' Returns the width of the widest item's text in the combo's font, plus the width of a
        ' vertical scroll bar. An empty list gives just the scroll bar width.
        Return maxWidth + SystemInformation.VerticalScrollBarWidth
    End Function

    ''' <summary>
    ''' Shared by SearchTheTreeView and RecursiveSearch; it is cleared at the start of each search
    ''' and then collects every match.
    ''' </summary>
    Private NodesThatMatch As List(Of TreeNode) = New List(Of TreeNode)
    Public Function SearchTheTreeView(TV As TreeView, TextToFind As String) As TreeNode
        NodesThatMatch.Clear()
        For Each curNode As TreeNode In TV.Nodes
            If curNode.Text = TextToFind Then
                NodesThatMatch.Add(curNode)
            End If
            ' Matches are collected depth first: each node comes before its children, and a root's
            ' whole subtree comes before the next root. Index 0 is therefore the first match in
            ' that order.
            RecursiveSearch(curNode, TextToFind)
        Next
        If NodesThatMatch.Count > 0 Then
            Return NodesThatMatch(0)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Appends to NodesThatMatch without clearing it, so calling it on its own adds to the results
    ''' of the previous search.
    ''' </summary>
    Public Sub RecursiveSearch(treeNode As TreeNode, TextToFind As String)
        For Each curNode As TreeNode In treeNode.Nodes
            If curNode.Text = TextToFind Then
                NodesThatMatch.Add(curNode)
            End If
            RecursiveSearch(curNode, TextToFind)
        Next
    End Sub

End Module
