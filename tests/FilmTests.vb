Module FilmTests

    Function FilmModus() As String
        Dim Antwort As String = Space(128)
        Winmm.mciSendString("status movie mode", Antwort, 128, 0)
        Return Antwort.Trim().Replace(vbNullChar, "")
    End Function

    Public Sub TestFilmLaeuftBeiGruenUndHaeltBeiErgebnis()
        Dim Daten = IO.Path.Combine(IO.Path.GetTempPath(), "reaktionstest-film")
        IO.Directory.CreateDirectory(Daten & "/G.Brivador")
        IO.File.WriteAllText(Daten & "/film.mpg", "")
        IO.File.WriteAllText(Daten & "/G.Brivador/Reaktionstest.config", "Film=" & Daten & "/film.mpg" & vbCrLf)
        Dim Vorher = Environment.GetEnvironmentVariable("XDG_DATA_HOME")
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Daten)
        Try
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
        Finally
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", Vorher)
        End Try
    End Sub

End Module
