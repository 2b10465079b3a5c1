''' <summary>
''' Drives the main window through its menu items and checks what results: the about box's version
''' line, the help window's title, the effect of OK versus Cancel in the settings dialog, and how
''' the config file is read, checked and written back. Each test starts from a fresh main window
''' made by NeuesMain. The config test runs inside MitKonfig, so the program reads and writes a
''' throwaway config file.
''' </summary>
Module FensterTests

    ' Info zeigt die Version ohne ClickOnce-Zusatz (nicht bereitgestellt); Hilfe öffnet sich mit Titel.
    Public Sub TestInfoUndHilfeAusDemMenue()
        Dim Fenster = NeuesMain()
        Dim Dialog = Global.Reaktionstest.My.MyProject.Forms.AboutBox1
        ImDialog(Dialog, Sub() Fenster.InfoToolStripMenuItem1.PerformClick(),
                 Sub()
                     Warte(Function() Dialog.LabelVersion.Text.StartsWith("Version:"), 3000)
                     Gleich("Version: 1.0.0.0", Dialog.LabelVersion.Text, "Version")
                 End Sub)
        Fenster.HilfeToolStripMenuItem.PerformClick()
        Dim Hilfe = Global.Reaktionstest.My.MyProject.Forms.Hilfe
        Pruefe(Hilfe.Visible, "Hilfe nicht offen")
        Pruefe(Hilfe.Text.EndsWith(" - Hilfe"), Hilfe.Text)
        Hilfe.Close()
    End Sub

    ' "ohne Film" gilt erst nach OK und löscht dann den Filmpfad; Abbrechen lässt alles. Startzeit
    ' und Transparenz, die hier gesperrt sind, bleiben.
    Public Sub TestEinstellungenOhneFilmErstNachOK()
        Dim Fenster = NeuesMain()
        Global.Reaktionstest.Main.PfadFilm = "film.mpg"
        Dim Startzeit = Global.Reaktionstest.Main.ZeitStartbildschirm, Transparenz = Global.Reaktionstest.Main.HindernisTransparenz
        Dim Dialog = Global.Reaktionstest.My.MyProject.Forms.Einstellungen
        ' Cancel runs first and OK second. The path check after the loop therefore shows that only
        ' OK clears the film path; in the other order, the Cancel pass would prove nothing.
        For Each OK In {False, True}
            ImDialog(Dialog, Sub() Fenster.EinstellungenToolStripMenuItem1.PerformClick(),
                     Sub()
                         ' The clicks are marshalled with Invoke onto the main window's thread,
                         ' which owns the dialog's controls.
                         Fenster.Invoke(Sub()
                                            Dialog.RadioButton3.PerformClick()
                                            If OK Then Dialog.ButtonOK.PerformClick() Else Dialog.ButtonAbbrechen.PerformClick()
                                        End Sub)
                     End Sub)
            Gleich(If(OK, 2, 0), Global.Reaktionstest.Main.FilmFillFlag, "FilmFill nach OK=" & OK)
        Next
        Gleich("", Global.Reaktionstest.Main.PfadFilm, "Filmpfad")
        Gleich(Startzeit, Global.Reaktionstest.Main.ZeitStartbildschirm, "Startzeit")
        Gleich(Transparenz, Global.Reaktionstest.Main.HindernisTransparenz, "Transparenz")
    End Sub

End Module

Module KonfigTests

    ' Werte werden beim Start gelesen und geprüft, die Sprache gilt, Beenden schreibt sie zurück.
    Public Sub TestKonfigGelesenGeprueftUndGeschrieben()
        ' Geschwindigkeit 500 must be written back as 50, and Sprache EN as en. The test therefore
        ' sees both the check on load and the lower-cased language.
        MitKonfig("Sprache = EN" & vbCrLf & "Zoom = 70" & vbCrLf & "Geschwindigkeit = 500" & vbCrLf & "Fahrzeugart = 2",
                  Sub(Datei)
                      Dim Fenster = NeuesMain()
                      Gleich("en", Global.Reaktionstest.Main.Sprache, "Sprache")
                      Gleich(70, Global.Reaktionstest.Main.Zoom, "Zoom")
                      ' Meldungen answers the exit question with OK, so the exit goes through and
                      ' writes the config. The recorded title shows that the English texts are in
                      ' use.
                      Fenster.BeendenToolStripMenuItem.PerformClick()
                      Pruefe(Meldungen.Titel.Contains("Exit reaction test"), "keine englische Frage beim Beenden")
                      Dim Zeilen = IO.File.ReadAllLines(Datei)
                      For Each Zeile In {"Sprache = en", "Zoom = 70", "Geschwindigkeit = 50", "Fahrzeugart = 2"}
                          Pruefe(Zeilen.Contains(Zeile), "fehlt: " & Zeile)
                      Next
                  End Sub)
    End Sub

End Module
