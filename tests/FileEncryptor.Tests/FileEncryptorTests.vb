Imports System.IO
Imports System.Reflection

Namespace Enigma
Public Class FileEncryptorTests
    Implements IDisposable

    Private ReadOnly sOrdner As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly sDatei As String = sOrdner & "/a.txt"
    Private ReadOnly aInhalt() As Byte = Enumerable.Range(0, 10000).Select(Function(n) CByte(n Mod 251)).ToArray
    Private ReadOnly frm As Form1

    Public Sub New()
        Directory.CreateDirectory(sOrdner)
        File.WriteAllBytes(sDatei, aInhalt)
        frm = Starten()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Dispose()
        Directory.Delete(sOrdner, True)
    End Sub

    'Startet das Programm; die Registrierung, die es ohne Lizenz zeigt, wird geschlossen
    Private Shared Function Starten() As Form1
        Dim frm1 As Form1 = My.MyProject.Forms.Form1
        Using dlg As New Dialoge(Sub(f) f.Close())
            frm1.Show()
        End Using
        Return frm1
    End Function

    'Antwort auf den Dateidialog: der Dateiname wird eingetragen und "Open" geklickt
    Private Shared Function Datei(ByVal sPfad As String) As Action(Of Form)
        Return Sub(f)
                   f.Controls.OfType(Of ComboBox).Where(Function(c) c.GetType Is GetType(ComboBox)).ElementAt(1).Text = sPfad
                   f.Controls.OfType(Of Button).Single(Function(b) b.Text = "Open").PerformClick()
               End Sub
    End Function

    Private Shared Sub Ordner_OK(ByVal f As Form)
        f.Controls.OfType(Of Button).Single(Function(b) b.Text = "OK").PerformClick()
    End Sub

    Private Sub Datei_waehlen(ByVal sPfad As String)
        Using dlg As New Dialoge(Datei(sPfad))
            frm.Button1.PerformClick()
        End Using
    End Sub

    'Wählt die Datei und für die verschlüsselte Datei den neuen Ordner "anders"; gibt dessen Pfad zurück
    Private Function Anderer_Ordner_gewaehlt() As String
        Dim sAnders As String = Directory.CreateDirectory(sOrdner & "/anders").FullName
        Datei_waehlen(sDatei)
        frm.FolderBrowserDialog1.SelectedPath = sAnders
        Using dlg As New Dialoge(AddressOf Ordner_OK)
            frm.Button2.PerformClick()
        End Using
        Return sAnders
    End Function

    Private Sub Eni_waehlen(ByVal sPfad As String)
        frm.TabControl1.SelectedTab = frm.TabPage2
        Using dlg As New Dialoge(Datei(sPfad))
            frm.Button3.PerformClick()
            frm.MnuChoiseEniFileToolStripMenuItem.PerformClick()
        End Using
    End Sub

    'Ver- oder entschlüsselt wie das Programm hinter seiner Lizenzprüfung
    Private Shared Function Hinter_der_Lizenz(ByVal sVon As String, ByVal sNach As String, ByVal sPwd As String, ByVal nRichtung As Integer) As List(Of String)
        Dim tModul As Type = GetType(Form1).Assembly.GetType("Enigma.Module1")
        GetNameOpenE1 = sVon : GetNameOpenE2 = sNach : GetNameOpenD1 = sVon : GetNameOpenD2 = sNach
        Using dlg As New Dialoge(Nothing)
            tModul.GetMethod("EncryptOrDecryptFile", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing,
                {sVon, sNach, CreateKey(sPwd), CreateIV(sPwd), [Enum].ToObject(tModul.GetNestedType("CryptoAction", BindingFlags.NonPublic), nRichtung)})
            Return dlg.Meldungen
        End Using
    End Function

    <Fact>
    Public Sub Die_Zieldatei_liegt_im_Ordner_der_Datei_und_bekommt_einen_freien_Namen()
        Datei_waehlen(sDatei)
        Assert.Equal(sOrdner & "/a-txt.eni", frm.txtTarget2.Text)
        Assert.Equal("Размер на файла: 9.77 KB", frm.lblFileSize.Text)
        File.WriteAllText(sOrdner & "/a-txt.eni", "")
        Datei_waehlen(sDatei)
        Assert.Equal(sOrdner & "/a(1)-txt.eni", frm.txtTarget2.Text)
        Assert.True(frm.btnEncrypt.Enabled)
    End Sub

    <Fact>
    Public Sub Ein_anderer_Ordner_fuer_die_verschluesselte_Datei_nur_ausserhalb_der_Wurzel()
        Dim sAnders As String = Anderer_Ordner_gewaehlt()
        Assert.Equal(sAnders & "\a-txt.eni", frm.txtTarget2.Text)
        frm.FolderBrowserDialog1.SelectedPath = "/"
        Using dlg As New Dialoge(AddressOf Ordner_OK, Nothing)
            frm.Button2.PerformClick()
            Assert.Equal({"Не може да се криптират файлове в системен диск!"}, dlg.Meldungen)
        End Using
    End Sub

    Public Shared Sub Verschluesseln_mit_allen_Optionen()
        Dim frm1 As Form1 = Starten()
        Using dlg As New Dialoge(Datei(Environment.GetEnvironmentVariable("HOME") & "/a.txt"), Nothing, Nothing)
            frm1.Button1.PerformClick()
            frm1.txtPass1.Text = "geheim"
            frm1.txtPass2.Text = "anders"
            frm1.btnEncrypt.PerformClick()
            frm1.txtPass2.Text = "geheim"
            frm1.CheckBoxDelete.Checked = True
            frm1.CheckBox00.Checked = True
            frm1.CheckBoxReadOnlyEN.Checked = True
            frm1.btnEncrypt.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub Verschluesseln_schreibt_die_Eni_Datei_und_fuehrt_die_Optionen_aus()
        Dim sAusgabe As String = Start("Verschluesseln_mit_allen_Optionen", sOrdner, Path.GetFullPath("../../../../../stubs"))
        Assert.Contains("Паролите не съвпадат!", sAusgabe)
        Assert.Contains("Файла a.txt беше успешно криптиран!", sAusgabe)
        Assert.Contains("explorer /select," & sOrdner & "/a-txt.eni", sAusgabe)
        Assert.False(File.Exists(sDatei))
        Assert.True(New FileInfo(sOrdner & "/a-txt.eni").IsReadOnly)
        Assert.NotEqual(aInhalt, File.ReadAllBytes(sOrdner & "/a-txt.eni").Take(aInhalt.Length))
        Assert.Equal({"Файла a-txt.eni беше успешно декриптиран!"}, Hinter_der_Lizenz(sOrdner & "/a-txt.eni", sDatei, "geheim", 2))
        Assert.Equal(aInhalt, File.ReadAllBytes(sDatei))
        'Scheitert das Verschlüsseln, weil der gewählte Ordner fehlt, gehen die Felder des Verschlüsselns
        'wieder, und die eben entschlüsselte Datei bleibt
        Directory.Delete(Anderer_Ordner_gewaehlt())
        frm.txtPass1.Text = "geheim"
        frm.txtPass2.Text = "geheim"
        Using dlg As New Dialoge(Nothing)
            frm.btnEncrypt.PerformClick()
            Assert.Equal({"Грешка!"}, dlg.Meldungen)
        End Using
        Assert.True(frm.btnEncrypt.Enabled AndAlso frm.Button1.Enabled AndAlso frm.txtPass1.Enabled AndAlso frm.CheckBoxDelete.Enabled)
        Assert.Equal(aInhalt, File.ReadAllBytes(sDatei))
    End Sub

    <Fact>
    Public Sub Die_Eni_Datei_wird_mit_dem_Pfad_des_Originals_entschluesselt()
        Hinter_der_Lizenz(sDatei, sOrdner & "/a-txt.eni", "geheim", 1)
        Eni_waehlen(sOrdner & "/a-txt.eni")
        Assert.Equal(sOrdner & "/a-txt.eni", frm.txtTargetD1.Text)
        Assert.Equal(sOrdner & "/a(1).txt", frm.txtTargetD2.Text)
        File.Delete(sDatei)
        Eni_waehlen(sOrdner & "/a-txt.eni")
        Assert.Equal(sOrdner & "/a.txt", frm.txtTargetD2.Text)
        Assert.True(frm.btnDecrypt.Enabled)
        Dim sAnders As String = Directory.CreateDirectory(sOrdner & "/anders").FullName
        frm.FolderBrowserDialog1.SelectedPath = sAnders
        Using dlg As New Dialoge(AddressOf Ordner_OK)
            frm.Button4.PerformClick()
        End Using
        Assert.Equal(sAnders & "\a.txt", frm.txtTargetD2.Text)
    End Sub

    <Fact>
    Public Sub Alle_verschluesselten_Dateien_werden_gefunden_und_eine_gewaehlt()
        Hinter_der_Lizenz(sDatei, sOrdner & "/b-txt.eni", "geheim", 1)
        Dim lstGefunden As List(Of String) = Nothing
        frm.TabControl1.SelectedTab = frm.TabPage2
        Using dlg As New Dialoge(Sub(f)
                                     Dim frm3 As Form3 = CType(f, Form3)
                                     lstGefunden = frm3.ListBox1.Items.Cast(Of String).ToList
                                     frm3.ListBox1.SelectedItem = sOrdner & "/b-txt.eni"
                                     frm3.Button1.PerformClick()
                                 End Sub)
            frm.Button3.PerformClick()
            frm.MnuGetAllEniToolStripMenuItem.PerformClick()
        End Using
        Assert.Contains(sOrdner & "/b-txt.eni", lstGefunden)
        Assert.Equal(sOrdner & "/b-txt.eni", frm.txtTargetD1.Text)
        Assert.Equal(sOrdner & "/b.txt", frm.txtTargetD2.Text)
    End Sub

    <Fact>
    Public Sub Entschluesseln_ohne_Lizenz_ist_eine_Demo_und_braucht_ein_Kennwort()
        Hinter_der_Lizenz(sDatei, sOrdner & "/a-txt.eni", "geheim", 1)
        Eni_waehlen(sOrdner & "/a-txt.eni")
        Using dlg As New Dialoge(Sub(f) f.Close(), Nothing)
            frm.btnDecrypt.PerformClick()
            Assert.Equal({"Няма въведена парола!"}, dlg.Meldungen)
        End Using
        Assert.True(frm.txtPassD.Enabled AndAlso frm.btnDecrypt.Enabled)
        Assert.False(AbortClose)
        frm.txtPassD.Text = "geheim"
        Using dlg As New Dialoge(Sub(f) f.Close(), Nothing)
            frm.btnDecrypt.PerformClick()
            Assert.Equal({"Това е демо версия!" & vbNewLine & "Как да закупите 'Енигма', вижте на: www.vendor.example/enigma.html" & vbNewLine & "или пишете на: support@vendor.example"}, dlg.Meldungen)
        End Using
        Assert.True(frm.btnDecrypt.Enabled)
    End Sub

    <Fact>
    Public Sub Ein_falsches_Kennwort_hinterlaesst_keine_kaputte_Datei()
        Hinter_der_Lizenz(sDatei, sOrdner & "/a-txt.eni", "geheim", 1)
        Assert.Equal({"Паролата за този файл е невалидна!"}, Hinter_der_Lizenz(sOrdner & "/a-txt.eni", sOrdner & "/b.txt", "falsch", 2))
        Assert.False(File.Exists(sOrdner & "/b.txt"))
    End Sub

    <Fact>
    Public Sub Ein_falscher_Aktivierungscode_wird_abgelehnt()
        Using dlg As New Dialoge(Sub(f)
                                     CType(f, Form2).TextBox2.Text = "12345"
                                     CType(f, Form2).Button1.PerformClick()
                                 End Sub, Nothing, Sub(f) f.Close())
            frm.MnuRegisterToolStripMenuItem.PerformClick()
            Assert.Equal({"Грешен активационен код!"}, dlg.Meldungen)
        End Using
    End Sub

    <Fact>
    Public Sub Kaufen_und_Ueber_zeigen_ihre_Meldungen()
        Using dlg As New Dialoge(Nothing, Nothing, Nothing, Nothing)
            frm.btnBuy.PerformClick()
            frm.MnuBuyToolStripMenuItem.PerformClick()
            frm.btnAbout.PerformClick()
            frm.MnuAboutToolStripMenuItem.PerformClick()
            Assert.StartsWith("За да можете да декриптирате вече криптиран файл с 'Енигма', трябва да закупите програмата!", dlg.Meldungen(0))
            Assert.Equal(dlg.Meldungen(0), dlg.Meldungen(1))
            Assert.Equal("Иван Иванов - support@author-site.example" & vbNewLine & "www.author-site.example", dlg.Meldungen(2))
            Assert.Equal(dlg.Meldungen(2), dlg.Meldungen(3))
        End Using
    End Sub

    <Fact>
    Public Sub Beim_Schliessen_fragt_die_laufende_Arbeit_sonst_kommt_die_Lizenz()
        AbortClose = True
        Using dlg As New Dialoge(Dialoge.Antwort(DialogResult.No))
            frm.Close()
            Assert.Equal({"В момента се криптира/декриптира файл!" & vbNewLine & "Желаете ли въпреки това да затворите програмата ?"}, dlg.Meldungen)
        End Using
        Assert.True(frm.Visible)
        AbortClose = False
        Using dlg As New Dialoge(Sub(f) f.Close(), Nothing)
            frm.Close()
            Assert.StartsWith("За да можете да декриптирате", dlg.Meldungen.Single)
        End Using
        Assert.True(frm.IsDisposed)
    End Sub
End Class
End Namespace
