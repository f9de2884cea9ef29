Partial Public Class frmSettings
    Inherits MetroSuite.MetroForm

    ''' <summary>
    ''' Runs when the window opens. The six stored access values in Form1 are replaced by their
    ''' decrypted text, and then every control is filled from Form1. Those Form1 values must be in
    ''' encrypted form at this point; afterwards they hold plain text, which btnOK_Click encrypts
    ''' again before saving.
    ''' </summary>
    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' One instance serves all six calls; each Decrypt resets DecryptedString, so an empty
        ' stored value yields "" and never the previous field's text.
        Dim Crypt As New cCrypt

        ' Einstellungen aktuell setzen
        'Mail
        Crypt.Decrypt(256, Form1.MailUser, "<encryption-key>")
        ' Decryption needs the same key text and 256 bits as the matching Encrypt call in
        ' btnOK_Click, otherwise it fails.
        Form1.MailUser = Crypt.DecryptedString
        Crypt.Decrypt(256, Form1.MailPass, "<encryption-key>")
        Form1.MailPass = Crypt.DecryptedString
        Crypt.Decrypt(256, Form1.MailHost, "<encryption-key>")
        Form1.MailHost = Crypt.DecryptedString
        Crypt.Decrypt(256, Form1.MailPort, "<encryption-key>")
        Form1.MailPort = Crypt.DecryptedString
        Crypt.Decrypt(256, Form1.PushOverUser, "<encryption-key>")
        Form1.PushOverUser = Crypt.DecryptedString
        Crypt.Decrypt(256, Form1.PushOverApplication, "<encryption-key>")
        Form1.PushOverApplication = Crypt.DecryptedString

        ' From here on Form1's mail and PushOver fields already hold decrypted text, so the boxes
        ' show plain values.
        tbMailUser.Text = Form1.MailUser
        tbMailPass.Text = Form1.MailPass
        tbMailHost.Text = Form1.MailHost
        tbMailPort.Text = Form1.MailPort
        cbHTML.Checked = Form1.MailHTML
        cbSSL.Checked = Form1.MailSSL
        tbMailBetreff.Text = Form1.MailBetreff
        ' Recipient, subject and body are shown as stored, since btnOK_Click saves them without
        ' encryption.
        tbMailEmpf.Text = Form1.MailEmpfänger
        tbMailText.Text = Form1.MailText

        'PushOver
        tbPushOverApplication.Text = Form1.PushOverApplication
        tbPushOverUser.Text = Form1.PushOverUser

        ' Kundennummer
        tbKdNr.Text = Form1.Kundennummer

        ' Einstellungen Allgemein
        cbAutoStart.Checked = Form1.AutoStart
        cbAutoUpdate.Checked = Form1.AutoUpdate
        cbAlarme.Checked = Form1.AlarmSpg
        cbPushOver.Checked = Form1.PushOverEnabled

        ' ComboBoxen füllen
        ComboBoxen_fuellen()

        ' Alle Einstellungen aus den Settings setzen
        ComSerCh1.SelectedItem = Form1.Ch1Ser
        ' The serial selection just above only works because the lists were filled first. A
        ' ComboBox keeps its current index when the assigned item is not in Items, so a serial
        ' that is no longer listed stays unselected, and btnOK_Click then falls back to the old
        ' Form1 value.
        tbAliCh1.Text = Form1.Ch1Alias
        tbGwCh1.Text = Form1.Ch1Grenzwert
        ' Channels 2 to 20 repeat the same three assignments, each mapping its serial, alias and
        ' limit to the ComSerChN, tbAliChN and tbGwChN controls with the same number.
        ComSerCh2.SelectedItem = Form1.Ch2Ser
        tbAliCh2.Text = Form1.Ch2Alias
        tbGwCh2.Text = Form1.Ch2Grenzwert
        ComSerCh3.SelectedItem = Form1.Ch3Ser
        tbAliCh3.Text = Form1.Ch3Alias
        tbGwCh3.Text = Form1.Ch3Grenzwert
        ComSerCh4.SelectedItem = Form1.Ch4Ser
        tbAliCh4.Text = Form1.Ch4Alias
        tbGwCh4.Text = Form1.Ch4Grenzwert
        ComSerCh5.SelectedItem = Form1.Ch5Ser
        tbAliCh5.Text = Form1.Ch5Alias
        tbGwCh5.Text = Form1.Ch5Grenzwert
        ComSerCh6.SelectedItem = Form1.Ch6Ser
        tbAliCh6.Text = Form1.Ch6Alias
        tbGwCh6.Text = Form1.Ch6Grenzwert
        ComSerCh7.SelectedItem = Form1.Ch7Ser
        tbAliCh7.Text = Form1.Ch7Alias
        tbGwCh7.Text = Form1.Ch7Grenzwert
        ComSerCh8.SelectedItem = Form1.Ch8Ser
        tbAliCh8.Text = Form1.Ch8Alias
        tbGwCh8.Text = Form1.Ch8Grenzwert
        ComSerCh9.SelectedItem = Form1.Ch9Ser
        tbAliCh9.Text = Form1.Ch9Alias
        tbGwCh9.Text = Form1.Ch9Grenzwert
        ComSerCh10.SelectedItem = Form1.Ch10Ser
        tbAliCh10.Text = Form1.Ch10Alias
        tbGwCh10.Text = Form1.Ch10Grenzwert
        ComSerCh11.SelectedItem = Form1.Ch11Ser
        tbAliCh11.Text = Form1.Ch11Alias
        tbGwCh11.Text = Form1.Ch11Grenzwert
        ComSerCh12.SelectedItem = Form1.Ch12Ser
        tbAliCh12.Text = Form1.Ch12Alias
        tbGwCh12.Text = Form1.Ch12Grenzwert
        ComSerCh13.SelectedItem = Form1.Ch13Ser
        tbAliCh13.Text = Form1.Ch13Alias
        tbGwCh13.Text = Form1.Ch13Grenzwert
        ComSerCh14.SelectedItem = Form1.Ch14Ser
        tbAliCh14.Text = Form1.Ch14Alias
        tbGwCh14.Text = Form1.Ch14Grenzwert
        ComSerCh15.SelectedItem = Form1.Ch15Ser
        tbAliCh15.Text = Form1.Ch15Alias
        tbGwCh15.Text = Form1.Ch15Grenzwert
        ComSerCh16.SelectedItem = Form1.Ch16Ser
        tbAliCh16.Text = Form1.Ch16Alias
        tbGwCh16.Text = Form1.Ch16Grenzwert
        ComSerCh17.SelectedItem = Form1.Ch17Ser
        tbAliCh17.Text = Form1.Ch17Alias
        tbGwCh17.Text = Form1.Ch17Grenzwert
        ComSerCh18.SelectedItem = Form1.Ch18Ser
        tbAliCh18.Text = Form1.Ch18Alias
        tbGwCh18.Text = Form1.Ch18Grenzwert
        ComSerCh19.SelectedItem = Form1.Ch19Ser
        tbAliCh19.Text = Form1.Ch19Alias
        tbGwCh19.Text = Form1.Ch19Grenzwert
        ComSerCh20.SelectedItem = Form1.Ch20Ser
        tbAliCh20.Text = Form1.Ch20Alias
        tbGwCh20.Text = Form1.Ch20Grenzwert
    End Sub

    ''' <summary>
    ''' Appends every entry of Form1.SerialArrayAbruf to all twenty serial lists in the same order.
    ''' Items.Add does not replace, so a second call would list each serial twice, and an empty
    ''' array leaves all lists empty.
    ''' </summary>
    Sub ComboBoxen_fuellen()
        ' The upper bound is Count - 1: with 3 serials, count runs 0, 1, 2; with none, the loop
        ' body is skipped.
        For count = 0 To Form1.SerialArrayAbruf.Count - 1
            ComSerCh1.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh2.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh3.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh4.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh5.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh6.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh7.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh8.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh9.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh10.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh11.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh12.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh13.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh14.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh15.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh16.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh17.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh18.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh19.Items.Add(Form1.SerialArrayAbruf(count))
            ComSerCh20.Items.Add(Form1.SerialArrayAbruf(count))
        Next
    End Sub
End Class
