' Handles the status steps of a reaction test by mapping each status value, passed as Object, to
' changes in the interface, the MCI film and the serial device. WartenStartTest2 runs the second
' test through its optical, acoustic and random sub-tests, stores each time, counts misses and
' moves on to the next sub-test. WartenReaktionOnly and WartenStartHeld pause, restart or stop the
' film aliased "movie" and show an obstacle or the result panel. WartenHardwareTest shows pedal
' hints and pictures. The handlers share form fields between calls: RT_START decides
' VideoNeustart, which RT_GRUEN reads, and the random test draws lamp and tone at green, shows
' them at red and judges them at FERTIG2.
Imports System.Threading

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "richtige Threads starten"


#Region "dedizierte Threads direkt per Thread.Sleep wartend steuern"

    ''' <summary>
    ''' State lives in form fields between calls, so a trial only works if its statuses arrive in
    ''' the order STARTTEST2, GRUENTEST2, ROTTEST2, FERTIG2.
    ''' </summary>
    Private Sub WartenStartTest2(ByVal Status As Object)
        Select Case Status
            Case RT_Status.RT_STARTTEST2
                Reaktionstest2.ButtonStart.Enabled = False

                ' ModeTest2 is 0 at start, 4 during the green and red steps, and 16 once a
                ' sub-test has finished.
                ModeTest2 = 0
                ' Sollwert für Versuchzähler neu füllen, wenn Zufallstest
                If Reaktionstest2.aktTest = Tests.Zufall Then
                    nOptAku = 0
                    ' Rnd is in [0,1), so Int(3*Rnd()+1) gives 1 to 3 and the threshold is 4 to 6;
                    ' for example, Rnd 0.5 gives 2.5, then 2, then 5.
                    ZufallnOptAku = CInt(Int(3 * Rnd() + 1)) + 3
                End If

                Reaktionstest2.Anzeige_Ampel("Start")

            Case RT_Status.RT_GRUENTEST2
                ModeTest2 = 4
                If Reaktionstest2.aktTest = Tests.Optisch Then
                    Reaktionstest2.Anzeige_Ampel("Gruen")

                ElseIf Reaktionstest2.aktTest = Tests.Akustisch Then
                    Reaktionstest2.Anzeige_Ampel("Aus")

                ElseIf Reaktionstest2.aktTest = Tests.Zufall Then
                    ZufallTon = 0
                    Reaktionstest2.Anzeige_Ampel("Aus")
                    ' The lamp pattern is drawn from 1 to 6 and the tone from 1 to 2. Only lamp 1
                    ' together with tone 1 is judged as a target at FERTIG2, so an unforced trial
                    ' is a target one time in twelve.
                    ZufallLampe = CInt(Int(6 * Rnd() + 1))
                    ZufallTon = CInt(Int(2 * Rnd() + 1))

                End If

                ' Debug counters change only when D is set and are shown in the status bar at the
                ' end of every call.
                If D Then D_Gruen += 1

            Case RT_Status.RT_ROTTEST2
                ModeTest2 = 4
                If Reaktionstest2.aktTest = Tests.Optisch Then
                    Reaktionstest2.Anzeige_optisch()
                    Reaktionstest2.Anzeige_Ampel("Rot")

                ElseIf Reaktionstest2.aktTest = Tests.Akustisch Then
                    Reaktionstest2.Anzeige_akustisch()
                    Reaktionstest2.Anzeige_Ampel("Aus")
                    ' Playing the tone on its own thread lets this handler return at once instead
                    ' of blocking while the tone sounds.
                    Dim ThrdTon As New Thread(AddressOf Reaktionstest2.Ton) 'Neuen Thread auf Tonfunktion erzeugen
                    ThrdTon.IsBackground = True 'Thread soll für sich selber laufen
                    ThrdTon.Start() 'Thread starten

                ElseIf Reaktionstest2.aktTest = Tests.Zufall Then
                    ' nOptAku counts non-target trials since the last target. With a threshold of
                    ' 5, the first six non-target trials pass, and once nOptAku reaches 6 the next
                    ' red step is forced to lamp 1 and tone 1. The threshold is then drawn again.
                    If nOptAku > ZufallnOptAku Then
                        ZufallLampe = 1
                        ZufallTon = 1
                        ZufallnOptAku = CInt(Int(3 * Rnd() + 1)) + 3
                    End If

                    ' ZufallLampe is always 1 to 6 here, so each value maps to one display; only
                    ' case 1 shows red alone.
                    Select Case ZufallLampe
                        Case 1
                            Reaktionstest2.Anzeige_Ampel("Rot")
                        Case 2
                            Reaktionstest2.Anzeige_Ampel("Gelb")
                        Case 3
                            Reaktionstest2.Anzeige_Ampel("Gruen")
                        Case 4
                            Reaktionstest2.Anzeige_Ampel("RtGe")
                        Case 5
                            Reaktionstest2.Anzeige_Ampel("RtGr")
                        Case 6
                            Reaktionstest2.Anzeige_Ampel("GeGr")
                    End Select

                End If

                If D Then D_Rot += 1

            Case RT_Status.RT_FERTIG2
                ' A time is recorded only while fewer than nTest trials exist and TestZeiten
                ' equals 3. Otherwise nothing is stored, but the resets below still run.
                If Reaktionstest2.nlfd < Reaktionstest2.nTest And TestZeiten = 3 Then
                    If Reaktionstest2.aktTest = Tests.Optisch Then
                        Reaktionstest2.iMW_optisch(Reaktionstest2.nlfd) = Reaktionszeit
                        ' A time of exactly 2000 counts as a miss, yet it is still stored in the
                        ' array that the display uses.
                        If Reaktionszeit = 2000 Then Reaktionstest2.Fehler_optisch += 1
                        Reaktionstest2.Anzeige_optisch()

                        Reaktionstest2.nlfd += 1

                        ' After nTest trials the test moves on from optical to acoustic; nlfd goes
                        ' back to 0 so the next sub-test fills its array from index 0.
                        If Reaktionstest2.nlfd = Reaktionstest2.nTest Then
                            Reaktionstest2.Anzeige_Ampel("Bereit")
                            Reaktionstest2.nlfd = 0
                            Reaktionstest2.aktTest = Tests.Akustisch
                            ModeTest2 = 16
                            If SerialPort1.IsOpen Then
                                SerialPort1.Write("6")        ' LED am Messgerät AUS
                            End If
                        End If

                    ElseIf Reaktionstest2.aktTest = Tests.Akustisch Then
                        Reaktionstest2.iMW_akustisch(Reaktionstest2.nlfd) = Reaktionszeit
                        If Reaktionszeit = 2000 Then Reaktionstest2.Fehler_akustisch += 1
                        Reaktionstest2.Anzeige_akustisch()

                        Reaktionstest2.nlfd += 1

                        ' Same hand-over as above, from acoustic to random, and "6" is again sent
                        ' to the device.
                        If Reaktionstest2.nlfd = Reaktionstest2.nTest Then
                            Reaktionstest2.Anzeige_Ampel("Bereit")
                            Reaktionstest2.nlfd = 0
                            Reaktionstest2.aktTest = Tests.Zufall
                            ModeTest2 = 16
                            If SerialPort1.IsOpen Then
                                SerialPort1.Write("6")        ' LED am Messgerät AUS
                            End If
                        End If

                    ElseIf Reaktionstest2.aktTest = Tests.Zufall Then
                        ' And binds tighter than Or, so this reads: no reaction to the target, or
                        ' any reaction to a non-target. Both cases store 2000 and count a miss.
                        ' For example, lamp 4 with tone 1 and a time of 850 is a miss.
                        If Reaktionszeit = 2000 And ZufallLampe = 1 And ZufallTon = 1 _
                            Or (Reaktionszeit < 2000 And (ZufallLampe <> 1 Or ZufallTon <> 1)) Then
                            Reaktionstest2.iMW_optaku(Reaktionstest2.nlfd) = 2000
                            Reaktionstest2.Fehler_optaku += 1
                            Reaktionstest2.nlfd += 1
                            nOptAku = 0
                            ZufallnOptAku = CInt(Int(3 * Rnd() + 1)) + 3

                        ElseIf Reaktionszeit < 2000 And ZufallLampe = 1 And ZufallTon = 1 Then
                            Reaktionstest2.iMW_optaku(Reaktionstest2.nlfd) = Reaktionszeit
                            Reaktionstest2.nlfd += 1
                            nOptAku = 0
                            ZufallnOptAku = CInt(Int(3 * Rnd() + 1)) + 3

                        Else
                            ' No reaction to a non-target is not counted as a trial, so nlfd does
                            ' not advance. Only hits and misses use up the nTest trials.
                            nOptAku += 1
                        End If
                        ' Both labels get the same progress text: the non-target count against its
                        ' threshold, the lamp, the tone and the last time.
                        Reaktionstest2.LabeloptakuVersuche.Text = "Zufall: " & nOptAku & " von " & _
                            ZufallnOptAku & "Lampe:" & ZufallLampe & " Ton:" & ZufallTon & " Zeit: " & Reaktionszeit
                        Reaktionstest2.LabeloptakuTest.Text = "Zufall: " & nOptAku & " von " & _
                            ZufallnOptAku & "Lampe:" & ZufallLampe & " Ton:" & ZufallTon & " Zeit: " & Reaktionszeit

                        Reaktionstest2.Anzeige_optaku()
                        ' Ending the random sub-test ends the whole test; the start button comes
                        ' back as the way to the overall result.
                        If Reaktionstest2.nlfd = Reaktionstest2.nTest Then
                            Reaktionstest2.nlfd = 0
                            ZufallTon = 0
                            Reaktionstest2.aktTest = Tests.Ende
                            Reaktionstest2.ButtonStart.Text = "Gesamt Ergebniss"
                            Reaktionstest2.ButtonStart.Enabled = True
                            Reaktionstest2.Anzeige_Ampel("Aus")
                            If SerialPort1.IsOpen Then
                                SerialPort1.Write("6")        ' LED am Messgerät AUS
                            End If
                        End If
                    End If
                End If

                ' Both values are reset after every FERTIG2 step, whether or not a time was
                ' recorded, so the next trial does not reuse them.
                TestZeiten = 0
                Reaktionszeit = 0
                If D Then D_Fertig += 1

        End Select

        ' Runs after every status when D is set and shows the three debug counters.
        If D Then ToolStripStatusLabel5.Text = "Grün (57): " & D_Gruen & " | Rot (58): " & D_Rot & " | Fertig (59): " & D_Fertig

    End Sub

    ''' <summary>
    ''' Steps of the reaction-only test, in which the film pauses at red and an animal picture may
    ''' appear over it.
    ''' </summary>
    Private Sub WartenReaktionOnly(ByVal Status As Object)
        Dim StreamBufString As String
        Dim StreamBufInt As Integer
        Select Case Status
            Case RT_Status.RT_BEREIT

                cbSerialPortNames.Visible = False
                PictureBox0.Visible = False
                pan_Auswertung_Held.Visible = False


                PictureBoxMovie.Visible = True
                ' Pausing keeps the current frame on screen as a still picture while the test is
                ' set up.
                retVal = mciSendString("pause movie", Nothing, 0, 0)
                ' Menus zurückstellen für Start Reaktionstest
                FilmStartStopToolStripMenuItem1.Enabled = False
                TimerPortsuchen.Enabled = False
                ' FilmFillFlag of 2 or more leaves the test menu item off and also blocks the
                ' picture and film commands at red, at finish and on braking errors.
                If FilmFillFlag < 2 Then
                    TestReaktionstestToolStripMenuItem.Enabled = True
                End If
                ResetReaktionstestToolStripMenuItem.Enabled = True

                ' Reaktionstest starten
                TestStarten(REAKTIONSTEST_ONLY)

            Case RT_Status.RT_START
                ' Movie Bild als Bild anzeigen solange Test läuft
                PictureBoxMovie.Visible = True
                retVal = mciSendString("pause movie", Nothing, 0, 0)

                PictureBox0.Visible = False
                pan_Auswertung_Held.Visible = False

                VideoNeustart = False
                If loadStatus() Then
                    ' Bei laufendem Film nur neu im Takt der Ampel starten,
                    ' also zu Beginn des Filmes, idealerweise kurz unterhalb Filmmitte
                    If FilmFillFlag < 2 Then
                        ' MCI writes its status reply into this 128-character buffer, and the same
                        ' length is passed to mciSendString.
                        StreamBufString = Space(128)
                        ' Int(9*Rnd()+1) gives 1 to 9 and picks one of nine animal pictures; the
                        ' picture appears at RT_ROT.
                        Select Case CInt(Int(9 * Rnd() + 1))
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

                        retVal = mciSendString("status movie position", StreamBufString, 128, 0)
                        Try
                            ' The reply is trimmed and its null characters removed before
                            ' conversion. An empty or non-numeric reply gives position 0.
                            StreamBufInt = CInt(StreamBufString.Trim.Replace(vbNullChar, ""))
                        Catch
                            StreamBufInt = 0
                        End Try
                        ' A film longer than 12000 restarts from 0 only when less than 12000 of it
                        ' remains. With length 30000, position 20000 leaves 10000 and it restarts,
                        ' while position 15000 leaves 15000 and it resumes. Position 0 never
                        ' restarts a long film. A film of 12000 or less always restarts.
                        If MovieLength > 12000 Then
                            If MovieLength - StreamBufInt < 12000 Then
                                VideoNeustart = True
                            End If
                        Else
                            'Bei versssionsnummer 3.0.1.7 soll in jedem Fall wieder von 0 auf gestartet werden erhöht
                            VideoNeustart = True
                        End If


                        If D Then LabelDebug.Text = "Filmlänge=" & MovieLength.ToString & " | aktuelle Pos=" & StreamBufInt.ToString & " | VideoNeuStart=" & VideoNeustart
                    End If
                End If

            Case RT_Status.RT_GRUEN
                'Neustart des Videos nur vieleicht erforderlich !!!
                PictureBoxMovie.Visible = True
                PictureBox0.Visible = False
                pan_Auswertung_Held.Visible = False
                ' VideoNeustart was set at RT_START; if that step skipped the position check, the
                ' value stays False and the film simply continues.
                If VideoNeustart = True Then
                    retVal = mciSendString("play movie from " & CStr(0), Nothing, 0, 0)
                Else
                    retVal = mciSendString("play movie", Nothing, 0, 0)
                End If
                If D Then D_Gruen += 1

            Case RT_Status.RT_ROT
                ' The animal picture appears only when loadStatus() succeeds and FilmFillFlag is
                ' below 2.
                If loadStatus() Then
                    If FilmFillFlag < 2 Then
                        PictureBox0.Visible = True
                    End If
                End If
                If FilmFillFlag < 2 Then
                    retVal = mciSendString("pause movie", Nothing, 0, 0)
                End If

                If D Then D_Rot += 1

            Case RT_Status.RT_FERTIG
                PictureBox0.Visible = False
                ' The evaluation runs before the panel is shown and brought to the front.
                ReaktionOnly_Auswertung()
                pan_Auswertung_Held.Visible = True
                pan_Auswertung_Held.BringToFront()
                If FilmFillFlag < 2 Then
                    retVal = mciSendString("stop movie", Nothing, 0, 0)
                End If

            Case RT_Status.RT_ERR_BREMSE
                If FilmFillFlag < 2 Then
                    retVal = mciSendString("pause movie", Nothing, 0, 0)
                End If
                ' The run flag is set before TimerFehler is called; the variant below also sets
                ' Eingeschlafen first.
                ReaktionstestOnlyRun = True
                TimerFehler()
            Case RT_Status.RT_ERR_BREMSE_EINGESCHLAFEN
                If FilmFillFlag < 2 Then
                    retVal = mciSendString("pause movie", Nothing, 0, 0)
                End If

                Eingeschlafen = True

                ReaktionstestOnlyRun = True
                TimerFehler()
        End Select
    End Sub

    ''' <summary>
    ''' Steps of the Held test, which follow the reaction-only handler but show obstacle windows
    ''' instead of PictureBox0. Film commands here are not limited by FilmFillFlag.
    ''' </summary>
    Private Sub WartenStartHeld(ByVal Status As Object)
        Dim StreamBufString As String
        Dim StreamBufInt As Integer
        Select Case Status
            Case RT_Status.RT_BEREIT
                ' Serial Port Auswahlbox entfernen

                cbSerialPortNames.Visible = False

                ' The obstacle windows are closed at every status except red, so none stays on
                ' screen from an earlier trial.
                HindernisOpacity.Close()
                HindernisReh.Close()

                pan_Auswertung_Held.Visible = False

                PictureBoxMovie.Visible = True
                PictureBoxMovie1.Visible = False
                retVal = mciSendString("pause movie", Nothing, 0, 0)

                ' Menus zurückstellen für Start Reaktionstest
                FilmStartStopToolStripMenuItem1.Enabled = False
                TimerPortsuchen.Enabled = False
                TestReaktionstestToolStripMenuItem.Enabled = True
                ResetReaktionstestToolStripMenuItem.Enabled = True

                ' Reaktionstest mit Held starten
                TestStarten(HELD_TEST)

            Case RT_Status.RT_START
                ' Movie Bild als Bild anzeigen solange Test läuft
                PictureBoxMovie.Visible = True
                PictureBoxMovie1.Visible = False

                retVal = mciSendString("pause movie", Nothing, 0, 0)

                HindernisOpacity.Close()
                HindernisReh.Close()

                pan_Auswertung_Held.Visible = False
                VideoNeustart = False
                ' Same restart rule as the reaction-only test, but without the FilmFillFlag check
                ' and without an animal picture.
                If loadStatus() Then
                    ' Bei laufendem Film nur neu im Takt der Ampel starten,
                    ' also zu Beginn des Filmes, idealerweise kurz unterhalb Filmmitte
                    StreamBufString = Space(128)
                    retVal = mciSendString("status movie position", StreamBufString, 128, 0)
                    Try
                        StreamBufInt = CInt(StreamBufString.Trim.Replace(vbNullChar, ""))
                    Catch
                        StreamBufInt = 0
                    End Try
                    If MovieLength > 12000 Then
                        If MovieLength - StreamBufInt < 12000 Then
                            VideoNeustart = True
                        End If
                    Else
                        'Bei versssionsnummer 3.0.1.7 soll in jedem Fall wieder von 0 auf gestartet werden erhöht
                        VideoNeustart = True
                    End If

                    If D Then LabelDebug.Text = "Filmlänge=" & MovieLength.ToString & " | aktuelle Pos=" & StreamBufInt.ToString & " | VideoNeuStart=" & VideoNeustart
                End If

            Case RT_Status.RT_GRUEN
                ' Video Film starten und auf grünem Grund anzeigen
                PictureBoxMovie.Visible = True
                PictureBoxMovie1.Visible = False

                ' The second film alias is stopped and the start-screen timer is turned off while
                ' the test runs. RT_FERTIG turns the timer on again.
                retVal = mciSendString("stop movie1", "", 0, 0)
                TimerStartbildschirm.Enabled = False

                HindernisOpacity.Close()
                HindernisReh.Close()

                pan_Auswertung_Held.Visible = False

                'Neustart des Videos nur vieleicht erforderlich !!!
                If VideoNeustart = True Then
                    retVal = mciSendString("play movie from " & CStr(0), Nothing, 0, 0)
                Else
                    retVal = mciSendString("play movie", Nothing, 0, 0)
                End If
                If D Then D_Gruen += 1

            Case RT_Status.RT_ROT
                ' At red the obstacle window appears over the paused film, but only when
                ' loadStatus() succeeds.
                If loadStatus() Then
                    HindernisOpacity.Show()
                    HindernisOpacity.BringToFront()
                End If
                retVal = mciSendString("pause movie", Nothing, 0, 0)

            Case RT_Status.RT_FERTIG
                HindernisOpacity.Close()
                HindernisReh.Close()

                ' The evaluation is filled before its panel becomes visible.
                Held_Auswertung()
                pan_Auswertung_Held.Visible = True

                retVal = mciSendString("stop movie", Nothing, 0, 0)
                TimerStartbildschirm.Enabled = True

            Case RT_Status.RT_ERR_BREMSE
                retVal = mciSendString("pause movie", Nothing, 0, 0)

                ' The run flag is set before TimerFehler is called, as in the reaction-only
                ' handler.
                SondertestHeldRun = True
                TimerFehler()
            Case RT_Status.RT_ERR_BREMSE_EINGESCHLAFEN
                retVal = mciSendString("pause movie", Nothing, 0, 0)

                Eingeschlafen = True

                SondertestHeldRun = True
                TimerFehler()
        End Select

    End Sub
    ''' <summary>
    ''' Pedal check. Fahren is cleared on every call and set again only by the gas step outside the
    ''' Held test, so any other status stops driving.
    ''' </summary>
    Private Sub WartenHardwareTest(ByVal status As Object)
        Fahren = False
        Select Case status

            Case RT_Status.RT_HARDWARETEST_BEREIT
                LabelHinweis.ForeColor = Color.Gray
                LabelHinweis.BackColor = Color.Yellow
                If SondertestHeld Then
                    ' TestZeiten equal to 5 adds the device version to the first hint once;
                    ' setting it back to 0 makes later hints show the short text.
                    If TestZeiten = 5 Then
                        LabelHinweis.Text = String.Format("Testgerät Version {0}.{1} - Bitte Kupplung oder Bremse betätigen.", ArduinoVersion1, ArduinoVersion2)
                        TestZeiten = 0
                    Else
                        LabelHinweis.Text = "Bitte Kupplung oder Bremse betätigen."
                    End If
                Else
                    If TestZeiten = 5 Then
                        LabelHinweis.Text = String.Format("Testgerät Version {0}.{1} - Bitte Gas oder Bremse betätigen.", ArduinoVersion1, ArduinoVersion2)
                        TestZeiten = 0
                    Else
                        LabelHinweis.Text = "Bitte Gas oder Bremse betätigen."
                    End If

                    ' Outside the Held test, the ready light comes to the front, the hidden start
                    ' button is enabled and focused, and the film is paused.
                    PictureBoxAmpelBereit.BringToFront()
                    ButtonStart.Visible = False
                    ButtonStart.Enabled = True
                    ButtonStart.Focus()
                    retVal = mciSendString("pause movie", Nothing, 0, 0)

                End If
            Case RT_Status.RT_HARDWARETEST_GAS
                If SondertestHeld Then
                    LabelHinweis.Text = "Kupplung ist betätigt."
                Else
                    PictureBoxTacho.Visible = True
                    PictureBoxAuto.Visible = False
                    PictureBoxAutoBremse.Visible = False
                    PictureBoxAmpelGruen.BringToFront()
                    LabelHinweis.Text = "Gaspedal ist betätigt."
                    ' A paused film resumes where it stopped unless VideoNeustart asks for a start
                    ' from 0.
                    If VideoNeustart = True Then
                        retVal = mciSendString("play movie from " & CStr(0), Nothing, 0, 0)
                    Else
                        retVal = mciSendString("resume movie", Nothing, 0, 0)
                    End If

                    Fahren = True
                    ' Refresh redraws the speedometer at once instead of waiting for the next
                    ' paint.
                    PictureBoxTacho.Refresh()
                End If

            Case RT_Status.RT_HARDWARETEST_GAS_WEG
                If SondertestHeld Then
                    LabelHinweis.Text = "Bitte Kupplung oder Bremse betätigen."
                Else
                    PictureBoxTacho.Refresh()
                    LabelHinweis.Text = "Bitte Gas oder Bremse betätigen."
                    PictureBoxAmpelBereit.BringToFront()
                    retVal = mciSendString("pause movie", Nothing, 0, 0)
                End If

            Case RT_Status.RT_HARDWARETEST_BREMSE
                If SondertestHeld Then
                    LabelHinweis.Text = "Bremshebel ist betätigt."
                Else
                    PictureBoxTacho.Visible = False
                    ' Puts the braking car below the light panel. For example, a form width of
                    ' 1280, a picture width of 200 and a panel width of 300 give 1280 - 100 - 170
                    ' = 1010.
                    PictureBoxAutoBremse.Top = pan_Ampel.Top + pan_Ampel.Height
                    PictureBoxAutoBremse.Left = CInt(Me.Width - PictureBoxAutoBremse.Width / 2 - (pan_Ampel.Width / 2 + 20))
                    PictureBoxAuto.Visible = False
                    PictureBoxAutoBremse.Visible = True
                    PictureBoxAutoBremse.BringToFront()
                    PictureBoxAmpelRot.BringToFront()
                    LabelHinweis.Text = "Bremspedal ist betätigt."
                End If
            Case RT_Status.RT_HARDWARETEST_BREMSE_WEG
                If SondertestHeld Then
                    LabelHinweis.Text = "Bitte Kupplung oder Bremse betätigen."
                Else
                    ' Same placement rule for the driving car, which replaces the braking car when
                    ' the brake is released.
                    PictureBoxAuto.Top = pan_Ampel.Top + pan_Ampel.Height
                    PictureBoxAuto.Left = CInt(Me.Width - PictureBoxAuto.Width / 2 - (pan_Ampel.Width / 2 + 20))
                    PictureBoxAuto.Visible = True
                    PictureBoxAutoBremse.Visible = False
                    LabelHinweis.Text = "Bitte Gas oder Bremse betätigen."
                    PictureBoxAmpelBereit.BringToFront()
                End If

        End Select
    End Sub

#End Region

#End Region
End Class
