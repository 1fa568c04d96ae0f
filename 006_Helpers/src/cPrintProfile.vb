Imports System.Drawing.Printing
Imports Globals

''' <summary>
''' One printed page for GlobalProfile.Prof.
''' </summary>
Public Class cPrintProfile

    Private ev As PrintPageEventArgs

    Public Sub New(e As PrintPageEventArgs)
        ev = e
    End Sub

    Public Sub PrintSection()
    End Sub

End Class
