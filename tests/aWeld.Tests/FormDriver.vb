Imports Globals
Imports System.Collections
Imports System.Reflection

''' <summary>
''' Drives a window as the start builds it: Program.Start, CreateWindow, shown as Application.Run
''' shows it, then a control's value and the private handler that the user's action fires.
''' </summary>
Public Module FormDriver

    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>
    ''' The program started once, each test from the default setup and weld records and the first
    ''' section of the list as the joint's, as a new start has them.
    ''' </summary>
    Public Sub Fresh()
        StartOnce()
        GlobalSetupSteelWeld.StartSetupWeld()
        GlobalWeld.StartWeld()
        GlobalProfile.ProfWeld = GlobalProfile.ProfListSteel(0)
    End Sub

    ''' <summary>
    ''' A new run starts with the empty tables (grades, sections) that Program.Start fills again;
    ''' StartOnce first, so that no later test starts the program over filled tables.
    ''' </summary>
    Public Sub Restart()
        StartOnce()
        For Each table In GetType(GlobalMain).Assembly.GetTypes().SelectMany(Function(t) t.GetFields(BindingFlags.Public Or BindingFlags.Static))
            TryCast(table.GetValue(Nothing), IDictionary)?.Clear()
        Next
        Program.Start()
    End Sub

    Public Function Open(name As String) As Form
        Fresh()
        Dim window = Program.CreateWindow(name)
        window.Show()
        Return window
    End Function

    ''' <summary>A form that a weld window hosts: its input form or its picture.</summary>
    Public Function Hosted(Of T As Form)(window As Form) As T
        Return AllControls(window).OfType(Of T)().First()
    End Function

    Private Function AllControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ''' <summary>A control or component of the form by its designer name, e.g. a menu item.</summary>
    Public Function Ctl(Of T)(f As Form, name As String) As T
        Return CType(f.GetType().GetProperty(name, Flags).GetValue(f), T)
    End Function

    ''' <summary>A private handler fired as its event fires it, by default with the form as sender.</summary>
    Public Sub Fire(f As Form, handler As String, Optional sender As Object = Nothing, Optional e As EventArgs = Nothing)
        f.GetType().GetMethod(handler, Flags).Invoke(f, {If(sender, f), If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' A spinner takes the value as its arrows or typing give it; a text box takes the text and is
    ''' left, which raises its Validated.
    ''' </summary>
    Public Sub Enter(f As Form, box As String, text As String)
        Dim c = Ctl(Of Control)(f, box)
        If TypeOf c Is NumericUpDown Then
            CType(c, NumericUpDown).Value = CDec(text)
        Else
            c.Text = text
            c.GetType().GetMethod("OnValidated", Flags).Invoke(c, {EventArgs.Empty})
        End If
    End Sub

    Public Function Picture(f As Form, name As String) As Image
        Return Ctl(Of PictureBox)(f, name).Image
    End Function

    ''' <summary>A field of a weld record, e.g. Field("weldJ1", "s").</summary>
    Public Function Field(record As String, name As String) As Object
        Dim r = GetType(GlobalWeld).GetField(record).GetValue(Nothing)
        Return r.GetType().GetField(name, Flags).GetValue(r)
    End Function

End Module
