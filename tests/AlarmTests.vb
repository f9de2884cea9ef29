''' <summary>
''' Runs the low-voltage alarm through the started program and counts what it sends. Mails go to a
''' local Postfach whose port is written into the settings, and pushes are read back from the
''' Pushover.log file that the push client appends to. Channel 1 gets the limit 12.00 and the
''' program starts at 11.50 V. Each click on Page1 then brings a new check, and the mail count has
''' to stop at three for one dip below the limit. A reading of exactly 12.00 V brings back the
''' normal battery image, and the later dips to 11.9 V and 9.5 V each add one mail.
''' </summary>
<Collection("Programm")>
Public Class AlarmTests

    ''' <summary>
    ''' Eine Spannung unter dem Grenzwert meldet Alarm per E-Mail und PushOver, höchstens dreimal je
    ''' Unterschreitung; ein Wert am Grenzwert setzt den Zähler zurück.
    ''' </summary>
    <Fact>
    Public Sub Spannung_unter_dem_Grenzwert_meldet_Alarm()
        ImNeuenProgramm(AddressOf Spannung_unter_dem_Grenzwert_meldet_Alarm_Lauf)
    End Sub

    Public Shared Sub Spannung_unter_dem_Grenzwert_meldet_Alarm_Lauf()
        Dim Post As New Postfach
        Kunde("T300001")
        Messwerte("T300001", 12.5D, 11.5D)
        Dim Doc As XDocument = Einstellungen()
        Kanal(Doc, 1, "T300001", "12.00")
        Doc.<doc>.<Alarm>.<Spannung>.Value = "True"
        Doc.<doc>.<Mail>.<Host>.Value = Verschluesselt("127.0.0.1")
        Doc.<doc>.<Mail>.<Port>.Value = Verschluesselt(CStr(Post.Port))
        Doc.<doc>.<Mail>.<Username>.Value = Verschluesselt("monitor@example.org")
        Doc.<doc>.<Mail>.<Empfänger>.Value = "wartung@example.org"
        Doc.<doc>.<Mail>.<Betreff>.Value = "Batteriealarm"
        Doc.<doc>.<PushOver>.<Enabled>.Value = "True"
        Doc.<doc>.<PushOver>.<User>.Value = Verschluesselt("user-1")
        Doc.<doc>.<PushOver>.<Application>.Value = Verschluesselt("app-1")
        Dim F As Form1 = Starte(Doc)
        Warte(Function() Post.Anzahl() = 1)
        Assert.Contains("Subject: Batteriealarm", Post.Mails(0))
        Assert.Contains("Batterie 1: 11.50 V", Post.Mails(0))
        ' The expected line has the app token, the user key and the title, in that order and
        ' separated by tabs, the same layout the push client writes each push in.
        Assert.Contains(vbTab & "app-1" & vbTab & "user-1" & vbTab & "Batteriealarm" & vbTab, File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Pushover.log")))
        Assert.Equal(Global.BatterieMonitor.My.Resources.iconfinder_battery_caution_1189371.Size, Lies(F, Function() F.Battery1.BackgroundImage.Size))

        For i As Integer = 1 To 3
            Lies(F, Function() Klicke(F.Page1))
        Next
        ' A fixed pause instead of Warte, because the check here is that no fourth mail comes, and
        ' waiting for a condition cannot show that something is absent.
        Thread.Sleep(500)
        Assert.Equal(3, Post.Anzahl())

        Messwerte("T300001", 12D)
        Lies(F, Function() Klicke(F.Page1))
        Assert.Equal(Global.BatterieMonitor.My.Resources.iconfinder_battery_1188451.Size, Lies(F, Function() F.Battery1.BackgroundImage.Size))
        Messwerte("T300001", 11.9D)
        Lies(F, Function() Klicke(F.Page1))
        Warte(Function() Post.Anzahl() = 4)
        ' Unter 10 V: Spannung und Grenzwert werden als Zahlen verglichen, nicht als Text.
        Messwerte("T300001", 9.5D)
        ' As text, "9.5" sorts after "12.00" because '9' comes after '1', so a text comparison
        ' would send no alarm here, and the count would stay at 4.
        Lies(F, Function() Klicke(F.Page1))
        Warte(Function() Post.Anzahl() = 5)
    End Sub
End Class
