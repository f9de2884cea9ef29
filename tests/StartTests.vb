<Collection("Programm")>
Public Class StartTests

    <Fact>
    Public Sub Start_zeigt_die_Geraete_des_Kunden()
        ImNeuenProgramm(AddressOf Start_zeigt_die_Geraete_des_Kunden_Lauf)
    End Sub

    Public Shared Sub Start_zeigt_die_Geraete_des_Kunden_Lauf()
        Kunde("T100001", "T100002")
        Messwerte("T100001", 12.1D, 12.6D)
        Messwerte("T100002", 12.3D, 12.45D)
        Dim Doc As XDocument = Einstellungen()
        Kanal(Doc, 1, "T100001")
        Kanal(Doc, 2, "T100002")
        Dim F As Form1 = Starte(Doc)
        Warte(Function() Lies(F, Function() F.lblAbruf1.Text) <> "Letzter Abruf: ")
        Assert.True(Lies(F, Function() F.lblTestlizenz.Visible))
        Assert.Equal({True, True, False}, Lies(F, Function() {F.Battery1.Visible, F.Battery2.Visible, F.Battery3.Visible}))
        Assert.Equal("Batterie 2", Lies(F, Function() F.Battery2.Bezeichnung))
        Assert.Equal(12.45D, Lies(F, Function() F.Battery2.Spannung))
        Assert.Equal(Date.Now.ToString("dd.MM.yy - HH:mm"), Lies(F, Function() F.Battery2.DatumZeit))
    End Sub
End Class
