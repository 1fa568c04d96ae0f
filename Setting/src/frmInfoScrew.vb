''' <summary>
''' The info window that btnInfoKol_Click names; no control of the setup dialog is joined to it.
''' </summary>
Public Class frmInfoScrew
    Inherits frmInfoMessage

    Public Sub New()
        MyBase.New("Screws are not checked by the weld setup.")
    End Sub

End Class
