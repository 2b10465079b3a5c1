' Drives the reaction-test screen from numeric messages that pedal hardware sends over a serial
' port. Lesen converts the latest reply text into a number. When TestZeiten says a value is
' expected, it consumes that number as a measured time or firmware version. Otherwise it
' dispatches the number through a Select Case to WartenStart and the related status methods for
' the normal, hero and reaction-only modes. WartenStart turns a status into traffic-light images,
' hint text, button state and MCI commands that pause, resume or restart the background movie.
' Choosing a port in the combo box leads to Portoeffnen, which reopens SerialPort1, sends the
' switch-on command and records ports that fail.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles one reply from the device. ArduinoAntwort is converted implicitly to Integer, so
    ''' text that is not a number throws here. The first block consumes the value as data when
    ''' TestZeiten expects it; only a value that was not data passes through the Select Case below.
    ''' </summary>
    Private Sub Lesen()
        Dim Takt As Integer = ArduinoAntwort
        Dim Daten As Boolean = TestZeiten <> 0

        If TestZeiten = 1 Then 'Zeit für Bremsreaktion
            Reaktionszeit = Takt
            ' Stores the reaction time and shows it in seconds: 347 becomes 0.347 s, with the
            ' culture's decimal separator. TestZeiten 2 then expects the conversion time.
            LabelReaktionszeit.Text = Format(Reaktionszeit / 1000, "0.##0 s")
            TestZeiten = 2
            ' Sends 4 after the first time is stored; the next number read lands in the TestZeiten
            ' = 2 branch as the conversion time.
            If SerialPort1.IsOpen = True Then SerialPort1.Write("4") 'Rücksetzen Arduino
        ElseIf TestZeiten = 2 Then 'Zeit für Bremsumsatzung
            Umsetzzeit = Takt
            LabelUmsetzzeit.Text = Format(Umsetzzeit / 1000, "0.##0 s")
            ' Back to 0 so that later numbers are read as status codes again.
            TestZeiten = 0
        ElseIf TestZeiten = 3 Then 'zweiter Test für Reaktionstest
            Reaktionszeit = Takt
            ' The time of the second reaction-only attempt goes straight to the finished state of
            ' that attempt.
            WartenStartTest2(RT_Status.RT_FERTIG2)
        ElseIf TestZeiten = 4 Then 'Firmwareversion 1.0 auslesen
            ArduinoVersion1 = Takt
            ' The version arrives as two separate numbers after code 90; only after the second
            ' does the hardware-test ready state show.
            TestZeiten = 5
        ElseIf TestZeiten = 5 Then 'Firmwareversion 1.0 auslesen
            ArduinoVersion2 = Takt
            'Hier kann man die Arduino-Versionnummer auf ihre richtige Firmware prüfen
            WartenHardwareTest(RT_Status.RT_HARDWARETEST_BEREIT)
        ElseIf TestZeiten = 6 Then 'Zeit für COM-Port-Reaktionstest
            Reaktionszeit = Takt
            ' Reset first, then the finished state shows in whichever special mode is active; in
            ' normal mode this branch shows nothing.
            TestZeiten = 0
            If SondertestHeld = True Then
                WartenStartHeld(RT_Status.RT_FERTIG)
            ElseIf ReaktionOnly = True Then
                WartenReaktionOnly(RT_Status.RT_FERTIG)
            End If

        End If
        If Daten Then Exit Sub
        ' In each "Case n And TestZeiten = 0", the comparison binds first and And works bitwise on
        ' n and the Boolean. TestZeiten is 0 here, True is -1 and 46 And -1 gives 46.
        Select Case Takt
            Case 45
                ' Device ready: shows the port name and the ready screen of the active mode.
                ToolStripStatusLabel3.Text = PortID
                If D = True Then ToolStripStatusLabel4.Text = ArduinoAntwort

                If SondertestHeld = True Then
                    WartenStartHeld(RT_Status.RT_BEREIT)
                ElseIf ReaktionOnly = True Then
                    WartenReaktionOnly(RT_Status.RT_BEREIT)
                Else
                    WartenStart(RT_Status.RT_BEREIT)
                End If

            Case 46 And TestZeiten = 0
                LabelReaktionszeit.Text = ""
                LabelUmsetzzeit.Text = ""
                ' The start of the normal test clears both shown times before the start screen
                ' appears.
                WartenStart(RT_Status.RT_START)
                TestZeiten = 0
            Case 56 And TestZeiten = 0 'Start zweite Testversuch für ReaktionstestOnly TEST GESTARTED
                WartenStartTest2(RT_Status.RT_STARTTEST2)
                TestZeiten = 0
            ' Button press in hero or reaction-only mode: a Run flag starts the test directly,
            ' otherwise the start screen shows; in normal mode nothing happens.
            Case 31 And TestZeiten = 0 'Rückgabewert vom Arduino-Taster
                If SondertestHeld = True Then
                    If SondertestHeldRun = True Then
                        TestStarten(HELD_TEST)
                    Else
                        WartenStartHeld(RT_Status.RT_START)
                        TestZeiten = 0
                    End If

                ElseIf ReaktionOnly = True Then
                    If ReaktionstestOnlyRun = True Then
                        TestStarten(REAKTIONSTEST_ONLY)
                    Else
                        WartenReaktionOnly(RT_Status.RT_START)
                        TestZeiten = 0
                    End If
                End If

            Case 32 And TestZeiten = 0 'Rückgabewert nach dem Start (nur zum debuggen)
                If SondertestHeld = True Then
                    If SondertestHeldRun = True Then
                        TestStarten(HELD_TEST)
                    Else
                        WartenStartHeld(RT_Status.RT_START)
                        ' Without a Run flag this shows the start screen and then green at once.
                        WartenStartHeld(RT_Status.RT_GRUEN)
                    End If

                ElseIf ReaktionOnly = True Then
                    If ReaktionstestOnlyRun = True Then
                        TestStarten(REAKTIONSTEST_ONLY)
                    Else
                        WartenReaktionOnly(RT_Status.RT_START)
                        WartenReaktionOnly(RT_Status.RT_GRUEN)
                    End If
                End If


            Case 33 And TestZeiten = 0 'Rückgabewert nach dem Start (nur zum debuggen)
                If SondertestHeld = True Then
                    WartenStartHeld(RT_Status.RT_ROT)
                ElseIf ReaktionOnly = True Then
                    WartenReaktionOnly(RT_Status.RT_ROT)
                End If

            Case 34 And TestZeiten = 0 'Reaktionszeit errechnet und ist da
                If SondertestHeldRun = True Or ReaktionstestOnlyRun = True Then
                Else
                    ' Time available: unless a Run flag is set, this requests the time with 3 and
                    ' lets TestZeiten = 6 route the next number to Reaktionszeit.
                    TestZeiten = 6
                    If SerialPort1.IsOpen = True Then SerialPort1.Write("3") 'Zeit anfordern
                End If
            Case 39 And TestZeiten = 0
                ' Here the demo flag also selects the hero screen, unlike the other hero cases.
                If SondertestHeld = True Or SondertestHeldDemo = True Then
                    WartenStartHeld(RT_Status.RT_ERR_BREMSE_EINGESCHLAFEN)
                ElseIf ReaktionOnly = True Then
                    WartenReaktionOnly(RT_Status.RT_ERR_BREMSE_EINGESCHLAFEN)
                End If

            Case 47 And TestZeiten = 0
                WartenStart(RT_Status.RT_GRUEN)


            ' Codes 57, 58 and 59 carry no TestZeiten condition.
            Case 57 ' GRÜNER ZWEITER TEST FÜR TESTONLY
                WartenStartTest2(RT_Status.RT_GRUENTEST2)


            Case 48 And TestZeiten = 0
                WartenStart(RT_Status.RT_ROT)


            Case 58 ' ROTER ZWEITER TEST FÜR TESTONLY
                WartenStartTest2(RT_Status.RT_ROTTEST2)


            Case 49 And TestZeiten = 0
                WartenStart(RT_Status.RT_FERTIG)
                ' TestZeiten is set to 1 before 3 is sent, so the reply is read as the reaction
                ' time.
                TestZeiten = 1
                If SerialPort1.IsOpen = True Then SerialPort1.Write("3") 'Zeit anfordern
            Case 59 'FERTIG für zweiten Test beim reinen Reaktionstest
                TestZeiten = 3 'Zweite Testzeit auslesen

            ' Codes 80 to 83 map to error screens; only 81 depends on the mode.
            Case 80 And TestZeiten = 0
                WartenStart(RT_Status.RT_ERR_GAS)
            Case 81 And TestZeiten = 0
                If SondertestHeld = True Then
                    WartenStartHeld(RT_Status.RT_ERR_BREMSE)
                ElseIf ReaktionOnly = True Then
                    WartenReaktionOnly(RT_Status.RT_ERR_BREMSE)
                Else
                    WartenStart(RT_Status.RT_ERR_BREMSE)
                End If
            Case 82 And TestZeiten = 0
                WartenStart(RT_Status.RT_ERR_GAS_EINGESCHLAFEN)
            Case 83 And TestZeiten = 0
                WartenStart(RT_Status.RT_ERR_BREMSE_EINGESCHLAFEN)

            ' Announces the firmware version; the next two numbers are read in states 4 and 5.
            Case 90
                TestZeiten = 4
            Case 91 'Hardwaretest ausgelöst über Arduino
                WartenHardwareTest(RT_Status.RT_HARDWARETEST_GAS)
            Case 92
                WartenHardwareTest(RT_Status.RT_HARDWARETEST_GAS_WEG)
            Case 95 'Hardwaretest ausgelöst über Arduino
                WartenHardwareTest(RT_Status.RT_HARDWARETEST_BREMSE)
            Case 96
                WartenHardwareTest(RT_Status.RT_HARDWARETEST_BREMSE_WEG)

            ' The MPU codes hand the raw code itself to MPUTest, together with the ready state.
            Case 100, 200, 201, 202, 203, 204, 205, 206, 207, 208 ' Hardwaretest MPU

                MPUTest.MPU_WartenHardwareTest(RT_Status.MPU_HARDWARETEST_BEREIT, Takt)

        End Select
    End Sub


    ''' <summary>
    ''' Index 0 is the placeholder entry, so only real entries open a port. Only the text before the
    ''' first space is kept, e.g. "COM3 Arduino" becomes "COM3". The return value of Portoeffnen is
    ''' ignored.
    ''' </summary>
    Private Sub cbSerialPortNames_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSerialPortNames.SelectedIndexChanged
        If cbSerialPortNames.SelectedIndex > 0 Then 'Falls "---Select---" verlassen wurde <> 0
            PortName = cbSerialPortNames.SelectedItem.ToString 'Bezeichnung des COM-Ports in PortName übertragen
            Dim explodedWord() As String = Split(PortName, " ")
            If explodedWord.Length > 1 Then 'Für Linux
                PortName = explodedWord(0)
                PortName = Trim(PortName)
            End If
            Portoeffnen(PortName) 'Port öffnen
        End If
    End Sub
    Private Sub cbSerialPortNames_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbSerialPortNames.KeyPress
    End Sub

    ''' <summary>
    ''' Reopens SerialPort1 for the given name and returns True only when both Open and the
    ''' switch-on write throw nothing. Each failure stores a name in COMFehler and shows a message
    ''' in German when Sprache is "de", otherwise in English.
    ''' </summary>
    Private Function Portoeffnen(ByVal serialPortname) As Boolean
        Dim retOK As Boolean = False
        ' An open port is closed and disposed first, with errors ignored, before PortInit is
        ' called with the new name.
        If SerialPort1.IsOpen = True Then 'Falls ein COM-Port bereits offen ist, wird dieser zuerst geschlossen
            Try
                SerialPort1.Close()
                SerialPort1.Dispose()
            Catch ex As Exception
            End Try
        End If
        PortInit(serialPortname) 'weitersenden an core.vb

        Try
            SerialPort1.Open()
            Try 'Einschalten des Sketch
                ' 1 is the switch-on command; retOK becomes True whenever no exception was thrown
                ' in this block.
                If SerialPort1.IsOpen = True Then SerialPort1.Write("1")

                retOK = True
            Catch ex As Exception ' Comport ist nicht auf Lesen/Schreiben vorbereitet
                ' Write failure: this records the name at index cntcomPort of the system port
                ' list, not the serialPortname argument.
                If COMFehler Is Nothing Then
                    ' ReDim uses the port count as upper bound, so 3 ports give 4 slots.
                    ReDim COMFehler(My.Computer.Ports.SerialPortNames.Count)
                    COMFehler(0) = My.Computer.Ports.SerialPortNames.Item(cntcomPort)
                    FehlerZeiger = 1
                Else
                    If FehlerZeiger > UBound(COMFehler) Then ReDim Preserve COMFehler(FehlerZeiger)
                    COMFehler(FehlerZeiger) = My.Computer.Ports.SerialPortNames.Item(cntcomPort)
                    FehlerZeiger = FehlerZeiger + 1
                End If
                If Sprache = "de" Then
                    MsgBox("Fehler beim schreiben von: " & My.Computer.Ports.SerialPortNames.Item(cntcomPort) & vbNewLine & ex.Message)
                Else
                    MsgBox("Error writing: " & My.Computer.Ports.SerialPortNames.Item(cntcomPort) & vbNewLine & ex.Message)
                End If

            End Try

        Catch e As Exception
            ' Open failure: this records the PortName field. In the else branch a Nothing name
            ' leaves the slot empty, but FehlerZeiger still advances.
            If COMFehler Is Nothing Then
                ReDim COMFehler(My.Computer.Ports.SerialPortNames.Count)
                COMFehler(0) = PortName
                FehlerZeiger = 1
            Else
                If FehlerZeiger > UBound(COMFehler) Then ReDim Preserve COMFehler(FehlerZeiger)
                If PortName IsNot Nothing Then COMFehler(FehlerZeiger) = PortName
                FehlerZeiger = FehlerZeiger + 1
            End If
            If Sprache = "de" Then
                MsgBox("Fehler beim öffnen von: " & PortName & vbNewLine & e.Message)
            Else
                MsgBox("Error open: " & PortName & vbNewLine & e.Message)
            End If

        End Try
        Return retOK
    End Function

    ''' <summary>
    ''' Maps a status of the normal test to the screen. Status is untyped and compared with
    ''' RT_Status members. Fahren is cleared on each call, and PictureBoxTacho repaints at the end.
    ''' </summary>
    Private Sub WartenStart(ByVal Status)
        Fahren = False
        Dim Length As Integer
        Select Case Status
            Case RT_Status.RT_BEREIT
                LabelHinweis.ForeColor = Color.Green
                LabelHinweis.Text = ("Reaktionstestgerät ist angeschlossen und bereit!")
                PictureBoxAmpelBereit.BringToFront()
                ButtonStart.Visible = True
                ButtonStart.Enabled = True
                Reaktionstest2ToolStripMenuItem.Visible = True
                ReinerReaktionstestToolStripMenuItem.Visible = True
                ' The test menu item is enabled only when the movie is in use.
                If FilmFillFlag < 2 Then TestReaktionstestToolStripMenuItem.Enabled = True
                ResetReaktionstestToolStripMenuItem.Enabled = True
                ButtonStart.Focus() 'erzwingt Eingaben nur durch die Bedienung des Button
                If FirstStart = True Then pan_Auswertung.Visible = True
                FirstStart = True
                cbSerialPortNames.Visible = False
                pan_Auswertung.Visible = False
                If FilmFillFlag < 2 Then retVal = mciSendString("pause movie", Nothing, 0, 0)
                FilmStartStopToolStripMenuItem1.Enabled = False
                TimerPortsuchen.Enabled = False
            Case RT_Status.RT_START
                LabelHinweis.ForeColor = Color.Blue
                LabelHinweis.Text = ("Zum Starten des Reaktionstest bitte das Gaspedal betätigen und halten.")
                PictureBoxAmpelStart.BringToFront()
                ButtonStart.Enabled = False
                pan_Auswertung.Visible = False
                If FilmFillFlag < 2 Then retVal = mciSendString("pause movie", Nothing, 0, 0)
                PictureBox0.Visible = False
                VideoNeustart = False
                ' And does not short-circuit, so loadStatus is called even when FilmFillFlag rules
                ' the movie out.
                If loadStatus() = True And FilmFillFlag < 2 Then
                    ' Das Video sollte abgespielt werden
                    ' Erste Position des Videos festlichen:
                    ' ------------------------------------
                    Dim outstr As String = Space(128)
                    Dim ReturnLengthVideo As Integer
                    ' Rnd returns values from 0 up to but not including 1, so 9 * Rnd + 1 lies
                    ' from 1 to below 10 and Int yields 1 to 9; Case Else is only a fallback.
                    ReturnLengthVideo = Int((9 * Rnd()) + 1)
                    Select Case ReturnLengthVideo
                        Case 1
                            PictureBox0.BackgroundImage = My.Resources.Keiler1
                        Case 2
                            PictureBox0.BackgroundImage = My.Resources.Eichhoernchen
                        Case 3
                            PictureBox0.BackgroundImage = My.Resources.Hase
                        Case 4
                            PictureBox0.BackgroundImage = My.Resources.Hase1
                        Case 5
                            PictureBox0.BackgroundImage = My.Resources.Hirsch
                        Case 6
                            PictureBox0.BackgroundImage = My.Resources.Hirsch1
                        Case 7
                            PictureBox0.BackgroundImage = My.Resources.Hirsch2
                        Case 8
                            PictureBox0.BackgroundImage = My.Resources.Rehbock
                        Case 9
                            PictureBox0.BackgroundImage = My.Resources.Steinbock
                        Case Else
                            PictureBox0.BackgroundImage = My.Resources.Keiler1
                    End Select
                    ' MCI writes the position into the 128-character buffer. Surrounding spaces
                    ' and null characters are removed before the implicit Integer conversion, and
                    ' text that fails to convert gives 0.
                    retVal = mciSendString("status movie position", outstr, 128, 0)
                    Try
                        Length = outstr.Trim().Replace(vbNullChar, "")
                    Catch
                        Length = 0
                    End Try

                    ' Soll es überhaupt neugestartet werden?
                    If MovieLength > 12000 Then
                        ' Example: MovieLength 60000 and position 50000 leave 10000, which is
                        ' below 12000, so the movie restarts; position 30000 leaves 30000, so it
                        ' resumes. Movies of 12000 or less always restart.
                        If (MovieLength - Length) < 12000 Then VideoNeustart = True
                    Else
                        VideoNeustart = True
                    End If
                    If D = True Then
                        LabelDebug.Text = "Filmlänge=" & MovieLength.ToString() & " | aktuelle Pos=" & Length.ToString() & " | VideoNeuStart=" & VideoNeustart
                    End If
                End If

            Case RT_Status.RT_GRUEN
                ' FilmFill(False) runs on green and FilmFill(True) on the finished and error
                ' states, both only when FilmFillFlag is exactly 1.
                If FilmFillFlag = 1 Then FilmFill(False)

                PictureBoxAmpelGruen.BringToFront()
                LabelHinweis.ForeColor = Color.Blue
                LabelHinweis.Text = ("Bei Rot schnell vom Gas und auf die Bremse.")
                If FilmFillFlag < 2 Then
                    If VideoNeustart = True Then
                        ' A restart plays from position 0; otherwise the movie continues from
                        ' where RT_START paused it.
                        retVal = mciSendString("play movie from " & CStr((0)), Nothing, 0, 0)

                    Else
                        retVal = mciSendString("resume movie", Nothing, 0, 0)
                    End If
                End If
                Fahren = True
                If D = True Then D_Gruen = D_Gruen + 1
            Case RT_Status.RT_ROT
                PictureBoxAmpelRot.BringToFront()
                If loadStatus() = True And FilmFillFlag < 2 Then
                    ' Red uncovers the animal image that was chosen at RT_START.
                    PictureBox0.Visible = True
                End If

                LabelHinweis.ForeColor = Color.Blue
                LabelHinweis.Text = ("Jetzt schnell auf die Bremse")
                Fahren = True
                If D = True Then D_Rot = D_Rot + 1
            Case RT_Status.RT_FERTIG
                If FilmFillFlag = 1 Then FilmFill(True)
                LabelHinweis.ForeColor = Color.Green
                LabelHinweis.Text = ("Glückwunsch, der Reaktionstest wurde erfolgreich beendet.")
                PictureBoxAmpelBereit.BringToFront()
                ButtonStart.Visible = True
                ButtonStart.Enabled = True
                pan_Auswertung.Visible = True
                ' The evaluation panel shows before the times arrive; Lesen fills the labels when
                ' the requested values come in.
                ButtonAuswertung.Focus() 'AudwertungbuttonAktiv
                If FilmFillFlag < 2 Then retVal = mciSendString("pause movie", Nothing, 0, 0)
                PictureBox0.Visible = False
            ' The error states share one pattern: light off, red hint, start button enabled again,
            ' panel hidden, movie paused, then TimerFehler.
            Case RT_Status.RT_ERR_GAS
                If FilmFillFlag = 1 Then FilmFill(True)
                PictureBoxAmpelAus.BringToFront()
                LabelHinweis.ForeColor = Color.Red
                LabelHinweis.Text = ("Das war zu früh vom Gas")
                ButtonStart.Enabled = True
                ButtonStart.Focus() 'erzwingt Eingaben nur durch die Bedienung des Button
                pan_Auswertung.Visible = False
                If FilmFillFlag < 2 Then retVal = mciSendString("pause movie", Nothing, 0, 0)
                TimerFehler()

            Case RT_Status.RT_ERR_BREMSE
                If FilmFillFlag = 1 Then FilmFill(True)
                PictureBoxAmpelAus.BringToFront()
                LabelHinweis.ForeColor = color.Red
                LabelHinweis.Text = ("Gas und Bremse gleichzeitig geht nicht!")
                ButtonStart.Enabled = True
                ButtonStart.Focus() 'erzwingt Eingaben nur durch die Bedienung des Button
                pan_Auswertung.Visible = False
                If FilmFillFlag < 2 Then retVal = mciSendString("pause movie", Nothing, 0, 0)
                TimerFehler()

            Case RT_Status.RT_ERR_GAS_EINGESCHLAFEN
                If FilmFillFlag = 1 Then FilmFill(True)
                PictureBoxAmpelAus.BringToFront()
                LabelHinweis.ForeColor = color.Red
                LabelHinweis.Text = ("Was ist passiert, sie sollten längst vom Gas sein?")
                ButtonStart.Enabled = True
                ButtonStart.Focus() 'erzwingt Eingaben nur durch die Bedienung des Button
                pan_Auswertung.Visible = False
                If FilmFillFlag < 2 Then retVal = mciSendString("pause movie", Nothing, 0, 0)
                TimerFehler()
            Case RT_Status.RT_ERR_BREMSE_EINGESCHLAFEN
                If FilmFillFlag = 1 Then FilmFill(True)
                PictureBoxAmpelAus.BringToFront()
                LabelHinweis.ForeColor = color.Red
                LabelHinweis.Text = ("Was ist passiert, warum bremsen sie nicht?")
                ButtonStart.Enabled = True
                ButtonStart.Focus() 'erzwingt Eingaben nur durch die Bedienung des Button
                pan_Auswertung.Visible = False
                If FilmFillFlag < 2 Then retVal = mciSendString("pause movie", Nothing, 0, 0)
                TimerFehler()

        End Select
        ' Repaints after every status change; the debug counters are shown afterwards when D is
        ' set.
        PictureBoxTacho.Refresh()
        If D = True Then ToolStripStatusLabel5.Text = "Grün (57): " & D_Gruen & " | Rot (58): " & D_Rot & " | Fertig (59): " & D_Fertig
    End Sub

End Class
