Imports MySql.Data.MySqlClient

Partial Public Class Form1
    Inherits MetroSuite.MetroForm

    Private Sub EinstellungenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EinstellungenToolStripMenuItem1.Click
        frmSettings.Show()
    End Sub

    Private Sub InfoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles InfoToolStripMenuItem1.Click
        AboutBox1.Show()
    End Sub

    ''' <summary>
    ''' Each tick reads and redraws every device; how often depends on the timer interval set
    ''' elsewhere.
    ''' </summary>
    Private Sub TimerDatenabruf_Tick(sender As Object, e As EventArgs) Handles TimerDatenabruf.Tick
        SpannungAbrufen()
    End Sub


    ''' <summary>
    ''' Reads the newest value for each of the first Devices serials, shows it with its time, then
    ''' sets the window icon. Any exception ends the whole pass, so devices after the failing one
    ''' keep their old display until a later tick.
    ''' </summary>
    Sub SpannungAbrufen()
        Try

            ' SpannungArray and ZeitArray are emptied first so that Insert(a, ...) in the loop,
            ' which runs from 0 upward, puts device a at index a.
            SpannungArray.Clear()
            ZeitArray.Clear()
            Dim arduinoID As String = "2018141201P"
            Dim Rueckgabe As String
            Dim Spannung As String = ""

            Dim sqlQuery As String = "SELECT Wert FROM tblDaten, tblSerial WHERE tblDaten.SerialID = (SELECT tblSerial.SerialID FROM tblSerial Where tblSerial.Serial = '" & arduinoID & "')  Order By DatenID DESC LIMIT 1 "     'Datensatz auslesen zum Abruf der neuesten Werte

            Dim sqlComm As New MySqlCommand

            ' The same shared connection is used here and in ZeitAbrufen, so it must be closed
            ' again before ZeitAbrufen opens it.
            sqlComm.Connection = conn
            conn.ConnectionString = Zugang

            For a = 0 To Devices - 1
                ' Kept so the Catch can report which device was being read.
                iaktual = a
                AktuelleSerialID = "SerialNumb   " & SerialArray(a)
                ' The newest row is the one with the highest DatenID, not the latest Time. Value
                ' and time come from two separate queries, each taking the highest DatenID at its
                ' own moment.
                sqlQuery = "SELECT Wert FROM tblDaten, tblSerial WHERE tblDaten.SerialID = (SELECT tblSerial.SerialID FROM tblSerial Where tblSerial.Serial = @serial)  Order By DatenID DESC LIMIT 1 "     'Datensatz auslesen zum Abruf der neuesten Werte
                sqlComm.CommandText = sqlQuery
                ' The command object is reused for every device, so the previous @serial has to be
                ' removed before adding the new one.
                sqlComm.Parameters.Clear()
                sqlComm.Parameters.AddWithValue("@serial", SerialArray(a))
                ' An empty serial raises error 9999, which jumps to the Catch and stops reading
                ' the remaining devices.
                If SerialArray(a) = "" Then
                    Error 9999
                End If
                conn.Open()
                ' If no row matches the serial, Rueckgabe is Nothing. Replace then throws, and the
                ' Catch ends this tick.
                Rueckgabe = sqlComm.ExecuteScalar

                ' Stored with a dot as decimal separator. SpannungZuweisen turns it back into a
                ' comma before CDec.
                Spannung = Rueckgabe.Replace(",", ".")
                SpannungArray.Insert(a, Spannung)
                ' Closed before ZeitAbrufen runs, because opening a connection that is already
                ' open throws.
                conn.Close()

                SpannungZuweisen(a, Spannung, ZeitAbrufen(a))

            Next
            ' AlarmAufgelaufen is set by SpannungZuweisen during the loop, so the icon reflects
            ' only this pass.
            If AlarmAufgelaufen = True Then
                Me.Icon = My.Resources.iconfinder_battery_caution_118937
            Else
                Me.Icon = My.Resources.iconfinder_battery_118845
            End If
            ' Reset so the next tick starts without an alarm until a device sets it again.
            AlarmAufgelaufen = False
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
            ' Reached only when every device was read without an exception, so these labels show
            ' the last complete pass.
            lblAbruf1.Text = Date.Now
            lblAbruf2.Text = Date.Now

        Catch ex As Exception

            ' Closing here lets the next tick open the connection again after a failure mid-loop.
            conn.Close()
            ' The device number is 1-based, matching Battery1 to Battery20.
            Fehlermeldung(ex.StackTrace, iaktual + 1)

        End Try

    End Sub

    ''' <summary>
    ''' Returns the Time of the newest row for device i, formatted as day.month.two-digit year, then
    ''' 24-hour hours and minutes. An exception goes on to the caller's Catch, which reports it for
    ''' this device and ends the pass.
    ''' </summary>
    Function ZeitAbrufen(ByVal i As Integer)

        Try
            Dim arduinoID As String = "2018141201P"
            Dim Datum As DateTime
            Dim Zeitstring As String = ""

            Dim sqlQuery As String = "SELECT Time FROM tblDaten, tblSerial WHERE tblDaten.SerialID = (SELECT tblSerial.SerialID FROM tblSerial Where tblSerial.Serial = '" & arduinoID & "')  Order By DatenID DESC LIMIT 1 "    'Datensatz auslesen zum Abruf der neuesten Werte

            ' A fresh command per call, so no old parameter needs clearing.
            Dim sqlComm As New MySqlCommand

            sqlComm.Connection = conn
            conn.ConnectionString = Zugang
            sqlQuery = "SELECT Time FROM tblDaten, tblSerial WHERE tblDaten.SerialID = (SELECT tblSerial.SerialID FROM tblSerial Where tblSerial.Serial = @serial)  Order By DatenID DESC LIMIT 1 "
            sqlComm.CommandText = sqlQuery
            sqlComm.Parameters.AddWithValue("@serial", SerialArray(i))
            ' Requires conn to be closed on entry; SpannungAbrufen closes it before calling.
            conn.Open()

            Datum = sqlComm.ExecuteScalar
            Zeitstring = Datum.ToString("dd.MM.yy - HH:mm")
            ' SpannungAbrufen empties ZeitArray before its loop, so this puts device i at index i.
            ZeitArray.Insert(i, Zeitstring)
            conn.Close()
            Return Zeitstring

        Catch ex As Exception
            conn.Close()
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Shows value and time on control Battery(i + 1) and checks the value against Ch(i +
    ''' 1)Grenzwert. An index outside 0 to 19 changes nothing. Any value that CDec cannot read
    ''' throws to the caller's Catch.
    ''' </summary>
    Function SpannungZuweisen(ByVal i As Integer, Spannung As String, Zeitwert As String)

        Select Case i
            Case 0
                With Battery1
                    ' CDec reads the string by the current culture, so the comma form is read as a
                    ' decimal only where the comma is the decimal separator.
                    .Spannung = CDec(Spannung.Replace(".", ","))
                    .DatumZeit = Zeitwert
                    ' Val reads both texts with a dot as decimal separator, so value and limit are
                    ' compared as numbers. A value equal to the limit counts as fine and takes the
                    ' Else branch.
                    If Val(Spannung) < Val(Ch1Grenzwert) Then
                        ' Every low reading counts for the window icon. Slot i + 1 holds the alarm
                        ' count for device i. Counts 0, 1 and 2 pass, so one low stretch sends at
                        ' most three e-mails; from the fourth low reading on the picture stays as
                        ' it is.
                        AlarmAufgelaufen = True
                        If AlertArrayList(i + 1) <= 2 Then
                            .BackgroundImage = My.Resources.iconfinder_battery_caution_1189371
                            AlertArrayList(i + 1) = AlertArrayList(i + 1) + 1
                            AlarmEmail(i)
                            'Meldung
                        End If
                    Else
                        ' A reading at or above the limit ends the low stretch and sets the count
                        ' back to 0, so the next drop sends e-mails again.
                        .BackgroundImage = My.Resources.iconfinder_battery_1188451
                        AlertArrayList(i + 1) = 0
                    End If
                End With
            ' Cases 1 to 19 repeat case 0 for the next control, limit and alarm slot. A change to
            ' the alarm rule has to be made in all twenty cases.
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

        Return True

    End Function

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
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub LizenzToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles LizenzToolStripMenuItem1.Click
        Dim regKeyForm As New MgmLic_frmLicense()
        If regKeyForm.ShowDialog() = DialogResult.OK Then
            If MgmLic_EncodeSerial(regKeyForm.txtKey.Text) Then
                Lizenznummer = regKeyForm.txtKey.Text
                XMLSet.Elements("doc").Elements("Programm").Elements("Key").Value = Lizenznummer                           'Lizenzkey speichern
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
        Dim Zeilen() As Integer = {6, 12, 24, 72, 144}
        SpannungDiagrammArrayFüllen(comAuswahl.SelectedIndex, Zeilen(comZeit.SelectedIndex))
    End Sub

    Private Sub btnDrucken_Click(sender As Object, e As EventArgs) Handles btnDrucken.Click
        ChartVerlauf.Printing.Print(True)
    End Sub

    Private Sub Page1_Click(sender As Object, e As EventArgs) Handles Page1.Click
        SpannungAbrufen()
    End Sub

End Class
