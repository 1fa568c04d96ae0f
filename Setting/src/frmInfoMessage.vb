Public Class frmInfoMessage
    ''' <summary>
    ''' The given text goes into TextBox1, which is single-line by default, so a long message is cut
    ''' off at the box's width.
    ''' </summary>
    Public Sub New(ByVal str As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TextBox1.Text = str

    End Sub

    Private Sub frmInfoMessage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Fires only for clicks on the form's own surface, not on TextBox1.
    ''' </summary>
    Private Sub frmInfoMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click

        Me.Close()

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Clicks on the text box reach TextBox1 rather than the form, so this second handler closes
    ''' the form too.
    ''' </summary>
    Private Sub TextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Click

        Me.Close()

    End Sub
End Class
