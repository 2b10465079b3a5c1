Module MainTests

    Public Sub TestMainFensterStartet()
        Dim Fenster = Global.Reaktionstest.My.MyProject.Forms.Main
        Fenster.Show()
        Application.DoEvents()
        Pruefe(Fenster.Visible, "Main ist nicht sichtbar")
        Pruefe(Fenster.LabelHinweis.Text.StartsWith("Reaktionstestgerät mit dem PC verbinden"), Fenster.LabelHinweis.Text)
        Pruefe(Not Fenster.ButtonStart.Visible, "ButtonStart sichtbar ohne Gerät")
    End Sub

End Module
