Imports System.ComponentModel

Partial Public Class frmSettings
    Inherits MetroSuite.MetroForm

    ''' <summary>
    ''' Runs as the settings form closes and copies its values and the shared values held on Form1
    ''' into Form1.XMLSet, then writes that document to disk. It never sets e.Cancel, so it does not
    ''' stop the form from closing. Fields that are not edited on this form are written from Form1's
    ''' current values, so whatever Form1 holds at close time is what ends up in the file.
    ''' </summary>
    Private Sub frmSettings_Closing(sender As Object, e As CancelEventArgs)
        ' One cCrypt instance serves every value. Each EncryptedString read comes straight after
        ' its own Encrypt call, so the code relies on that property holding the result of the
        ' latest call; moving a read below a later Encrypt would store the wrong value.
        Dim _ccrypt As New cCrypt
        _ccrypt.Encrypt(256, tbMailUser.Text, "ENCRYPTION_KEY_PLACEHOLDER")
        ' Form1's mail fields take the encrypted text, not the plain text. The XML assignments
        ' below read these Form1 fields, so the encryption has to run before them or the previous
        ' values would be saved.
        Form1.MailUser = _ccrypt.EncryptedString
        _ccrypt.Encrypt(256, tbMailPass.Text, "ENCRYPTION_KEY_PLACEHOLDER")
        Form1.MailPass = _ccrypt.EncryptedString
        _ccrypt.Encrypt(256, tbMailHost.Text, "ENCRYPTION_KEY_PLACEHOLDER")
        Form1.MailHost = _ccrypt.EncryptedString
        _ccrypt.Encrypt(256, tbMailPort.Text, "ENCRYPTION_KEY_PLACEHOLDER")
        Form1.MailPort = _ccrypt.EncryptedString

        ' The PushOver user and application values are encrypted the same way, with the same key
        ' argument, and stored on Form1 before they are written out.
        _ccrypt.Encrypt(256, tbPushOverUser.Text, "ENCRYPTION_KEY_PLACEHOLDER")
        Form1.PushOverUser = _ccrypt.EncryptedString
        _ccrypt.Encrypt(256, tbPushOverApplication.Text, "ENCRYPTION_KEY_PLACEHOLDER")
        Form1.PushOverApplication = _ccrypt.EncryptedString

        ' Username, password, host and port are written in encrypted form. Recipient, subject and
        ' message body go in as plain text straight from the text boxes.
        Form1.XMLSet.<doc>.<Mail>.<Username>.Value = Form1.MailUser
        Form1.XMLSet.<doc>.<Mail>.<Pass>.Value = Form1.MailPass
        Form1.XMLSet.<doc>.<Mail>.<Host>.Value = Form1.MailHost
        Form1.XMLSet.<doc>.<Mail>.<Port>.Value = Form1.MailPort
        Form1.XMLSet.<doc>.<Mail>.<Empfänger>.Value = tbMailEmpf.Text
        Form1.XMLSet.<doc>.<Mail>.<Betreff>.Value = tbMailBetreff.Text
        Form1.XMLSet.<doc>.<Mail>.<Text>.Value = tbMailText.Text
        ' CStr turns each checkbox state into the string "True" or "False", which is what these
        ' elements hold.
        Form1.XMLSet.<doc>.<Mail>.<HTML>.Value = CStr(cbHTML.Checked)
        Form1.XMLSet.<doc>.<Mail>.<SSL>.Value = CStr(cbSSL.Checked)
        Form1.XMLSet.<doc>.<PushOver>.<User>.Value = Form1.PushOverUser
        Form1.XMLSet.<doc>.<PushOver>.<Application>.Value = Form1.PushOverApplication
        Form1.XMLSet.<doc>.<PushOver>.<Enabled>.Value = CStr(cbPushOver.Checked)

        ' AutoUpdate, AutoStart, Devices and KdNr come from Form1's fields, not from controls on
        ' this form. Only Proxy, IP and Port are read from this form's controls here.
        Form1.XMLSet.<doc>.<Programm>.<AutoUpdate>.Value = Form1.AutoUpdate
        Form1.XMLSet.<doc>.<Programm>.<AutoStart>.Value = Form1.AutoStart
        Form1.XMLSet.<doc>.<Programm>.<Devices>.Value = Form1.Devices
        Form1.XMLSet.<doc>.<Programm>.<KdNr>.Value = Form1.Kundennummer
        Form1.XMLSet.<doc>.<Programm>.<Proxy>.Value = CStr(cbProxy.Checked)
        ' IP and Port are stored as typed, with no check that they form a valid address or number.
        Form1.XMLSet.<doc>.<Programm>.<IP>.Value = tbIp.Text
        Form1.XMLSet.<doc>.<Programm>.<Port>.Value = tbPort.Text

        ' The voltage alarm threshold is copied unchanged from Form1.
        Form1.XMLSet.<doc>.<Alarm>.<Spannung>.Value = Form1.AlarmSpg

        ' Each of the twenty channel sections gets its serial number, alias and limit from the
        ' matching numbered Form1 fields. Assigning Value through an XML axis property only sets
        ' the first matching element; if that element is absent from XMLSet nothing is added, so a
        ' value with no existing element is silently not saved.
        Form1.XMLSet.<doc>.<Channel1>.<Seriennummer>.Value = Form1.Ch1Ser
        Form1.XMLSet.<doc>.<Channel1>.<Alias>.Value = Form1.Ch1Alias
        Form1.XMLSet.<doc>.<Channel1>.<Grenzwert>.Value = Form1.Ch1Grenzwert

        Form1.XMLSet.<doc>.<Channel2>.<Seriennummer>.Value = Form1.Ch2Ser
        Form1.XMLSet.<doc>.<Channel2>.<Alias>.Value = Form1.Ch2Alias
        Form1.XMLSet.<doc>.<Channel2>.<Grenzwert>.Value = Form1.Ch2Grenzwert

        Form1.XMLSet.<doc>.<Channel3>.<Seriennummer>.Value = Form1.Ch3Ser
        Form1.XMLSet.<doc>.<Channel3>.<Alias>.Value = Form1.Ch3Alias
        Form1.XMLSet.<doc>.<Channel3>.<Grenzwert>.Value = Form1.Ch3Grenzwert

        Form1.XMLSet.<doc>.<Channel4>.<Seriennummer>.Value = Form1.Ch4Ser
        Form1.XMLSet.<doc>.<Channel4>.<Alias>.Value = Form1.Ch4Alias
        Form1.XMLSet.<doc>.<Channel4>.<Grenzwert>.Value = Form1.Ch4Grenzwert

        Form1.XMLSet.<doc>.<Channel5>.<Seriennummer>.Value = Form1.Ch5Ser
        Form1.XMLSet.<doc>.<Channel5>.<Alias>.Value = Form1.Ch5Alias
        Form1.XMLSet.<doc>.<Channel5>.<Grenzwert>.Value = Form1.Ch5Grenzwert

        Form1.XMLSet.<doc>.<Channel6>.<Seriennummer>.Value = Form1.Ch6Ser
        Form1.XMLSet.<doc>.<Channel6>.<Alias>.Value = Form1.Ch6Alias
        Form1.XMLSet.<doc>.<Channel6>.<Grenzwert>.Value = Form1.Ch6Grenzwert

        Form1.XMLSet.<doc>.<Channel7>.<Seriennummer>.Value = Form1.Ch7Ser
        Form1.XMLSet.<doc>.<Channel7>.<Alias>.Value = Form1.Ch7Alias
        Form1.XMLSet.<doc>.<Channel7>.<Grenzwert>.Value = Form1.Ch7Grenzwert

        Form1.XMLSet.<doc>.<Channel8>.<Seriennummer>.Value = Form1.Ch8Ser
        Form1.XMLSet.<doc>.<Channel8>.<Alias>.Value = Form1.Ch8Alias
        Form1.XMLSet.<doc>.<Channel8>.<Grenzwert>.Value = Form1.Ch8Grenzwert

        Form1.XMLSet.<doc>.<Channel9>.<Seriennummer>.Value = Form1.Ch9Ser
        Form1.XMLSet.<doc>.<Channel9>.<Alias>.Value = Form1.Ch9Alias
        Form1.XMLSet.<doc>.<Channel9>.<Grenzwert>.Value = Form1.Ch9Grenzwert

        Form1.XMLSet.<doc>.<Channel10>.<Seriennummer>.Value = Form1.Ch10Ser
        Form1.XMLSet.<doc>.<Channel10>.<Alias>.Value = Form1.Ch10Alias
        Form1.XMLSet.<doc>.<Channel10>.<Grenzwert>.Value = Form1.Ch10Grenzwert

        Form1.XMLSet.<doc>.<Channel11>.<Seriennummer>.Value = Form1.Ch11Ser
        Form1.XMLSet.<doc>.<Channel11>.<Alias>.Value = Form1.Ch11Alias
        Form1.XMLSet.<doc>.<Channel11>.<Grenzwert>.Value = Form1.Ch11Grenzwert

        Form1.XMLSet.<doc>.<Channel12>.<Seriennummer>.Value = Form1.Ch12Ser
        Form1.XMLSet.<doc>.<Channel12>.<Alias>.Value = Form1.Ch12Alias
        Form1.XMLSet.<doc>.<Channel12>.<Grenzwert>.Value = Form1.Ch12Grenzwert

        Form1.XMLSet.<doc>.<Channel13>.<Seriennummer>.Value = Form1.Ch13Ser
        Form1.XMLSet.<doc>.<Channel13>.<Alias>.Value = Form1.Ch13Alias
        Form1.XMLSet.<doc>.<Channel13>.<Grenzwert>.Value = Form1.Ch13Grenzwert

        Form1.XMLSet.<doc>.<Channel14>.<Seriennummer>.Value = Form1.Ch14Ser
        Form1.XMLSet.<doc>.<Channel14>.<Alias>.Value = Form1.Ch14Alias
        Form1.XMLSet.<doc>.<Channel14>.<Grenzwert>.Value = Form1.Ch14Grenzwert

        Form1.XMLSet.<doc>.<Channel15>.<Seriennummer>.Value = Form1.Ch15Ser
        Form1.XMLSet.<doc>.<Channel15>.<Alias>.Value = Form1.Ch15Alias
        Form1.XMLSet.<doc>.<Channel15>.<Grenzwert>.Value = Form1.Ch15Grenzwert

        Form1.XMLSet.<doc>.<Channel16>.<Seriennummer>.Value = Form1.Ch16Ser
        Form1.XMLSet.<doc>.<Channel16>.<Alias>.Value = Form1.Ch16Alias
        Form1.XMLSet.<doc>.<Channel16>.<Grenzwert>.Value = Form1.Ch16Grenzwert

        Form1.XMLSet.<doc>.<Channel17>.<Seriennummer>.Value = Form1.Ch17Ser
        Form1.XMLSet.<doc>.<Channel17>.<Alias>.Value = Form1.Ch17Alias
        Form1.XMLSet.<doc>.<Channel17>.<Grenzwert>.Value = Form1.Ch17Grenzwert

        Form1.XMLSet.<doc>.<Channel18>.<Seriennummer>.Value = Form1.Ch18Ser
        Form1.XMLSet.<doc>.<Channel18>.<Alias>.Value = Form1.Ch18Alias
        Form1.XMLSet.<doc>.<Channel18>.<Grenzwert>.Value = Form1.Ch18Grenzwert

        Form1.XMLSet.<doc>.<Channel19>.<Seriennummer>.Value = Form1.Ch19Ser
        Form1.XMLSet.<doc>.<Channel19>.<Alias>.Value = Form1.Ch19Alias
        Form1.XMLSet.<doc>.<Channel19>.<Grenzwert>.Value = Form1.Ch19Grenzwert

        Form1.XMLSet.<doc>.<Channel20>.<Seriennummer>.Value = Form1.Ch20Ser
        Form1.XMLSet.<doc>.<Channel20>.<Alias>.Value = Form1.Ch20Alias
        Form1.XMLSet.<doc>.<Channel20>.<Grenzwert>.Value = Form1.Ch20Grenzwert

        ' The file name is relative, so it resolves against the process's current directory. The
        ' whole document is written out, replacing any earlier file of that name.
        Form1.XMLSet.Save("SetBatterieMonitor.xml")
    End Sub
End Class
