Partial Public Class frmSettings
    Inherits MetroSuite.MetroForm

    ''' <summary>
    ''' Einstellungen Schreiben
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        'AutoStartOption
        If Not cbAutoStart.Checked = Form1.XMLSet.<doc>.<Programm>.<AutoStart>.Value Then
            ' Reached only when the box differs from the stored AutoStart value (Not applies to
            ' the whole comparison), so an unchanged setting touches no shortcut.
            If cbAutoStart.Checked = True Then
                Dim myStartUp As String
                ' The shortcut goes into the current user's Startup folder and points at
                ' BatterieMonitor.exe in the program's own directory; its file name must match the
                ' one checked and deleted below.
                myStartUp = Environment.GetFolderPath(Environment.SpecialFolder.Startup)
                ' Creates a Shortcut in the Startup
                Form1.CreateShortcut(myStartUp + "\BatterieMonitor.lnk", My.Application.Info.DirectoryPath + "\BatterieMonitor.exe", "", "", "")
            Else
                ' Turning AutoStart off removes that shortcut; saving continues either way.
                If My.Computer.FileSystem.FileExists(Environment.GetFolderPath(Environment.SpecialFolder.Startup) + "\BatterieMonitor.lnk") Then
                    My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.Startup) + "\BatterieMonitor.lnk")
                Else
                    ' Shown when the box was just unchecked but no shortcut exists, for example
                    ' after it was removed by hand.
                    MsgBox("AutoStart wurde bereits Deaktiviert.", MsgBoxStyle.OkOnly, "Autostart Deaktiviert")
                End If

            End If
        End If

        ' Encrypts the same six values that Load decrypts, with the same key text and 256 bits; an
        ' empty box gives an empty stored value because Encrypt skips empty text. Afterwards
        ' Form1's fields hold the encrypted form again.
        Dim Crypt As New cCrypt
        ''''  -> eigentliches einstellungen Speichern
        Crypt.Encrypt(256, tbMailUser.Text, "<encryption-key>")
        ' Each result is copied out before the next Encrypt call overwrites EncryptedString.
        Form1.MailUser = Crypt.EncryptedString

        Crypt.Encrypt(256, tbMailPass.Text, "<encryption-key>")
        Form1.MailPass = Crypt.EncryptedString

        Crypt.Encrypt(256, tbMailHost.Text, "<encryption-key>")
        Form1.MailHost = Crypt.EncryptedString

        Crypt.Encrypt(256, tbMailPort.Text, "<encryption-key>")
        Form1.MailPort = Crypt.EncryptedString

        Crypt.Encrypt(256, tbPushOverUser.Text, "<encryption-key>")
        Form1.PushOverUser = Crypt.EncryptedString

        Crypt.Encrypt(256, tbPushOverApplication.Text, "<encryption-key>")
        Form1.PushOverApplication = Crypt.EncryptedString


        ' The XML document gets the encrypted values from Form1, while recipient, subject and body
        ' are written as plain text straight from the boxes.
        Form1.XMLSet.<doc>.<Mail>.<Username>.Value = Form1.MailUser
        Form1.XMLSet.<doc>.<Mail>.<Pass>.Value = Form1.MailPass
        Form1.XMLSet.<doc>.<Mail>.<Host>.Value = Form1.MailHost
        Form1.XMLSet.<doc>.<Mail>.<Port>.Value = Form1.MailPort
        Form1.XMLSet.<doc>.<Mail>.<Empfänger>.Value = tbMailEmpf.Text
        Form1.XMLSet.<doc>.<Mail>.<Betreff>.Value = tbMailBetreff.Text
        Form1.XMLSet.<doc>.<Mail>.<Text>.Value = tbMailText.Text
        ' Booleans are stored in their text form, which the AutoStart comparison above reads back
        ' on the next save.
        Form1.XMLSet.<doc>.<Mail>.<HTML>.Value = cbHTML.Checked
        Form1.XMLSet.<doc>.<Mail>.<SSL>.Value = cbSSL.Checked

        Form1.XMLSet.<doc>.<PushOver>.<User>.Value = Form1.PushOverUser
        Form1.XMLSet.<doc>.<PushOver>.<Application>.Value = Form1.PushOverApplication
        Form1.XMLSet.<doc>.<PushOver>.<Enabled>.Value = cbPushOver.Checked

        Form1.XMLSet.<doc>.<Programm>.<AutoUpdate>.Value = cbAutoUpdate.Checked
        ' Stores the new AutoStart state that the next save compares against.
        Form1.XMLSet.<doc>.<Programm>.<AutoStart>.Value = cbAutoStart.Checked
        ' Devices comes from Form1, not from a control of this window, so it is written back
        ' unchanged.
        Form1.XMLSet.<doc>.<Programm>.<Devices>.Value = Form1.Devices
        Form1.XMLSet.<doc>.<Programm>.<KdNr>.Value = tbKdNr.Text
        Form1.XMLSet.<doc>.<Programm>.<Proxy>.Value = cbProxy.Checked
        ' The proxy flag, IP and port are written as text from this window's controls.
        Form1.XMLSet.<doc>.<Programm>.<IP>.Value = tbIp.Text
        Form1.XMLSet.<doc>.<Programm>.<Port>.Value = tbPort.Text

        Form1.XMLSet.<doc>.<Alarm>.<Spannung>.Value = cbAlarme.Checked

        ' If() returns the selected serial, or Form1.Ch1Ser when nothing is selected, so a channel
        ' whose serial was not in the list keeps its stored serial instead of becoming empty.
        Form1.XMLSet.<doc>.<Channel1>.<Seriennummer>.Value = If(ComSerCh1.SelectedItem, Form1.Ch1Ser)
        ' Alias and limit are written as typed. The channel values in Form1 are not updated here,
        ' so they take effect through the restart below.
        Form1.XMLSet.<doc>.<Channel1>.<Alias>.Value = tbAliCh1.Text
        Form1.XMLSet.<doc>.<Channel1>.<Grenzwert>.Value = tbGwCh1.Text
        ' Channels 2 to 20 follow the same pattern with their own controls and Form1 fallback.
        Form1.XMLSet.<doc>.<Channel2>.<Seriennummer>.Value = If(ComSerCh2.SelectedItem, Form1.Ch2Ser)
        Form1.XMLSet.<doc>.<Channel2>.<Alias>.Value = tbAliCh2.Text
        Form1.XMLSet.<doc>.<Channel2>.<Grenzwert>.Value = tbGwCh2.Text
        Form1.XMLSet.<doc>.<Channel3>.<Seriennummer>.Value = If(ComSerCh3.SelectedItem, Form1.Ch3Ser)
        Form1.XMLSet.<doc>.<Channel3>.<Alias>.Value = tbAliCh3.Text
        Form1.XMLSet.<doc>.<Channel3>.<Grenzwert>.Value = tbGwCh3.Text
        Form1.XMLSet.<doc>.<Channel4>.<Seriennummer>.Value = If(ComSerCh4.SelectedItem, Form1.Ch4Ser)
        Form1.XMLSet.<doc>.<Channel4>.<Alias>.Value = tbAliCh4.Text
        Form1.XMLSet.<doc>.<Channel4>.<Grenzwert>.Value = tbGwCh4.Text
        Form1.XMLSet.<doc>.<Channel5>.<Seriennummer>.Value = If(ComSerCh5.SelectedItem, Form1.Ch5Ser)
        Form1.XMLSet.<doc>.<Channel5>.<Alias>.Value = tbAliCh5.Text
        Form1.XMLSet.<doc>.<Channel5>.<Grenzwert>.Value = tbGwCh5.Text
        Form1.XMLSet.<doc>.<Channel6>.<Seriennummer>.Value = If(ComSerCh6.SelectedItem, Form1.Ch6Ser)
        Form1.XMLSet.<doc>.<Channel6>.<Alias>.Value = tbAliCh6.Text
        Form1.XMLSet.<doc>.<Channel6>.<Grenzwert>.Value = tbGwCh6.Text
        Form1.XMLSet.<doc>.<Channel7>.<Seriennummer>.Value = If(ComSerCh7.SelectedItem, Form1.Ch7Ser)
        Form1.XMLSet.<doc>.<Channel7>.<Alias>.Value = tbAliCh7.Text
        Form1.XMLSet.<doc>.<Channel7>.<Grenzwert>.Value = tbGwCh7.Text
        Form1.XMLSet.<doc>.<Channel8>.<Seriennummer>.Value = If(ComSerCh8.SelectedItem, Form1.Ch8Ser)
        Form1.XMLSet.<doc>.<Channel8>.<Alias>.Value = tbAliCh8.Text
        Form1.XMLSet.<doc>.<Channel8>.<Grenzwert>.Value = tbGwCh8.Text
        Form1.XMLSet.<doc>.<Channel9>.<Seriennummer>.Value = If(ComSerCh9.SelectedItem, Form1.Ch9Ser)
        Form1.XMLSet.<doc>.<Channel9>.<Alias>.Value = tbAliCh9.Text
        Form1.XMLSet.<doc>.<Channel9>.<Grenzwert>.Value = tbGwCh9.Text
        Form1.XMLSet.<doc>.<Channel10>.<Seriennummer>.Value = If(ComSerCh10.SelectedItem, Form1.Ch10Ser)
        Form1.XMLSet.<doc>.<Channel10>.<Alias>.Value = tbAliCh10.Text
        Form1.XMLSet.<doc>.<Channel10>.<Grenzwert>.Value = tbGwCh10.Text
        Form1.XMLSet.<doc>.<Channel11>.<Seriennummer>.Value = If(ComSerCh11.SelectedItem, Form1.Ch11Ser)
        Form1.XMLSet.<doc>.<Channel11>.<Alias>.Value = tbAliCh11.Text
        Form1.XMLSet.<doc>.<Channel11>.<Grenzwert>.Value = tbGwCh11.Text
        Form1.XMLSet.<doc>.<Channel12>.<Seriennummer>.Value = If(ComSerCh12.SelectedItem, Form1.Ch12Ser)
        Form1.XMLSet.<doc>.<Channel12>.<Alias>.Value = tbAliCh12.Text
        Form1.XMLSet.<doc>.<Channel12>.<Grenzwert>.Value = tbGwCh12.Text
        Form1.XMLSet.<doc>.<Channel13>.<Seriennummer>.Value = If(ComSerCh13.SelectedItem, Form1.Ch13Ser)
        Form1.XMLSet.<doc>.<Channel13>.<Alias>.Value = tbAliCh13.Text
        Form1.XMLSet.<doc>.<Channel13>.<Grenzwert>.Value = tbGwCh13.Text
        Form1.XMLSet.<doc>.<Channel14>.<Seriennummer>.Value = If(ComSerCh14.SelectedItem, Form1.Ch14Ser)
        Form1.XMLSet.<doc>.<Channel14>.<Alias>.Value = tbAliCh14.Text
        Form1.XMLSet.<doc>.<Channel14>.<Grenzwert>.Value = tbGwCh14.Text
        Form1.XMLSet.<doc>.<Channel15>.<Seriennummer>.Value = If(ComSerCh15.SelectedItem, Form1.Ch15Ser)
        Form1.XMLSet.<doc>.<Channel15>.<Alias>.Value = tbAliCh15.Text
        Form1.XMLSet.<doc>.<Channel15>.<Grenzwert>.Value = tbGwCh15.Text
        Form1.XMLSet.<doc>.<Channel16>.<Seriennummer>.Value = If(ComSerCh16.SelectedItem, Form1.Ch16Ser)
        Form1.XMLSet.<doc>.<Channel16>.<Alias>.Value = tbAliCh16.Text
        Form1.XMLSet.<doc>.<Channel16>.<Grenzwert>.Value = tbGwCh16.Text
        Form1.XMLSet.<doc>.<Channel17>.<Seriennummer>.Value = If(ComSerCh17.SelectedItem, Form1.Ch17Ser)
        Form1.XMLSet.<doc>.<Channel17>.<Alias>.Value = tbAliCh17.Text
        Form1.XMLSet.<doc>.<Channel17>.<Grenzwert>.Value = tbGwCh17.Text
        Form1.XMLSet.<doc>.<Channel18>.<Seriennummer>.Value = If(ComSerCh18.SelectedItem, Form1.Ch18Ser)
        Form1.XMLSet.<doc>.<Channel18>.<Alias>.Value = tbAliCh18.Text
        Form1.XMLSet.<doc>.<Channel18>.<Grenzwert>.Value = tbGwCh18.Text
        Form1.XMLSet.<doc>.<Channel19>.<Seriennummer>.Value = If(ComSerCh19.SelectedItem, Form1.Ch19Ser)
        Form1.XMLSet.<doc>.<Channel19>.<Alias>.Value = tbAliCh19.Text
        Form1.XMLSet.<doc>.<Channel19>.<Grenzwert>.Value = tbGwCh19.Text
        Form1.XMLSet.<doc>.<Channel20>.<Seriennummer>.Value = If(ComSerCh20.SelectedItem, Form1.Ch20Ser)
        Form1.XMLSet.<doc>.<Channel20>.<Alias>.Value = tbAliCh20.Text
        Form1.XMLSet.<doc>.<Channel20>.<Grenzwert>.Value = tbGwCh20.Text

        ' The file name is relative, so the file is written to the process's current directory.
        Form1.XMLSet.Save("SetBatterieMonitor.xml")


        ' The log entry and notice come first; then DoExit is set before Application.Restart
        ' closes the forms and starts a new instance of the program.
        Form1.Write_Log("Einstellungen", "Die Einstellungen wurden geändert, es erfolgt ein Neustart", "")
        MessageBox.Show("Die Anwendung wird nun neugestartet damit alle Einstellungen übernommen werden.", "Neustart erforderlich", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Form1.DoExit = True
        Application.Restart()
    End Sub

    ''' <summary>
    ''' Sendet eine Test-E-Mail mit den Werten, die jetzt im Fenster stehen.
    ''' </summary>
    Private Sub btnTesten_Click(sender As Object, e As EventArgs) Handles btnTesten.Click
        Try
            ' Uses the plain text in the boxes, not the stored encrypted values, so unsaved
            ' entries can be tested; any exception from sending is caught and its message shown.
            Form1.MailSenden(tbMailHost.Text, tbMailPort.Text, tbMailUser.Text, tbMailPass.Text, cbSSL.Checked, cbHTML.Checked, tbMailEmpf.Text, tbMailBetreff.Text, tbMailText.Text)
            ' Reached only when MailSenden returned without throwing.
            MessageBox.Show("Die Test-E-Mail wurde gesendet.", "E-Mail Test", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Die Test-E-Mail konnte nicht gesendet werden." & vbNewLine & vbNewLine & ex.Message, "E-Mail Test", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sendet eine Test-Nachricht mit Application Token und User Token aus dem Fenster.
    ''' </summary>
    Private Sub BTN_PushOverTest_Click(sender As Object, e As EventArgs) Handles BTN_PushOverTest.Click
        Try
            ' The client is built with the application token from the box; Push is passed the
            ' program name, a fixed test text and the user token.
            Dim Push As New Pushover.PushoverClient(tbPushOverApplication.Text)
            Push.Push("BatterieMonitor", "Test-Nachricht vom BatterieMonitor", tbPushOverUser.Text)
            ' Reached only when Push returned without an exception.
            MessageBox.Show("Die Test-Nachricht wurde gesendet.", "PushOver Test", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' Any exception from creating the client or sending ends here, and its message is
            ' shown to the user.
            MessageBox.Show("Die Test-Nachricht konnte nicht gesendet werden." & vbNewLine & vbNewLine & ex.Message, "PushOver Test", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
