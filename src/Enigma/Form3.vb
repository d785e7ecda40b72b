Imports System.IO

Namespace Enigma
Public Class Form3
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListBox1.Items.Clear()
        Cursor.Current = Cursors.WaitCursor
        For Each Drive As DriveInfo In DriveInfo.GetDrives()
            If Drive.DriveType = DriveType.Fixed And Drive.IsReady Then
                Call FindEniFiles(Drive.RootDirectory.FullName)
            End If
        Next
        Cursor.Current = Cursors.Default
    End Sub

    ' Searches folder by folder, so a folder that may not be read only skips itself. Links
    ' (ReparsePoint) are not followed, so the search cannot run in a circle.
    Private Sub FindEniFiles(ByVal Folder As String)
        Try
            For Each EniFile As String In Directory.GetFiles(Folder, "*.eni")
                ListBox1.Items.Add(EniFile)
            Next
            For Each SubFolder As String In Directory.GetDirectories(Folder)
                If (File.GetAttributes(SubFolder) And FileAttributes.ReparsePoint) = 0 Then
                    Call FindEniFiles(SubFolder)
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ListBox1.DoubleClick
        If ListBox1.SelectedItem IsNot Nothing Then
            Form1.txtTargetD1.Text = ListBox1.SelectedItem.ToString
            Call GetSysDrive()
            Call ChoiseEniFileFromAll()
            Me.Close()
        End If
    End Sub
End Class
End Namespace
