Imports System.Collections
Imports System.Reflection

''' <summary>
''' Helpers of the setting and material tests: a form's control by name (the designers' fields are
''' Friend), its private handler fired as the user's action does, and start the program afresh, as the next run would.
''' </summary>
Public Module SettingTestHelper

    Public Sub Fire(form As Form, handler As String, sender As Object)
        form.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {sender, EventArgs.Empty})
    End Sub

    Public Function Ctl(form As Form, name As String) As Object
        Return form.Controls.Find(name, True)(0)
    End Function

    ''' <summary>
    ''' A new run starts with the empty tables (grades, sections) that Program.Start fills again.
    ''' </summary>
    Public Sub Restart()
        For Each field In GetType(Globals.GlobalMain).Assembly.GetTypes().SelectMany(Function(t) t.GetFields(BindingFlags.Public Or BindingFlags.Static))
            TryCast(field.GetValue(Nothing), IDictionary)?.Clear()
        Next
        Program.Start()
    End Sub

End Module
