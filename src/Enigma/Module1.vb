Imports System.IO
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic
Imports System.IO.Directory

Namespace Enigma
Module Module1

    Public sum As Int64 = 0
    Public fsInput As System.IO.FileStream
    Public fsOutput As System.IO.FileStream
    Public strFileToEncrypt As String
    Public strFileToDecrypt As String
    Public strOutputEncrypt As String
    Public strOutputDecrypt As String
    Public GetNameOpenE1 As String
    Public GetNameOpenE2 As String
    Public GetNameOpenD1 As String
    Public GetNameOpenD2 As String
    Public GetPassEn As String
    Public GetPassDe As String
    Public GetOnlyName1 As String
    Public ED As String
    Public AbortClose As Boolean
    Public SysDR As String
    Public CPU As String
    Public serial As String
    Public cpu_sum As String
    Public Reg2 As Double
    Public readf As Double

    '=======================================================
    '============= KEY GENERATION ROUTINES =================
    '=======================================================
    ' This routine will create the 256-bit Key from the first
    ' 32 bytes of the SHA512 hash of the provided password.
    Public Function CreateKey(ByVal strPassword As String) As Byte()
        ' Pass this routine a text password, it will return to you a 32-Byte key.
        ' Turn the password into an array of single-byte values.
        Dim chrData() As Char = strPassword.ToCharArray
        ' Use an ASCII encoder to get the values of the Chars.
        ' Loop through and convert each character.
        Dim intLength As Integer = chrData.GetUpperBound(0)
        Dim bytDataToHash(intLength) As Byte
        For i As Integer = 0 To chrData.GetUpperBound(0)
            bytDataToHash(i) = Asc(chrData(i))
        Next
        ' Now that we've got an array of bytes to hash, we can
        ' start the hashing.
        ' Call the ConputeHash method, passing it the password
        ' bytes. SHA512Managed is really fast - I love it!
        ' NOTE: SHA256Managed = 256 bits, 
        '       SHA384Managed = 384 bits, 
        '       SHA512Managed = 512 bits
        Dim objSHA512 As New SHA512Managed()
        Dim bytResult As Byte()
        bytResult = objSHA512.ComputeHash(bytDataToHash)
        ' bytResult is 64 bytes long, but we only want 32 bytes.
        ' Just declare a 32-byte array and copy the values.
        Dim bytKey(31) As Byte
        For i As Integer = 0 To 31
            bytKey(i) = bytResult(i)
        Next
        Return bytKey
    End Function

    '=======================================================
    '============= IV GENERATION ROUTINES ==================
    '=======================================================
    ' This routine will create the 128-bit Initialization
    ' Vector from bytes 32-47 of the SHA512 hash of the
    ' provided password.
    Public Function CreateIV(ByVal strPassword As String) As Byte()
        ' Pass this routine a text password, it will return to you a 16-Byte IV.
        ' The IV is just another input into the encryption process
        ' and is also recommended to be generated using the SHA512,
        ' same as the Key generator above.
        ' Turn the password into an array of single-byte values.
        Dim chrData() As Char = strPassword.ToCharArray
        ' Use an ASCII encoder to get the vaulues of the Chars.
        ' Loop through and convert each character.
        Dim intLength As Integer = chrData.GetUpperBound(0)
        Dim bytDataToHash(intLength) As Byte
        For i As Integer = 0 To chrData.GetUpperBound(0)
            bytDataToHash(i) = Asc(chrData(i))
        Next
        ' Now that we've got an array of bytes to hash, we can
        ' start the hashing.
        ' Call the ConputeHash method, passing it the password
        ' bytes. SHA512Managed is really fast - I love it!
        Dim objSHA512 As New SHA512Managed()
        Dim bytResult As Byte()
        bytResult = objSHA512.ComputeHash(bytDataToHash)
        ' bytResult is 64 bytes long, but we only want 16 bytes.
        ' I tried using different bytes here versus the key creation code above.
        ' In the key creation we used bytes 0 - 31, here we'll use 32 - 47.
        Dim bytIV(15) As Byte
        For i As Integer = 32 To 47
            bytIV(i - 32) = bytResult(i)
        Next
        Return bytIV
    End Function


    '=======================================================
    '== SUB: ENCRYPT OR DECRYPT A FILE 
    '=======================================================
    ' (Modified 06/16/08 to not leave the original file open.)
    Private Enum CryptoAction
        ActionEncrypt = 1
        ActionDecrypt = 2
    End Enum

    Private Sub EncryptOrDecryptFile(ByVal strInputFile As String, ByVal strOutputFile As String, ByVal bytKey() As Byte, ByVal bytIV() As Byte, ByVal Direction As CryptoAction)

        Try

            ' Setup file streams to handle input and output.
            fsInput = New System.IO.FileStream(strInputFile, FileMode.Open, FileAccess.Read)
            fsOutput = New System.IO.FileStream(strOutputFile, FileMode.OpenOrCreate, FileAccess.Write)
            fsOutput.SetLength(0) 'make sure fsOutput is empty
            ' Buffers are used to temporaily store a chunk of data.
            ' For example when reading from a disk or network device
            ' setting up a buffer means you only access the device 
            ' in large chunks; accessing these devices in smaller pieces
            ' can be very slow. In this example, we're going to use a
            ' 4Kb buffer or 4096 bytes.
            Dim bytBuffer(4096) As Byte
            Dim lngBytesProcessed As Long = 0
            ' Use the length of the input file, which
            ' we need to know to determine when the encryption is complete.
            Dim lngFileLength As Long = fsInput.Length
            Dim intBytesInCurrentBlock As Integer
            Dim csCryptoStream As CryptoStream
            'needed to close the cryptostream in due course, not the 
            'underlying stream and it's used by both sides of the encryption etc.
            ' Set up the Rijndael Managed encryption class - called Rijndael
            ' to keep with the "ict-speak" of Cryptography.
            Dim Rijndael As New RijndaelManaged()
            Form1.ProgressBar1.Value = 0
            Form1.ProgressBar2.Value = 0
            ' Use a Select Case to determine whether we're encrypting 
            ' (case 1) or decrypting (case 2).  Set up the CryptoStream 
            ' accordingly.
            Select Case Direction
                Case CryptoAction.ActionEncrypt
                    csCryptoStream = New CryptoStream(fsOutput, Rijndael.CreateEncryptor(bytKey, bytIV), CryptoStreamMode.Write)
                Case CryptoAction.ActionDecrypt
                    csCryptoStream = New CryptoStream(fsOutput, Rijndael.CreateDecryptor(bytKey, bytIV), CryptoStreamMode.Write)
            End Select
            ' Use a While to loop through the file until the entire file 
            ' has been encrypted/decrypted. Each loop throuh,
            ' bytes from the input file are read into the buffer, processed,
            ' and then written to the output file.
            While lngBytesProcessed < lngFileLength
                ' Read a chunk of data from the input file.
                intBytesInCurrentBlock = fsInput.Read(bytBuffer, 0, 4096)
                ' Encrypt or decrypt the current block.
                csCryptoStream.Write(bytBuffer, 0, intBytesInCurrentBlock)
                ' Update the processed data length.
                lngBytesProcessed = lngBytesProcessed + CLng(intBytesInCurrentBlock)

                If ED = "En" Then
                    Form1.ProgressBar1.Value = lngBytesProcessed / lngFileLength * 100
                End If
                If ED = "De" Then
                    Form1.ProgressBar2.Value = lngBytesProcessed / lngFileLength * 100
                End If
            End While


            ' The AES.TransformFinalBlock part normally used in this 
            ' routine has been replaced below by calling Close() on
            ' the CryptoStream. When this object gets closed, it calls
            ' FlushFinalBlock() which does the AES object's TransforFinalBlock.
            ' Finally call Close() on the input and output files.
            csCryptoStream.Close() 'added 06/16/08
            fsInput.Close()
            fsOutput.Close()

            If Direction = CryptoAction.ActionEncrypt Then
                Dim GetOnlyName1 As String
                GetOnlyName1 = Path.GetFileName(GetNameOpenE1)
                '========== Delete Original File ========
                DeleteOriginalFile()
                MsgBox("Файла " + GetOnlyName1 + " беше успешно криптиран!", MsgBoxStyle.Information, "Енигма")
                OpenFolderEn()
                SetReadOnlyEn()
                Form1.ProgressBar1.Value = 0
                Form1.txtTarget1.Text = ""
                Form1.txtTarget2.Text = ""
                Form1.txtPass1.Text = ""
                Form1.txtPass2.Text = ""
                Form1.lblFileSize.Text = "Размер на файла:"
                Form1.Button2.Enabled = False
                Form1.btnEncrypt.Enabled = False
                Form1.Button1.Enabled = True
                Form1.txtPass1.Enabled = True
                Form1.txtPass2.Enabled = True
                Form1.CheckBox1.Enabled = True
                Form1.CheckBoxDelete.Enabled = True
                Form1.CheckBox00.Enabled = True
                Form1.CheckBoxReadOnlyEN.Enabled = True
                AbortClose = False
                Form1.CheckBox1.Checked = False
                Form1.CheckBoxDelete.Checked = False
                Form1.CheckBoxReadOnlyEN.Checked = False
            End If

            If Direction = CryptoAction.ActionDecrypt Then
                Dim GetOnlyName1 As String
                GetOnlyName1 = Path.GetFileName(GetNameOpenD1)
                MsgBox("Файла " + GetOnlyName1 + " беше успешно декриптиран!", MsgBoxStyle.Information, "Енигма")
                OpenFolderDe()
                SetReadOnlyDe()
                Form1.ProgressBar2.Value = 0
                Form1.txtTargetD1.Text = ""
                Form1.txtTargetD2.Text = ""
                Form1.txtPassD.Text = ""
                Form1.Button4.Enabled = False
                Form1.btnDecrypt.Enabled = False
                Form1.Button3.Enabled = True
                Form1.txtPassD.Enabled = True
                Form1.CheckBox2.Enabled = True
                Form1.CheckBox01.Enabled = True
                Form1.CheckBoxReadOnly.Enabled = True
                Form1.CheckBox01.Checked = False
                Form1.CheckBoxReadOnly.Checked = False
                AbortClose = False
            End If

        Catch ex As Exception When Err.Number = 53
        Catch
            If fsInput IsNot Nothing Then fsInput.Close()
            If fsOutput IsNot Nothing Then fsOutput.Close()
            If Direction = CryptoAction.ActionDecrypt Then
                Form1.ProgressBar2.Value = 0
                Form1.ToolStripStatusLabel2.Visible = False
                Form1.Button4.Enabled = True
                Form1.btnDecrypt.Enabled = True
                Form1.Button3.Enabled = True
                Form1.txtPassD.Enabled = True
                Form1.CheckBox2.Enabled = True
                Form1.CheckBox01.Enabled = True
                Form1.CheckBoxReadOnly.Enabled = True
                AbortClose = False
                DeleteDamagedFile()
                MsgBox("Паролата за този файл е невалидна!", MsgBoxStyle.Exclamation, "Енигма")
            Else
                Form1.ProgressBar1.Value = 0
                Form1.ToolStripStatusLabel2.Visible = False
                Form1.Button2.Enabled = True
                Form1.btnEncrypt.Enabled = True
                Form1.Button1.Enabled = True
                Form1.txtPass1.Enabled = True
                Form1.txtPass2.Enabled = True
                Form1.CheckBox1.Enabled = True
                Form1.CheckBoxDelete.Enabled = True
                Form1.CheckBox00.Enabled = True
                Form1.CheckBoxReadOnlyEN.Enabled = True
                AbortClose = False
                If System.IO.File.Exists(GetNameOpenE2) = True Then System.IO.File.Delete(GetNameOpenE2)
                MsgBox("Грешка!", MsgBoxStyle.Exclamation, "Енигма")
            End If
        End Try

    End Sub

    Public Function Encryp() As Integer
        GetNameOpenE1 = Form1.txtTarget1.Text
        GetNameOpenE2 = Form1.txtTarget2.Text
        strFileToEncrypt = GetNameOpenE1
        strOutputEncrypt = GetNameOpenE2

        Dim bytKey() As Byte
        Dim bytIV() As Byte

        ' Generate your IV and your 256-bit Key.
        ' Pass the constructor two Strings - one to use as the basis
        ' for generating the Initialization Vector (IV), one to use as the
        ' basis for generating the 256-bit Key.
        bytKey = CreateKey(GetPassEn)
        bytIV = CreateIV(GetPassEn)

        ' ====== Encrypt the File ======
        EncryptOrDecryptFile(strFileToEncrypt, strOutputEncrypt, bytKey, bytIV, CryptoAction.ActionEncrypt)
    End Function

    Public Function Decryp() As Integer
        Stat2()
        If Form1.txtPassD.Text <> "" Then
            If readf - Reg2 = 0 Then
                GetNameOpenD1 = Form1.txtTargetD1.Text
                GetNameOpenD2 = Form1.txtTargetD2.Text
                strFileToDecrypt = GetNameOpenD1
                strOutputDecrypt = GetNameOpenD2
                GetPassDe = Form1.txtPassD.Text

                Dim bytKey() As Byte
                Dim bytIV() As Byte

                ' ===== Decrypt the File =====
                ' If you're calling these routines from your Main() routine or 
                ' some other form, you might want to check first to see if the 
                ' file needs to be encrypted or decrypted first. I am generally
                ' working withi files having binary code in them (i.e. .EXE, .BIN, .COM, etc),
                ' and these files will most likely be encrypted. Other times you may want to
                ' decrypt a file and view the contents in Notepad (depending on the file type,
                ' of course).
                '
                ' Some general recommendations:
                '   1. Devise a file extention scheme for your encrypted files. Add to the scheme
                '      a way to verify quickly that you are working with an encrypted file. Say 
                '      something like: the original file is named SECRET.DOC ... to encrypt this file
                '      rename it to SECRET.DOC.AES ... Make sure your file opening process checks
                '      for the .AES extension (doesn't have to be .AES, just somethng file-type specific)
                '      and then call my Decryption process.
                '   2. If you want to make sure the file isn't damaged, add the hash routines to your
                '      library and hash your files before encrypting. Then decrypt, and then hash the
                '      decrypted file. Compare the Encrypted/Decrypted hash with the pre-encrypted hash
                '      to check the file for errors from the encryption/decryption process.
                ' Regenerate the same IV and Key used for encryption by passing the decryption
                ' process the same Strings that were used for the encryption process.
                bytKey = CreateKey(GetPassDe)
                bytIV = CreateIV(GetPassDe)
                EncryptOrDecryptFile(strFileToDecrypt, strOutputDecrypt, bytKey, bytIV, CryptoAction.ActionDecrypt)
            Else
                AbortClose = False
                Form1.Button3.Enabled = True
                Form1.Button4.Enabled = True
                Form1.btnDecrypt.Enabled = True
                Form1.txtPassD.Enabled = True
                Form1.CheckBox2.Enabled = True
                Form1.CheckBox01.Enabled = True
                Form1.CheckBoxReadOnly.Enabled = True
                MsgBox("Това е демо версия!" & vbNewLine & "Как да закупите 'Енигма', вижте на: www.vendor.example/enigma.html" & vbNewLine & "или пишете на: support@vendor.example", MsgBoxStyle.Exclamation, "Енигма")
                On Error Resume Next
                Dim WebAd As String = "http://www.vendor.example/enigma.html"
                System.Diagnostics.Process.Start(WebAd)
            End If
        Else
            AbortClose = False
            Form1.Button3.Enabled = True
            Form1.Button4.Enabled = True
            Form1.btnDecrypt.Enabled = True
            Form1.txtPassD.Enabled = True
            Form1.CheckBox2.Enabled = True
            Form1.CheckBox01.Enabled = True
            Form1.CheckBoxReadOnly.Enabled = True
            MsgBox("Няма въведена парола!", MsgBoxStyle.Critical, "Енигма")
        End If
    End Function

    Public Function OpenFolderEn() As Integer
        On Error Resume Next
        If Form1.CheckBox00.Checked = True Then
            Dim strOutputEncrypt = GetNameOpenE2
            If System.IO.File.Exists(strOutputEncrypt) = True Then
                Shell("explorer /select," & strOutputEncrypt, AppWinStyle.NormalFocus)
                Form1.CheckBox00.Checked = False
            End If
        End If
    End Function

    Public Function OpenFolderDe() As Integer
        On Error Resume Next
        If Form1.CheckBox01.Checked = True Then
            Dim strOutputDecrypt = GetNameOpenD2
            If System.IO.File.Exists(strOutputDecrypt) = True Then
                Shell("explorer /select," & strOutputDecrypt, AppWinStyle.NormalFocus)
            End If
        End If
    End Function


    Public Function SetReadOnlyEn() As Integer
        On Error Resume Next
        If Form1.CheckBoxReadOnlyEN.Checked = True Then
            Dim FileReadOnly = GetNameOpenE2
            If System.IO.File.Exists(FileReadOnly) = True Then
                Dim File As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(FileReadOnly)
                File.IsReadOnly = True
            End If
        End If
    End Function

    Public Function SetReadOnlyDe() As Integer
        On Error Resume Next
        If Form1.CheckBoxReadOnly.Checked = True Then
            Dim FileReadOnly = GetNameOpenD2
            If System.IO.File.Exists(FileReadOnly) = True Then
                Dim File As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(FileReadOnly)
                File.IsReadOnly = True
            End If
        End If
    End Function


    Public Function FileSize() As Integer
        On Error Resume Next
        Dim FilePath = GetNameOpenE1
        If System.IO.File.Exists(FilePath) = True Then
            Dim File As New IO.FileInfo(FilePath)
            Dim SizeBytes As Long = File.Length
            Dim ConvSizeBytes As String = SizeBytes.ToString
            If ConvSizeBytes <= 1024 ^ 2 Then
                ConvSizeBytes = ConvSizeBytes / 1024
                Dim sResult As String = ConvSizeBytes
                ConvSizeBytes = FormatNumber(sResult, 2)
                Form1.lblFileSize.Text = "Размер на файла: " + ConvSizeBytes + " KB"
            End If
            If ConvSizeBytes >= 1024 ^ 2 + 1 And ConvSizeBytes <= 1024 ^ 3 Then
                ConvSizeBytes = ConvSizeBytes / 1024 ^ 2
                Dim sResult As String = ConvSizeBytes
                ConvSizeBytes = FormatNumber(sResult, 2)
                Form1.lblFileSize.Text = "Размер на файла: " + ConvSizeBytes + " MB"
            End If
            If ConvSizeBytes > 1024 ^ 3 Then
                ConvSizeBytes = ConvSizeBytes / 1024 ^ 3
                Dim sResult As String = ConvSizeBytes
                ConvSizeBytes = FormatNumber(sResult, 2)
                Form1.lblFileSize.Text = "Размер на файла: " + ConvSizeBytes + " GB"
            End If
        End If
    End Function


    Public Function DeleteOriginalFile() As Integer
        On Error Resume Next
        If Form1.CheckBoxDelete.Checked = True Then
            If System.IO.File.Exists(GetNameOpenE1) = True Then
                My.Computer.FileSystem.DeleteFile(GetNameOpenE1)
            End If
        End If
    End Function

    Public Function DeleteDamagedFile() As Integer
        On Error Resume Next
        If System.IO.File.Exists(GetNameOpenD2) = True Then
            My.Computer.FileSystem.DeleteFile(GetNameOpenD2)
        End If
    End Function

    Public Function GetSysDrive() As Integer
        Dim winPath As String = Environment.SystemDirectory
        If winPath = "" Then winPath = Path.DirectorySeparatorChar
        SysDR = GetDirectoryRoot(GetDirectoryRoot(winPath))
    End Function

    Public Function GetSerial() As Integer
        CPU = cpuset1.GetWmiDeviceSingleValue("Win32_Processor", "ProcessorID")
        cpu_sum = ""
        sum = 0
        Dim z As Integer = 1
        For Each ch As Char In CPU
            Select Case ch.ToString.ToUpper
                Case "A"
                    sum = sum + (sum + 12 * (z * 1))
                Case "B"
                    sum = sum + (sum + 11 * (z * 2))
                Case "C"
                    sum = sum + (sum + 12 * (z * 3))
                Case "D"
                    sum = sum + (sum + 13 * (z * 2))
                Case "E"
                    sum = sum + (sum + 15 * (z * 2))
                Case "F"
                    sum = sum + (sum + 16 * (z * 2))
                Case "1"
                    sum = sum + (sum + 11 * (z * 3))
                Case "2"
                    sum = sum + (sum + 12 * (z * 4))
                Case "3"
                    sum = sum + (sum + 13 * (z * 5))
                Case "4"
                    sum = sum + (sum + 14 * (z * 6))
                Case "5"
                    sum = sum + (sum + 15 * (z * 7))
                Case "6"
                    sum = sum + (sum + 16 * (z * 8))
                Case "7"
                    sum = sum + (sum + 17 * (z * 9))
                Case "8"
                    sum = sum + (sum + 18 * (z * 10))
                Case "9"
                    sum = sum + (sum + 19 * (z * 13))
                Case "0"
                    sum = sum + (sum + 20 * (z * 12))

            End Select
            z += 1
        Next
        cpu_sum = sum
    End Function

    Public Function Stat() As Integer
        On Error Resume Next
        Dim cpu_sum2 As Double
        Dim serial As String
        GetSerial()
        cpu_sum2 = cpu_sum

        serial = (((cpu_sum2 * cpu_sum2 + 78 / cpu_sum2) + (121 * (cpu_sum2 / 4))) \ 1)
        If Form2.TextBox2.Text = serial Then
            If My.Computer.FileSystem.DirectoryExists("C:\Eni") Then
            Else
                MkDir("C:\Eni")
                System.IO.File.SetAttributes("C:\Eni", IO.FileAttributes.Hidden)
            End If

            Dim sw As New System.IO.StreamWriter("C:\Eni\reg.dat")
            sw.WriteLine(serial)
            sw.Close()
            Dim file As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo("C:\Eni\reg.dat")
            file.Attributes = file.Attributes Or IO.FileAttributes.Hidden
            MsgBox("Енигма беше регистрирана успешно!" & vbNewLine & "Рестартирайте прогрмата!", MsgBoxStyle.Information, "Енигма")
            Form2.Close()

        Else
            MsgBox("Грешен активационен код!", MsgBoxStyle.Exclamation, "Енигма")
        End If
    End Function


    Public Function Stat2() As Integer
        On Error Resume Next
        If System.IO.File.Exists("C:\Eni\reg.dat") Then
            Dim reader As New System.IO.StreamReader("C:\Eni\reg.dat")
            Dim ReadFile As String = System.IO.File.ReadAllLines("C:\Eni\reg.dat")(0)
            readf = reader.ReadToEnd
            reader.Close()
        End If

        Dim cpu_sum3 As Double
        GetSerial()
        cpu_sum3 = cpu_sum
        Reg2 = (((cpu_sum3 * cpu_sum3 + 78 / cpu_sum3) + (121 * (cpu_sum3 / 4))) \ 1)
        If cpu_sum.Length > 1 Then
            If readf - Reg2 = 0 Then
            Else
                Form2.ShowDialog()
            End If
        End If
    End Function

    Public Function GenerateEncryptCode() As Integer
        Dim i, passLength As Integer
        Dim char1 As String
        Dim result1, result2 As String
        If Form1.txtPass1.Text <> "" And Form1.txtPass2.Text <> "" Then
            If Form1.txtPass1.Text = Form1.txtPass2.Text Then
                Dim password As String = Form1.txtPass1.Text
                passLength = Len(password)
                For i = 1 To passLength
                    char1 = Mid(password, i, 1)
                    result1 = result1 & Asc(char1)
                Next
            End If
        End If
        result2 = result1
        Dim key4 As String
        key4 = "123456"
    End Function

    Public Function GenerateDecryptCode() As Integer
        Dim i, passLength As Integer
        Dim char1 As String
        Dim result1, result2 As String
        If Form1.txtPassD.Text <> "" Then
            Dim password As String = Form1.txtPassD.Text
            passLength = Len(password)
            For i = 1 To passLength
                char1 = Mid(password, i, 1)
                result1 = result1 & Asc(char1)
            Next
        End If
        result2 = result1
        Dim key2 As String
        key2 = cpu_sum
    End Function

    Public Function ChoiseEniFile() As Integer
        GetSysDrive()
        Form1.OpenFileDialog1.FileName = ""
        Form1.OpenFileDialog1.Title = "Избери файл за декриптиране"
        Form1.OpenFileDialog1.Filter = "Криптирани файлове (*.eni) | *.eni"
        If Form1.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            GetNameOpenD1 = Form1.OpenFileDialog1.FileName
            Form1.txtTargetD1.Text = GetNameOpenD1

            Dim FindPathPos As Integer
            Dim lastfindpathpos As Integer
            FindPathPos = 0
            lastfindpathpos = 0
            While GetNameOpenD1.IndexOf(IO.Path.DirectorySeparatorChar, lastfindpathpos) <> -1
                FindPathPos = GetNameOpenD1.IndexOf(IO.Path.DirectorySeparatorChar, lastfindpathpos)
                lastfindpathpos = FindPathPos + 1
            End While

            GetNameOpenD2 = GetNameOpenD1.Substring(0, GetNameOpenD1.Length - 4)
            Dim GetFolderD1 As String
            GetFolderD1 = GetNameOpenD1.Substring(0, FindPathPos + 1)
            GetNameOpenD2 = GetNameOpenD2.Substring(FindPathPos + 1)

            If GetFolderD1 <> SysDR Then
                Dim GetNameOpenD3 As String
                GetNameOpenD3 = System.IO.Path.GetFileName(GetNameOpenD2)
                Dim GetOnlyNameD As String
                Dim GetOnlyNameD2 As String
                GetOnlyNameD = System.IO.Path.GetFileName(GetNameOpenD2)
                GetOnlyNameD = GetNameOpenD3.Replace("-", ".")
                GetOnlyNameD2 = System.IO.Path.GetExtension(GetOnlyNameD)
                GetNameOpenD3 = GetNameOpenD3.Substring(0, GetNameOpenD3.Length - GetOnlyNameD2.Length)
                GetOnlyNameD2 = GetOnlyNameD2.Replace("-", ".")
                Dim AllName As String
                AllName = GetNameOpenD3 & GetOnlyNameD2

                If System.IO.File.Exists(GetFolderD1 & AllName) = False Then
                    Form1.txtTargetD2.Text = GetFolderD1 + AllName
                Else
                    Dim i As String
                    i = 0
                    For Max = 1 To 10
                        Max = Max - 1
                        i = i + 1
                        Dim TestPerExt As String
                        TestPerExt = System.IO.Path.GetExtension(GetFolderD1 & AllName)
                        Dim AllName2 As String
                        AllName2 = AllName.Substring(0, AllName.Length - TestPerExt.Length)
                        AllName2 = AllName2 & "(" & i & ")" & TestPerExt
                        If System.IO.File.Exists(GetFolderD1 & AllName2) = False Then
                            AllName2 = AllName.Substring(0, AllName.Length - TestPerExt.Length)
                            AllName2 = AllName2 & "(" & i & ")" & TestPerExt
                            Form1.txtTargetD2.Text = GetFolderD1 + AllName2
                            Exit For
                        End If
                        Max = Max + 1
                    Next
                End If

                Form1.Button4.Enabled = True
                Form1.btnDecrypt.Enabled = True
            Else
                MsgBox("Не може да се декриптират файлове в системен диск!", MsgBoxStyle.Critical, "Енигма")
            End If

        End If
    End Function

    Public Function ChoiseEniFileFromAll() As Integer
        If Form1.txtTargetD1.Text <> "" Then
            GetNameOpenD1 = Form1.txtTargetD1.Text
            Form1.txtTargetD1.Text = GetNameOpenD1

            Dim FindPathPos As Integer
            Dim lastfindpathpos As Integer
            FindPathPos = 0
            lastfindpathpos = 0
            While GetNameOpenD1.IndexOf(IO.Path.DirectorySeparatorChar, lastfindpathpos) <> -1
                FindPathPos = GetNameOpenD1.IndexOf(IO.Path.DirectorySeparatorChar, lastfindpathpos)
                lastfindpathpos = FindPathPos + 1
            End While

            GetNameOpenD2 = GetNameOpenD1.Substring(0, GetNameOpenD1.Length - 4)
            Dim GetFolderD1 As String
            GetFolderD1 = GetNameOpenD1.Substring(0, FindPathPos + 1)
            GetNameOpenD2 = GetNameOpenD2.Substring(FindPathPos + 1)

            If GetFolderD1 <> SysDR Then
                Dim GetNameOpenD3 As String
                GetNameOpenD3 = System.IO.Path.GetFileName(GetNameOpenD2)
                Dim GetOnlyNameD As String
                Dim GetOnlyNameD2 As String
                GetOnlyNameD = System.IO.Path.GetFileName(GetNameOpenD2)
                GetOnlyNameD = GetNameOpenD3.Replace("-", ".")
                GetOnlyNameD2 = System.IO.Path.GetExtension(GetOnlyNameD)
                GetNameOpenD3 = GetNameOpenD3.Substring(0, GetNameOpenD3.Length - GetOnlyNameD2.Length)
                GetOnlyNameD2 = GetOnlyNameD2.Replace("-", ".")
                Dim AllName As String
                AllName = GetNameOpenD3 & GetOnlyNameD2

                If System.IO.File.Exists(GetFolderD1 & AllName) = False Then
                    Form1.txtTargetD2.Text = GetFolderD1 + AllName
                Else
                    Dim i As String
                    i = 0
                    For Max = 1 To 10
                        Max = Max - 1
                        i = i + 1
                        Dim TestPerExt As String
                        TestPerExt = System.IO.Path.GetExtension(GetFolderD1 & AllName)
                        Dim AllName2 As String
                        AllName2 = AllName.Substring(0, AllName.Length - TestPerExt.Length)
                        AllName2 = AllName2 & "(" & i & ")" & TestPerExt
                        If System.IO.File.Exists(GetFolderD1 & AllName2) = False Then
                            AllName2 = AllName.Substring(0, AllName.Length - TestPerExt.Length)
                            AllName2 = AllName2 & "(" & i & ")" & TestPerExt
                            Form1.txtTargetD2.Text = GetFolderD1 + AllName2
                            Exit For
                        End If
                        Max = Max + 1
                    Next
                End If

                Form1.Button4.Enabled = True
                Form1.btnDecrypt.Enabled = True
            Else
                MsgBox("Не може да се декриптират файлове в системен диск!", MsgBoxStyle.Critical, "Енигма")
            End If

        End If
    End Function

End Module
End Namespace
