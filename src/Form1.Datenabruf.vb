Imports MySql.Data.MySqlClient

Partial Public Class Form1
    Inherits MetroSuite.MetroForm

    ''' <summary>
    ''' Show opens the settings form without blocking, so the main form stays usable while the
    ''' settings are edited.
    ''' </summary>
    Private Sub EinstellungenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EinstellungenToolStripMenuItem1.Click
        frmSettings.Show()
    End Sub

    ''' <summary>
    ''' Show opens the info box without blocking, beside the main form.
    ''' </summary>
    Private Sub InfoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles InfoToolStripMenuItem1.Click
        AboutBox1.Show()
    End Sub

    ''' <summary>
    ''' Each tick runs one full round over all devices, the same work a click on Page1 starts.
    ''' </summary>
    Private Sub TimerDatenabruf_Tick(sender As Object, e As EventArgs) Handles TimerDatenabruf.Tick
        SpannungAbrufen()
    End Sub


    ''' <summary>
    ''' Reads, for each of the first Devices entries of SerialArray, the newest voltage and its time
    ''' from the database and passes both to SpannungZuweisen, which updates that device's display
    ''' and alarm counter. After the loop the window icon shows whether any device was below its
    ''' limit in this round. Any exception ends the round at the failing device, and the Catch
    ''' closes the shared connection and reports it.
    ''' </summary>
    Sub SpannungAbrufen()
        Try

            ' Both lists start empty each round, so Insert at index a stays in range only because
            ' the devices are visited in ascending order.
            SpannungArray.Clear()
            ZeitArray.Clear()
            Dim arduinoID As String = "2018141201P"
            Dim Rueckgabe As String
            Dim Spannung As String = ""

            Dim sqlQuery As String = "SELECT Wert FROM tblDaten, tblSerial WHERE tblDaten.SerialID = (SELECT tblSerial.SerialID FROM tblSerial Where tblSerial.Serial = '" & arduinoID & "')  Order By DatenID DESC LIMIT 1 "     'Datensatz auslesen zum Abruf der neuesten Werte

            ' One command object serves every device; only its parameter changes from pass to
            ' pass.
            Dim sqlComm As New MySqlCommand

            ' conn is the single shared connection, so it must be closed again before ZeitAbrufen
            ' runs, because that method opens the same connection.
            sqlComm.Connection = conn
            conn.ConnectionString = Zugang

            ' Devices is text from the settings file and is converted to a number here; with
            ' Devices = "3" the loop visits indexes 0, 1 and 2.
            For a = 0 To Devices - 1
                ' Kept in a shared field so the Catch can still name the failing device as iaktual
                ' + 1.
                iaktual = a
                AktuelleSerialID = "SerialNumb   " & SerialArray(a)
                sqlQuery = "SELECT Wert FROM tblDaten, tblSerial WHERE tblDaten.SerialID = (SELECT tblSerial.SerialID FROM tblSerial Where tblSerial.Serial = @serial)  Order By DatenID DESC LIMIT 1 "     'Datensatz auslesen zum Abruf der neuesten Werte
                sqlComm.CommandText = sqlQuery
                ' Without clearing, each pass would add one more @serial parameter to the reused
                ' command.
                sqlComm.Parameters.Clear()
                sqlComm.Parameters.AddWithValue("@serial", SerialArray(a))
                ' An empty serial raises runtime error 9999, which lands in the Catch below,
                ' reports this device and ends the round.
                If SerialArray(a) = "" Then
                    Error 9999
                End If
                conn.Open()
                ' ExecuteScalar gives the first column of the first row, here the Wert of the
                ' newest record by DatenID; with no record it returns Nothing, and the Replace
                ' below then throws into the Catch.
                Rueckgabe = sqlComm.ExecuteScalar

                ' The voltage gets a point as decimal separator, so "12,6" becomes "12.6";
                ' SpannungZuweisen needs this form for Val.
                Spannung = Rueckgabe.Replace(",", ".")
                SpannungArray.Insert(a, Spannung)
                ' Closed before the call below, because ZeitAbrufen opens the same connection and
                ' Open on a connection that is already open fails.
                conn.Close()

                ' ZeitAbrufen runs first, as an argument, and reads the time of the same newest
                ' record; SpannungZuweisen then applies value, time and limit check to device a.
                SpannungZuweisen(a, Spannung, ZeitAbrufen(a))

            Next
            ' SpannungZuweisen sets AlarmAufgelaufen for any device below its limit in this round,
            ' so the caution icon means at least one device was low.
            If AlarmAufgelaufen = True Then
                Me.Icon = My.Resources.iconfinder_battery_caution_118937
            Else
                Me.Icon = My.Resources.iconfinder_battery_118845
            End If
            ' Reset after the icon is chosen so the next round starts without alarm; a round that
            ' ends in the Catch skips this reset.
            AlarmAufgelaufen = False
            ' The loop already closes the connection after each device; this closes it if it is
            ' still open.
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
            ' Both labels get the time of the round that just finished, turned into text in the
            ' current culture.
            lblAbruf1.Text = Date.Now
            lblAbruf2.Text = Date.Now

        Catch ex As Exception

            ' Closing here keeps a failed query from leaving the shared connection open for the
            ' next round.
            conn.Close()
            ' Only the stack trace and the one-based device number are passed on; a failure at
            ' index 2 reports device 3.
            Fehlermeldung(ex.StackTrace, iaktual + 1)

        End Try

    End Sub

    ''' <summary>
    ''' Returns the time of the newest record for SerialArray(i) as text with a two-digit day, month
    ''' and year, followed by 24-hour hours and minutes, and stores that text at index i of
    ''' ZeitArray. The method opens conn itself, so the caller must have closed it first; on an
    ''' error it closes the connection and rethrows.
    ''' </summary>
    Function ZeitAbrufen(ByVal i As Integer)

        Try
            Dim arduinoID As String = "2018141201P"
            Dim Datum As DateTime
            Dim Zeitstring As String = ""

            Dim sqlQuery As String = "SELECT Time FROM tblDaten, tblSerial WHERE tblDaten.SerialID = (SELECT tblSerial.SerialID FROM tblSerial Where tblSerial.Serial = '" & arduinoID & "')  Order By DatenID DESC LIMIT 1 "    'Datensatz auslesen zum Abruf der neuesten Werte

            ' A new command on each call, so its parameter list starts empty.
            Dim sqlComm As New MySqlCommand

            sqlComm.Connection = conn
            conn.ConnectionString = Zugang
            sqlQuery = "SELECT Time FROM tblDaten, tblSerial WHERE tblDaten.SerialID = (SELECT tblSerial.SerialID FROM tblSerial Where tblSerial.Serial = @serial)  Order By DatenID DESC LIMIT 1 "
            sqlComm.CommandText = sqlQuery
            sqlComm.Parameters.AddWithValue("@serial", SerialArray(i))
            conn.Open()

            ' The Time of the newest row by DatenID is the same row whose voltage SpannungAbrufen
            ' just read, as long as no new record arrives between the two queries.
            Datum = sqlComm.ExecuteScalar
            Zeitstring = Datum.ToString("dd.MM.yy - HH:mm")
            ' Insert at i works because SpannungAbrufen has cleared ZeitArray and calls this
            ' method for the indexes in ascending order.
            ZeitArray.Insert(i, Zeitstring)
            conn.Close()
            Return Zeitstring

        Catch ex As Exception
            conn.Close()
            ' Throw without an argument keeps the original stack trace, which SpannungAbrufen's
            ' Catch then reports.
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Shows the voltage and time on the display control for device index i (0 to 19, Battery1 to
    ''' Battery20) and checks the voltage against that channel's limit Ch(i+1)Grenzwert. Below the
    ''' limit it sets AlarmAufgelaufen and, for the first three low readings in a row, shows the
    ''' caution image, counts up AlertArrayList(i + 1) and calls AlarmEmail(i). A reading at or
    ''' above the limit shows the normal image and resets the counter. Any other i changes nothing.
    ''' </summary>
    Function SpannungZuweisen(ByVal i As Integer, Spannung As String, Zeitwert As String)

        Select Case i
            Case 0
                With Battery1
                    ' CDec parses with the current culture, so the point is turned back into a
                    ' comma: "12.6" becomes "12,6", which reads as 12.6 under a culture with a
                    ' comma decimal separator.
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    ' Val always reads a point as the decimal separator and stops at the first
                    ' other character, so Val("12.6") is 12.6 while a limit stored as "11,8" reads
                    ' as 11. A value equal to the limit counts as normal.
                    If Val(Spannung) < Val(Ch1Grenzwert) Then
                        AlarmAufgelaufen = True
                        ' The counter for index i sits at AlertArrayList(i + 1), so the list needs
                        ' at least i + 2 entries. At counter values 0, 1 and 2 a mail goes out and
                        ' the counter rises. From 3 on, further low readings send nothing and
                        ' leave the image as it is, so one low stretch gives three mails.
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        ' Once the reading is back at or above the limit the counter restarts, so
                        ' the next drop can again send up to three mails.
                        AlertArrayList(i + 1) = 0
                    End If
                End With
            ' Index 1 has the same steps as index 0, with Battery2, Ch2Grenzwert and counter
            ' AlertArrayList(2).
            Case 1
                With Battery2
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch2Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With
            ' Index 2 uses Battery3, Ch3Grenzwert and counter AlertArrayList(3).
            Case 2
                With Battery3
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch3Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With

            ' Index 3 uses Battery4, Ch4Grenzwert and counter AlertArrayList(4).
            Case 3
                With Battery4
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch4Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With
            ' Index 4 uses Battery5, Ch5Grenzwert and counter AlertArrayList(5).
            Case 4
                With Battery5
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch5Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With
            ' Index 5 uses Battery6, Ch6Grenzwert and counter AlertArrayList(6).
            Case 5
                With Battery6
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch6Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With
            ' Index 6 uses Battery7, Ch7Grenzwert and counter AlertArrayList(7).
            Case 6
                With Battery7
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch7Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With
            ' Index 7 uses Battery8, Ch8Grenzwert and counter AlertArrayList(8).
            Case 7
                With Battery8
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch8Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With
            ' Index 8 uses Battery9, Ch9Grenzwert and counter AlertArrayList(9).
            Case 8
                With Battery9
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch9Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With
            ' Index 9 uses Battery10, Ch10Grenzwert and counter AlertArrayList(10).
            Case 9
                With Battery10
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch10Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With
            ' Index 10 uses Battery11, Ch11Grenzwert and counter AlertArrayList(11).
            Case 10
                With Battery11
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch11Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With

            ' Index 11 uses Battery12, Ch12Grenzwert and counter AlertArrayList(12).
            Case 11
                With Battery12
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch12Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With
            ' Index 12 uses Battery13, Ch13Grenzwert and counter AlertArrayList(13).
            Case 12
                With Battery13
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch13Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With
            ' Index 13 uses Battery14, Ch14Grenzwert and counter AlertArrayList(14).
            Case 13
                With Battery14
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch14Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With
            ' Index 14 uses Battery15, Ch15Grenzwert and counter AlertArrayList(15).
            Case 14
                With Battery15
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch15Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With
            ' Index 15 uses Battery16, Ch16Grenzwert and counter AlertArrayList(16).
            Case 15
                With Battery16
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch16Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With
            ' Index 16 uses Battery17, Ch17Grenzwert and counter AlertArrayList(17).
            Case 16
                With Battery17
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch17Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With
            ' Index 17 uses Battery18, Ch18Grenzwert and counter AlertArrayList(18).
            Case 17
                With Battery18
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch18Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With
            ' Index 18 uses Battery19, Ch19Grenzwert and counter AlertArrayList(19).
            Case 18
                With Battery19
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch19Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With
            ' Index 19, the last one handled, uses Battery20, Ch20Grenzwert and counter
            ' AlertArrayList(20).
            Case 19
                With Battery20
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    If Val(Spannung) < Val(Ch20Grenzwert) Then
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With
        End Select

        ' The result is True for every i, including indexes that no case handles.
        Return True

    End Function

    ''' <summary>
    ''' DoExit is set first so that Form1_Closing sees the program itself ending and asks no
    ''' question.
    ''' </summary>
    Private Sub BeendeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeendeToolStripMenuItem.Click
        DoExit = True
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Jedes Beenden durch das Programm selbst setzt vorher DoExit. Schließt der Benutzer das Fenster,
    ''' wird erst nachgefragt, und bei Nein bleibt es offen.
    ''' </summary>
    Private Sub Form1_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If DoExit = False Then
            If MessageBox.Show("Soll die Batterieüberwachung wirklich beendet werden?", "Beenden", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                ' Cancel stops only this close; the form and all shared state stay as they were.
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The entered key is accepted only when MgmLic_EncodeSerial returns True. It is then kept in
    ''' Lizenznummer, written into the Key element of the settings file, and MgmLic_Init runs. A
    ''' cancelled dialog changes nothing.
    ''' </summary>
    Private Sub LizenzToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles LizenzToolStripMenuItem1.Click
        Dim regKeyForm As New MgmLic_frmLicense()
        If regKeyForm.ShowDialog() = DialogResult.OK Then
            If MgmLic_EncodeSerial(regKeyForm.txtKey.Text) Then
                Lizenznummer = regKeyForm.txtKey.Text
                XMLSet.Elements("doc").Elements("Programm").Elements("Key").Value = Lizenznummer                           'Lizenzkey speichern
                ' Saved to the same relative path the settings were loaded from, so the key is
                ' read again at the next start; which file that is depends on the working
                ' directory.
                XMLSet.Save("SetBatterieMonitor.xml")
                MsgBox("Lizenzschlüssel gültig")
                MgmLic_Init()
            Else
                MsgBox("Lizenzschlüssel ungültig")
            End If
        End If
    End Sub

    Private Sub UpdateToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles UpdateToolStripMenuItem1.Click
        UpdateSuchen()
    End Sub

    ''' <summary>
    ''' Zeichnet das Diagramm für das gewählte Gerät neu. Alle fünf Minuten liegt ein Wert vor, daher
    ''' hält jede Zeitspanne von comZeit so viele Zeilen.
    ''' </summary>
    Private Sub btnAktual_Click(sender As Object, e As EventArgs) Handles btnAktual.Click
        ' The index of comZeit picks the row count. At five minutes per row, 6, 12, 24, 72 or 144
        ' rows cover 30 minutes, 1, 2, 6 or 12 hours; index 3 gives 72 × 5 = 360 minutes. With
        ' nothing selected, SelectedIndex is -1 and the lookup throws.
        Dim Zeilen() As Integer = {6, 12, 24, 72, 144}
        SpannungDiagrammArrayFüllen(comAuswahl.SelectedIndex, Zeilen(comZeit.SelectedIndex))
    End Sub

    Private Sub btnDrucken_Click(sender As Object, e As EventArgs) Handles btnDrucken.Click
        ' True shows the print dialog before the chart is printed.
        ChartVerlauf.Printing.Print(True)
    End Sub

    Private Sub Page1_Click(sender As Object, e As EventArgs) Handles Page1.Click
        ' A click on the page starts a round at once, apart from the timer.
        SpannungAbrufen()
    End Sub

End Class
