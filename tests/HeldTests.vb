Module HeldTests

    ' Held-Menü und Neustart sind nur im Debug-Build (D) freigegeben. Bei Rot liegt das Hindernis
    ' über dem Film, nach dem Bremsen ist es zu und das Ergebnis steht da.
    Public Sub TestHeldZeigtHindernisBisZumErgebnis()
        Dim Film = IO.Path.Combine(IO.Path.GetTempPath(), "film.mpg")
        IO.File.WriteAllText(Film, "")
        MitKonfig("Film=" & Film & vbCrLf,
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

End Module
