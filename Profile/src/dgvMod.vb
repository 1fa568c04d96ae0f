''' <summary>
''' The grid of the section dialog's welded and user sections.
''' </summary>
Public Class dgvMod
    Inherits DataGridView
End Class
