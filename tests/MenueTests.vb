Imports Microsoft.Win32

''' <summary>
''' Sharing the Programm collection makes xunit run these classes one after another rather than in
''' parallel.
''' </summary>
<Collection("Programm")>
Public Class MenueTests

    ''' <summary>
    ''' Enters a well-formed but invalid key and confirms it. The click is posted via Klick because
    ''' the license window answers with a modal message.
    ''' </summary>
    Private Shared Sub FalschenSchluesselEingeben(Lizenz As MgmLic_frmLicense)
        Klick(Lizenz, Sub()
                          Lizenz.txtKey.Text = "ABCDE-12345-ABCDE-12345"
                          Lizenz.btnOK.PerformClick()
                      End Sub)
    End Sub

    <Fact>
    Public Sub Info_zeigt_Produkt_und_Version()
        ImNeuenProgramm(AddressOf Info_zeigt_Produkt_und_Version_Lauf)
    End Sub

    Public Shared Sub Info_zeigt_Produkt_und_Version_Lauf()
        Dim F As Form1 = StarteMitSensor("T100001", 12.4D)
        Klick(F, Sub() F.InfoToolStripMenuItem1.PerformClick())
        Dim Info As AboutBox1 = Fenster(Of AboutBox1)()
        Assert.Equal("BatterieMonitor", Lies(Info, Function() Info.LabelProductName.Text))
        Assert.Equal("Version 3.0.0.0", Lies(Info, Function() Info.LabelVersion.Text))
    End Sub

    <Fact>
    Public Sub Update_sucht_und_meldet_das_Ergebnis()
        ImNeuenProgramm(AddressOf Update_sucht_und_meldet_das_Ergebnis_Lauf)
    End Sub

    ''' <summary>Mit AutoUpdate sucht schon der Start nach Updates (frmUpdate), danach Datei > Update.</summary>
    Public Shared Sub Update_sucht_und_meldet_das_Ergebnis_Lauf()
        Kunde("T100001")
        Messwerte("T100001", 12.4D)
        Dim Doc As XDocument = Einstellungen()
        Kanal(Doc, 1, "T100001")
        ' With AutoUpdate set, the start itself searches for updates, so the first message appears
        ' without Geladen being called.
        Doc.<doc>.<Programm>.<AutoUpdate>.Value = "True"
        Dim F As Form1 = Starte(Doc)
        ' The search is expected to fail here; the message is answered with OK.
        Assert.StartsWith("Update: Die Suche nach Updates ist fehlgeschlagen", Meldung("OK"))
        ' Waits for the startup search's frmUpdate to close before a second search is started from
        ' the menu.
        Warte(Function() Not OffeneFenster().OfType(Of frmUpdate)().Any())
        Klick(F, Sub() F.UpdateToolStripMenuItem1.PerformClick())
        Assert.StartsWith("Update: Die Suche nach Updates ist fehlgeschlagen", Meldung("OK"))
    End Sub

    <Fact>
    Public Sub Falscher_Lizenzschluessel_wird_abgelehnt_und_die_Testversion_laeuft_weiter()
        ImNeuenProgramm(AddressOf Falscher_Lizenzschluessel_wird_abgelehnt_und_die_Testversion_laeuft_weiter_Lauf)
    End Sub

    Public Shared Sub Falscher_Lizenzschluessel_wird_abgelehnt_und_die_Testversion_laeuft_weiter_Lauf()
        Dim F As Form1 = StarteMitSensor("T100001", 12.4D)
        Klick(F, Sub() F.LizenzToolStripMenuItem1.PerformClick())
        Dim Lizenz As MgmLic_frmLicense = Fenster(Of MgmLic_frmLicense)()
        FalschenSchluesselEingeben(Lizenz)
        Assert.EndsWith("Lizenzschlüssel ungültig", Meldung("OK"))
        ' After the rejection, the main window stays visible, still shows the trial label and
        ' keeps the license menu item.
        Assert.True(Lies(F, Function() F.Visible AndAlso F.lblTestlizenz.Visible AndAlso F.LizenzToolStripMenuItem1.Available))
    End Sub

    ''' <summary>Ein Start mehr als einen Tag nach dem ersten fragt nach dem Schlüssel; ein falscher beendet das Programm.</summary>
    <Fact>
    Public Sub Abgelaufener_Testzeitraum_fragt_nach_dem_Schluessel()
        ImNeuenProgramm(AddressOf Abgelaufener_Testzeitraum_fragt_nach_dem_Schluessel_Lauf)
    End Sub

    Public Shared Sub Abgelaufener_Testzeitraum_fragt_nach_dem_Schluessel_Lauf()
        Dim F As Form1 = StarteMitSensor("T100001", 12.4D)
        ' The first run ends normally, so the trial start date is written to the registry and the
        ' data files.
        Klick(F, Sub() F.BeendeToolStripMenuItem.PerformClick())
        Warte(Function() F.IsDisposed OrElse Not F.Visible)

        ' Das Flagdatum des ersten Starts, in der Registry und in beiden Dateien, zwei Tage älter.
        Dim Lizenz As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\PrisaNia\BatterieMonitor_2.2.0", True)
        Dim Flagdatum As String = CStr(Lizenz.GetValue("FlagDate"))
        ' Collects every copy of BatterieMonitor.dat.crp below the HOME folder.
        Dim Dateien() As String = Directory.GetFiles(Environment.GetEnvironmentVariable("HOME"), "BatterieMonitor.dat.crp", SearchOption.AllDirectories)
        Dim Crypt As New MgmLic_cCrypt
        Crypt.Decrypt(256, Flagdatum)
        ' The stored date is decrypted, moved back two days and re-encrypted. The same text then
        ' goes into the registry and every file, so all copies agree.
        Crypt.Encrypt(256, CDate(Crypt.DecryptedString).AddDays(-2).ToString())
        Try
            Lizenz.SetValue("FlagDate", Crypt.EncryptedString)
            For Each Datei In Dateien
                File.WriteAllText(Datei, Crypt.EncryptedString)
            Next
            ' A fresh start with the older date finds the trial over and opens the license prompt.
            F = Starte(Einstellungen())
            Dim Abfrage As MgmLic_frmLicense = Fenster(Of MgmLic_frmLicense)()
            Assert.Equal("Testzeitraum abgelaufen", Lies(Abfrage, Function() Abfrage.lblGrund.Text))
            FalschenSchluesselEingeben(Abfrage)
            Assert.EndsWith("Lizenzschlüssel ungültig", Meldung("OK"))
            ' Here an invalid key ends the program instead of letting the trial continue.
            Warte(Function() F.IsDisposed OrElse Not F.Visible)
        Finally
            ' Das Flagdatum wie zuvor, damit die übrigen Tests im Testzeitraum laufen.
            Lizenz.SetValue("FlagDate", Flagdatum)
            ' Flush writes the restored value to disk at once, because later tests start in new
            ' AppDomains.
            Lizenz.Flush()
            For Each Datei In Dateien
                File.WriteAllText(Datei, Flagdatum)
            Next
        End Try
    End Sub
End Class
