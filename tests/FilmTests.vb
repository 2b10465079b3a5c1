Module FilmTests

    Function FilmModus() As String
        Dim Antwort As String = Space(128)
        Winmm.mciSendString("status movie mode", Antwort, 128, 0)
        Return Antwort.Trim().Replace(vbNullChar, "")
    End Function

    ' Eine leere Filmdatei genügt: der winmm-Stand-in zeigt kein Video.
    Function FilmDatei() As String
        Dim Film = IO.Path.Combine(IO.Path.GetTempPath(), "film.mpg")
        IO.File.WriteAllText(Film, "")
        Return Film
    End Function

    Public Sub TestFilmLaeuftBeiGruenUndHaeltBeiErgebnis()
        MitKonfig("Film=" & FilmDatei() & vbCrLf,
                  Sub(Datei)
                      Dim Fenster = MainMitGeraet()
                      Gleich("paused", FilmModus(), "Film nach dem Öffnen")
                      Fenster.ButtonStart.PerformClick()
                      Pedal("gas")
                      Pruefe(Warte(Function() Fenster.LabelHinweis.Text.StartsWith("Bei Rot"), 3000), Fenster.LabelHinweis.Text)
                      Gleich("playing", FilmModus(), "Film bei Grün")
                      Pruefe(Warte(Function() Fenster.PictureBox0.Visible, 7000), "kein Tier bei Rot")
                      Pedal("gas los", 200)
                      Pedal("bremse")
                      Pruefe(Warte(Function() Fenster.LabelHinweis.Text.StartsWith("Glückwunsch"), 3000), Fenster.LabelHinweis.Text)
                      Pedal("bremse los")
                      Gleich("paused", FilmModus(), "Film nach dem Ergebnis")
                      Pruefe(Not Fenster.PictureBox0.Visible, "Tier bleibt sichtbar")
                  End Sub)
    End Sub

End Module
