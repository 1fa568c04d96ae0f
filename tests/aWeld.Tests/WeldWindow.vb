Imports System.Reflection
Imports Globals

''' <summary>
''' A weld window as the start builds it, and its inputs changed as the user changes them.
''' </summary>
Friend NotInheritable Class WeldWindow

    Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' The program started once, then the weld records and the first section as a new start has
    ''' them.
    ''' </summary>
    Public Shared Sub Start()
        StartOnce()
        GlobalWeld.StartWeld()
        GlobalProfile.ProfWeld = GlobalProfile.ProfListSteel(0)
    End Sub

    ''' <summary>
    ''' The input form of the window that Program.CreateWindow hosts on the left.
    ''' </summary>
    Public Shared Function Input(window As Form) As Form
        Return CType(window.Controls(0), SplitContainer).Panel1.Controls.OfType(Of Form)().First()
    End Function

    Public Shared Function Ctl(form As Form, name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function

    ''' <summary>
    ''' A spinner takes the value as its arrows or typing give it; a text box takes the text and is
    ''' left, which raises its Validated.
    ''' </summary>
    Public Shared Sub Enter(form As Form, name As String, value As String)
        Dim c = Ctl(form, name)
        If TypeOf c Is NumericUpDown Then
            CType(c, NumericUpDown).Value = CDec(value)
        Else
            c.Text = value
            Raise(c, "OnValidated")
        End If
    End Sub

    Public Shared Sub Raise(c As Control, onEvent As String)
        c.GetType().GetMethod(onEvent, Flags).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' A field of a weld record, e.g. Field("weldJ1", "s").
    ''' </summary>
    Public Shared Function Field(record As String, name As String) As Object
        Dim r = GetType(GlobalWeld).GetField(record).GetValue(Nothing)
        Return r.GetType().GetField(name, Flags).GetValue(r)
    End Function

End Class
