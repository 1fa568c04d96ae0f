''' <summary>
''' The info window of the setup dialog's long-weld button.
''' </summary>
Public Class frmInfoWeldLongWeld
    Inherits frmInfoMessage

    Public Sub New()
        MyBase.New("Long welds: when L > 150·a, Fx is reduced by βLw = 1.2 − 0.2·L/(150·a), βLw ≤ 1.0.")
        TextBox1.Multiline = True
        TextBox1.Height = 3 * TextBox1.Font.Height
    End Sub

End Class
