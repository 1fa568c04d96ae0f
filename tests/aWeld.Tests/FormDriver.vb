Imports Globals
Imports System.Reflection

''' <summary>
''' Drives a window as the start builds it: Program.Start, CreateWindow, shown as Application.Run
''' shows it, then a control's value and the private handler that the user's action fires.
''' </summary>
Public Module FormDriver

    ''' <summary>The program started once, each test from the default setup and weld records.</summary>
    Public Sub Fresh()
        StartOnce()
        GlobalSetupSteelWeld.StartSetupWeld()
        GlobalWeld.StartWeld()
    End Sub

    Public Function Open(name As String) As Form
        Fresh()
        Dim window = Program.CreateWindow(name)
        window.Show()
        Return window
    End Function

    Public Function Hosted(Of T As Form)(window As Form) As T
        Return AllControls(window).OfType(Of T)().First()
    End Function

    Private Function AllControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    Public Function Ctl(Of C As Control)(f As Form, name As String) As C
        Return CType(f.Controls.Find(name, True)(0), C)
    End Function

    Public Sub Fire(f As Form, handler As String)
        f.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(f, {f, EventArgs.Empty})
    End Sub

    ''' <summary>Types text into a box and leaves it: its Validated handler runs.</summary>
    Public Sub Enter(f As Form, box As String, text As String)
        Ctl(Of TextBox)(f, box).Text = text
        Fire(f, box & "_Validated")
    End Sub

    Public Function Picture(f As Form, name As String) As Image
        Return Ctl(Of PictureBox)(f, name).Image
    End Function

End Module
