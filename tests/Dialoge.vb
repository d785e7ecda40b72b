Imports System.Reflection

Namespace Enigma
'
'Beantwortet die modalen Fenster, die ein Test öffnet, der Reihe nach, so wie ein Benutzer sie
'beantwortet: jede Antwort füllt das oberste offene Fenster aus und klickt dessen Knopf; Nothing
'schließt ein Meldungsfenster mit OK. Der Text jedes Meldungsfensters steht danach in Meldungen
'und auf der Standardausgabe.
'
Public Class Dialoge
    Implements IDisposable

    Private ReadOnly qAntworten As New Queue(Of Action(Of Form))
    Private ReadOnly tmrUhr As New Timer With {.Interval = 100}
    Private ReadOnly lstBeantwortet As New List(Of Form)
    Public ReadOnly Meldungen As New List(Of String)

    Public Sub New(ParamArray aAntworten() As Action(Of Form))
        For Each oAntwort In If(aAntworten, {Nothing})
            qAntworten.Enqueue(If(oAntwort, Antwort(DialogResult.OK)))
        Next
        AddHandler tmrUhr.Tick, AddressOf Uhr_Tick
        tmrUhr.Start()
    End Sub

    Private Sub Uhr_Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim frmOben As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso f.Modal)
        If frmOben Is Nothing OrElse frmOben Is lstBeantwortet.LastOrDefault OrElse qAntworten.Count = 0 Then Exit Sub
        lstBeantwortet.Add(frmOben)
        Dim oText As FieldInfo = frmOben.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If oText IsNot Nothing Then
            Meldungen.Add(CStr(oText.GetValue(frmOben)))
            Console.WriteLine(Meldungen.Last)
        End If
        frmOben.BeginInvoke(qAntworten.Dequeue(), frmOben)
    End Sub

    'Schließt das Fenster mit diesem Ergebnis, wie sein Knopf es tut
    Public Shared Function Antwort(ByVal nErgebnis As DialogResult) As Action(Of Form)
        Return Sub(frm) frm.DialogResult = nErgebnis
    End Function

    'Gibt auch die Fenster frei, die das Programm nach dem Schließen liegen lässt: unter mono
    'scheitert sonst ihr Finalizer und beendet den Testlauf.
    Public Sub Dispose() Implements IDisposable.Dispose
        tmrUhr.Dispose()
        For Each frm In lstBeantwortet.Where(Function(f) f.GetType.Namespace = "Enigma" OrElse f.GetType.Name = "MessageBoxForm")
            frm.Dispose()
        Next
    End Sub
End Class
End Namespace
