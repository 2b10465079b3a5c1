Module HeldTests

    ' Held-Menü und Neustart sind nur im Debug-Build (D) freigegeben. Bei Rot liegt das Hindernis
    ' über dem Film, nach dem Bremsen ist es zu und das Ergebnis steht da.
    Public Sub TestHeldZeigtHindernisBisZumErgebnis()
        MitKonfig("Film=" & FilmDatei() & vbCrLf,
                  Sub(Datei)
                      Dim Fenster = MainMitGeraet()
                      Fenster.HeldToolStripMenuItem.Enabled = True
                      Fenster.ResetReaktionstestToolStripMenuItem.Enabled = True
                      Fenster.HeldToolStripMenuItem.PerformClick()
                      Fenster.ResetReaktionstestToolStripMenuItem.PerformClick()
                      Warte(Function() False, 300)
                      Pedal("taster")
                      Pruefe(Warte(Function() Global.Reaktionstest.My.MyProject.Forms.HindernisOpacity.Visible, 7000), "kein Hindernis bei Rot")
                      Warte(Function() False, 300)
                      Pedal("bremse", 200)
                      Pedal("bremse los")
                      Pruefe(Warte(Function() Fenster.pan_Auswertung_Held.Visible, 3000), "kein Ergebnis")
                      Pruefe(Not Global.Reaktionstest.My.MyProject.Forms.HindernisOpacity.Visible, "Hindernis bleibt offen")
                      Pruefe(Fenster.lbl_Held_Reaktionszeit_Wert.Text.EndsWith(" s"), Fenster.lbl_Held_Reaktionszeit_Wert.Text)
                  End Sub)
    End Sub

    ' Ohne Gerät wird der Held-Test zur Demo: K startet, B vor Rot ist ein Fehler, nach 500 Takten
    ' kommt Rot mit dem Hindernis, B danach zeigt die Zeit.
    Public Sub TestHeldDemoOhneGeraetMitTasten()
        Environment.SetEnvironmentVariable("REAKTIONSTEST_ARDUINO", Nothing)
        MitKonfig("Film=" & FilmDatei() & vbCrLf,
                  Sub(Datei)
                      Dim Fenster = NeuesMain()
                      Fenster.HeldToolStripMenuItem.Enabled = True
                      Fenster.ResetReaktionstestToolStripMenuItem.Enabled = True
                      Fenster.HeldToolStripMenuItem.PerformClick()
                      Fenster.ResetReaktionstestToolStripMenuItem.PerformClick()
                      Pruefe(Warte(Function() Not Fenster.cbSerialPortNames.Visible, 5000), "keine Demo ohne Gerät")
                      Dim Taste = Sub(Code As Keys) Fenster.Main_KeyDown(Fenster, New KeyEventArgs(Code))
                      Taste(Keys.K)
                      Taste(Keys.B)
                      Pruefe(Not Fenster.Timer1Held.Enabled, "Bremse vor Rot beendet die Demo nicht")
                      Taste(Keys.K)
                      Pruefe(Warte(Function() Global.Reaktionstest.My.MyProject.Forms.HindernisOpacity.Visible, 20000), "kein Rot in der Demo")
                      Taste(Keys.B)
                      Pruefe(Warte(Function() Fenster.pan_Auswertung_Held.Visible, 3000), "kein Ergebnis")
                      Pruefe(Fenster.lbl_Held_Reaktionszeit_Wert.Text.EndsWith(" s"), Fenster.lbl_Held_Reaktionszeit_Wert.Text)
                  End Sub)
    End Sub

End Module
