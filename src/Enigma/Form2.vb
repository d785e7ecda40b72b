Namespace Enigma
Public Class Form2
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call Stat()
    End Sub
End Class
End Namespace
