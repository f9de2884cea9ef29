Imports System.Reflection
Imports MySql.Data.MySqlClient

''' <summary>
''' Führt einen Test in einer eigenen AppDomain aus: dort hat Form1 den frischen Zustand eines
''' Programmstarts. Fehler kommen als Text zurück, denn Ausnahmen von xunit überqueren die Grenze
''' nicht.
''' </summary>
Public Class Kind
    Inherits MarshalByRefObject

    Public Function Lauf(Typ As String, Methode As String, Werte() As Object) As String
        Try
            Type.GetType(Typ).GetMethod(Methode).Invoke(Nothing, Werte)
            Return Nothing
        Catch ex As TargetInvocationException
            Return ex.InnerException.ToString()
        Finally
            ' Wie am Ende eines Programms: die Registry dieser Domain auf die Platte, für den nächsten Start.
            Using Lizenz As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\PrisaNia\BatterieMonitor_2.2.0")
                If Lizenz IsNot Nothing Then Lizenz.Flush()
            End Using
        End Try
    End Function
End Class

''' <summary>
''' Startet das Programm für einen Test wie für einen Benutzer: eigener Arbeitsordner mit eigener
''' SetBatterieMonitor.xml, die Testdatenbank bmtest, Form1 als Hauptfenster auf eigenem Thread.
''' Meldungen beantwortet der Test wie ein Mensch: er sucht das offene Fenster und drückt den Knopf.
''' </summary>
Public Module Programm
    ' Ein Lauf liest Form1 nur in Lambdas: Mono führt den Typinitialisierer von Form1 sonst schon beim
    ' Übersetzen des Laufs aus, bevor die Einstellungen gespeichert sind.
    Public Const Zugang As String = "Server=127.0.0.1; UID=bm; Password=bm; Database=bmtest"
    Public Const KdNr As String = "555000111"
    Public Const Schluessel As String = "<encryption-key>"
    Public Fehler As New List(Of Exception)
    Public ReadOnly Logbuch As String = Path.Combine(Application.StartupPath, "EventLog.log")

    Public Sub ImNeuenProgramm(Test As Action)
        ImNeuenProgramm(Test, New Object() {})
    End Sub

    Public Sub ImNeuenProgramm(Test As [Delegate], ParamArray Werte() As Object)
        Dim Domain As AppDomain = AppDomain.CreateDomain("Test", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Dim Kind As Kind = CType(Domain.CreateInstanceAndUnwrap(GetType(Kind).Assembly.FullName, GetType(Kind).FullName), Kind)
        ' Die Domain bleibt geladen: ein Fenster, das ein fehlgeschlagener Test offen ließ, hielte
        ' AppDomain.Unload auf. Ihre UI-Threads laufen im Hintergrund bis zum Ende des Testlaufs.
        Dim Text As String = Kind.Lauf(Test.Method.DeclaringType.AssemblyQualifiedName, Test.Method.Name, Werte)
        If Text IsNot Nothing Then Throw New Xunit.Sdk.XunitException(Text)
    End Sub

    ''' <summary>Die mitgelieferten Einstellungen, mit Kundennummer und Zugang der Testdatenbank, in einem neuen Arbeitsordner.</summary>
    Public Function Einstellungen() As XDocument
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "bmtest-" & Guid.NewGuid().ToString("N"))).FullName
        Dim Doc As XDocument = XDocument.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SetBatterieMonitor.xml"))
        Doc.<doc>.<Programm>.<KdNr>.Value = KdNr
        Doc.<doc>.<Programm>.Single().Add(New XElement("Zugang", Zugang))
        File.Delete(Logbuch)
        File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Pushover.log"))
        Return Doc
    End Function

    Public Sub Kanal(Doc As XDocument, Nr As Integer, Serial As String, Optional Grenzwert As String = "")
        Dim Ch As XElement = Doc.Root.Element("Channel" & Nr)
        Ch.<Seriennummer>.Value = Serial
        Ch.<Alias>.Value = "Batterie " & Nr
        Ch.<Grenzwert>.Value = Grenzwert
    End Sub

    Public Function Verschluesselt(Text As String) As String
        Dim Crypt As New cCrypt
        Crypt.Encrypt(256, Text, Schluessel)
        Return Crypt.EncryptedString
    End Function

    Public Sub Sql(Text As String, ParamArray Werte() As Object)
        Using Verbindung As New MySqlConnection(Zugang)
            Verbindung.Open()
            Using Befehl As New MySqlCommand(Text, Verbindung)
                For i As Integer = 0 To Werte.Length - 1
                    Befehl.Parameters.AddWithValue("@p" & i, Werte(i))
                Next
                Befehl.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Der Testkunde mit diesen Sensoren, noch ohne Messwerte.</summary>
    Public Sub Kunde(ParamArray Serials() As String)
        Sql("DELETE FROM tblDaten")
        Sql("DELETE FROM tblSerial")
        Sql("DELETE FROM tblKunde")
        Sql("INSERT INTO tblKunde (KdNr) VALUES (@p0)", KdNr)
        For Each Serial In Serials
            Sql("INSERT INTO tblSerial (KundenID, Serial) SELECT KundenID, @p0 FROM tblKunde WHERE KdNr = @p1", Serial, KdNr)
        Next
    End Sub

    ''' <summary>Messwerte eines Sensors, der letzte jetzt, die früheren je fünf Minuten davor.</summary>
    Public Sub Messwerte(Serial As String, ParamArray Werte() As Decimal)
        For i As Integer = 0 To Werte.Length - 1
            Sql("INSERT INTO tblDaten (SerialID, Wert, Time) SELECT SerialID, @p1, @p2 FROM tblSerial WHERE Serial = @p0", Serial, Werte(i), Date.Now.AddMinutes(5 * (i - Werte.Length + 1)))
        Next
    End Sub

    ''' <summary>Startet Form1 wie das Programm: die Standardinstanz als Hauptfenster ihres Threads.</summary>
    Public Function Starte(Doc As XDocument) As Form1
        Doc.Save("SetBatterieMonitor.xml")
        AddHandler Application.ThreadException, Sub(s, e) Fehler.Add(e.Exception)
        Dim Fenster As Form1 = Nothing
        Dim UI As New Thread(Sub()
                                 Try
                                     Fenster = BatterieMonitor.My.MyProject.Forms.Form1
                                     Application.Run(Fenster)
                                 Catch ex As Exception
                                     Fehler.Add(ex)
                                 End Try
                             End Sub)
        UI.SetApartmentState(ApartmentState.STA)
        UI.IsBackground = True
        UI.Start()
        Warte(Function() Fehler.Count > 0 OrElse (Fenster IsNot Nothing AndAlso Fenster.IsHandleCreated), 180)
        If Fehler.Count > 0 Then Throw New InvalidOperationException("Start", Fehler(0))
        Return Fenster
    End Function

    ''' <summary>Startet das Programm für den Testkunden mit einem Sensor auf Kanal 1 und wartet, bis es geladen ist.</summary>
    Public Function StarteMitSensor(Serial As String, Wert As Decimal) As Form1
        Kunde(Serial)
        Messwerte(Serial, Wert)
        Dim Doc As XDocument = Einstellungen()
        Kanal(Doc, 1, Serial)
        Dim F As Form1 = Starte(Doc)
        Geladen(F)
        Return F
    End Function

    ''' <summary>Wartet, bis Form1_Load ohne Fehler durchgelaufen ist: seine letzte Zeile wählt die Zeitspanne.</summary>
    Public Sub Geladen(F As Form1)
        Warte(Function() Lies(F, Function() F.comZeit.SelectedIndex = 0))
    End Sub

    Public Sub Warte(Bedingung As Func(Of Boolean), Optional Sekunden As Integer = 30)
        Dim Ende As Date = Date.Now.AddSeconds(Sekunden)
        Do Until Bedingung()
            If Date.Now > Ende Then Throw New TimeoutException("Gewartet auf: " & Bedingung.Method.Name)
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>Die offenen Fenster; ändert der UI-Thread die Liste beim Lesen, wird neu gelesen.</summary>
    Public Function OffeneFenster() As Form()
        Do
            Try
                Return Application.OpenForms.Cast(Of Form)().ToArray()
            Catch ex As InvalidOperationException
            End Try
        Loop
    End Function

    Public Function Fenster(Of T As Form)() As T
        Dim Gefunden As T = Nothing
        Warte(Function()
                  Gefunden = OffeneFenster().OfType(Of T)().FirstOrDefault()
                  Return Gefunden IsNot Nothing AndAlso Gefunden.Visible
              End Function)
        Return Gefunden
    End Function

    ''' <summary>Wartet auf eine Meldung, drückt den Knopf mit dem Text Knopf und gibt Titel und Text der Meldung zurück.</summary>
    Public Function Meldung(Knopf As String) As String
        Dim Box As Form = Nothing
        Warte(Function()
                  Box = OffeneFenster().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible)
                  Return Box IsNot Nothing
              End Function)
        Dim Felder As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim Text As String = Box.Text & ": " & CStr(Box.GetType().GetField("msgbox_text", Felder).GetValue(Box))
        Dim Knoepfe() As Button = CType(Box.GetType().GetField("buttons", Felder).GetValue(Box), Button())
        Box.BeginInvoke(New Action(Sub() Knoepfe.First(Function(b) b IsNot Nothing AndAlso b.Text = Knopf).PerformClick()))
        Warte(Function() Not OffeneFenster().Contains(Box))
        Return Text
    End Function

    ''' <summary>Führt Aktion auf dem Thread des Fensters aus, ohne auf sie zu warten (sie kann ein modales Fenster öffnen).</summary>
    Public Sub Klick(Fenster As Control, Aktion As Action)
        Fenster.BeginInvoke(Aktion)
    End Sub

    ''' <summary>Ein Mausklick auf ein Steuerelement ohne eigene PerformClick-Methode.</summary>
    Public Function Klicke(Element As Control) As Boolean
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Element, {EventArgs.Empty})
        Return True
    End Function

    Public Function Lies(Of T)(Fenster As Control, Wert As Func(Of T)) As T
        Return CType(Fenster.Invoke(Wert), T)
    End Function
End Module
