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

    ' Ein zweites Mal über das Menü gewählt, ersetzt der neue Film den offenen; ebenso beim Startfilm.
    Public Sub TestGewaehlterFilmErsetztDenOffenen()
        MitKonfig("", Sub(Datei)
                          Dim Fenster = NeuesMain()
                          Dim Menues As ToolStripItem() = {Fenster.FilmeAuswählenToolStripMenuItem, Fenster.StartfilmAuswählenToolStripMenuItem}
                          ' The aliases match the menus by index: movie for the films menu and
                          ' movie1 for the start film.
                          Dim Namen = {"movie", "movie1"}
                          For i = 0 To 1
                              Dim Pfad As String = Nothing
                              For Each Film In {"a.mp4", "b.mp4"}
                                  Pfad = IO.Path.Combine(IO.Path.GetTempPath(), Film)
                                  IO.File.WriteAllText(Pfad, "")
                                  ImDateidialog(Menues(i), Pfad)
                              Next
                              Dim Antwort As String = Space(128)
                              Winmm.mciSendString("info " & Namen(i) & " file", Antwort, 128, 0)
                              Gleich(Pfad, Antwort.Trim().Replace(vbNullChar, ""), "Film von " & Namen(i))
                          Next
                      End Sub)
    End Sub

    ' Wählt über den Menüpunkt die Datei im Dateidialog von Mono: Namen eintragen, "Open".
    Sub ImDateidialog(ByVal Menue As ToolStripItem, ByVal Pfad As String)
        Dim Fehler As Exception = Nothing
        ' PerformClick does not return while the modal dialog is open, so a worker thread waits up
        ' to 5000 ms for Mono's DialogForm and fills it in.
        Dim Arbeiter As New Threading.Thread(Sub()
                                                 Try
                                                     Dim Dialog As Form = Nothing
                                                     Pruefe(Warte(Function()
                                                                      Dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "DialogForm")
                                                                      Return Dialog IsNot Nothing AndAlso Dialog.Visible
                                                                  End Function, 5000), "kein Dateidialog")
                                                     Dialog.Invoke(Sub()
                                                                       ' The box taken for the file name is the one that is
                                                                       ' exactly a ComboBox and still empty. Subclasses and
                                                                       ' the filled boxes are skipped.
                                                                       Dialog.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "").Text = Pfad
                                                                       Dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                                                                   End Sub)
                                                 Catch ex As Exception
                                                     Fehler = ex
                                                 End Try
                                             End Sub)
        Arbeiter.Start()
        Menue.PerformClick()
        Arbeiter.Join()
        ' An exception on the worker thread would not reach the test. It is kept and rethrown
        ' here, after Join.
        If Fehler IsNot Nothing Then Throw Fehler
    End Sub

End Module
