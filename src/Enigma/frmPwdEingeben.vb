' Password prompt that compares the typed text with sStartPwd, records the result in bError and
' closes; because a wrong password also returns OK, callers must check bError.
Namespace Enigma
Public Class frmPwdEingeben

    Private Sub pbOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbOk.Click

        If dfPwd.Text = sStartPwd Then

            bError = False
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            MsgBox("Kennwort falsch", MsgBoxStyle.OkOnly, "Master Kennwort eingeben")
            bError = True
            ' A mismatch still reports OK, so bError is the only sign of failure.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        Me.Close()
    End Sub

    Private Sub pbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbExit.Click
        ' Cancel means the user abandoned the prompt.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Me.Close()


    End Sub
End Class
End Namespace
