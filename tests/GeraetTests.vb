''' <summary>
''' Tests of the main window and its dialogs as they react to device input, covering the hardware
''' test, raw device values, the gas-and-brake error, the pure reaction test, the MPU test and, in
''' the second module, the full Reaktionstest2 sequence. Each test gets a window from MainMitGeraet
''' or NeuesMain, triggers a menu item or button, simulates pedals with Pedal, and polls the
''' expected label or colour with Warte. A timeout makes Warte return False, so Pruefe fails with
''' the actual label text as its message.
''' </summary>
Module GeraetTests

    Public Sub TestHardwaretestZeigtVersionUndPedale()
        Dim Fenster = MainMitGeraet()
        Fenster.TestReaktionstestToolStripMenuItem.PerformClick()
        ' The version text arrives asynchronously after the click, so the label is polled for up
        ' to 3000 ms instead of being read once.
        Pruefe(Warte(Function() Fenster.LabelHinweis.Text.StartsWith("Testgerät Version 1.3 - "), 3000), Fenster.LabelHinweis.Text)
        Pedal("gas")
        Pruefe(Warte(Function() Fenster.LabelHinweis.Text = "Gaspedal ist betätigt.", 3000), Fenster.LabelHinweis.Text)
        Pedal("gas los")
        Pruefe(Warte(Function() Fenster.LabelHinweis.Text = "Bitte Gas oder Bremse betätigen.", 3000), Fenster.LabelHinweis.Text)
    End Sub

    ' Angeforderte Zeiten und Versionsnummern sind nur Daten, auch wenn sie Statuscodes gleichen:
    ' eine Umsetzzeit von 90 ms kündigt keine Version an, eine Version 0 startet keinen Test.
    Public Sub TestZeitenUndVersionSindKeineStatuscodes()
        ' NeuesMain is built after clearing the variable, the same way TestMainFensterStartet
        ' starts without a device, and the raw values are then fed in directly with VomGeraet.
        Environment.SetEnvironmentVariable("REAKTIONSTEST_ARDUINO", Nothing)
        Dim Fenster = NeuesMain()
        ' The assertion on the next line expects the 90 in this sequence to end up as
        ' Main.Umsetzzeit, not to be treated as a status code.
        VomGeraet(Fenster, "49", "204", "90", "46")
        Gleich(90, Global.Reaktionstest.Main.Umsetzzeit, "Umsetzzeit")
        Gleich("", Fenster.LabelReaktionszeit.Text, "Zeit beim nächsten Start")
        ' The trailing "0" and "3" are expected to appear as version 0.3 in the label, and the
        ' time label must survive that version 0.
        VomGeraet(Fenster, "49", "300", "150", "90", "0", "3")
        Pruefe(Fenster.LabelHinweis.Text.StartsWith("Testgerät Version 0.3 - "), Fenster.LabelHinweis.Text)
        Pruefe(Fenster.LabelReaktionszeit.Text <> "", "Zeit durch Version 0 gelöscht")
    End Sub

    Public Sub TestBremseBeiGasMeldetFehler()
        Dim Fenster = MainMitGeraet()
        Fenster.ButtonStart.PerformClick()
        ' Gas is pressed first and is still held when the brake follows, because "gas los" comes
        ' only after the error check.
        Pedal("gas", 300)
        Pedal("bremse")
        Pruefe(Warte(Function() Fenster.LabelHinweis.Text = "Gas und Bremse gleichzeitig geht nicht!", 3000), Fenster.LabelHinweis.Text)
        Pedal("bremse los")
        Pedal("gas los")
        ' Both pedals are released before this check, so it confirms that the error leaves the
        ' start button usable.
        Pruefe(Fenster.ButtonStart.Enabled, "Start nach Fehler gesperrt")
    End Sub

    Public Sub TestReinerReaktionstestEndetMitZeit()
        Dim Fenster = MainMitGeraet()
        Fenster.ReinerReaktionstestToolStripMenuItem.PerformClick()
        Pruefe(Meldungen.Titel.Contains("Den Reaktionstest starten!"), "keine Startmeldung")
        ' The signal comes after a waiting period, so this wait allows 7000 ms instead of the 3000
        ' ms used for label changes.
        Pruefe(WarteAufCode(33, 7000), "kein Rot")
        Pedal("bremse", 100)
        Pedal("bremse los")
        Pruefe(Warte(Function() Fenster.pan_Auswertung_Held.Visible, 3000), "keine Auswertung")
        Pruefe(Fenster.lbl_Held_Reaktionszeit_Wert.Text.EndsWith(" s"), Fenster.lbl_Held_Reaktionszeit_Wert.Text)
        Fenster.ReinerReaktionstestToolStripMenuItem.PerformClick()
    End Sub

    ' Das MPU-Menü ist nur im Debug-Build (D) freigegeben; Tasten des Geräts färben die Formen.
    Public Sub TestMpuTestFaerbtTastenUndPedale()
        Dim Fenster = MainMitGeraet()
        Fenster.MPUTestToolStripMenuItem.Enabled = True
        ' The form is fetched on the test thread before ImDialog starts its worker, so the worker
        ' checks the same instance that the menu click opens.
        Dim Dialog = Global.Reaktionstest.My.MyProject.Forms.MPUTest
        ImDialog(Dialog, Sub() Fenster.MPUTestToolStripMenuItem.PerformClick(),
                 Sub()
                     ' Ablauf runs on ImDialog's worker thread, so every control action is
                     ' marshalled to the UI thread with Invoke.
                     Fenster.Invoke(Sub() Dialog.GerätetestToolStripMenuItem.PerformClick())
                     Pruefe(Warte(Function() Dialog.LabelHinweis.Text.StartsWith("Zum Testen der Hardware"), 3000), Dialog.LabelHinweis.Text)
                     Pedal("rot")
                     Pruefe(Warte(Function() Dialog.OvalShape7.FillColor = Color.Red AndAlso Dialog.OvalShape4.FillColor = Color.Red, 3000), "Rot nicht gezeigt")
                     Pedal("gas")
                     Pruefe(Warte(Function() Dialog.RectangleShape2.FillColor = Color.White, 3000), "Gas nicht gezeigt")
                     ' Pressing gas must colour only the pedal shape and must not reset the red
                     ' lamp shown before it.
                     Gleich(Color.Red, Dialog.OvalShape7.FillColor, "Rot bleibt")
                     Pedal("gas los")    ' sonst zeigt die Attrappe beim nächsten Start sofort Grün
                 End Sub)
    End Sub

End Module

''' <summary>
''' Runs three braked attempts in the Reaktionstest2 dialog and then checks the summary, the print
''' preview and the reset from the menu.
''' </summary>
Module Reaktionstest2Tests

    ' Je ein Versuch optisch, akustisch und zufällig (immer gebremst: Treffer oder Fehler), dann
    ' das Gesamtergebnis; Neustarten aus dem Menü zeigt wieder die Ampel und sperrt den Druck.
    Public Sub TestZweiterTestLaeuftBisZumGesamtergebnis()
        Dim Fenster = MainMitGeraet()
        Dim Dialog = Global.Reaktionstest.My.MyProject.Forms.Reaktionstest2
        ImDialog(Dialog, Sub() Fenster.Reaktionstest2ToolStripMenuItem.PerformClick(),
                 Sub()
                     ' Each pass makes one attempt and expects aktTest to move on to the listed
                     ' value: Akustisch after the first pass, Zufall after the second, Ende after
                     ' the third.
                     For Each Naechster In {Global.Reaktionstest.Main.Tests.Akustisch, Global.Reaktionstest.Main.Tests.Zufall, Global.Reaktionstest.Main.Tests.Ende}
                         Fenster.Invoke(Sub() Dialog.ButtonStart.PerformClick())
                         Pruefe(WarteAufCode(56, 3000), "kein Start vor " & Naechster.ToString())
                         Pedal("gas", 100)
                         Pedal("gas los")
                         Pruefe(WarteAufCode(58, 7000), "kein Signal vor " & Naechster.ToString())
                         ' The condition is always False, so this is a plain 300 ms pause, and on
                         ' the MTA worker it only sleeps; it keeps each measured time at or above
                         ' 300.
                         Warte(Function() False, 300)
                         Pedal("bremse", 200)
                         Pedal("bremse los")
                         Pruefe(Warte(Function() Dialog.aktTest = Naechster, 3000), "nicht weiter zu " & Naechster.ToString() & ": " & Dialog.LabelHinweis.Text)
                     Next
                     Pruefe(Dialog.iMW_optisch(0) >= 300 AndAlso Dialog.iMW_optisch(0) < 2000, "optisch " & Dialog.iMW_optisch(0))
                     Pruefe(Dialog.Label_MessWertoptisch.Text.Contains("1:  0"), Dialog.Label_MessWertoptisch.Text)
                     Pruefe(Dialog.iMW_akustisch(0) >= 300 AndAlso Dialog.iMW_akustisch(0) < 2000, "akustisch " & Dialog.iMW_akustisch(0))
                     ' Exactly one side must hold. A hit at 450 ms with no error gives False Xor
                     ' True, and an error stored as 2000 gives True Xor False, so both pass; 2000
                     ' with a zero error count fails.
                     Pruefe(Dialog.iMW_optaku(0) = 2000 Xor Dialog.Fehler_optaku = 0, "Zufall " & Dialog.iMW_optaku(0) & "/" & Dialog.Fehler_optaku)
                     Fenster.Invoke(Sub() Dialog.ButtonStart.PerformClick())
                     ' Entries of 2000 are excluded before taking the minimum. For 420, 510 and
                     ' 2000 this gives 420, which formats as "0.42 s".
                     Dim Kleinste = {Dialog.iMW_optisch(0), Dialog.iMW_akustisch(0), Dialog.iMW_optaku(0)}.Where(Function(Zeit) Zeit < 2000).Min()
                     Gleich(Format(Kleinste / 1000, "0.### s"), Dialog.Label_Mingesamt.Text, "Minimum gesamt")
                     Pruefe(Dialog.GroupBox_Gesamt.Visible, "kein Gesamtergebnis")
                     ZeigtDruckvorschau(Fenster, Dialog.PrintDocument1, Dialog.DruckvorschauToolStripMenuItem)
                     ' Yes answers the reset confirmation, and Finally restores OK even if the
                     ' click throws, so later tests keep the default answer.
                     Meldungen.Antwort = DialogResult.Yes
                     Try
                         Fenster.Invoke(Sub() Dialog.ResetToolStripMenuItem1.PerformClick())
                     Finally
                         Meldungen.Antwort = DialogResult.OK
                     End Try
                     Pruefe(Dialog.pan_Ampel.Visible AndAlso Not Dialog.DruckenToolStripMenuItem.Enabled, "Ampel oder Druck nach Neustart")
                 End Sub)
    End Sub

End Module
