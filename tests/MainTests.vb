Module MainTests

    Public Sub TestMainFensterStartet()
        Environment.SetEnvironmentVariable("REAKTIONSTEST_ARDUINO", Nothing)
        Dim Fenster = NeuesMain()
        Pruefe(Fenster.Visible, "Main ist nicht sichtbar")
        Pruefe(Fenster.LabelHinweis.Text.StartsWith("Reaktionstestgerät mit dem PC verbinden"), Fenster.LabelHinweis.Text)
        Pruefe(Not Fenster.ButtonStart.Visible, "ButtonStart sichtbar ohne Gerät")
    End Sub

    Public Sub TestNormalerReaktionstestMisstZeiten()
        Dim Fenster = MainMitGeraet()
        NormalerTest(Fenster)
        Pruefe(Fenster.LabelHinweis.Text.StartsWith("Glückwunsch"), Fenster.LabelHinweis.Text)
        Dim Reaktion = Sekunden(Fenster.LabelReaktionszeit.Text), Umsetzung = Sekunden(Fenster.LabelUmsetzzeit.Text)
        Pruefe(Reaktion > 0 AndAlso Reaktion < 0.3, "Reaktionszeit " & Fenster.LabelReaktionszeit.Text)
        Pruefe(Umsetzung >= 0.28 AndAlso Umsetzung < 0.6, "Umsetzzeit " & Fenster.LabelUmsetzzeit.Text)
    End Sub

End Module
