Module GeraetTests

    Public Sub TestHardwaretestZeigtVersionUndPedale()
        Dim Fenster = MainMitGeraet()
        Fenster.TestReaktionstestToolStripMenuItem.PerformClick()
        Pruefe(Warte(Function() Fenster.LabelHinweis.Text.StartsWith("Testgerät Version 1.3 - "), 3000), Fenster.LabelHinweis.Text)
        Pedal("gas")
        Pruefe(Warte(Function() Fenster.LabelHinweis.Text = "Gaspedal ist betätigt.", 3000), Fenster.LabelHinweis.Text)
        Pedal("gas los")
        Pruefe(Warte(Function() Fenster.LabelHinweis.Text = "Bitte Gas oder Bremse betätigen.", 3000), Fenster.LabelHinweis.Text)
    End Sub

    Public Sub TestBremseBeiGasMeldetFehler()
        Dim Fenster = MainMitGeraet()
        Fenster.ButtonStart.PerformClick()
        Pedal("gas", 300)
        Pedal("bremse")
        Pruefe(Warte(Function() Fenster.LabelHinweis.Text = "Gas und Bremse gleichzeitig geht nicht!", 3000), Fenster.LabelHinweis.Text)
        Pedal("bremse los")
        Pedal("gas los")
        Pruefe(Fenster.ButtonStart.Enabled, "Start nach Fehler gesperrt")
    End Sub

    Public Sub TestReinerReaktionstestEndetMitZeit()
        Dim Fenster = MainMitGeraet()
        Fenster.ReinerReaktionstestToolStripMenuItem.PerformClick()
        Pruefe(Meldungen.Titel.Contains("Den Reaktionstest starten!"), "keine Startmeldung")
        Pruefe(WarteAufCode(33, 7000), "kein Rot")
        Pedal("bremse", 100)
        Pedal("bremse los")
        Pruefe(Warte(Function() Fenster.pan_Auswertung_Held.Visible, 3000), "keine Auswertung")
        Pruefe(Fenster.lbl_Held_Reaktionszeit_Wert.Text.EndsWith(" s"), Fenster.lbl_Held_Reaktionszeit_Wert.Text)
        Fenster.ReinerReaktionstestToolStripMenuItem.PerformClick()
    End Sub

End Module
