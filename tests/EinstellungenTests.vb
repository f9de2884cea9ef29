''' <summary>
''' Drives the settings window frmSettings, opened from Form1's menu after a normal start with one
''' sensor. One test checks that the fields show the stored values, including the decrypted mail
''' password. It also checks that OK writes the customer number, the channel serials and a
''' re-encrypted password to SetBatterieMonitor.xml. The other tests fill in the mail and push tabs
''' and check their test-send buttons against a local Postfach SMTP server and the Pushover.log
''' file.
''' </summary>
<Collection("Programm")>
Public Class EinstellungenTests

    ''' <summary>Startet das Programm und öffnet Programm > Einstellungen.</summary>
    Private Shared Function Einstellungsfenster(Doc As XDocument) As frmSettings
        Kunde("T700001")
        Messwerte("T700001", 12.4D)
        Kanal(Doc, 1, "T700001")
        Dim F As Form1 = Starte(Doc)
        Geladen(F)
        Klick(F, Sub() F.EinstellungenToolStripMenuItem1.PerformClick())
        ' The menu click is posted with BeginInvoke so the modal window does not block this
        ' thread. Fenster then waits until an frmSettings is open and visible.
        Return Fenster(Of frmSettings)()
    End Function

    <Fact>
    Public Sub Einstellungen_zeigen_und_speichern_die_Werte()
        ImNeuenProgramm(AddressOf Einstellungen_zeigen_und_speichern_die_Werte_Lauf)
    End Sub

    Public Shared Sub Einstellungen_zeigen_und_speichern_die_Werte_Lauf()
        Dim Doc As XDocument = Einstellungen()
        ' The password is stored encrypted with the test key, so the window showing the plain text
        ' proves it is decrypted on load.
        Doc.<doc>.<Mail>.<Pass>.Value = Verschluesselt("altes-passwort")
        ' Ein Kanal, dessen Seriennummer nicht in der Liste steht, behält sie.
        Kanal(Doc, 3, "T799999")
        Dim S As frmSettings = Einstellungsfenster(Doc)
        Assert.Equal({"altes-passwort", KdNr, "T700001"}, Lies(S, Function() {S.tbMailPass.Text, S.tbKdNr.Text, CStr(S.ComSerCh1.SelectedItem)}))
        ' Channel 2's list offers 0000000 followed by the customer's only sensor.
        Assert.Equal({"0000000", "T700001"}, Lies(S, Function() S.ComSerCh2.Items.Cast(Of String)().ToArray()))

        Klick(S, Sub()
                     S.tbKdNr.Text = "555000222"
                     S.ComSerCh2.SelectedItem = "T700001"
                     S.tbMailPass.Text = "neues-passwort"
                     S.btnOK.PerformClick()
                 End Sub)
        ' Saving confirms with a message containing neugestartet, which must be answered before
        ' the file is read.
        Assert.Contains("neugestartet", Meldung("OK"))
        ' The relative path works because Einstellungen set the current directory to the fresh
        ' working folder, where Starte saved the file.
        Dim Gespeichert As XDocument = XDocument.Load("SetBatterieMonitor.xml")
        Assert.Equal("555000222", Gespeichert.<doc>.<Programm>.<KdNr>.Value)
        Assert.Equal("T700001", Gespeichert.<doc>.<Channel2>.<Seriennummer>.Value)
        ' Channel 3 kept T799999 even though that serial is not among the customer's sensors.
        Assert.Equal("T799999", Gespeichert.<doc>.<Channel3>.<Seriennummer>.Value)
        Dim Pass As String = Gespeichert.<doc>.<Mail>.<Pass>.Value
        Assert.DoesNotContain("neues-passwort", Pass)
        Dim Crypt As New cCrypt
        ' Decrypting with the shared test key must give back the new plain password.
        Crypt.Decrypt(256, Pass, Schluessel)
        Assert.Equal("neues-passwort", Crypt.DecryptedString)
    End Sub

    <Fact>
    Public Sub Test_Mail_geht_mit_den_Werten_im_Fenster_hinaus()
        ImNeuenProgramm(AddressOf Test_Mail_geht_mit_den_Werten_im_Fenster_hinaus_Lauf)
    End Sub

    Public Shared Sub Test_Mail_geht_mit_den_Werten_im_Fenster_hinaus_Lauf()
        Dim Post As New Postfach
        Dim S As frmSettings = Einstellungsfenster(Einstellungen())
        Klick(S, Sub()
                     S.TabSettings.SelectedTab = S.Page3
                     S.tbMailHost.Text = "127.0.0.1"
                     ' Post.Port is the free port the system picked for the listener, so runs
                     ' never collide on a fixed port.
                     S.tbMailPort.Text = CStr(Post.Port)
                     S.tbMailUser.Text = "monitor@example.org"
                     S.tbMailPass.Text = "geheim"
                     S.tbMailEmpf.Text = "wartung@example.org"
                     S.tbMailBetreff.Text = "Testbetreff"
                     S.btnTesten.PerformClick()
                 End Sub)
        Assert.Contains("wurde gesendet", Meldung("OK"))
        ' Post.Mails holds the DATA text of each received mail, and Single requires exactly one to
        ' have arrived.
        Assert.Contains("Subject: Testbetreff", Post.Mails.Single())
    End Sub

    <Fact>
    Public Sub Test_Push_wird_gesendet_und_ohne_User_Token_abgelehnt()
        ImNeuenProgramm(AddressOf Test_Push_wird_gesendet_und_ohne_User_Token_abgelehnt_Lauf)
    End Sub

    Public Shared Sub Test_Push_wird_gesendet_und_ohne_User_Token_abgelehnt_Lauf()
        Dim S As frmSettings = Einstellungsfenster(Einstellungen())
        Klick(S, Sub()
                     S.TabSettings.SelectedTab = S.Page4
                     S.tbPushOverApplication.Text = "app-9"
                     S.tbPushOverUser.Text = "user-9"
                     S.BTN_PushOverTest.PerformClick()
                 End Sub)
        Assert.Contains("wurde gesendet", Meldung("OK"))
        ' The push log line carries the application and user tokens as tab-separated fields.
        Assert.Contains(vbTab & "app-9" & vbTab & "user-9" & vbTab, File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Pushover.log")))
        Klick(S, Sub()
                     S.tbPushOverUser.Text = ""
                     S.BTN_PushOverTest.PerformClick()
                 End Sub)
        ' With an empty user token, the same button reports failure instead.
        Assert.Contains("konnte nicht gesendet werden", Meldung("OK"))
    End Sub
End Class
