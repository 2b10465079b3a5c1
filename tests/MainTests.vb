''' <summary>
''' Checks the start state of the main window without a device, the repeated selection of a port
''' that cannot be opened, and the times measured by a normal test run.
''' </summary>
Module MainTests

    Public Sub TestMainFensterStartet()
        Environment.SetEnvironmentVariable("REAKTIONSTEST_ARDUINO", Nothing)
        Dim Fenster = NeuesMain()
        Pruefe(Fenster.Visible, "Main ist nicht sichtbar")
        Pruefe(Fenster.LabelHinweis.Text.StartsWith("Reaktionstestgerät mit dem PC verbinden"), Fenster.LabelHinweis.Text)
        Pruefe(Not Fenster.ButtonStart.Visible, "ButtonStart sichtbar ohne Gerät")
    End Sub

    ' Ein gelisteter Port, der sich nicht öffnen lässt, meldet das bei jeder Wahl, auch öfter, als
    ' es Ports gibt.
    Public Sub TestPortOhneGeraetMehrfachGewaehlt()
        Environment.SetEnvironmentVariable("REAKTIONSTEST_ARDUINO", Nothing)
        Dim Fenster = NeuesMain()
        Dim Nummer = Fenster.cbSerialPortNames.Items.Add("/dev/ttyNichtDa")
        ' Allowing two more rounds than there are real ports makes the loop select the bad port
        ' more often than there are ports.
        Dim Mal = IO.Ports.SerialPort.GetPortNames().Length + 2
        Meldungen.Titel.Clear()
        For i = 1 To Mal
            ' The selection alternates between the added entry and index 0 so that each round is a
            ' new selection of the bad port.
            Fenster.cbSerialPortNames.SelectedIndex = Nummer
            Fenster.cbSerialPortNames.SelectedIndex = 0
        Next
        Pruefe(Meldungen.Titel.Count >= Mal, Meldungen.Titel.Count & " Meldungen")
    End Sub

    Public Sub TestNormalerReaktionstestMisstZeiten()
        Dim Fenster = MainMitGeraet()
        NormalerTest(Fenster)
        Pruefe(Fenster.LabelHinweis.Text.StartsWith("Glückwunsch"), Fenster.LabelHinweis.Text)
        Dim Reaktion = Sekunden(Fenster.LabelReaktionszeit.Text), Umsetzung = Sekunden(Fenster.LabelUmsetzzeit.Text)
        Pruefe(Reaktion > 0 AndAlso Reaktion < 0.3, "Reaktionszeit " & Fenster.LabelReaktionszeit.Text)
        ' The lower bound of 0.28 s suggests that the simulated movement from gas to brake takes
        ' at least that long in NormalerTest.
        Pruefe(Umsetzung >= 0.28 AndAlso Umsetzung < 0.6, "Umsetzzeit " & Fenster.LabelUmsetzzeit.Text)
    End Sub

End Module
