Imports System.IO

Namespace Enigma
Public Class Form1
    Private Sub btnEncrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncrypt.Click
        ' Both fields must be non-empty. If either is blank, nothing happens and no message is
        ' shown. If both are filled but differ, the mismatch message appears.
        If txtPass1.Text <> "" And txtPass2.Text <> "" Then
            If txtPass1.Text = txtPass2.Text Then
                ' The inputs are locked so the paths, password and options cannot change while
                ' Encryp runs.
                Button1.Enabled = False
                Button2.Enabled = False
                btnEncrypt.Enabled = False
                btnDecrypt.Enabled = False
                txtPass1.Enabled = False
                txtPass2.Enabled = False
                CheckBox1.Enabled = False
                CheckBoxDelete.Enabled = False
                CheckBox00.Enabled = False
                CheckBoxReadOnlyEN.Enabled = False
                ToolStripStatusLabel2.Visible = False
                GetPassEn = txtPass1.Text
                ED = "En"
                AbortClose = True
                ' AbortClose is set before the call, so closing the form during Encryp asks first.
                Call Encryp()
            Else
                MsgBox("Паролите не съвпадат!", MsgBoxStyle.Critical, "Енигма")
            End If
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim FileName As String
        Dim NewFileName As String
        Dim FileExe As String
        Dim Rappend As Integer
        Dim SelectedPath As String
        Dim ppoz As Integer
        Dim ContP As String
        Dim i As Integer
        Call GetSysDrive()

        ' Clearing FileName stops the dialog from opening with the designer's default text
        ' "OpenFileDialog1" in the name box.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Избери файл за криптиране"
        OpenFileDialog1.Filter = "All Files (*.*) | *.*"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtTarget1.Text = OpenFileDialog1.FileName
            GetNameOpenE1 = OpenFileDialog1.FileName
            ppoz = 0
            Rappend = 0
            ' This finds the last path separator. For "D:\docs\a.txt", ppoz ends at 7, so
            ' SelectedPath is "D:\docs\" and GetNameOpenE2 is "a.txt". If there is no separator,
            ' ppoz stays 0.
            While Not GetNameOpenE1.IndexOf(IO.Path.DirectorySeparatorChar, Rappend) = -1
                ppoz = GetNameOpenE1.IndexOf(IO.Path.DirectorySeparatorChar, Rappend)
                Rappend = ppoz + 1
            End While
            GetNameOpenE2 = GetNameOpenE1.Substring(ppoz + 1)
            SelectedPath = GetNameOpenE1.Substring(0, ppoz + 1)
            FileName = IO.Path.GetFileName(GetNameOpenE1)
            FileExe = IO.Path.GetExtension(FileName)
            FileName = FileName.Substring(0, FileName.Length - FileExe.Length)
            ' The extension is kept inside the base name with its dot turned into a dash, so
            ' "a.txt" becomes "a-txt.eni". A file with no extension gives "a.eni".
            FileExe = FileExe.Replace(".", "-")



            ' SelectedPath always ends in a separator here, so only a folder string exactly equal
            ' to SysDR is refused.
            If Not SelectedPath = SysDR Then
                If Not IO.File.Exists(SelectedPath & FileName & FileExe & ".eni") Then
                    txtTarget2.Text = SelectedPath & FileName & FileExe & ".eni"
                Else
                    ' ContP is a String, so "ContP + 1" depends on VB's implicit numeric
                    ' conversion.
                    ContP = 0
                    For i = 1 To 10
                        ' Resetting i on every pass means the 1 To 10 bound never ends the loop.
                        ' It ends only at Exit For, after trying "a(1)-txt.eni", "a(2)-txt.eni"
                        ' and so on until a name is free.
                        i = i - 1
                        ContP = ContP + 1
                        FileName = IO.Path.GetFileName(GetNameOpenE1)
                        FileExe = IO.Path.GetExtension(FileName)
                        NewFileName = FileName.Substring(0, FileName.Length - FileExe.Length)
                        NewFileName = NewFileName & "(" & ContP & ")"
                        FileExe = FileExe.Replace(".", "-")
                        If Not IO.File.Exists(SelectedPath & NewFileName & FileExe & ".eni") Then
                            FileName = IO.Path.GetFileName(GetNameOpenE1)
                            FileExe = IO.Path.GetExtension(FileName)
                            NewFileName = FileName.Substring(0, FileName.Length - FileExe.Length)
                            NewFileName = NewFileName & "(" & ContP & ")"
                            FileExe = FileExe.Replace(".", "-")
                            txtTarget2.Text = SelectedPath & NewFileName & FileExe & ".eni"
                            Exit For
                        End If

                    Next
                End If
                ' Form1_Load disables these two buttons, and they are enabled only once a file
                ' outside SysDR has been accepted. Button2 depends on GetNameOpenE2, which is set
                ' above.
                Button2.Enabled = True
                btnEncrypt.Enabled = True
                Call FileSize()
            Else
                MsgBox("Не може да се криптират файлове в системен диск!", MsgBoxStyle.Critical, "Енигма")
            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim FileName As String
        Dim NewFileName As String
        Dim FileExe As String
        Dim ContP As String
        Dim i As Integer
        Call GetSysDrive()
        FolderBrowserDialog1.Description = "Избери друга папка за криптирания файл"
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If Not FolderBrowserDialog1.SelectedPath = SysDR Then
                ' This uses only the file name stored by Button1_Click, so a new folder keeps the
                ' same "-ext.eni" naming.
                FileName = IO.Path.GetFileName(GetNameOpenE2)
                FileExe = IO.Path.GetExtension(FileName)
                FileName = FileName.Substring(0, FileName.Length - FileExe.Length)
                FileExe = FileExe.Replace(".", "-")
                If Not IO.File.Exists(FolderBrowserDialog1.SelectedPath & "\" & FileName & FileExe & ".eni") Then
                    txtTarget2.Text = FolderBrowserDialog1.SelectedPath & "\" & FileName & FileExe & ".eni"
                Else
                    ContP = 0
                    For i = 1 To 10
                        i = i - 1
                        ContP = ContP + 1
                        FileName = IO.Path.GetFileName(GetNameOpenE2)
                        FileExe = IO.Path.GetExtension(FileName)
                        NewFileName = FileName.Substring(0, FileName.Length - FileExe.Length)
                        NewFileName = NewFileName & "(" & ContP & ")"
                        FileExe = FileExe.Replace(".", "-")
                        NewFileName = NewFileName & FileExe & ".eni"
                        If Not IO.File.Exists(FolderBrowserDialog1.SelectedPath & "\" & NewFileName) Then
                            FileName = IO.Path.GetFileName(GetNameOpenE2)
                            ' FileExe already has the dash here, but it is the same length as the
                            ' extension, so the cut still removes ".txt". Both ".txt" and "-txt"
                            ' are 4 characters.
                            NewFileName = FileName.Substring(0, FileName.Length - FileExe.Length)
                            NewFileName = NewFileName & "(" & ContP & ")"
                            FileExe = FileExe.Replace(".", "-")

                            txtTarget2.Text = FolderBrowserDialog1.SelectedPath & "\" & NewFileName & FileExe & ".eni"
                            Exit For
                        End If

                    Next
                End If
            Else
                MsgBox("Не може да се криптират файлове в системен диск!", MsgBoxStyle.Critical, "Енигма")

            End If
        End If
    End Sub

    Private Sub btnDecrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecrypt.Click
        ' Any error is skipped, including one raised inside Decryp, and the handler carries on.
        ' After such an error, the controls disabled below stay disabled.
        On Error Resume Next
        ED = "De"
        ' Setting AbortClose before the work starts makes FormClosing ask for confirmation while
        ' it runs.
        AbortClose = True
        Button3.Enabled = False
        Button4.Enabled = False
        btnDecrypt.Enabled = False
        txtPassD.Enabled = False
        CheckBox2.Enabled = False
        CheckBox01.Enabled = False
        CheckBoxReadOnly.Enabled = False
        Call Decryp()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim FilePos As Point
        ' MousePosition is in screen coordinates. Subtracting the form's location makes the point
        ' relative to the form before it is passed to Show(Me, ...).
        FilePos.X = MousePosition.X - Me.Location.X - 5
        FilePos.Y = MousePosition.Y - Me.Location.Y - 23
        ContextMenuStrip1.Show(Me, FilePos)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim FileNm As String
        Dim FileNm2 As String
        Dim FileEx As String
        Dim FileEx2 As String
        Dim ReplName As String
        Dim i As Integer
        Dim k As String
        Dim PPoz As Integer
        Dim PPoz2 As Integer
        Dim SelectedPath2 As String
        Call GetSysDrive()

        FolderBrowserDialog1.Description = "Избери друга папка за декриптирания на файл"
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If Not FolderBrowserDialog1.SelectedPath = SysDR Then
                PPoz = 0
                PPoz2 = 0
                ' This finds the last path separator in GetNameOpenD1, the same way the encrypt
                ' side does.
                Do Until GetNameOpenD1.IndexOf(IO.Path.DirectorySeparatorChar, PPoz2) = -1
                    PPoz = GetNameOpenD1.IndexOf(IO.Path.DirectorySeparatorChar, PPoz2)
                    PPoz2 = PPoz + 1
                Loop
                ' This drops the last 4 characters, so GetNameOpenD1 must be at least that long.
                ' For "D:\x\a-txt.eni", the result after the next lines is "a-txt".
                GetNameOpenD2 = GetNameOpenD1.Substring(0, GetNameOpenD1.Length - 4)
                SelectedPath2 = GetNameOpenD1.Substring(0, PPoz + 1)
                GetNameOpenD2 = GetNameOpenD2.Substring(PPoz + 1)

                FileNm = IO.Path.GetFileName(GetNameOpenD2)
                FileNm2 = IO.Path.GetFileName(GetNameOpenD2)
                ' Every dash becomes a dot, but only the last part is taken as the extension.
                ' "my-file-txt" becomes ".txt" with base "my-file", so ReplName is "my-file.txt".
                FileNm2 = FileNm.Replace("-", ".")
                FileEx = IO.Path.GetExtension(FileNm2)
                FileNm = FileNm.Substring(0, FileNm.Length - FileEx.Length)
                FileEx = FileEx.Replace("-", ".")
                ReplName = FileNm & FileEx
                If Not IO.File.Exists(FolderBrowserDialog1.SelectedPath & "\" & ReplName) Then
                    txtTargetD2.Text = FolderBrowserDialog1.SelectedPath & "\" & ReplName
                Else
                    k = 0
                    For i = 1 To 10
                        i = i - 1
                        k = k + 1
                        ' The counter goes between base and extension, giving "a(1).txt",
                        ' "a(2).txt" and so on. As above, i is reset each pass, so only Exit For
                        ' ends the loop.
                        FileEx2 = IO.Path.GetExtension(FolderBrowserDialog1.SelectedPath & "\" & ReplName)
                        FileNm2 = ReplName.Substring(0, ReplName.Length - FileEx2.Length)
                        FileNm2 = FileNm2 & "(" & k & ")" & FileEx2
                        If Not IO.File.Exists(FolderBrowserDialog1.SelectedPath & "\" & FileNm2) Then
                            FileNm2 = ReplName.Substring(0, ReplName.Length - FileEx2.Length)
                            FileNm2 = FileNm2 & "(" & k & ")" & FileEx2
                            txtTargetD2.Text = FolderBrowserDialog1.SelectedPath & "\" & FileNm2
                            Exit For
                        End If

                    Next
                End If
            Else
                MsgBox("Не може да се декриптират файлове в системен диск!", MsgBoxStyle.Critical, "Енигма")

            End If
        End If
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A "Yes" lets the close go ahead without the licence check below, because that check runs
        ' only when AbortClose is False.
        If AbortClose = True Then
            Select Case MsgBox("В момента се криптира/декриптира файл!" & vbNewLine & "Желаете ли въпреки това да затворите програмата ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Енигма")
                Case MsgBoxResult.Yes
                    e.Cancel = False
                Case MsgBoxResult.No
                    e.Cancel = True
            End Select
        End If
        If AbortClose = False Then
            Call GetSerial()
            Call Stat2()
            ' A zero difference is treated the same way Form1_Load treats it, as no buy prompt
            ' needed. The close is not cancelled here: the message and page are shown, and then
            ' the form closes.
            If Not (readf - Reg2) = 0 Then
                MsgBox("За да можете да декриптирате вече криптиран файл с 'Енигма', трябва да закупите програмата!" & vbNewLine & vbNewLine & "Как да закупите 'Енигма', вижте на: www.author-site.example/enigma.html" & vbNewLine & "или пишете на: support@author-site.example", MsgBoxStyle.Information, "Енигма")
                ' This is placed after MsgBox, so only a failure to launch the page is ignored.
                On Error Resume Next
                Dim direct As String = "http://www.author-site.example/enigma.html"
                Call Process.Start(direct)
            End If
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Errors from GetSerial or Stat2 are skipped, so the form still opens.
        On Error Resume Next
        Button2.Enabled = False
        btnEncrypt.Enabled = False

        Button4.Enabled = False
        btnDecrypt.Enabled = False

        ' The password fields start masked. The "show password" checkboxes then switch the mask
        ' off and on.
        txtPass1.PasswordChar = "*"
        txtPass2.PasswordChar = "*"
        txtPassD.PasswordChar = "*"

        lblFileSize.Text = "Размер на файла: "
        ToolStripStatusLabel2.Visible = False
        ' With AbortClose False, the first close skips the "work in progress" question and goes to
        ' the licence check.
        AbortClose = False
        Call GetSerial()
        Call Stat2()
        ' The buy and register entries are hidden only when the difference is zero. Otherwise they
        ' keep their designer visibility.
        If (readf - Reg2) = 0 Then
            MnuBuyToolStripMenuItem.Visible = False
            MnuRegisterToolStripMenuItem.Visible = False
            btnBuy.Visible = False
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = False Then
            txtPass1.PasswordChar = "*"
            txtPass2.PasswordChar = "*"
        End If
        If CheckBox1.Checked = True Then
            txtPass1.PasswordChar = ""
            txtPass2.PasswordChar = ""
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = False Then
            txtPassD.PasswordChar = "*"

        End If
        If CheckBox2.Checked = True Then
            txtPassD.PasswordChar = ""

        End If
    End Sub

    Private Sub MnuAboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuAboutToolStripMenuItem.Click
        MsgBox("Иван Иванов - support@author-site.example" & vbNewLine & "www.author-site.example", MsgBoxStyle.Information, "Енигма")
        On Error Resume Next
        Dim direct As String = "http://www.author-site.example/"
        Call Process.Start(direct)
    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        MsgBox("Иван Иванов - support@author-site.example" & vbNewLine & "www.author-site.example", MsgBoxStyle.Information, "Енигма")
        On Error Resume Next
        Dim direct As String = "http://www.author-site.example/"
        Call Process.Start(direct)
    End Sub

    Private Sub MnuBuyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuBuyToolStripMenuItem.Click
        MsgBox("За да можете да декриптирате вече криптиран файл с 'Енигма', трябва да закупите програмата!" & vbNewLine & vbNewLine & "Как да закупите 'Енигма', вижте на: www.author-site.example/enigma.html" & vbNewLine & "или пишете на: support@author-site.example", MsgBoxStyle.Information, "Енигма")
        On Error Resume Next
        Dim direct As String = "http://www.author-site.example/enigma.html"
        Call Process.Start(direct)
    End Sub

    Private Sub MnuRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuRegisterToolStripMenuItem.Click
        Call Stat2()

    End Sub


    Private Sub MnuGetAllEniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuGetAllEniToolStripMenuItem.Click
        Form3.ShowDialog()
    End Sub

    Private Sub MnuChoiseEniFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuChoiseEniFileToolStripMenuItem.Click
        Call ChoiseEniFile()
    End Sub

    Private Sub btnBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuy.Click
        MsgBox("За да можете да декриптирате вече криптиран файл с 'Енигма', трябва да закупите програмата!" & vbNewLine & vbNewLine & "Как да закупите 'Енигма', вижте на: www.author-site.example/enigma.html" & vbNewLine & "или пишете на: support@author-site.example", MsgBoxStyle.Information, "Енигма")
        On Error Resume Next
        Dim direct As String = "http://www.author-site.example/enigma.html"
        Call Process.Start(direct)
    End Sub
End Class
End Namespace
