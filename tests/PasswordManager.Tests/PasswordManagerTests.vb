Imports System.IO
Imports System.Reflection

Namespace Enigma
Public Class PasswordManagerTests
    Implements IDisposable

    Private ReadOnly sHome As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly sOrdner As String = sHome & "/Enigma/"

    Public Sub New()
        Directory.CreateDirectory(sOrdner)
        sSchlDirectory = sOrdner
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(sHome, True)
    End Sub

    'Schreibt die Schlüsseldatei so, wie das Programm sie schreibt, mit den Einträgen (App, Web, User, Pwd, Mail, Sonst)
    Private Sub Schluessel_Anlegen(ByVal sPwd As String, ParamArray aEintraege()() As String)
        Dim lstZeilen As New List(Of String) From {
            Wert_Verschluesseln(sPwd, nFaktor00), Wert_Verschluesseln("2.5", nFaktor01),
            Wert_Verschluesseln("3.5", nFaktor02), Wert_Verschluesseln("4.5", nFaktor03)}
        For Each aEintrag In aEintraege
            For nFeld = 0 To 5
                lstZeilen.Add(Wert_Verschluesseln(aEintrag(nFeld), {2.5, 3.5, 3.5, 4.5, 3.5, 2.5}(nFeld)))
            Next
        Next
        File.WriteAllLines(sOrdner & sSchlDatei, lstZeilen)
    End Sub

    Private Shared Function Kennwort(ByVal sPwd As String) As Action(Of Form)
        Return Sub(frm)
                   CType(frm, frmPwdEingeben).dfPwd.Text = sPwd
                   CType(frm, frmPwdEingeben).pbOk.PerformClick()
               End Sub
    End Function

    Private Shared Function Anmelden(ByVal sPwd As String) As frmEnigma
        Dim frm As New frmEnigma
        Using dlg As New Dialoge(Kennwort(sPwd))
            frm.Show()
        End Using
        Return frm
    End Function

    Private Shared Function Spalte(ByVal frm As frmEnigma, ByVal nSpalte As Integer) As String()
        Return frm.dgvKlarText.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(nSpalte).Value)).ToArray
    End Function

    Private Shared Function Neues_Kennwort(ByVal sAlt As String, ByVal sNeu As String, ByVal sWiederholung As String) As Action(Of Form)
        Return Sub(frm)
                   Dim dlg As frmStartPwdCreate = CType(frm, frmStartPwdCreate)
                   dlg.dfPwdStartAlt.Text = sAlt
                   dlg.dfPwdStart.Text = sNeu
                   dlg.dfPwdStartWiederholung.Text = sWiederholung
                   dlg.pbOk.PerformClick()
               End Sub
    End Function

    'Rechtsklick auf das Feld, dann ein Klick auf den Eintrag seines Kontextmenüs, wie mit der Maus.
    'Öffnet sich das Kontextmenü nicht, bleibt das Feld leer. Ein eigenes Menü des Felds, das mono in
    'context_menu hält und ContextMenu nicht zeigt, öffnete mono davor und modal: dann wird nicht geklickt.
    Private Shared Sub Kontextmenue_waehlen(ByVal ctl As Control, ByVal tsi As ToolStripItem)
        Dim oMenue As FieldInfo = GetType(Control).GetField("context_menu", BindingFlags.NonPublic Or BindingFlags.Instance)
        If oMenue IsNot Nothing AndAlso oMenue.GetValue(ctl) IsNot Nothing Then Exit Sub
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {Message.Create(ctl.Handle, &H7B, ctl.Handle, New IntPtr(&H50005))})
        If Not tsi.Owner.Visible Then Exit Sub
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, tsi.Bounds.X + 3, tsi.Bounds.Y + 3, 0)
        For Each sEreignis In {"OnMouseMove", "OnMouseDown", "OnMouseUp"}
            GetType(ToolStrip).GetMethod(sEreignis, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tsi.Owner, {e})
        Next
    End Sub

    Public Shared Sub Erster_Start()
        Dim dlg As New Dialoge(Neues_Kennwort("", "", ""), Nothing, Neues_Kennwort("", "geheim", "Geheim"), Nothing,
                               Neues_Kennwort("", "geheim", "geheim"), Nothing)
        Application.Run(New frmEnigma)
    End Sub

    <Fact>
    Public Sub Der_erste_Start_legt_die_Schluesseldatei_an_und_endet()
        Directory.Delete(sOrdner)
        Dim sAusgabe As String = Start("Erster_Start", sHome)
        Assert.Contains("Kennwort fehlt", sAusgabe)
        Assert.Contains("Kennwörter stimmen nicht überein", sAusgabe)
        Assert.Contains("Die Datei Enigma.txt mit Ihrem persönlichem Master Kennwort wurde erfolgreich angelegt", sAusgabe)
        Assert.Equal(4, File.ReadAllLines(sOrdner & sSchlDatei).Length)
        Anmelden("geheim").Close()
    End Sub

    <Fact>
    Public Sub Anmelden_mit_dem_Master_Kennwort_zeigt_die_Eintraege()
        Schluessel_Anlegen("geheim", {"Bank", "bank.example", "ich", "1234", "leer", "leer"})
        Dim frm As frmEnigma = Anmelden("geheim")
        Assert.True(frm.Visible)
        Assert.Equal({"Bank"}, Spalte(frm, 0))
        Assert.Equal({"1234"}, Spalte(frm, 4))
        frm.Close()
        'Zeichen über 255 und Werte über 100 Zeichen kommen unverändert zurück, auch im Master Kennwort
        Dim sLang As String = "https://bank.example/" & New String("x"c, 120)
        Schluessel_Anlegen("Пароль€", {"Банк", sLang, "ich", "12€4", "leer", "leer"})
        Assert.Contains("Банк" & vbTab & sLang & vbTab & "ich" & vbTab & vbTab & "12€4" & vbTab & vbLf, Start("Sonderzeichen", sHome))
    End Sub

    Public Shared Sub Sonderzeichen()
        Dim frm As frmEnigma = Anmelden("Пароль€")
        Console.WriteLine(String.Join(vbTab, Enumerable.Range(0, 6).Select(Function(n) Spalte(frm, n)(0))))
        frm.Close()
    End Sub

    Public Shared Sub Dreimal_falsch()
        Dim dlg As New Dialoge(Kennwort("x"), Nothing, Kennwort("y"), Nothing, Kennwort("z"), Nothing)
        Application.Run(New frmEnigma)
    End Sub

    Public Shared Sub Abbrechen()
        Dim dlg As New Dialoge(Sub(frm) CType(frm, frmPwdEingeben).pbExit.PerformClick())
        Application.Run(New frmEnigma)
    End Sub

    Public Shared Sub Ohne_Kennwort()
        Dim dlg As New Dialoge(Nothing, Kennwort(""))
        Application.Run(New frmEnigma)
    End Sub

    <Fact>
    Public Sub Drei_falsche_Kennwoerter_oder_Abbrechen_beenden_das_Programm()
        Schluessel_Anlegen("geheim")
        Dim sAusgabe As String = Start("Dreimal_falsch", sHome)
        Assert.Equal(3, sAusgabe.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Count(Function(s) s = "Kennwort falsch"))
        Assert.Equal("", Start("Abbrechen", sHome))
        'Eine leere Schlüsseldatei meldet den Fehler und beendet das Programm, statt ein leeres Kennwort anzunehmen
        File.WriteAllText(sOrdner & sSchlDatei, "")
        Assert.NotEqual("", Start("Ohne_Kennwort", sHome))
    End Sub

    <Fact>
    Public Sub Die_Liste_ist_nach_Applikation_sortiert_und_die_Suche_filtert_Applikation_und_Website()
        Schluessel_Anlegen("geheim", {"Zeitung", "news.example", "ich", "1", "leer", "leer"},
                           {"Bank", "bank.example", "ich", "2", "leer", "leer"},
                           {"Mail", "post.example", "ich", "3", "leer", "leer"})
        Dim frm As frmEnigma = Anmelden("geheim")
        Assert.Equal({"Bank", "Mail", "Zeitung"}, Spalte(frm, 0))
        frm.dfAppSearch.Text = "ei"
        Assert.Equal({"Zeitung"}, Spalte(frm, 0))
        frm.dfAppSearch.Text = "post"
        Assert.Equal({"Mail"}, Spalte(frm, 0))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Ein_neuer_Eintrag_wird_gespeichert()
        Schluessel_Anlegen("geheim")
        Dim frm As frmEnigma = Anmelden("geheim")
        Using dlg As New Dialoge(Sub(f)
                                     Dim dlgNeu As frmVerschluesseln = CType(f, frmVerschluesseln)
                                     dlgNeu.dfApp.Text = "Bank"
                                     dlgNeu.dfUser.Text = "ich"
                                     Kontextmenue_waehlen(dlgNeu.dfMail, dlgNeu.ToolStripMenuItem2)
                                     dlgNeu.dfPwdLaenge.Text = "zwölf"
                                     dlgNeu.pbPwdErzeugen.PerformClick()
                                     dlgNeu.pbSave.PerformClick()
                                 End Sub)
            frm.pbVerschluesseln.PerformClick()
        End Using
        Assert.Equal({"Bank", "", "ich", "kontakt@postfach.example"}, Enumerable.Range(0, 4).Select(Function(n) Spalte(frm, n)(0)))
        Assert.Equal(12, Spalte(frm, 4)(0).Length)
        Assert.Equal(10, File.ReadAllLines(sOrdner & sSchlDatei).Length)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Ein_neuer_Eintrag_braucht_eine_neue_Applikation_und_der_Generator_macht_hoechstens_80_Zeichen()
        Schluessel_Anlegen("geheim", {"Bank", "bank.example", "ich", "2", "leer", "leer"})
        Dim frm As frmEnigma = Anmelden("geheim")
        Dim sPwd As String = ""
        Dim dlgNeu As frmVerschluesseln = Nothing
        Using dlg As New Dialoge(Sub(f)
                                     dlgNeu = CType(f, frmVerschluesseln)
                                     dlgNeu.pbSave.PerformClick()
                                 End Sub, Nothing,
                                 Sub(f)
                                     dlgNeu.dfApp.Text = "Bank"
                                     dlgNeu.pbSave.PerformClick()
                                 End Sub, Nothing,
                                 Sub(f)
                                     dlgNeu.dfPwdLaenge.Text = "500"
                                     dlgNeu.pbPwdErzeugen.PerformClick()
                                     sPwd = dlgNeu.dfPwd.Text
                                     dlgNeu.pbExit.PerformClick()
                                 End Sub)
            frm.pbVerschluesseln.PerformClick()
            Assert.Equal({"Eintrag Applikation muss ausgefüllt werden!", "Ändern Sie den Wert"}, dlg.Meldungen)
        End Using
        Assert.Equal(80, sPwd.Length)
        Assert.Equal({"Bank"}, Spalte(frm, 0))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Ein_geaenderter_Eintrag_wird_neu_geschrieben_und_die_alte_Datei_gesichert()
        Schluessel_Anlegen("geheim", {"Bank", "bank.example", "ich", "alt", "leer", "leer"})
        Dim frm As frmEnigma = Anmelden("geheim")
        Dim sVorher As String = File.ReadAllText(sOrdner & sSchlDatei)
        Dim sAngezeigt As String = ""
        Using dlg As New Dialoge(Sub(f)
                                     Dim dlgAendern As frmVerschluesseln = CType(f, frmVerschluesseln)
                                     sAngezeigt = dlgAendern.dfPwd.Text
                                     dlgAendern.dfApp.Text = "Sparkasse"
                                     dlgAendern.dfPwd.Text = "neu"
                                     dlgAendern.pbSave.PerformClick()
                                 End Sub)
            frm.pbAendern.PerformClick()
        End Using
        Assert.Equal("alt", sAngezeigt)
        Assert.Equal({"Sparkasse"}, Spalte(frm, 0))
        Assert.Equal({"neu"}, Spalte(frm, 4))
        Assert.Equal(sVorher, File.ReadAllText(sOrdner & "EnigmaSich.txt"))
        frm.Close()
        Assert.Equal({"neu"}, Spalte(Anmelden("geheim"), 4))
    End Sub

    <Fact>
    Public Sub Loeschen_braucht_eine_ganze_Zeile_und_eine_Bestaetigung()
        Schluessel_Anlegen("geheim", {"Bank", "bank.example", "ich", "1", "leer", "leer"},
                           {"Mail", "post.example", "ich", "2", "leer", "leer"})
        Dim frm As frmEnigma = Anmelden("geheim")
        frm.dgvKlarText.ClearSelection()
        Using dlg As New Dialoge(Nothing)
            frm.pbLoeschen.PerformClick()
            Assert.Equal({"Bitte die ganze Zeile auswählen!"}, dlg.Meldungen)
        End Using
        frm.dgvKlarText.Rows(1).Selected = True
        Using dlg As New Dialoge(Dialoge.Antwort(DialogResult.Cancel))
            frm.pbLoeschen.PerformClick()
        End Using
        Assert.Equal({"Bank", "Mail"}, Spalte(frm, 0))
        frm.dgvKlarText.Rows(1).Selected = True
        Using dlg As New Dialoge(Nothing)
            frm.pbLoeschen.PerformClick()
            Assert.Equal({"Der Eintrag Mail wird unwiderruflich gelöscht!"}, dlg.Meldungen)
        End Using
        Assert.Equal({"Bank"}, Spalte(frm, 0))
        Assert.Equal(10, File.ReadAllLines(sOrdner & sSchlDatei).Length)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Kopieren_legt_den_Wert_fuer_50_Sekunden_in_die_Zwischenablage()
        Schluessel_Anlegen("geheim", {"Bank", "bank.example", "ich", "1234", "leer", "leer"})
        Dim frm As frmEnigma = Anmelden("geheim")
        frm.pbCopy.PerformClick()
        Assert.Equal("Bank", Clipboard.GetText())
        Dim dtEnde As Date = Now.AddSeconds(55)
        Do While Clipboard.ContainsText() AndAlso Now < dtEnde
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        Loop
        Assert.False(Clipboard.ContainsText())
        Assert.True(Now > dtEnde.AddSeconds(-10))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Die_Kennwort_Spalte_laesst_sich_zeigen_und_verbergen()
        Schluessel_Anlegen("geheim")
        Dim frm As frmEnigma = Anmelden("geheim")
        Dim bSichtbar As Boolean = frm.colPwd.Visible
        frm.pbPwdShow.PerformClick()
        Assert.Equal(Not bSichtbar, frm.colPwd.Visible)
        frm.pbPwdShow.PerformClick()
        Assert.Equal(bSichtbar, frm.colPwd.Visible)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Das_Master_Kennwort_wird_nur_mit_dem_alten_geaendert()
        Schluessel_Anlegen("geheim", {"Bank", "bank.example", "ich", "1234", "leer", "leer"})
        Dim frm As frmEnigma = Anmelden("geheim")
        Using dlg As New Dialoge(Neues_Kennwort("falsch", "neu", "neu"), Nothing, Neues_Kennwort("geheim", "neu", "neu"), Nothing)
            frm.pbMasterKennwortChange.PerformClick()
            Assert.Equal({"Master Kennwort Alt fehlt oder falsch", "Ihrem persönliches Master Kennwort wurde erfolgreich geändert."}, dlg.Meldungen)
        End Using
        frm.Close()
        Assert.Equal({"1234"}, Spalte(Anmelden("neu"), 4))
    End Sub

    <Fact>
    Public Sub Drucken_geht_ueber_den_Druckdialog()
        Schluessel_Anlegen("geheim", {"Bank", "bank.example", "ich", "1234", "leer", "leer"})
        Dim frm As frmEnigma = Anmelden("geheim")
        Dim nSeiten As Integer = 0
        AddHandler frm.PrintDocument1.PrintPage, Sub(s, e) nSeiten += 1
        Using dlg As New Dialoge(Dialoge.Antwort(DialogResult.OK))
            frm.pbPrint.PerformClick()
        End Using
        Assert.Equal(1, nSeiten)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Der_Excel_Export_zeigt_alle_Eintraege()
        Schluessel_Anlegen("geheim", {"Bank", "bank.example", "ich", "1234", "leer", "leer"},
                           {"Mail", "post.example", "du", "5678", "leer", "Notiz"})
        Dim frm As frmEnigma = Anmelden("geheim")
        Dim swAusgabe As New StringWriter
        Dim twVorher As TextWriter = Console.Out
        Console.SetOut(swAusgabe)
        Try
            frm.pbExcelExport.PerformClick()
        Finally
            Console.SetOut(twVorher)
        End Try
        Assert.Equal({"Applikation" & vbTab & "Website" & vbTab & "Benutzer" & vbTab & "Mail" & vbTab & "Kennwort" & vbTab & "Sonstiges",
                      "Bank" & vbTab & "bank.example" & vbTab & "ich" & vbTab & vbTab & "1234" & vbTab,
                      "Mail" & vbTab & "post.example" & vbTab & "du" & vbTab & vbTab & "5678" & vbTab & "Notiz"},
                     swAusgabe.ToString.Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Das_Info_Fenster_zeigt_den_Text_und_schliesst_sich()
        Schluessel_Anlegen("geheim")
        Dim frm As frmEnigma = Anmelden("geheim")
        frm.pbInfo.PerformClick()
        Dim frmI As frmInfo = Application.OpenForms.OfType(Of frmInfo).Single
        Assert.Contains("Master Kennwort", frmI.RichTextBox1.Text)
        Assert.Contains("https://", frmI.RichTextBox1.Text)
        frmI.pbExit.PerformClick()
        Assert.Empty(Application.OpenForms.OfType(Of frmInfo))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Groesse_und_Lage_des_Fensters_bleiben_erhalten()
        Schluessel_Anlegen("geheim")
        Dim frm As frmEnigma = Anmelden("geheim")
        frm.Size = New Size(640, 480)
        frm.Location = New Point(30, 40)
        frm.Close()
        frm = Anmelden("geheim")
        Assert.Equal(New Size(640, 480), frm.Size)
        Assert.Equal(New Point(30, 40), frm.Location)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Der_Knopf_Beenden_schliesst_das_Fenster()
        Schluessel_Anlegen("geheim")
        Dim frm As frmEnigma = Anmelden("geheim")
        frm.pbExit.PerformClick()
        Assert.True(frm.IsDisposed)
    End Sub
End Class
End Namespace
