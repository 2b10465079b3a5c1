' Startet die Gerät-Attrappe (stubs/Geraet) hinter einem Pseudo-Terminal von socat und ein neues
' Hauptfenster, das sie über die Portsuche findet.
Module Geraet

    Const Port As String = "/dev/ttyUSB80"
    Const GeraeteSeite As String = "/tmp/reaktionstest-geraet"
    Private Socat, Attrappe As Process
    ' Was die Attrappe protokolliert: "<- Befehl" und "-> Antwort".
    Private ReadOnly Gesendet As New Concurrent.ConcurrentQueue(Of String)

    Function MainMitGeraet() As Main
        If Attrappe Is Nothing Then
            IO.File.Delete(Port)
            IO.File.Delete(GeraeteSeite)
            Socat = Process.Start("socat", "pty,raw,echo=0,link=" & Port & " pty,raw,echo=0,link=" & GeraeteSeite)
            Pruefe(Warte(Function() IO.File.Exists(GeraeteSeite), 5000), "socat legt kein Pseudo-Terminal an")
            Dim Start As New ProcessStartInfo("mono", AppDomain.CurrentDomain.BaseDirectory & "../../../../stubs/Geraet/bin/Debug/net48/Geraet.exe " & GeraeteSeite)
            Start.UseShellExecute = False
            Start.RedirectStandardInput = True
            Start.RedirectStandardOutput = True
            Attrappe = Process.Start(Start)
            AddHandler Attrappe.OutputDataReceived, Sub(s, e) Gesendet.Enqueue(e.Data)
            Attrappe.BeginOutputReadLine()
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                                                               Attrappe.Kill()
                                                               Socat.Kill()
                                                           End Sub
        End If
        Environment.SetEnvironmentVariable("REAKTIONSTEST_ARDUINO", Port)
        Dim Fenster = NeuesMain()
        Pruefe(Warte(Function() Fenster.ButtonStart.Visible, 15000), "Gerät nicht gefunden: " & Fenster.LabelHinweis.Text)
        Return Fenster
    End Function

    Private Fenster As Main

    Function NeuesMain() As Main
        If Fenster IsNot Nothing Then Fenster.SerialPort1.Close()
        Meldungen.Titel.Clear()     ' legt auch die Uhr an, die Meldungen schließt
        Global.Reaktionstest.My.MyProject.Forms.Main = Nothing
        Winmm.mciSendString("close all", Nothing, 0, 0)     ' wie nach einem Programmende
        Fenster = Global.Reaktionstest.My.MyProject.Forms.Main
        Fenster.Show()
        Application.DoEvents()
        Return Fenster
    End Function

    ' Eine Zeile an die Attrappe: "gas", "gas los", "bremse", "bremse los", "taster", Tasten.
    Sub Pedal(ByVal Eingabe As String, Optional ByVal DanachMs As Integer = 0)
        Attrappe.StandardInput.WriteLine(Eingabe)
        Attrappe.StandardInput.Flush()
        Warte(Function() False, DanachMs)
    End Sub

    ' Zeilen, wie sie der Empfang vom Gerät der Reihe nach an die Auswertung (ausgabe) gibt.
    Sub VomGeraet(ByVal Fenster As Main, ByVal ParamArray Zeilen As String())
        Dim Ausgabe = GetType(Main).GetMethod("ausgabe", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each Zeile In Zeilen
            Ausgabe.Invoke(Fenster, New Object() {Zeile, EventArgs.Empty})
        Next
    End Sub

    ' Wartet, bis die Attrappe den Code sendet (frühere Meldungen werden verworfen).
    Function WarteAufCode(ByVal Code As Integer, ByVal Millisekunden As Integer) As Boolean
        Dim Zeile As String = Nothing
        Return Warte(Function() Gesendet.TryDequeue(Zeile) AndAlso Zeile = "-> " & Code, Millisekunden)
    End Function

    ' Ein normaler Test über das Gerät: Start, Gas halten, bei Rot vom Gas und auf die Bremse.
    Sub NormalerTest(ByVal Fenster As Main)
        Fenster.ButtonStart.PerformClick()
        Pruefe(Warte(Function() Fenster.LabelHinweis.Text.StartsWith("Zum Starten"), 3000), Fenster.LabelHinweis.Text)
        Pedal("gas")
        Pruefe(Warte(Function() Fenster.LabelHinweis.Text.StartsWith("Bei Rot"), 3000), Fenster.LabelHinweis.Text)
        Pruefe(Warte(Function() Fenster.LabelHinweis.Text = "Jetzt schnell auf die Bremse", 7000), Fenster.LabelHinweis.Text)
        Pedal("gas los", 300)
        Pedal("bremse")
        Pruefe(Warte(Function() Fenster.LabelUmsetzzeit.Text <> "", 3000), "keine Umsetzzeit: " & Fenster.LabelHinweis.Text)
        Pedal("bremse los")
    End Sub

    ' Führt den Ablauf mit dieser Config-Datei in einem eigenen Datenordner (XDG_DATA_HOME) aus.
    Sub MitKonfig(ByVal Inhalt As String, ByVal Ablauf As Action(Of String))
        Dim Daten = IO.Path.Combine(IO.Path.GetTempPath(), "reaktionstest-daten")
        IO.Directory.CreateDirectory(Daten & "/G.Brivador")
        IO.File.WriteAllText(Daten & "/G.Brivador/Reaktionstest.config", Inhalt)
        Dim Vorher = Environment.GetEnvironmentVariable("XDG_DATA_HOME")
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Daten)
        Try
            Ablauf(Daten & "/G.Brivador/Reaktionstest.config")
        Finally
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", Vorher)
        End Try
    End Sub

    ' Öffnet die Druckvorschau über den Menüpunkt und wartet, bis die Seite gezeichnet ist.
    Sub ZeigtDruckvorschau(ByVal Fenster As Main, ByVal Dokument As Drawing.Printing.PrintDocument, ByVal Menue As ToolStripItem)
        Pruefe(Drawing.Printing.PrinterSettings.InstalledPrinters.Count > 0, "kein Drucker (CUPS) für die Druckvorschau")
        Dim Seiten = 0
        AddHandler Dokument.PrintPage, Sub() Seiten += 1
        Fenster.BeginInvoke(New Action(Sub() Menue.PerformClick()))
        Dim Vorschau As Form = Nothing
        Pruefe(Warte(Function()
                         Vorschau = Application.OpenForms.OfType(Of PrintPreviewDialog)().FirstOrDefault()
                         Return Vorschau IsNot Nothing AndAlso Seiten > 0
                     End Function, 10000), "keine Druckvorschau")
        Fenster.Invoke(Sub() Vorschau.Close())
    End Sub

    Function Sekunden(ByVal Anzeige As String) As Double
        Return Val(Anzeige.Replace(",", "."))
    End Function

End Module

' Schließt jede Meldung (MsgBox) mit OK, sobald sie offen ist, und merkt sich ihren Titel.
Module Meldungen

    Public Titel As New List(Of String)
    Public Antwort As DialogResult = DialogResult.OK
    Private WithEvents Uhr As New Timer With {.Interval = 100, .Enabled = True}

    Private Sub Uhr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Uhr.Tick
        For Each Offen As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Offen.GetType().Name = "MessageBoxForm" Then
                Titel.Add(Offen.Text)
                Offen.DialogResult = Antwort
            End If
        Next
    End Sub

End Module
