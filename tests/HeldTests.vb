Module HeldTests

    ' Held-Menü und Neustart sind nur im Debug-Build (D) freigegeben. Bei Rot liegt das Hindernis
    ' (Transparenz aus der Config) über dem Film, nach dem Bremsen ist es zu und das Ergebnis steht
    ' da, bis nach der Startzeit der Startbildschirm zurückkommt.
    Public Sub TestHeldZeigtHindernisBisZumErgebnis()
        MitKonfig("Film=" & FilmDatei() & vbCrLf & "Transparenz = 40" & vbCrLf & "Startzeit = 1",
                  Sub(Datei)
                      Dim Fenster = MainMitGeraet()
                      Fenster.HeldToolStripMenuItem.Enabled = True
                      Fenster.ResetReaktionstestToolStripMenuItem.Enabled = True
                      Fenster.HeldToolStripMenuItem.PerformClick()
                      Fenster.ResetReaktionstestToolStripMenuItem.PerformClick()
                      Warte(Function() False, 300)
                      Pedal("taster")
                      Pruefe(Warte(Function() Global.Reaktionstest.My.MyProject.Forms.HindernisOpacity.Visible, 7000), "kein Hindernis bei Rot")
                      Gleich(0.4, Math.Round(Global.Reaktionstest.My.MyProject.Forms.HindernisOpacity.Opacity, 2), "Transparenz")
                      Warte(Function() False, 300)
                      Pedal("bremse", 200)
                      Pedal("bremse los")
                      Pruefe(Warte(Function() Fenster.pan_Auswertung_Held.Visible, 3000), "kein Ergebnis")
                      Pruefe(Not Global.Reaktionstest.My.MyProject.Forms.HindernisOpacity.Visible, "Hindernis bleibt offen")
                      Pruefe(Fenster.lbl_Held_Reaktionszeit_Wert.Text.EndsWith(" s"), Fenster.lbl_Held_Reaktionszeit_Wert.Text)
                      Pruefe(Warte(Function() Not Fenster.pan_Auswertung_Held.Visible, 2500), "kein Startbildschirm nach 1 s")
                  End Sub)
    End Sub

    ' Im Held-Test gibt es Englisch; die Einstellungen weisen eine Transparenz über 100 ab (Vorgabe
    ' 50) und geben die neue erst mit OK an Main; die Filmart, hier nicht zu sehen, bleibt.
    Public Sub TestHeldEinstellungenEnglischUndTransparenz()
        Environment.SetEnvironmentVariable("REAKTIONSTEST_ARDUINO", Nothing)
        Dim Fenster = NeuesMain()
        Global.Reaktionstest.Main.FilmFillFlag = 2      ' vorher "ohne Film" gewählt
        Fenster.HeldToolStripMenuItem.Enabled = True
        Fenster.HeldToolStripMenuItem.PerformClick()
        Fenster.EnglischToolStripMenuItem.PerformClick()
        Gleich("Settings ...", Fenster.EinstellungenToolStripMenuItem1.Text, "Menü")
        ' Ein frisches Fenster wie nach einem Programmstart: das im normalen Test geöffnete hat die
        ' Felder für Startzeit und Transparenz gesperrt, und der Held-Zweig gibt sie nicht frei.
        Global.Reaktionstest.My.MyProject.Forms.Einstellungen = Nothing
        Dim Dialog = Global.Reaktionstest.My.MyProject.Forms.Einstellungen
        ImDialog(Dialog, Sub() Fenster.EinstellungenToolStripMenuItem1.PerformClick(),
                 Sub()
                     Pruefe(Warte(Function() Dialog.ButtonAbbrechen.Text = "Cancel", 3000), Dialog.ButtonAbbrechen.Text)
                     For Each Eingabe In {"150", "40"}
                         Fenster.Invoke(Sub()
                                            Dialog.txt_Transparenz.Focus()
                                            Dialog.txt_Transparenz.Text = Eingabe
                                            Dialog.ButtonOK.Focus()
                                        End Sub)
                         Gleich(If(Eingabe = "150", "50", "40"), Dialog.txt_Transparenz.Text, "Transparenz aus " & Eingabe)
                     Next
                     Gleich(50, Global.Reaktionstest.Main.HindernisTransparenz, "vor OK")
                     Fenster.Invoke(Sub() Dialog.ButtonOK.PerformClick())
                 End Sub)
        Gleich(40, Global.Reaktionstest.Main.HindernisTransparenz, "nach OK")
        Gleich(2, Global.Reaktionstest.Main.FilmFillFlag, "Filmart nach OK")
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
