Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Threading
Imports nUpdate.Updating
Imports System.Net.Mail
Imports Pushover
Partial Public Class Form1
    Inherits MetroSuite.MetroForm




    ''' <summary>
    ''' Opens the nUpdate updater dialog for this program; checking, downloading and installing are
    ''' left to the nUpdate library.
    ''' </summary>
    Public Sub UpdateSuchen()
        ' The manager gets the update feed address, an RSA public key in the .NET XML key format,
        ' and the de-DE culture for the updater.
        Dim UpdateManager = New UpdateManager(New Uri("http://updates.example/BatterieMonitor/Update/updates.json"), "<RSAKeyValue><Modulus>n2IpsUc1ZAMldRwel9gsxN84G+k2gUcyS7qmH4a/lsbLu0n7v4nlguHx6YBuaM9IAoeBTlTY1gsdpXfEUKn4BXxtJrPBP9mLsfxAxdV9TeTMms8N88xZQWtaYkYFDiO8R2AxfAKrqDVZAhCHXn09eQNnqqx3K45iryDI00+flEWFO/46Axu/sDqhnjHKYEC2AqwntgQs/M7bAl/+MXisd9XEaQ/kJQrlnjR8UYFo03vkdZJDqO1utpQSCUtXVe6aT0PO1dRjjkM/z6OUXcqdaNDniYMaRedqTRw9V3SC/EfpI3XjypIziJ5SagYZ+gPvmQV/6aHqo73Hr+9OWt0tRo+NTlyEpljG+pbOaV0EoThQNqne4uiXIYqlzCObhkAbNZcMakVPa/sIjpU4MPmoDsk6vxU3h3IIoSUkYCzenOc8cMxI8zmk2dggh+v++AY3LN2aUkvRAV4JZvscXD+lgmfcQkb8l4HwzNGARNpAdR5qyOqjTUmmKKK6EH5xJ6Tfn0hTqxp+536sNzo5ncoOY2h7xqwxv8v7ls/YqcIT1HQtiFUsX79uXi66cuwxLO1B52ph00jzbq7pB9gFNJ5jWhNlaVQhpKaeKfZhevKuDp4nBq+J9LnqN0q8/OTQCYmoLrl4JztY6bz3gZ7v5VFLYG3LDyLoNAvDMJe+4NJm4qV/1jhdtFq33oQKovYQLDADK/VtsBKttyhZBaBSF3l3jrbPWbDXCs+hPbvoi6ncUE+Z70Rfn2FKv5qPIZy1tsHK6ySIOvqceBd68bsowZrfRFANynTUWGuj6U2Q8pZaU0WCD8uhjnVQt8ZJle6kGsSiokcrCjV2nDncZw3PDokItqKB2EBLZUZjCZvqOt0smis950pDd7UUzkZBbpzOhK9COv2fd7BjEFAC2A8Tyx/UzynZvytbTnkP2Vn84ZIKBoIDSb6tHpgM+sSrYOEoabYjW3VpsNMVOmoJsz7Mj9k/aaG/rWkzBblNttXzonHyNId/0lYAkFDUn34djFmavaGpSnPe2zo6hDDgEKtCoXHitF6YDa59IyM8PAbEgnUCnNJnusneAA9yzJVfDA5CUG6TOdvjuwcaCX8QAX4FpO8PPMMKq+8z1htGbv2ZoExh9WwmN1/aHlCM6AbppjcEe7zbCb0Vsqrgex4eLpDi3AlOKqq0Dh7BP2+FFINT++JcCtVEQlacDOVv1+B85aHp4+RSZuDKuiXqIdhMchJseOTOK3cfAJkeDTxK/YsQsv3LsDokESknxVASltauq5aaJQpvimOL+f2v2oq+2/tL8aXpVdYvlDpw8mSMDz+qUQ17CCGHFaJfPUSolprlIE79W3/LeJr/98hLR9lBIClbJgRJhQ==</Modulus><Exponent>AQAB</Exponent></RSAKeyValue>",
                                                           New System.Globalization.CultureInfo("de-DE"))


        ' SynchronizationContext.Current comes from the calling thread, so this must run on the UI
        ' thread; on a worker thread it can be Nothing.
        Dim UpdateManagerForm = New UpdaterUI(UpdateManager, SynchronizationContext.Current)
        UpdateManagerForm.ShowUserInterface()

    End Sub

    ''' <summary>
    ''' Logs the error held in the global Err object, shows it and reacts to it; the callers in this
    ''' file call it from a Catch block, where Err.Number is set from the caught exception.
    ''' </summary>
    Public Sub Fehlermeldung(ErrString As String, dev As Integer)

        ' The branch depends on Err.Number, not on ErrString. ErrString appears only in the Case
        ' Else text, and dev only in the 9999 text.
        Select Case Err.Number
            Case 5 'Char in INT
                Write_Log(Err.Number, "Fehler! Es liegen zu einem Sensor keine Daten mehr vor." & vbNewLine & vbNewLine & "Bitte wenden Sie sich an den Support." & vbNewLine & vbNewLine & vbNewLine & "ID :  " & AktuelleSerialID & vbNewLine & "Fehlernummer :  " & Err.Number, "Eventlog.log")
                MessageBox.Show("Fehler! Es liegen zu einem Sensor keine Daten mehr vor." & vbNewLine & vbNewLine & "Bitte wenden Sie sich an den Support." & vbNewLine & vbNewLine & vbNewLine & "ID :  " & AktuelleSerialID & vbNewLine & "Fehlernummer :  " & Err.Number, "Sensordaten fehlen !", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Only this case ends the program. DoExit is set before Application.Exit, as at
                ' every other place the program quits.
                DoExit = True
                Application.Exit()
            Case 91 'Massenmeldung
                Write_Log(Err.Number.ToString, "Fehler beim Datenabruf! Die Hinterlegte Seriennummer ist nicht korrekt/existiert nicht oder es liegen keine Daten vor." & vbNewLine & vbNewLine & "Bitte prüfen Sie die eingegebene Seriennummer oder wenden sich an den Support." & vbNewLine & vbNewLine & vbNewLine & "ID :  " & AktuelleSerialID & vbNewLine & "Fehlernummer :  " & Err.Number, "Eventlog.log")
                MessageBox.Show("Fehler beim Datenabruf! Die Hinterlegte Seriennummer ist nicht korrekt/existiert nicht oder es liegen keine Daten vor." & vbNewLine & vbNewLine & "Bitte prüfen Sie die eingegebene Seriennummer oder wenden sich an den Support." & vbNewLine & vbNewLine & vbNewLine & "ID :  " & AktuelleSerialID & vbNewLine & "Fehlernummer :  " & Err.Number, "Fehler beim Datenabruf!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' The other cases keep the program running but mark both status labels red with
                ' FEHLER and stop TimerDatenabruf, so polling stays off until the timer is started
                ' again.
                lblAbruf1.BackColor = System.Drawing.Color.Red
                lblAbruf2.BackColor = System.Drawing.Color.Red
                lblAbruf1.Text = "FEHLER"
                lblAbruf2.Text = "FEHLER"
                TimerDatenabruf.Stop()
            Case 9999
                Write_Log(Err.Number, "Fehler beim Datenabruf! Die Hinterlegte Seriennummer bei Sensor " & dev & " ist nicht korrekt/existiert nicht." & vbNewLine & vbNewLine & "Bitte prüfen Sie die eingegebene Seriennummer oder wenden sich an den Support." & vbNewLine & vbNewLine & vbNewLine & "ID :  " & AktuelleSerialID & vbNewLine & "Fehlernummer :  " & Err.Number, "Eventlog.log")
                MessageBox.Show("Fehler beim Datenabruf! Die Hinterlegte Seriennummer bei Sensor " & dev & " ist nicht korrekt/existiert nicht." & vbNewLine & vbNewLine & "Bitte prüfen Sie die eingegebene Seriennummer oder wenden sich an den Support." & vbNewLine & vbNewLine & vbNewLine & "ID :  " & AktuelleSerialID & vbNewLine & "Fehlernummer :  " & Err.Number, "Fehler beim Datenabruf!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                lblAbruf1.BackColor = System.Drawing.Color.Red
                lblAbruf2.BackColor = System.Drawing.Color.Red
                lblAbruf1.Text = "FEHLER"
                lblAbruf2.Text = "FEHLER"
                TimerDatenabruf.Stop()
            Case Else 'alles Andere!
                Write_Log("unknow", "Fehler! Es liegt ein unbekannter Fehler vor. " & vbNewLine & vbNewLine & "Bitte wenden Sie sich an den Support." & vbNewLine & vbNewLine & vbNewLine & "ID :  " & AktuelleSerialID & vbNewLine & "Fehlernummer :  " & Err.Number & vbNewLine & "Message :" & ErrString, "Eventlog.log")
                MessageBox.Show("Fehler! Es liegt ein unbekannter Fehler vor. " & vbNewLine & vbNewLine & "Bitte wenden Sie sich an den Support." & vbNewLine & vbNewLine & vbNewLine & "ID :  " & AktuelleSerialID & vbNewLine & "Fehlernummer :  " & Err.Number & vbNewLine & "Message :" & ErrString, "unbekannter Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                lblAbruf1.BackColor = System.Drawing.Color.Red
                lblAbruf2.BackColor = System.Drawing.Color.Red
                lblAbruf1.Text = "FEHLER"
                lblAbruf2.Text = "FEHLER"
                TimerDatenabruf.Stop()
        End Select
    End Sub

    ''' <summary>
    ''' Appends one framed entry per call: the ID, the current time and the message. File.AppendText
    ''' creates the file when it is missing, and any I/O failure is swallowed, so logging never
    ''' passes an error to the caller.
    ''' </summary>
    Public Sub Write_Log(ByVal ID As String, ByVal Message As String, Optional ByVal LogFileName As String = "")

        ' The path is rebuilt here, so entries go to EventLog.log in the startup folder whatever
        ' LogFileName the caller passes.
        LogFileName = Application.StartupPath & "\EventLog.log"


        Try
            ' Create a new log file if one does NOT exist. If the file exists - Append to the previous line
            Dim LogDatei As StreamWriter = File.AppendText(LogFileName)

            LogDatei.WriteLine("###########################################" & vbNewLine)
            LogDatei.WriteLine("ErrID:" & ID & vbNewLine)
            LogDatei.WriteLine(Now)
            LogDatei.WriteLine(Message & vbNewLine)
            LogDatei.WriteLine("###########################################" & vbNewLine)


            ' Close flushes the buffered lines and releases the file for the next call.
            LogDatei.Close()
        Catch ex As Exception

        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Copies the twenty channel aliases onto the twenty battery controls by fixed position; the
    ''' count does not follow Devices.
    ''' </summary>
    Public Sub BezeichnungZuweisen()
        Battery1.Bezeichnung = Ch1Alias
        Battery2.Bezeichnung = Ch2Alias
        Battery3.Bezeichnung = Ch3Alias
        Battery4.Bezeichnung = Ch4Alias
        Battery5.Bezeichnung = Ch5Alias
        Battery6.Bezeichnung = Ch6Alias
        Battery7.Bezeichnung = Ch7Alias
        Battery8.Bezeichnung = Ch8Alias
        Battery9.Bezeichnung = Ch9Alias
        Battery10.Bezeichnung = Ch10Alias
        Battery11.Bezeichnung = Ch11Alias
        Battery12.Bezeichnung = Ch12Alias
        Battery13.Bezeichnung = Ch13Alias
        Battery14.Bezeichnung = Ch14Alias
        Battery15.Bezeichnung = Ch15Alias
        Battery16.Bezeichnung = Ch16Alias
        Battery17.Bezeichnung = Ch17Alias
        Battery18.Bezeichnung = Ch18Alias
        Battery19.Bezeichnung = Ch19Alias
        Battery20.Bezeichnung = Ch20Alias

    End Sub

    ''' <summary>
    ''' Appends the twenty serials, so index 0 is channel 1 and index 19 is channel 20. Add does not
    ''' clear the list first, which is why Form1_Load clears SerialArray before calling this.
    ''' </summary>
    Public Sub SerialArrayFüllen()
        SerialArray.Add(Ch1Ser)
        SerialArray.Add(Ch2Ser)
        SerialArray.Add(Ch3Ser)
        SerialArray.Add(Ch4Ser)
        SerialArray.Add(Ch5Ser)
        SerialArray.Add(Ch6Ser)
        SerialArray.Add(Ch7Ser)
        SerialArray.Add(Ch8Ser)
        SerialArray.Add(Ch9Ser)
        SerialArray.Add(Ch10Ser)
        SerialArray.Add(Ch11Ser)
        SerialArray.Add(Ch12Ser)
        SerialArray.Add(Ch13Ser)
        SerialArray.Add(Ch14Ser)
        SerialArray.Add(Ch15Ser)
        SerialArray.Add(Ch16Ser)
        SerialArray.Add(Ch17Ser)
        SerialArray.Add(Ch18Ser)
        SerialArray.Add(Ch19Ser)
        SerialArray.Add(Ch20Ser)

    End Sub

    ''' <summary>
    ''' Uses the same layout as SerialArray: AliasArray(i) belongs to channel i+1, and AlarmEmail
    ''' and Form1_Load read it by that index.
    ''' </summary>
    Public Sub AliasArrayFüllen()
        AliasArray.Add(Ch1Alias)
        AliasArray.Add(Ch2Alias)
        AliasArray.Add(Ch3Alias)
        AliasArray.Add(Ch4Alias)
        AliasArray.Add(Ch5Alias)
        AliasArray.Add(Ch6Alias)
        AliasArray.Add(Ch7Alias)
        AliasArray.Add(Ch8Alias)
        AliasArray.Add(Ch9Alias)
        AliasArray.Add(Ch10Alias)
        AliasArray.Add(Ch11Alias)
        AliasArray.Add(Ch12Alias)
        AliasArray.Add(Ch13Alias)
        AliasArray.Add(Ch14Alias)
        AliasArray.Add(Ch15Alias)
        AliasArray.Add(Ch16Alias)
        AliasArray.Add(Ch17Alias)
        AliasArray.Add(Ch18Alias)
        AliasArray.Add(Ch19Alias)
        AliasArray.Add(Ch20Alias)


    End Sub

    ''' <summary>
    ''' Uses the same twenty-slot layout, with index i for channel i+1.
    ''' </summary>
    Public Sub GrenzWertArrayFüllen()
        GrenzWertArray.Add(Ch1Grenzwert)
        GrenzWertArray.Add(Ch2Grenzwert)
        GrenzWertArray.Add(Ch3Grenzwert)
        GrenzWertArray.Add(Ch4Grenzwert)
        GrenzWertArray.Add(Ch5Grenzwert)
        GrenzWertArray.Add(Ch6Grenzwert)
        GrenzWertArray.Add(Ch7Grenzwert)
        GrenzWertArray.Add(Ch8Grenzwert)
        GrenzWertArray.Add(Ch9Grenzwert)
        GrenzWertArray.Add(Ch10Grenzwert)
        GrenzWertArray.Add(Ch11Grenzwert)
        GrenzWertArray.Add(Ch12Grenzwert)
        GrenzWertArray.Add(Ch13Grenzwert)
        GrenzWertArray.Add(Ch14Grenzwert)
        GrenzWertArray.Add(Ch15Grenzwert)
        GrenzWertArray.Add(Ch16Grenzwert)
        GrenzWertArray.Add(Ch17Grenzwert)
        GrenzWertArray.Add(Ch18Grenzwert)
        GrenzWertArray.Add(Ch19Grenzwert)
        GrenzWertArray.Add(Ch20Grenzwert)
    End Sub

    ''' <summary>
    ''' Loads the settings from XMLSet into form fields. A missing element yields Nothing, and each
    ''' string value is converted implicitly to its field's type.
    ''' </summary>
    Public Sub Werte()
        ' Host, port, user and password stay in their stored encrypted form; AlarmEmail decrypts
        ' them only when a mail goes out.
        MailUser = XMLSet.<doc>.<Mail>.<Username>.Value
        MailPass = XMLSet.<doc>.<Mail>.<Pass>.Value
        MailHost = XMLSet.<doc>.<Mail>.<Host>.Value
        MailPort = XMLSet.<doc>.<Mail>.<Port>.Value
        MailEmpfänger = XMLSet.<doc>.<Mail>.<Empfänger>.Value
        MailBetreff = XMLSet.<doc>.<Mail>.<Betreff>.Value
        MailText = XMLSet.<doc>.<Mail>.<Text>.Value
        MailHTML = XMLSet.<doc>.<Mail>.<HTML>.Value
        MailSSL = XMLSet.<doc>.<Mail>.<SSL>.Value

        AutoUpdate = XMLSet.<doc>.<Programm>.<AutoUpdate>.Value
        AutoStart = XMLSet.<doc>.<Programm>.<AutoStart>.Value
        ' Devices is overwritten later by SerialsAbfragen or DevicesAbfragen, whichever runs last.
        Devices = XMLSet.<doc>.<Programm>.<Devices>.Value
        Kundennummer = XMLSet.<doc>.<Programm>.<KdNr>.Value
        AlarmSpg = XMLSet.<doc>.<Alarm>.<Spannung>.Value

    End Sub

    ''' <summary>
    ''' Gets the serials for Kundennummer, counts the non-empty ones into Devices, and lists that
    ''' many entries, in array order, in ComboBox1 and SerialArrayAbruf.
    ''' </summary>
    Public Sub SerialsAbfragen()
        Dim Seriennummern() As String
        Dim Count As Short = 0
        Seriennummern = Abfrage.Seriennummern(Kundennummer)


        For X As Integer = 0 To Seriennummern.Count - 1
            If Seriennummern(X) <> "" Then
                Count += 1
            End If
        Next
        ' Example: {"111", "222", ""} gives Count 2, so Devices becomes 2 and only the first two
        ' entries are listed.
        Devices = Count

        ' A filler entry at index 0 moves the real serials to indexes 1..Count, so ComboBox1 index
        ' k matches SerialArrayAbruf index k+1. The list is not cleared, so a second call appends
        ' to it.
        SerialArrayAbruf.Add("0000000")

        For X As Integer = 0 To Count - 1
            ComboBox1.Items.Add(Seriennummern(X))
            SerialArrayAbruf.Add(Seriennummern(X))
        Next

    End Sub


    ''' <summary>
    ''' Fills the Volt series with the newest Lim readings for SerialArray(SerArray). Form1_Load
    ''' passes 0 and 6, which gives the six latest values of channel 1.
    ''' </summary>
    Public Sub SpannungDiagrammArrayFüllen(SerArray As Integer, Lim As Integer)
        Try
            ' Set before the lookup, so Fehlermeldung shows which index was being read.
            AktuelleSerialID = "SerialID   " & SerArray
            Dim Serial As String = Convert.ToString(SerialArray.Item(SerArray))
            ' The serial goes in as a parameter. LIMIT is built from Lim, an Integer, so only a
            ' number reaches the SQL text. Rows come newest first by DatenID and are added in that
            ' order.
            Dim query As String = "Select Wert,Time FROM tblDaten WHERE tblDaten.SerialID = (Select tblSerial.SerialID FROM tblSerial Where tblSerial.Serial = @Serial)  Order By DatenID DESC LIMIT " & Lim & " "

            ' conn is shared by every query here, and ConnectionString can be changed only while
            ' it is closed, so each method closes it both on success and in its Catch.
            conn.ConnectionString = Zugang

            Try
                ' Clearing first means a failed query leaves an empty chart rather than stale
                ' points.
                ChartVerlauf.Series("Volt").Points.Clear()
                conn.Open()
                Dim r As MySqlDataReader

                Dim cmd As New MySqlCommand(query, conn)
                cmd.Parameters.AddWithValue("@Serial", Serial)
                r = cmd.ExecuteReader()

                ' Time is added as a string X value, so the points are spaced by their order and
                ' not by their time.
                While r.Read()
                    ChartVerlauf.Series("Volt").Points.AddXY(r.GetString("Time"), r.GetDecimal("Wert"))

                End While
                conn.Close()

            Catch ex As Exception
                conn.Close()
                Fehlermeldung(ex.StackTrace, 0)
            End Try

        Catch ex As Exception
            ' The outer handler catches failures before the connection opens, such as a SerArray
            ' beyond the last index.
            conn.Close()
            Fehlermeldung(ex.StackTrace, 0)
        End Try
    End Sub


    ''' <summary>
    ''' Looks up KundenID for Kundennummer; DevicesAbfragen depends on this having run first.
    ''' </summary>
    Public Sub KundenIdAbfragen()
        Try
            Dim query As String
            query = "SELECT KundenID  FROM tblKunde WHERE KdNr=@KdNr"

            Dim cmd As New MySqlCommand()
            cmd.Connection = conn
            conn.ConnectionString = Zugang
            cmd.CommandText = query
            cmd.Parameters.AddWithValue("@KdNr", Kundennummer)

            conn.Open()

            ' ExecuteScalar returns the first column of the first row, or Nothing when no customer
            ' matches.
            KundenID = cmd.ExecuteScalar()
            conn.Close()
        Catch ex As Exception
            conn.Close()
            Fehlermeldung(ex.StackTrace, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Counts the serial rows of KundenID into Devices; COUNT gives 0 when there are none.
    ''' </summary>
    Public Sub DevicesAbfragen()
        Try
            Dim query As String
            query = "SELECT COUNT(SerialID) As Ergebnis FROM tblSerial WHERE KundenID =@KundenID"

            Dim cmd As New MySqlCommand()
            cmd.Connection = conn
            conn.ConnectionString = Zugang
            cmd.CommandText = query
            cmd.Parameters.AddWithValue("@KundenID", KundenID)
            conn.Open()
            Devices = cmd.ExecuteScalar()
            conn.Close()
        Catch ex As Exception
            conn.Close()
            Fehlermeldung(ex.StackTrace, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Alarm für Gerät i unter seinem Grenzwert: eine E-Mail, wenn der E-Mail Alarm eingeschaltet
    ''' ist, und eine PushOver-Nachricht, wenn PushOver eingeschaltet ist. Läuft aus dem Timer, daher
    ''' landet ein Fehler im EventLog und wird weder gezeigt noch geworfen.
    ''' </summary>
    Public Sub AlarmEmail(ByVal i As Integer)
        Dim Crypt As New cCrypt
        ' Built once and used for both channels. Example: MailText "Alarm", alias "Keller", 11.8
        ' and time t give "Alarm", a line break, then "Keller: 11.8 V, t". Index i must exist in
        ' all three lists.
        Dim Meldung As String = MailText & vbNewLine & AliasArray(i) & ": " & SpannungArray(i) & " V, " & ZeitArray(i)

        ' The mail part runs only when AlarmSpg, read from the Alarm/Spannung setting, is set.
        If AlarmSpg Then
            Try
                ' One cCrypt instance decrypts every value. Each Decrypt replaces DecryptedString,
                ' so each result is copied before the next call.
                Crypt.Decrypt(256, MailHost, "<encryption-key>")
                Dim Host As String = Crypt.DecryptedString
                Crypt.Decrypt(256, MailPort, "<encryption-key>")
                Dim Port As String = Crypt.DecryptedString
                Crypt.Decrypt(256, MailUser, "<encryption-key>")
                Dim User As String = Crypt.DecryptedString
                Crypt.Decrypt(256, MailPass, "<encryption-key>")
                MailSenden(Host, Port, User, Crypt.DecryptedString, MailSSL, MailHTML, MailEmpfänger, MailBetreff, Meldung)
            Catch ex As Exception
                ' A failed decryption or send ends only the mail part; the PushOver part still
                ' runs.
                Write_Log("Mail", "Die Alarm-E-Mail konnte nicht gesendet werden." & vbNewLine & ex.Message, "Eventlog.log")
            End Try
        End If

        If PushOverEnabled Then
            Try
                Crypt.Decrypt(256, PushOverUser, "<encryption-key>")
                ' The decrypted values go into form fields, so they remain set after this call.
                PushOverUser1 = Crypt.DecryptedString
                Crypt.Decrypt(256, PushOverApplication, "<encryption-key>")
                PushOverApplication1 = Crypt.DecryptedString
                ' The mail subject is reused as the push title.
                Dim Push As New PushoverClient(PushOverApplication1)
                Push.Push(MailBetreff, Meldung, PushOverUser1)
            Catch ex As Exception
                Write_Log("PushOver", "Die PushOver-Nachricht konnte nicht gesendet werden." & vbNewLine & ex.Message, "Eventlog.log")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Sendet eine E-Mail über den angegebenen Server; mit Passwort meldet sie sich dort an. Ein
    ''' Fehler geht an den Aufrufer.
    ''' </summary>
    Public Shared Sub MailSenden(Host As String, Port As String, User As String, Pass As String, SSL As Boolean, HTML As Boolean, Empfänger As String, Betreff As String, Text As String)
        ' User is both the sender address and the login name.
        Using Mail As New MailMessage(User, Empfänger, Betreff, Text)
            Mail.IsBodyHtml = HTML
            ' CInt throws for a non-numeric port, and that error goes to the caller like a failed
            ' send; the Using blocks still dispose the client and the message.
            Using Smtp As New SmtpClient(Host, CInt(Port))
                Smtp.EnableSsl = SSL
                ' With an empty password no credentials are set, and the server is contacted
                ' without a login.
                If Pass <> "" Then
                    Smtp.Credentials = New System.Net.NetworkCredential(User, Pass)
                End If
                Smtp.Send(Mail)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Legt eine Verknüpfung an, wie Windows-Programme es tun: über das Shell-Objekt des Windows
    ''' Script Host.
    ''' </summary>
    Public Sub CreateShortcut(ByVal sLinkFile As String, ByVal sTargetFile As String, ByVal sArguments As String, ByVal sDescription As String, ByVal sWorkingDir As String)
        ' CreateObject with calls on Object needs late binding; Save writes the shortcut to
        ' sLinkFile.
        Dim Shell As Object = CreateObject("WScript.Shell")
        Dim Link As Object = Shell.CreateShortcut(sLinkFile)
        Link.TargetPath = sTargetFile
        Link.Arguments = sArguments
        Link.Description = sDescription
        Link.WorkingDirectory = sWorkingDir
        Link.Save()
    End Sub

End Class
