' Startet die Gerät-Attrappe (stubs/Geraet) hinter einem Pseudo-Terminal von socat und ein neues
' Hauptfenster, das sie über die Portsuche findet.
Module Geraet

    Const Port As String = "/dev/ttyUSB80"
    Const GeraeteSeite As String = "/tmp/reaktionstest-geraet"
    Private Socat, Attrappe As Process

    Function MainMitGeraet() As Main
        If Attrappe Is Nothing Then
            IO.File.Delete(Port)
            IO.File.Delete(GeraeteSeite)
            Socat = Process.Start("socat", "pty,raw,echo=0,link=" & Port & " pty,raw,echo=0,link=" & GeraeteSeite)
            Pruefe(Warte(Function() IO.File.Exists(GeraeteSeite), 5000), "socat legt kein Pseudo-Terminal an")
            Dim Start As New ProcessStartInfo("mono", AppDomain.CurrentDomain.BaseDirectory & "../../../../stubs/Geraet/bin/Debug/net48/Geraet.exe " & GeraeteSeite)
            Start.UseShellExecute = False
            Start.RedirectStandardInput = True
            Attrappe = Process.Start(Start)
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

    Function NeuesMain() As Main
        Global.Reaktionstest.My.MyProject.Forms.Main = Nothing
        Dim Fenster = Global.Reaktionstest.My.MyProject.Forms.Main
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

    Function Sekunden(ByVal Anzeige As String) As Double
        Return Val(Anzeige.Replace(",", "."))
    End Function

End Module
