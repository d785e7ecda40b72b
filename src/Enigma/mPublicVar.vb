Namespace Enigma
Module mPublicVar
    ''' <summary>
    ''' The path ends in a backslash, so the file-name constants below can be appended to it
    ''' directly.
    ''' </summary>
    Public sSchlDirectory As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Enigma\"
    Public Const sSchlDatei As String = "Enigma.txt"
    Public Const sIniDatei As String = "Enigma.ini"
    Public sStartPwd As String = ""

    Public nFaktor1 As Double = 0
    Public nFaktor2 As Double = 0
    Public nFaktor3 As Double = 0

    Public Const nFaktor00 As Double = 3.456
    Public Const nFaktor01 As Double = 4.921
    Public Const nFaktor02 As Double = 6.178
    Public Const nFaktor03 As Double = 7.576

    Public bError As Boolean = False


    ''' <summary>
    ''' The table "Daten" and its six string columns are created when the module initializes. Field
    ''' initializers run in declaration order, so dt exists before each column is added to it.
    ''' </summary>
    Public dsEnigma As New DataSet()
    Private dt As DataTable = dsEnigma.Tables.Add("Daten")
    Private dc0 As DataColumn = dt.Columns.Add("App", GetType(String))
    Private dc1 As DataColumn = dt.Columns.Add("Web", GetType(String))
    Private dc2 As DataColumn = dt.Columns.Add("User", GetType(String))
    Private dc3 As DataColumn = dt.Columns.Add("Pwd", GetType(String))
    Private dc4 As DataColumn = dt.Columns.Add("Mail", GetType(String))
    Private dc5 As DataColumn = dt.Columns.Add("Sonst", GetType(String))

    ''' <summary>
    ''' Each character of sWert becomes its UTF-16 code turned into a Double, written with the
    ''' current culture's ToString and followed by "|". An empty input returns "".
    ''' </summary>
    Public Function Wert_Verschluesseln(ByVal sWert As String, ByVal A As Double) As String
        Dim sErg As String
        Dim varS As String
        Dim nZ As Integer
        Dim i As Double
        sErg = ""
        nZ = 0
        Do
            varS = Mid(sWert, nZ + 1, 1)
            If varS = "" Then Exit Do
            ' Here i is the character code c and nZ is its zero-based position n. The steps below
            ' reduce to (c+2n+3)*A+6+n. Example: "A" (65) at n=0 with A=2 gives 77, 154, 160, 80,
            ' 71, and finally "142|".
            i = AscW(varS)

            'Verschlüsseln
            i = i + nZ + 12
            i = i * A
            i = i + 6 + nZ
            i = i / A
            i = i - 9 + nZ
            i = i * A

            sErg = sErg & i.ToString & "|"
            nZ = nZ + 1
        Loop
        Wert_Verschluesseln = sErg
    End Function

    'Lesen der Entries
    Public Function oProfileString_Get(ByRef sAbschnitt As String, _
                                      ByRef sEintrag As String, _
                                      ByRef sDefault As String, _
                                      ByRef sWert As String, _
                                      ByRef sPfadIniDatei As String, _
                                      ByRef sFileName As String, _
                                      Optional ByRef nErrorNr_r As Integer = 0, _
                                      Optional ByRef sErrorDesc_r As String = "") As Object

        Dim sA As String = ""
        Dim sSep As String = ""
        Dim nZ As Integer = 0
        Dim nStart As Integer = 0
        Dim bOK As Boolean
        Dim Reader As IO.StreamReader

        On Error GoTo oProfileString_Get_Err
        ' Because sWert is preset to the default, a missing key, section or file leaves the caller
        ' with sDefault.
        sWert = sDefault

        ' sFileName is ByRef, so the caller's variable now holds the combined path.
        sFileName = sPfadIniDatei & sFileName

        Reader = New IO.StreamReader(sFileName, System.Text.Encoding.Default)
        Reader.BaseStream.Seek(0, IO.SeekOrigin.Begin)

        Do While Reader.Peek > -1
            sA = Reader.ReadLine
            If sA = "" Then
            ElseIf sA.Substring(0, 1) = ";" Then
            ElseIf sA.Substring(0, 1) = "[" Then 'Suche Abschnitt
                ' The first and last characters of the header are dropped, assuming the form
                ' "[name]".
                sSep = sA.Substring(1, sA.Length - 2)
                If sSep = sAbschnitt Then 'Gefunden
                    Do While Reader.Peek > -1
                        sA = Reader.ReadLine
                        If sA = "" Then
                            ' A blank line or the next header ends the section. bOK then stops the
                            ' outer loop, so later sections with the same name are never searched.
                            bOK = True
                            Exit Do
                        End If
                        If sA.Substring(0, 1) = "[" Then
                            bOK = True
                            Exit Do 'Neuer Abschnitt -> Aufgeben
                        End If
                        If sA.Substring(0, 1) = ";" Then
                        Else
                            ' The text is split at the first "=". A non-comment line without "="
                            ' gives -1, which makes Substring raise and jumps to the error
                            ' handler.
                            nStart = sA.IndexOf("=")
                            sSep = sA.Substring(0, nStart)
                            If sSep = sEintrag Then 'Gefunden
                                sWert = sA.Substring(nStart + 1, sA.Length - nStart - 1)
                                bOK = True
                                Exit Do
                            End If
                        End If
                    Loop
                    If bOK = True Then
                        Exit Do 'Wert erfasst
                    End If
                End If
            End If
        Loop
        Reader.Close()

        Return sWert

' The handler reports the error through the optional ByRef arguments. Exit Function returns
' Nothing, while sWert keeps whatever it held.
oProfileString_Get_Err:
        nErrorNr_r = Err.Number
        sErrorDesc_r = Err.Description
        If (Not Reader Is Nothing) Then
            Reader.Close()
        End If
        Exit Function
    End Function
    ''' <summary>
    ''' This is the ANSI Windows API call that writes a key and value into a section of an ini file.
    ''' It is the writing counterpart to the reader above.
    ''' </summary>
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

End Module
End Namespace
