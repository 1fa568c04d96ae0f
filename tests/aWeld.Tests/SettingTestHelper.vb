Imports System.Collections
Imports System.Reflection

''' <summary>
''' Helpers of the setting and material tests: a private handler fired with its control as sender
''' (the material handlers read the box from it), and the program started afresh, as the next run.
''' </summary>
Public Module SettingTestHelper

    Public Sub FireFrom(form As Form, handler As String, sender As Object)
        form.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {sender, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' A new run starts with the empty tables (grades, sections) that Program.Start fills again;
    ''' StartOnce first, so that no later test starts the program over filled tables.
    ''' </summary>
    Public Sub Restart()
        StartOnce()
        For Each field In GetType(Globals.GlobalMain).Assembly.GetTypes().SelectMany(Function(t) t.GetFields(BindingFlags.Public Or BindingFlags.Static))
            TryCast(field.GetValue(Nothing), IDictionary)?.Clear()
        Next
        Program.Start()
    End Sub

End Module
