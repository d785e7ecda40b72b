'
'Stand-in for the WMI query of the file encryptor (System.Management has no WMI here). It answers
'the ID of this machine's processor as 16 upper-case hex digits, the length of a processor ID,
'taken from the lines of /proc/cpuinfo that name the processor (vendor, family, model, stepping,
'or implementer, variant, part and revision). The clock is left out, so the answer is the same on
'every call.
'
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace Enigma
Module cpuset1
    Private ReadOnly IdLines() As String = {"vendor_id", "cpu family", "model", "stepping",
                                            "CPU implementer", "CPU architecture", "CPU variant", "CPU part", "CPU revision"}

    Public Function GetWmiDeviceSingleValue(ByVal WmiClass As String, ByVal WmiProperty As String) As String
        Dim Processor As New StringBuilder
        For Each Line As String In File.ReadLines("/proc/cpuinfo")
            ' The first empty line ends the first processor; the others are the same.
            If Line.Trim = "" Then Exit For
            Dim Parts() As String = Line.Split(":"c)
            If Parts.Length = 2 AndAlso Array.IndexOf(IdLines, Parts(0).Trim) >= 0 Then
                Processor.Append(Parts(1).Trim & ";")
            End If
        Next
        Using Sha As SHA256 = SHA256.Create()
            Return BitConverter.ToString(Sha.ComputeHash(Encoding.ASCII.GetBytes(Processor.ToString)), 0, 8).Replace("-", "")
        End Using
    End Function
End Module
End Namespace
