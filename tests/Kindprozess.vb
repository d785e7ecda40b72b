Imports System.Reflection

Namespace Enigma
'
'Ein Ablauf, an dessen Ende das Programm sich mit End beendet, läuft in einem eigenen Prozess:
'"Tests.exe NAME" ruft die Shared Sub NAME dieser Testassembly auf. Start gibt die Standardausgabe
'des Prozesses zurück, mit der der Stellvertreter, die er startet.
'
Public Module Kindprozess
    Public Sub Main(ByVal args() As String)
        Console.OutputEncoding = Text.Encoding.UTF8
        GetType(Kindprozess).Assembly.GetTypes() _
            .Select(Function(t) t.GetMethod(args(0), BindingFlags.Public Or BindingFlags.Static)) _
            .First(Function(m) m IsNot Nothing).Invoke(Nothing, Nothing)
    End Sub

    Public Function Start(ByVal sAblauf As String, ByVal sHome As String, Optional ByVal sPath As String = Nothing) As String
        Dim oStart As New ProcessStartInfo("mono", """" & Assembly.GetExecutingAssembly.Location & """ " & sAblauf) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .StandardOutputEncoding = Text.Encoding.UTF8}
        oStart.EnvironmentVariables("HOME") = sHome
        oStart.EnvironmentVariables("MONO_IOMAP") = "all"
        If sPath IsNot Nothing Then oStart.EnvironmentVariables("PATH") = sPath & IO.Path.PathSeparator & oStart.EnvironmentVariables("PATH")
        Using oProzess As Process = Process.Start(oStart)
            Dim tAusgabe As Task(Of String) = oProzess.StandardOutput.ReadToEndAsync()
            oProzess.StandardError.ReadToEndAsync()
            Dim bEnde As Boolean = oProzess.WaitForExit(60000)
            If Not bEnde Then oProzess.Kill()
            Assert.True(bEnde, "Das Programm endet nicht")
            Return tAusgabe.Result
        End Using
    End Function
End Module
End Namespace
