''' <summary>
''' Checks Form1's history chart and its print button. Each test runs its shared _Lauf method in a
''' fresh AppDomain through ImNeuenProgramm. The first test seeds two sensors with 30 readings five
''' minutes apart and puts them on channels 1 and 2. It then compares chart points before and after
''' switching device and time span. The second test opens the chart's print dialog and cancels it.
''' </summary>
<Collection("Programm")>
Public Class DiagrammTests

    <Fact>
    Public Sub Diagramm_zeigt_die_neuesten_Werte_des_gewaehlten_Geraets()
        ImNeuenProgramm(AddressOf Diagramm_zeigt_die_neuesten_Werte_des_gewaehlten_Geraets_Lauf)
    End Sub

    Public Shared Sub Diagramm_zeigt_die_neuesten_Werte_des_gewaehlten_Geraets_Lauf()
        Kunde("T500001", "T500002")
        ' Values run from 12.01 to 12.30 in steps of 0.01. Messwerte stamps the last one now and
        ' each earlier one five minutes before, so the newest reading is the largest.
        Dim Werte() As Decimal = Enumerable.Range(1, 30).Select(Function(i) 12D + i / 100D).ToArray()
        Messwerte("T500001", Werte)
        Messwerte("T500002", Werte.Select(Function(w) w - 1D).ToArray())
        Dim Doc As XDocument = Einstellungen()
        Kanal(Doc, 1, "T500001")
        Kanal(Doc, 2, "T500002")
        Dim F As Form1 = Starte(Doc)
        Geladen(F)
        Assert.Equal(6, Lies(F, Function() F.ChartVerlauf.Series("Volt").Points.Count))
        ' The first point is 12.3, the newest value of T500001, so the chart lists points from
        ' newest to oldest.
        Assert.Equal(12.3, Lies(F, Function() F.ChartVerlauf.Series("Volt").Points(0).YValues(0)))

        ' UI changes run through Lies on the form's thread; returning True only gives Invoke a
        ' value to hand back.
        Lies(F, Function()
                    F.TabControl1.SelectedTab = F.Page3
                    F.comAuswahl.SelectedIndex = 1
                    F.comZeit.SelectedIndex = 1
                    F.btnAktual.PerformClick()
                    Return True
                End Function)
        Assert.Equal(12, Lies(F, Function() F.ChartVerlauf.Series("Volt").Points.Count))
        ' The second device's values are one lower. Point 0 is its newest, 12.30 - 1 = 11.3, and
        ' point 11 is the twelfth newest, 12.19 - 1 = 11.19.
        Assert.Equal(11.3, Lies(F, Function() F.ChartVerlauf.Series("Volt").Points(0).YValues(0)))
        Assert.Equal(11.19, Lies(F, Function() F.ChartVerlauf.Series("Volt").Points(11).YValues(0)))
    End Sub

    <Fact>
    Public Sub Drucken_oeffnet_den_Druckdialog_des_Diagramms()
        ImNeuenProgramm(AddressOf Drucken_oeffnet_den_Druckdialog_des_Diagramms_Lauf)
    End Sub

    Public Shared Sub Drucken_oeffnet_den_Druckdialog_des_Diagramms_Lauf()
        Dim F As Form1 = StarteMitSensor("T600001", 12.3D)
        ' Klicke raises the protected OnClick. Klick posts it with BeginInvoke, so the modal print
        ' dialog does not block the test thread.
        Klick(F, Sub() Klicke(F.btnDrucken))
        ' Ohne Drucker auf dieser Maschine endet der Test am Druckdialog des Diagramms.
        Warte(Function() OffeneFenster().Any(Function(D) D.Text = "Print" AndAlso D.Visible))
        Dim Dialog As Form = OffeneFenster().Single(Function(D) D.Text = "Print")
        Dim Abbrechen As Button = Lies(Dialog, Function() Dialog.Controls.OfType(Of Button)().Single(Function(B) B.Text = "Cancel"))
        Klick(Dialog, Sub() Abbrechen.PerformClick())
        Warte(Function() Not OffeneFenster().Contains(Dialog))
        ' Fehler collects exceptions from the UI threads, so it stays empty only if printing
        ' raised none.
        Assert.Empty(Fehler)
    End Sub
End Class
