''' <summary>
''' Tests Form1's start and data fetching against the test database. It covers the devices and
''' values shown, refreshing when the first page is clicked, error messages and log entries for a
''' bad channel or a failing database, and closing. Each test seeds the database through Kunde and
''' Messwerte, writes the channel settings and starts Form1 on its own UI thread. Message boxes are
''' answered through Meldung, and page clicks go through Klicke, which raises the protected OnClick.
''' </summary>
<Collection("Programm")>
Public Class StartTests

    <Fact>
    Public Sub Start_zeigt_die_Geraete_des_Kunden()
        ImNeuenProgramm(AddressOf Start_zeigt_die_Geraete_des_Kunden_Lauf)
    End Sub

    Public Shared Sub Start_zeigt_die_Geraete_des_Kunden_Lauf()
        Kunde("T100001", "T100002")
        Messwerte("T100001", 12.1D, 12.6D)
        ' The last value passed is the newest, so Battery2 must show 12.45.
        Messwerte("T100002", 12.3D, 12.45D)
        Dim Doc As XDocument = Einstellungen()
        Kanal(Doc, 1, "T100001")
        Kanal(Doc, 2, "T100002")
        Dim F As Form1 = Starte(Doc)
        Geladen(F)
        Assert.True(Lies(F, Function() F.lblTestlizenz.Visible))
        Assert.Equal({True, True, False}, Lies(F, Function() {F.Battery1.Visible, F.Battery2.Visible, F.Battery3.Visible}))
        Assert.Equal("Batterie 2", Lies(F, Function() F.Battery2.Bezeichnung))
        Assert.Equal(12.45D, Lies(F, Function() F.Battery2.Spannung))
        ' Only the shape is checked, since the newest time stamp is the moment of seeding.
        Assert.Matches("^\d\d\.\d\d\.\d\d - \d\d:\d\d$", Lies(F, Function() F.Battery2.DatumZeit))
    End Sub

    <Fact>
    Public Sub Klick_auf_die_Seite_zeigt_neue_Messwerte()
        ImNeuenProgramm(AddressOf Klick_auf_die_Seite_zeigt_neue_Messwerte_Lauf)
    End Sub

    Public Shared Sub Klick_auf_die_Seite_zeigt_neue_Messwerte_Lauf()
        Dim F As Form1 = StarteMitSensor("T200001", 12.1D)
        Assert.Equal(12.1D, Lies(F, Function() F.Battery1.Spannung))
        ' Adds a newer reading while the program runs; clicking Page1 starts a fetch that must
        ' show it.
        Messwerte("T200001", 12.7D)
        Lies(F, Function() Klicke(F.Page1))
        Assert.Equal(12.7D, Lies(F, Function() F.Battery1.Spannung))
    End Sub

    ''' <summary>Ein Kanal ohne Seriennummer endet in Fehler 9999, ein Sensor ohne Daten in Fehler 91.</summary>
    <Theory>
    <InlineData("")>
    <InlineData("T400002")>
    Public Sub Fehler_beim_Abruf_wird_gemeldet_und_protokolliert(Serial2 As String)
        ' The Theory value reaches the shared method through ImNeuenProgramm's parameter array, so
        ' the delegate needs the explicit Action(Of String) type.
        ImNeuenProgramm(New Action(Of String)(AddressOf Fehler_beim_Abruf_wird_gemeldet_und_protokolliert_Lauf), Serial2)
    End Sub

    Public Shared Sub Fehler_beim_Abruf_wird_gemeldet_und_protokolliert_Lauf(Serial2 As String)
        Kunde("T400001", "T400002")
        Messwerte("T400001", 12.2D)
        Dim Doc As XDocument = Einstellungen()
        Kanal(Doc, 1, "T400001")
        Kanal(Doc, 2, Serial2)
        Dim F As Form1 = Starte(Doc)
        ' Geladen is not called here because the failing first fetch shows its message during
        ' startup.
        Dim Text As String = Meldung("OK")
        Assert.StartsWith("Fehler beim Datenabruf!", Text)
        ' An empty serial on channel 2 gives 9999. T400002 exists but has no readings, which gives
        ' 91.
        Dim Nummer As String = If(Serial2 = "", "9999", "91")
        Assert.Contains("Fehlernummer :  " & Nummer, Text)
        Assert.Equal({"FEHLER", "FEHLER"}, Lies(F, Function() {F.lblAbruf1.Text, F.lblAbruf2.Text}))
        ' Form1_Load startet den Timer nach dem ersten Abruf; ein Fehler beim nächsten Abruf hält ihn an.
        Klick(F, Sub() Klicke(F.Page1))
        ' The second fetch must show the same message text as the first.
        Assert.Equal(Text, Meldung("OK"))
        Assert.False(Lies(F, Function() F.TimerDatenabruf.Enabled))
        Assert.Contains("ErrID:" & Nummer, File.ReadAllText(Logbuch))
    End Sub

    ''' <summary>Fällt die Datenbank bei einem Abruf aus, meldet das Programm fehlende Sensordaten (Fehler 5) und endet.</summary>
    <Fact>
    Public Sub Datenbankfehler_beim_Abruf_beendet_das_Programm()
        ImNeuenProgramm(AddressOf Datenbankfehler_beim_Abruf_beendet_das_Programm_Lauf)
    End Sub

    Public Shared Sub Datenbankfehler_beim_Abruf_beendet_das_Programm_Lauf()
        Dim F As Form1 = StarteMitSensor("T500001", 12.2D)
        Klick(F, Sub()
                     ' Changing the shared connection string on the UI thread makes the next fetch
                     ' fail to log in.
                     Form1.Zugang = Zugang.Replace("Password=bm", "Password=falsch")
                     Klicke(F.Page1)
                 End Sub)
        Assert.StartsWith("Sensordaten fehlen !", Meldung("OK"))
        Warte(Function() F.IsDisposed OrElse Not F.Visible)
        Assert.Contains("ErrID:5", File.ReadAllText(Logbuch))
    End Sub

    <Fact>
    Public Sub Schliessen_fragt_nach_und_Beenden_beendet()
        ImNeuenProgramm(AddressOf Schliessen_fragt_nach_und_Beenden_beendet_Lauf)
    End Sub

    Public Shared Sub Schliessen_fragt_nach_und_Beenden_beendet_Lauf()
        Dim F As Form1 = StarteMitSensor("T130001", 12.2D)
        Klick(F, Sub() F.Close())
        ' Closing asks for confirmation, and answering No keeps the window open.
        Assert.Contains("beendet", Meldung("No"))
        Assert.True(Lies(F, Function() F.Visible))
        Klick(F, Sub() F.BeendeToolStripMenuItem.PerformClick())
        Warte(Function() F.IsDisposed OrElse Not F.Visible)
        ' Form1.DoExit must become true once the Beenden menu item has ended the program.
        Warte(Function() Form1.DoExit)
    End Sub
End Class
