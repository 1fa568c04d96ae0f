Public Class ModalCloserCheck
    <Fact>
    Public Sub ClosesMsgBox()
        Using closer As New ModalCloser
            MsgBox(" Input >1 ")
            Assert.Equal(1, closer.Count)
        End Using
    End Sub
End Class
