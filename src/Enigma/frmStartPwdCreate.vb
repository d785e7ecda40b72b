' Collects a new master password, either at first creation or when changing an existing one, with
' the form's Tag choosing the mode. In change mode, Load hides the factor fields and moves the
' remaining controls up. Otherwise, Load fills three random factors through rnd1 and SecureDouble
' and displays them. pbOk_Click sets DialogResult OK only when every check passes, and
' pbExit_Click returns Cancel.
Imports System.Security.Cryptography

Namespace Enigma
Public Class frmStartPwdCreate

  Private Sub frmStartPwdCreate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Tag must be set before the form loads, because ToString is called on it.
    If Me.Tag.ToString = "Master Kennwort ändern" Then
      Me.lb0.Text = "Master Kennwort ändern"
      Me.lbPwdStart.Text = "Master Kennwort Neu"
      Me.lbPwdStartWiederholung.Text = "Master Kennwort Neu wiederholen"
      Me.lb2.Visible = False
      Me.lb3.Visible = False
      Me.lb4.Visible = False
      Me.lb5.Visible = False
      Me.dfFaktor1.Visible = False
      Me.dfFaktor2.Visible = False
      Me.dfFaktor3.Visible = False
      Me.lbPwdAlt.Top = 80
      Me.dfPwdStartAlt.Top = 80
      Me.dfPwdStartAlt.TabIndex = 0
      Me.lbPwdStart.Top = 110
      Me.dfPwdStart.Top = 110
      Me.dfPwdStart.TabIndex = 1
      Me.lbPwdStartWiederholung.Top = 135
      Me.dfPwdStartWiederholung.Top = 140
      Me.dfPwdStartWiederholung.TabIndex = 2
      Me.lb1.Top = 190
      Me.dfPwdStartAlt.Focus()
      Me.Height = 280
    Else
      Me.lbPwdAlt.Visible = False
      Me.dfPwdStartAlt.Visible = False
      Me.rnd1()
      Me.dfFaktor1.Text = mPublicVar.nFaktor1.ToString
      Me.dfFaktor2.Text = mPublicVar.nFaktor2.ToString
      Me.dfFaktor3.Text = mPublicVar.nFaktor3.ToString
    End If

  End Sub

  Private Sub pbOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbOk.Click
    If Me.Tag.ToString = "Master Kennwort ändern" Then
      ' An empty or wrong old password stops here, before the new password is checked.
      If dfPwdStartAlt.Text <> mPublicVar.sStartPwd Then
        MsgBox("Master Kennwort Alt fehlt oder falsch", MsgBoxStyle.Critical, "Enigma - Master Kennwort erzeugen")
        Exit Sub
      End If
    End If
    If dfPwdStart.Text = "" Then
      MsgBox("Kennwort fehlt", MsgBoxStyle.Critical, "Enigma - Master Kennwort erzeugen")
    Else
      If dfPwdStart.Text <> dfPwdStartWiederholung.Text Then
        MsgBox("Kennwörter stimmen nicht überein", MsgBoxStyle.Critical, "Enigma - Master Kennwort erzeugen")
      Else
        ' Setting DialogResult on a modal form closes it; after any failed check the form stays
        ' open for another try.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
      End If
    End If
  End Sub

  Private Sub pbExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbExit.Click
    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Sub rnd1()
    Using Rndzahl As RandomNumberGenerator = RandomNumberGenerator.Create()
      nFaktor1 = SecureDouble(Rndzahl)
      nFaktor2 = SecureDouble(Rndzahl)
      nFaktor3 = SecureDouble(Rndzahl)
    End Using
    ' SecureDouble never returns zero, so each loop ends. Multiplying by ten moves the factor into
    ' [1, 10); for example, 0.0042 becomes 4.2 after three steps.
    While nFaktor1 < 1.0
      nFaktor1 *= 10
    End While
    While nFaktor2 < 1.0
      nFaktor2 *= 10
    End While
    While nFaktor3 < 1.0
      nFaktor3 *= 10
    End While
  End Sub

  Private Shared Function SecureDouble(ByVal rng As RandomNumberGenerator) As Double
    Dim bytes(7) As Byte
    rng.GetBytes(bytes)
    ' Shifting right by 11 keeps the top 53 bits (0 to 2^53 − 1), which fit a double's mantissa
    ' exactly.
    Dim value As ULong = BitConverter.ToUInt64(bytes, 0) >> 11
    ' Adding 0.5 before dividing by 2^53 keeps the result strictly between 0 and 1.
    Return (value + 0.5) / 9007199254740992.0
  End Function
End Class
End Namespace
