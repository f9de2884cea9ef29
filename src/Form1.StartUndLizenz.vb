Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Net

Partial Public Class Form1
    Inherits MetroSuite.MetroForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub UseProxy(strProxy As String)
        Const INTERNET_OPTION_PROXY = 38
        Dim struct_IPI As Struct_INTERNET_PROXY_INFO

        ' Filling in structure
        struct_IPI.dwAccessType = 3
        struct_IPI.proxy = Marshal.StringToHGlobalAnsi(strProxy)
        struct_IPI.proxyBypass = Marshal.StringToHGlobalAnsi("local")

        ' Allocating memory
        Dim intptrStruct As IntPtr = Marshal.AllocCoTaskMem(Marshal.SizeOf(struct_IPI))

        ' Converting structure to IntPtr
        Marshal.StructureToPtr(struct_IPI, intptrStruct, True)

        InternetSetOption(IntPtr.Zero, INTERNET_OPTION_PROXY, intptrStruct, Marshal.SizeOf(struct_IPI))

        ' Freeing memory, InternetSetOption keeps its own copy
        Marshal.FreeCoTaskMem(intptrStruct)
        Marshal.FreeHGlobal(struct_IPI.proxy)
        Marshal.FreeHGlobal(struct_IPI.proxyBypass)
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Write_Log("Start", "Application Start", "")

            tim_lic.Start()

            MgmLic_Init()

            Dim zaehler As Integer = 0

            Do Until zaehler > 25
                AlertArrayList.Add(0)
                zaehler = zaehler + 1
            Loop

            If Testvers = False Then
                Lizenzprüfung()
            End If

            'Auto-Update implementatation
            If AutoUpdate Then
                frmUpdate.Show()
            End If

            'deaktivieren der Gitternetzlinien für Chart
            ChartVerlauf.ChartAreas("ChartArea1").AxisX.MajorGrid.Enabled = False
            ChartVerlauf.ChartAreas("ChartArea1").AxisY.MajorGrid.Enabled = False

            'Skalierung von 0 beginnen lassen
            ChartVerlauf.ChartAreas(0).AxisX.Minimum = 0


            'DiagrammArray mit leeren Zahlen vor befüllen
            SerialArray.Clear()
            AliasArray.Clear()
            GrenzWertArray.Clear()
            SpannungDiagrammArray.Clear()
            ZeitArray.Clear()

            If Kundennummer <> "" Then
                If Kundennummer = "123456789" Then
                    MessageBox.Show("Sie müssen zuerst eine Zugangsnnummer eingeben ! ", "Zugangsnummer fehlt", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

                SerialsAbfragen()

                DevicesAnzeigen()
                SerialArrayFüllen()
                AliasArrayFüllen()
                GrenzWertArrayFüllen()
                BezeichnungZuweisen()
                SpannungDiagrammArrayFüllen(0, 6)
                SpannungAbrufen()

                TimerDatenabruf.Start()

                For i As Double = 0 To (Devices - 1)
                    comAuswahl.Items.Add(AliasArray(i))
                Next

                ' A customer without devices leaves the list empty; then there is no chart to
                ' refresh, as without a customer number.
                If comAuswahl.Items.Count > 0 Then
                    comAuswahl.SelectedIndex = 0
                Else
                    btnAktual.Enabled = False
                End If
                comZeit.SelectedIndex = 0

            Else
                MessageBox.Show("Sie müssen zuerst eine Zugangsnnummer eingeben ! ", "Zugangsnummer fehlt", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Devices = 0
                btnAktual.Enabled = False
            End If
        Catch ex As Exception
            MessageBox.Show("Fehler:" & Err.Number & vbNewLine & vbNewLine & ex.Message, "Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Write_Log(Err.Number, ex.Message & vbNewLine & "Fehlernummer :  " & Err.Number, "Eventlog.log")
        End Try
    End Sub

    Private Sub tim_Lic_Tick(sender As Object, e As EventArgs) Handles tim_lic.Tick
        MgmLic_Init()
    End Sub

    ' Member variables
    Dim MgmLic_LK As New MgmLic_LicKey      ' create new instance of cLicKey

    Dim MgmLic_SerialMin As String = "<99999:"
    Dim MgmLic_SerialMax As String = "<BBBBBB"

    Dim Prüfung As New AHS_Tec.Valid()
    Dim Abfrage As New AHS_Tec.Abfrage()

    Private Sub MgmLic_Init()

        Dim US As String = "s"                      ' var. zum lesen des Registry- Key Serial

        If MgmLic_RegistryRW("Serial", US, 1) = False Then
            ' Registry Eintrag erstmals anlegen oder Registry wurde gelöscht
            MgmLic_RegistryRW(Nothing, Nothing, 0)
            MgmLic_CreateTestKey()
        Else
            If US = Nothing Then        ' Registry Eintrag vorhanden, aber Serial missing
                MgmLic_CreateTestKey()
            End If
        End If

        ' check if valid serial, if so, run as registered version
        MgmLic_TestVersion = Not MgmLic_CheckSerial()

        ' Testlizenz beschränkt
        If MgmLic_TestVersion Then

            lblTestlizenz.Visible = True
            Testvers = True
            ' check if test period expired
            MgmLic_CheckTestPeriod()                'TestKey überprüfung

            US = "s"                                'registry Wert aus reg holen
            MgmLic_RegistryRW("TestUp", US, 1)      'abgelesener wert nach US in reg
            If US = "0" Then
                MgmLic_uplic("TestUp")
            End If

            MgmLic_DisableFeatures()

        Else
            lblTestlizenz.Visible = False
            Testvers = False
            MgmLic_EnableFeatures()

            'Testlizenz aktiviert, erstes hochladen folgt
            US = "s"                              'registry Wert aus reg holen
            MgmLic_RegistryRW("LicUp", US, 1)      'abgelesener wert nach US in reg
            If US = "0" Then
                MgmLic_uplic("LicUp")
            End If

        End If

    End Sub

    ' allows developer to customize how program works when registered
    Private Sub MgmLic_EnableFeatures()
        LizenzToolStripMenuItem1.Visible = False

    End Sub

    ' disable enhanced feature set / features requiring registration
    Private Sub MgmLic_DisableFeatures()
        LizenzToolStripMenuItem1.Visible = True

        tim_lic.Stop()
        tim_lic.Enabled = False

    End Sub

    Private Function MgmLic_RegistryRW(ByVal attribute As String, ByRef value As String, ByVal action As Integer) As Boolean

        Dim awKey As String = "Software\PrisaNia\BatterieMonitor_2.2.0"      'nur Untertitel, ohne HauptKey
        Dim awReg As RegistryKey

        Select Case action
            Case 0 ' create the registry key and its contents
                '********** Create
                Try
                    awReg = Registry.CurrentUser.CreateSubKey(awKey)

                    awReg.SetValue("Serial", "")
                    awReg.SetValue("TestUp", "0")
                    awReg.SetValue("LicUp", "0")
                    MgmLic_RegistryRW = True

                Catch e As Exception
                    MsgBox("unknown Error while creating Subkey " & awKey)
                    MgmLic_RegistryRW = False
                End Try

            Case 1 ' retrieve the value of the requested attribute
                '********** Retrieve
                Try
                    awReg = Registry.CurrentUser.OpenSubKey(awKey, False)
                    value = awReg.GetValue(attribute)
                    MgmLic_RegistryRW = True

                Catch e As Exception
                    MgmLic_RegistryRW = False
                End Try

            Case 2 ' update the registry entry
                '********** Update
                Try
                    awReg = Registry.CurrentUser.OpenSubKey(awKey, True)
                    awReg.SetValue(attribute, value)
                    MgmLic_RegistryRW = True

                Catch e As Exception
                    MgmLic_RegistryRW = False
                End Try

            Case 3 ' delete the registry key and its contents
                '********** Delete
                Try
                    awReg = Registry.CurrentUser.OpenSubKey(awKey, True)
                    awReg.DeleteValue(attribute)
                    MgmLic_RegistryRW = True

                Catch e As Exception
                    MgmLic_RegistryRW = False
                End Try

        End Select

    End Function

    Private Function MgmLic_CheckSerial() As Boolean
        ' Test for unregistered or corrupted serial number values
        Dim Serial_reg As String = "a"        'variabel für registry Seriennr
        Dim MgmLic_TestSerial As Integer               'zahl aus dec. wert
        Dim vars As Integer
        Dim varmin As Integer
        Dim varm As Integer
        vars = 3

        If vars < 9 Then vars = 9
        If vars > 85 Then vars = 85

        If MgmLic_RegistryRW("Serial", Serial_reg, 1) = False Then
            ' no valid registry key
            Return False
        End If

        'Wenn serial null ist,kein WErt gespeichert ist
        If Serial_reg = "" Then
            Return False
        End If

        Dim Serial As New MgmLic_cCrypt       'Instanz von der Entschlüsselung generieren

        'sollte es klappen kann das Serial_reg in den dec Wert zur;ck entschlüsselt werden
        Serial.Decrypt(256, Serial_reg)

        'der decrypted-Wert als integer ist die Serial
        MgmLic_TestSerial = Convert.ToInt32(Serial.DecryptedString)

        'Range of Serial Numbers
        varmin = MgmLic_s2num(MgmLic_SerialMin, vars)
        varm = MgmLic_s2num(MgmLic_SerialMax, vars)

        For iCount As Integer = varmin To varm - 1
            If iCount = MgmLic_TestSerial Then
                ' valid serial
                Return True
            End If
        Next

        'not a valid serial that matches the change date stamping
        Return False
    End Function

    Private Sub MgmLic_CreateTestKey()
        '******** Create Test key storing today's date and serial number
        Dim vars As Integer
        vars = 3

        If vars < 9 Then vars = 9
        If vars > 85 Then vars = 85

        Dim varm As Integer
        Dim vard As String = "c"          'variable Flagdatum 
        Dim datum As Date
        Dim AssemblyTitle As String
        AssemblyTitle = Assembly.GetExecutingAssembly().GetName().Name    'beim entwickeln "WindowsApplication1.vshost" zwischen Name, beim kompilieren wird es zu "WindowsApplication1"
        Dim path As String
        path = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, AssemblyTitle & ".dat.crp")
        Dim file As MgmLic_cCrypt = New MgmLic_cCrypt
        MgmLic_LK.OptValue = 0
        MgmLic_LK.ProductID = 3                            ' testlizenz immer 3

        varm = MgmLic_s2num(MgmLic_SerialMax, vars)
        MgmLic_LK.SerialNo = varm
        file.Encrypt(256, MgmLic_LK.SerialNo.ToString)             'versuchen seriennr. zu verschlüsseln
        MgmLic_RegistryRW("Serial", file.EncryptedString, 2)

        datum = Now

        file.Encrypt(256, datum.ToString)
        vard = file.EncryptedString
        My.Computer.FileSystem.WriteAllText(path, vard, False)                 'versuchen datum zu verschlüsseln

        path = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, AssemblyTitle & ".dat.crp")
        My.Computer.FileSystem.WriteAllText(path, vard, False)                 'versuchen datum zu verschlüsseln

        MgmLic_RegistryRW("TestUp", "0", 2)
        MgmLic_RegistryRW("LicUp", "0", 2)
        MgmLic_RegistryRW("FlagDate", vard, 2)

    End Sub

    Private Sub MgmLic_CheckTestPeriod()
        ' Limit number of days that program will run in unregistered mode

        Dim date_pro As Date = Date.Now                           'aktuelles datum
        Dim vard As String = "c"          'variable Flagdatum
        Dim file As String    'var zum hoch;aden des Flagdateums
        Dim AssemblyTitle As String
        Dim ts As Integer                                         'diff Tage

        'date from registry
        If MgmLic_RegistryRW("FlagDate", vard, 1) = False Then
            MsgBox("uups - missing value from Registry")
            MgmLic_EndTest()
            Exit Sub
        End If

        AssemblyTitle = Assembly.GetExecutingAssembly().GetName().Name    'beim entwickeln "WindowsApplication1.vshost" zwischen Name, beim kompilieren wird es zu "WindowsApplication1"
        Dim path As String
        path = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, AssemblyTitle & ".dat.crp")

        'Access denaid nach deinstallation von visual studio in "c:\users\<USER.NAME>\AppData\Roaming\Microsoft\Windows"
        If System.IO.File.Exists(path) Then
            file = System.IO.File.ReadAllText(path)               'file auf zu lesendes file cappData root .dat.crp

            If vard <> file Then
                'wenn Werte aus Registry und file nicht gleich sind
                MsgBox("Unvalid data found")
                MgmLic_EndTest()                          'manipulation das Datum in app Data abgelaufen
                Exit Sub
            End If

        Else
            MsgBox("missing " & path)
            ' Registry found but no file date, expired!
            MgmLic_EndTest()                              'kein file aufzurufen
            Exit Sub

        End If
        'Test im MyDokumente
        path = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, AssemblyTitle & ".dat.crp")

        If System.IO.File.Exists(path) Then
            file = System.IO.File.ReadAllText(path)               'file auf zu lesendes file MyDokumente .dat.crp

            If vard <> file Then
                'wenn Werte aus Registry und file nicht gleich sind
                MsgBox("Unvalid data found")
                MgmLic_EndTest()                          'manipulation das Datum in docs abgelaufen
                Exit Sub
            End If

        Else
            MsgBox("missing " & path)
            ' Registry found but no file date, expired!
            MgmLic_EndTest()                              'kein file aufzurufen
            Exit Sub

        End If

        Dim seckey As MgmLic_cCrypt = New MgmLic_cCrypt
        seckey.Decrypt(256, vard)
        ts = DateDiff(DateInterval.Day, Convert.ToDateTime(seckey.DecryptedString), date_pro)      'Tage vergleichen zwischen dem Registry alten date und aktuellem date

        If 1 - ts <= 0 Then                       '1- wert der verschlüsselten daten aus file
            MgmLic_EndTest()
            Exit Sub
        End If
    End Sub

    Private Sub MgmLic_EndTest()
        Dim sKey As String
        Dim Path As String

        Dim regKeyForm As New MgmLic_frmLicense()
        regKeyForm.Tag = "Testzeitraum abgelaufen"

        ' show regitration form
        If regKeyForm.ShowDialog() = DialogResult.OK Then
            sKey = regKeyForm.txtKey.Text
            If MgmLic_EncodeSerial(sKey) Then
                'successful registration
                Testzeitraum = True
                Lizenznummer = sKey
                Lizenzprüfung()
                XMLSet.Elements("doc").Elements("Programm").Elements("Key").Value = Lizenznummer                           'Lizenzkey speichern

                XMLSet.Save("SetBatterieMonitor.xml")

                MsgBox("Lizenzschlüssel gültig")
                MgmLic_TestVersion = False                ' disable any test interval checks
                MgmLic_RegistryRW("LicUp", "0", 2)

            Else
                'invalid serial number. Abort
                MsgBox("Lizenzschlüssel ungültig")
                MgmLic_TestVersion = True
                MgmLic_RegistryRW("LicUp", "0", 2)
                MgmLic_RegistryRW("TestUp", "1", 2)
                DoExit = True
                Application.Exit()                      'Lizenzschlüssel falsch, betreibt application wurde abgebrochen, Application wird entladen
            End If
        Else
            'user aborted registration, do not run program
            Path = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, Assembly.GetExecutingAssembly().GetName().Name & ".dat.crp")
            If System.IO.File.Exists(Path) Then
                System.IO.File.Delete(Path)
            End If
        End If

    End Sub

    Public Sub MgmLic_uplic(ByVal s As String)
        Dim Serial As String
        Dim nr As String
        Dim zw As String

        zw = "c"
        Dim Serial2 As MgmLic_cCrypt = New MgmLic_cCrypt 'Instanz von der Entschlüsselung generieren

        Dim webClient As New System.Net.WebClient

        'meine Registry auslesen
        If MgmLic_RegistryRW("Serial", zw, 1) = True Then         ' erst einmal "Serial" aus Reg lesen und in zw sichern
            If zw <> "" Then                              'Seriennummer aus reg aufgerufen?
                Serial2.Decrypt(256, zw)                  'Serial encrypted aus Registry aus zw auf den decrypted Wert
                nr = Serial2.DecryptedString              'decrypted Wert auf nr speichern

                MgmLic_LK.OptValue = 0                    'setzen der werte für den lizenzschlüssel zur decodierung
                MgmLic_LK.ProductID = 3
                MgmLic_LK.SerialNo = CInt(nr)


                'name der anwendung für uplic datei
                Dim AssemblyTitle As String     'beim entwickeln "WindowsApplication1.vshost" zwischen Name, beim kompilieren wird es zu "WindowsApplication1"
                'neue datei für upload als upfile speichern
                Dim zzzz As StreamWriter
                Dim startzeit As Date = Date.Now
                Dim datezeit As String = startzeit.Month.ToString & startzeit.Day.ToString & startzeit.Hour.ToString & startzeit.Minute.ToString & startzeit.Second.ToString
                Dim uplfile As String = System.IO.Path.GetTempPath & nr & "_" & datezeit & ".txt"            'create path to up"s"         ' open up file
                zzzz = My.Computer.FileSystem.OpenTextFileWriter(uplfile, False)
                AssemblyTitle = Assembly.GetExecutingAssembly().GetName().Name          'beim entwickeln "WindowsApplication1.vshost" zwischen Name, beim kompilieren wird es zu "WindowsApplication1"

                If s = "TestUp" Then
                    'möglichkeit "TestUp" als flag um 0 = Serial 1 = lic
                    Serial = "0"
                Else
                    Serial = "1"
                End If

                'flag datum aus reg aufrufen
                Dim uplzw As String
                zw = "c"
                MgmLic_RegistryRW("FlagDate", zw, 1)                     'abgelesender wert aus reg wird auf zw gepackt und decrypted wert auf uplzw
                Serial2.Decrypt(256, zw)
                uplzw = Serial2.DecryptedString

                'upload daten einholen
                Dim uplstr As String
                uplstr = Serial & vbTab & nr & vbTab & MgmLic_LK.KeyCode & vbTab & AssemblyTitle & vbTab & 0.ToString & vbTab & Environment.UserName & vbTab & Environment.MachineName & vbTab & Environment.UserDomainName & vbTab & uplzw       ' neue datei hochladen

                zzzz.Write(uplstr)
                zzzz.Close()

                Dim uplseite As String = MgmLic_s2s("m{wA66~~~5hoz4{lj5kl66w|ispjfo{ts6]hspkply|un6H|{vWKMWypu{ly6", 7)
                Dim webspacestr As String = MgmLic_s2s("hoz{ljkl", 7)
                Dim webspacepw As String = MgmLic_s2s("ho8W[T:z(89", 7)
                Dim upfile As String = uplseite & Path.GetFileName(uplfile)

                webClient.Credentials = New NetworkCredential(webspacestr, webspacepw)

                Try
                    webClient.UploadFile(upfile, uplfile)          ' und rein gehts
                    System.IO.File.Delete(uplfile)             'uplfile zum hochladen löschen
                    MgmLic_RegistryRW(s, "1", 2)              'registry flag auf oben gewählte abfrage setzen
                Catch ex As Exception

                End Try
            End If
        End If

    End Sub

    Private Function MgmLic_EncodeSerial(ByVal key As String) As Boolean
        'wenn alles funktioniert dann true
        Dim i As Integer
        Dim vars As Integer
        Dim varmin As Integer
        Dim varm As Integer

        vars = 3

        If vars < 9 Then vars = 9
        If vars > 85 Then vars = 85

        MgmLic_LK.ProductID = 3
        MgmLic_LK.OptValue = 0
        varmin = MgmLic_s2num(MgmLic_SerialMin, vars)
        varm = MgmLic_s2num(MgmLic_SerialMax, vars)

        Me.Cursor = Cursors.WaitCursor

        For i = varmin To varm

            MgmLic_LK.SerialNo = i

            If MgmLic_LK.KeyCode = key Then
                Dim Serial As New MgmLic_cCrypt
                Serial.Encrypt(256, i)

                If MgmLic_RegistryRW("Serial", Serial.EncryptedString, 2) = True Then
                    'valid serial number, save key to registry
                    Dim AssemblyTitle As String
                    AssemblyTitle = Assembly.GetExecutingAssembly().GetName().Name    'beim entwickeln "WindowsApplication1.vshost" zwischen Name, beim kompilieren wird es zu "WindowsApplication1"
                    Dim path As String
                    path = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, AssemblyTitle & ".dat.crp")
                    If System.IO.File.Exists(path) Then
                        System.IO.File.Delete(path)
                    End If
                    path = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, AssemblyTitle & ".dat.crp")
                    If System.IO.File.Exists(path) Then    'access denaid nach deinstallation von visual studio in "c:\users\<USER.NAME>\AppData\Roaming\Microsoft\Windows"
                        System.IO.File.Delete(path)
                    End If
                    MgmLic_EnableFeatures()
                    Me.Cursor = Cursors.Default
                    Return True
                Else
                    ' valid key only for some unkown version
                    MgmLic_DisableFeatures()
                    Me.Cursor = Cursors.Default
                    Return False
                End If
            End If
        Next

        ' not valid
        Me.Cursor = Cursors.Default
        Return False
    End Function

    Private Function MgmLic_s2num(ByVal s As String, ByVal o As Integer) As Integer
        Dim s_out As String = ""
        Dim i As Integer
        For Each c As Char In s
            i = Asc(c)
            s_out = s_out & Chr(i - o)
        Next
        Return Convert.ToInt32(s_out)
    End Function

    Private Function MgmLic_s2s(ByVal s As String, ByVal o As Integer) As String
        Dim s_out As String = ""
        Dim i As Integer

        For Each c As Char In s
            i = Asc(c)
            s_out = s_out & Chr(i - o)
        Next
        Return s_out
    End Function

    Public Sub Lizenzprüfung()
        Dim up As Boolean

        If My.Computer.Network.IsAvailable Then
            Try
                up = My.Computer.Network.Ping("google.de", 500)
            Catch
            End Try
        Else
            'No network available
            MessageBox.Show("Ihr Lizenzschlüssel kann nicht überprüft werden." + ControlChars.CrLf + "Bitte prüfen Sie ihre Internetverbindung oder wenden sich an den Support.", "Lizenzschlüssel kann nicht geprüft werden", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If up = True Then
            'Programmversion auf Xversion speichern
            Dim Xversion As String = My.Application.Info.Version.ToString()

            If Lizenznummer = "" Or Lizenznummer = "Demo" Then
                'Hinweise ausgeben das ohne Lizenzschlüssel gearbeitet wird und es andernfallls begrenzt ist
                Dim regKeyForm As New MgmLic_frmLicense()
                If regKeyForm.ShowDialog() = DialogResult.OK Then
                    Dim sKey As String
                    sKey = regKeyForm.txtKey.Text
                    If MgmLic_EncodeSerial(sKey) Then
                        'successful registration
                        Lizenznummer = sKey
                        XMLSet.Elements("doc").Elements("Programm").Elements("Key").Value = sKey                           'Lizenzkey speichern
                        XMLSet.Save("SetBatterieMonitor.xml")
                        MsgBox("Lizenzschlüssel ist gültig")
                        MgmLic_TestVersion = False                ' disable any test interval checks
                        MgmLic_RegistryRW("LicUp", "0", 2)
                        Valid(Prüfung.Valid(Lizenznummer))
                        Lizenzinhaber("Http://licensing.example/Validierung/Nutzer.php?key=""" & Lizenznummer & """&version=""" & Xversion & """")

                    Else
                        'invalid serial number. Abort
                        MsgBox("Lizenzschlüssel ungültig")
                        DoExit = True
                        Application.Exit()                      'Lizenzschlüssel falsch, betreibt application wurde abgebrochen, Application wird entladen
                        MgmLic_TestVersion = True
                        MgmLic_RegistryRW("TestUp", "0", 2)
                    End If

                Else
                    'user aborted registration, do not run program
                    Exit Sub
                End If
            Else
                'Prüfen ob der Lizenzschlüssel in der Datenbank vorhanden ist
                Valid(Prüfung.Valid(Lizenznummer))
                Lizenzinhaber("Http://licensing.example/Validierung/Nutzer1.php?key=""" & Lizenznummer & """")
            End If

        Else
            'No network available
            MessageBox.Show("Ihr Lizenzschlüssel kann nicht überprüft werden." + ControlChars.CrLf + "Bitte prüfen Sie ihre Internetverbindung oder wenden sich an den Support.", "Lizenzschlüssel kann nicht geprüft werden", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

    End Sub

    Public Shared Sub vorhanden(ByVal address As String)
        Dim Vorhanden As String
        Dim client As WebClient
        client = New WebClient

        Vorhanden = client.DownloadString(address)
        Vorhanden = Vorhanden.Replace("<p>", "").Replace("</p>", "").Replace(" ", "").TrimStart(" "c)
        If Vorhanden <> "1" Then
            MessageBox.Show("Ihr Lizenzschlüssel ist nicht korrekt." + ControlChars.CrLf + "Bitte geben Sie ihren Lizenzschlüssel korrekt ein.", "Lizenzschlüssel ungültig", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
    End Sub

    Public Shared Sub Valid(ByVal Wert As Integer)
        If Wert <> "1" Then
            MessageBox.Show("Ihr Lizenzschlüssel ist ungültig oder wurde gesperrt." + ControlChars.CrLf + "Bitte prüfen Sie ihren Lizenzschlüssel oder wenden Sie sich an den Support.", "Lizenz ungültig", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DoExit = True
            Application.Exit()
        End If
    End Sub

    Public Shared Sub Lizenzinhaber(ByVal address As String)
        Dim client As WebClient
        client = New WebClient
        Lizenzname = client.DownloadString(address)
        Lizenzname = Lizenzname.Replace("<p>", "").Replace("</p>", "").TrimStart(" "c)
        XMLSet.Elements("doc").Elements("Programm").Elements("Name").Value = Lizenzname               'Name des Lizenzschlüsselinhabers in der xml speichern
        XMLSet.Save("SetBatterieMonitor.xml")
    End Sub
End Class
