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

Module Reaktionstest2Tests

    Public Sub TestZweiterTestOptischMitEinemVersuch()
        Dim Fenster = MainMitGeraet()
        Dim Dialog = Global.Reaktionstest.My.MyProject.Forms.Reaktionstest2
        ImDialog(Sub() Fenster.Reaktionstest2ToolStripMenuItem.PerformClick(),
                 Sub()
                     Try
                         Pruefe(Warte(Function() Dialog.IsHandleCreated AndAlso Dialog.Visible, 5000), "Reaktionstest2 nicht offen")
                         Fenster.Invoke(Sub() Dialog.ButtonStart.PerformClick())
                         Pruefe(WarteAufCode(56, 3000), "kein Start")
                         Pedal("gas", 100)
                         Pedal("gas los")
                         Pruefe(WarteAufCode(58, 7000), "kein Rot")
                         Warte(Function() False, 300)
                         Pedal("bremse", 200)
                         Pedal("bremse los")
                         Pruefe(Warte(Function() Dialog.aktTest = Global.Reaktionstest.Main.Tests.Akustisch, 3000), "optischer Test nicht beendet: " & Dialog.LabelHinweis.Text)
                         Pruefe(Dialog.iMW_optisch(0) >= 300 AndAlso Dialog.iMW_optisch(0) < 2000, "Zeit " & Dialog.iMW_optisch(0))
                         Pruefe(Dialog.Label_MessWertoptisch.Text.Contains("1:  0"), Dialog.Label_MessWertoptisch.Text)
                     Finally
                         Fenster.BeginInvoke(New Action(Sub() Dialog.Close()))
                     End Try
                 End Sub)
    End Sub

End Module
