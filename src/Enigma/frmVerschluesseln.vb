' Edits one entry in a dialog, where the form's Tag holds "new" for a fresh entry or the entry's
' current application name when editing. Save requires an application name that no other row in
' the first table of dsEnigma already uses, then closes with OK; Exit closes with Cancel. The
' generate button builds a random password one character at a time from a cryptographic random
' source.
Imports System.Security.Cryptography

Namespace Enigma
Public Class frmVerschluesseln
    ''' <summary>
    ''' One generator instance serves every character pick made by ZufallsIndex.
    ''' </summary>
    Dim r As RandomNumberGenerator = RandomNumberGenerator.Create()

    Private Sub frmVerschluesseln_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Tag = "new" Then
            Me.Text = "Enigma - Neuen Eintrag verschlüsseln"
        Else
            Me.Text = "Enigma - Vorhandenen Eintrag ändern"
        End If
    End Sub

    Private Sub pbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub pbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSave.Click
        If Me.dfApp.Text = "" Then
            MsgBox("Eintrag Applikation muss ausgefüllt werden!")
            Exit Sub
        End If

        If Me.Tag = "new" Then
            ' Apostrophes are doubled so the filter expression stays valid, e.g. O'Neil becomes
            ' App='O''Neil'.
            If dsEnigma.Tables(0).Select("App='" & dfApp.Text.Replace("'", "''") & "'").Length > 0 Then
                MsgBox("Ändern Sie den Wert", MsgBoxStyle.Information, "Diese Applikation ist schon vorhanden!")
                Exit Sub
            End If
        Else
            ' Keeping the unchanged original name skips the uniqueness check, which would
            ' otherwise match the entry's own row.
            If Me.Tag <> dfApp.Text Then
                If dsEnigma.Tables(0).Select("App='" & dfApp.Text.Replace("'", "''") & "'").Length > 0 Then
                    MsgBox("Ändern Sie den Wert", MsgBoxStyle.Information, "Eine Applikation mit diesem Namen ist schon vorhanden!")
                    Exit Sub
                End If
            End If
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    'Erzeugungstaste gedrückt
    Private Sub pbPwdErzeugen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPwdErzeugen.Click

        If Not IsNumeric(dfPwdLaenge.Text) Then
            ' Non-numeric input falls back to 12, and lengths above 80 are capped; zero or
            ' negative lengths run the loop zero times and leave the password empty.
            dfPwdLaenge.Text = 12
        End If

        If CInt(dfPwdLaenge.Text) > 80 Then
            dfPwdLaenge.Text = 80
        End If

        dfPwd.Text = ""

        For i = 1 To CInt(dfPwdLaenge.Text)
            generieren()
        Next

    End Sub

    Private Sub generieren()
        Dim zeichen As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz1234567890<>#*!§$%&/()=?{[]}ß"
        Try

            dfPwd.Text &= zeichen.Substring(ZufallsIndex(zeichen.Length), 1)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Function ZufallsIndex(ByVal anzahl As Integer) As Integer
        Dim bytes(3) As Byte
        r.GetBytes(bytes)
        ' Four random bytes become an unsigned 32-bit value, and the modulo maps it into 0 to
        ' anzahl-1; with 81 characters, 100 gives index 19, which is T.
        Return CInt(BitConverter.ToUInt32(bytes, 0) Mod CUInt(anzahl))
    End Function

    Private Sub ContextMenuStrip2_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStrip2.ItemClicked
        ' The clicked menu item's caption becomes the mail address.
        dfMail.Text = e.ClickedItem.Text
    End Sub

End Class
End Namespace
