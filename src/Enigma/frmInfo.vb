' Info dialog with a rich text box whose clicked links are opened through the system shell, and a
' button that closes the form.
Namespace Enigma
Public Class frmInfo

    'Öffnen der Links nach Mausklick
    Private Sub RichTextBox1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles RichTextBox1.LinkClicked
        ' The clicked link text goes to Process.Start unchanged, so the shell decides which
        ' program opens it.
        Call System.Diagnostics.Process.Start(e.LinkText)
    End Sub

    Private Sub pbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbExit.Click
        Me.Close()
    End Sub

    Private Sub frmInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace
