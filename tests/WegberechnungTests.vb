Module WegberechnungTests

    ' Bei 50 km/h (Vorgabe ohne Config) ist der Reaktionsweg 50 km/h * Reaktionszeit / 3600.
    Public Sub TestAuswertungRechnetWegeAusGemessenenZeiten()
        Dim Fenster = MainMitGeraet()
        NormalerTest(Fenster)
        Dim Reaktion = Global.Reaktionstest.Main.Reaktionszeit, Umsetzung = Global.Reaktionstest.Main.Umsetzzeit
        Dim Dialog = Global.Reaktionstest.My.MyProject.Forms.Auswertung
        ImDialog(Sub() Fenster.ButtonAuswertung.PerformClick(),
                 Sub()
                     Try
                         Pruefe(Warte(Function() Dialog.IsHandleCreated AndAlso Dialog.Visible, 5000), "Auswertung nicht offen")
                         Warte(Function() Dialog.LabelReaktionszeitms.Text.StartsWith("tR"), 3000)
                         Gleich(Format(Reaktion / 1000, "tR = 0.000 s"), Dialog.LabelReaktionszeitms.Text, "Reaktionszeit")
                         Gleich(Format(50 * Reaktion / 3600, "sR = 0.0 m"), Dialog.LabelReaktionswegm.Text, "Reaktionsweg")
                         Gleich(Format(50 * Umsetzung / 3600, "sU = 0.0 m"), Dialog.LabelUmsetzwegm.Text, "Umsetzweg")
                         Pruefe(Dialog.LabelAnhaltewegm.Text.StartsWith("sAH = "), Dialog.LabelAnhaltewegm.Text)
                     Finally
                         Fenster.BeginInvoke(New Action(Sub() Dialog.Close()))
                     End Try
                 End Sub)
    End Sub

End Module
