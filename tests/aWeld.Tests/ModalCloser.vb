<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Closes every modal window (the refusals' message boxes) shortly after it opens, so that no test
''' waits on one, and counts them.
''' </summary>
Public NotInheritable Class ModalCloser
    Implements IDisposable

    Public Count As Integer
    Private WithEvents Clock As New Timer With {.Interval = 50}

    Public Sub New()
        Clock.Start()
    End Sub

    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
            Count += 1
            f.Close()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
    End Sub

End Class
