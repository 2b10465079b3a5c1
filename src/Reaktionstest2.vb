' Runs the second reaction-test window: the optical, acoustic and combined result lists, a stack
' of traffic-light pictures, and the overall result sheet. Trial times live in three integer
' arrays in milliseconds, where 0 marks a trial not yet measured and 2000 one shown as "--". Each
' display routine rebuilds its group box from these arrays and the error counters, with MinWert
' and MaxWert supplying the extremes. Anzeige_Ampel switches the light and then redraws whichever
' test aktTest selects, and ButtonStart_Click either sends a start character over
' Main.SerialPort1, shows the totals or restarts through Neustart. Anzeige_Gesamt must run before
' printing, because the print page copies the min, max and mean texts straight from the labels.
Public Class Reaktionstest2
    ''' <summary>
    ''' Closing the window resets the shared test mode to 0 and maximizes the main window again.
    ''' </summary>
    Private Sub Reaktionstest2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Main.ModeTest2 = 0
        Reaktionstest.Main.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Declared without a type, so these are Object fields; NTESTMAX also sizes the result arrays
    ''' and is the upper bound for every trial count checked in this form.
    ''' </summary>
    Public NTESTMIN = 1, NTESTMAX = 20, ANZAHLTEST = 3
    ''' <summary>
    ''' Column indices into the per-test minimum and maximum arrays built in Anzeige_Gesamt.
    ''' </summary>
    Public OPTISCH = 0, AKUSTISCH = 1, OPTAKU = 2
    ''' <summary>
    ''' Shared fallback count, used when nTest is out of range at load or a typed count is not
    ''' usable.
    ''' </summary>
    Public Shared NTESTDEFAULT = 1
    ''' <summary>
    ''' Shared, so the trial count outlives a single instance of the form.
    ''' </summary>
    Public Shared nTest As Integer
    ''' <summary>
    ''' aktTest picks the list that Anzeige_Ampel redraws (13 optical, 14 acoustic, 15 combined) and
    ''' the branch ButtonStart_Click takes (17 shows totals, 18 restarts); nlfd is set to 0 on load
    ''' and on restart.
    ''' </summary>
    Public aktTest, nlfd As Integer
    ''' <summary>
    ''' The upper bound is NTESTMAX, so each array holds NTESTMAX + 1 entries, but only indexes 0 to
    ''' nTest - 1 are read; 0 means no value yet and 2000 is shown as "--" and left out of every
    ''' statistic.
    ''' </summary>
    Public iMW_optisch(NTESTMAX) As Integer
    Public iMW_akustisch(NTESTMAX) As Integer
    Public iMW_optaku(NTESTMAX) As Integer
    ''' <summary>
    ''' Error counts per test; they are displayed and printed, and Anzeige_Gesamt sums them into
    ''' Fehler_gesamt.
    ''' </summary>
    Public Fehler_optisch, Fehler_akustisch, Fehler_optaku As Integer
    Private Fehler_gesamt As Integer

    Private Sub Reaktionstest2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i, k As Integer

        Fehler_optisch = 0
        Fehler_akustisch = 0
        Fehler_optaku = 0
        Main.ModeTest2 = 0
        ' 13 makes Anzeige_Ampel redraw the optical list first.
        aktTest = Main.Tests.Optisch 'Index der aktuellen Testnummer
        nlfd = 0

        ' A count outside 1 to 20, such as the initial 0 of the shared field, falls back to
        ' NTESTDEFAULT.
        If (nTest < NTESTMIN Or nTest > NTESTMAX) Then
            nTest = NTESTDEFAULT
        End If

        ' Sends the character "6" to the device when the port is open, the same step Neustart
        ' takes.
        If Main.SerialPort1.IsOpen = True Then Main.SerialPort1.Write("6")

        ' In debug mode the lists are filled with random times and the hidden debug buttons are
        ' shown.
        If Main.D = True Then ' Debugging
            Fehler_optisch = 0
            Fehler_akustisch = 0
            Fehler_optaku = 1
            If (nTest > NTESTMAX) Then
                For i = 0 To nTest - 1
                    iMW_optisch(i) = 0
                    iMW_akustisch(i) = 0
                    iMW_optaku(i) = 0
                Next
            Else
                For i = 0 To nTest - 1
                    ' Rnd returns a value in [0, 1), so Floor(951 * Rnd) is 0 to 950 and each fake
                    ' time is 50 to 1000 ms.
                    iMW_optisch(i) = Math.Floor(951 * Rnd()) + 50
                    iMW_akustisch(i) = Math.Floor(951 * Rnd()) + 50
                    iMW_optaku(i) = Math.Floor(951 * Rnd()) + 50
                Next
            End If
            GroupBoxDebug.Visible = True
        Else ' Bedienung
            ' In normal operation the first nTest entries of each list start unmeasured.
            For k = 0 To nTest - 1
                iMW_optisch(k) = 0
                iMW_akustisch(k) = 0
                iMW_optaku(k) = 0
            Next
        End If

        TextBox_nTest.Text = nTest

        Anzeige_clear()
        ' All light pictures lie on top of each other in pan_Ampel at the same position and size,
        ' so bringing one to the front is what switches the light.
        PictureBoxAmpelBereit.BringToFront()
        LabelTest.Text = ""
        LabelHinweis.Text = "Bereit zum optischen/akustischen Reaktionstest"
        ButtonStart.Text = "Start optischen Reaktionstest"
        LabelHinweis.Visible = True

        ' Keeps the test window above other windows; the print preview and input dialogs lower it
        ' while they are open.
        Me.TopMost = True

    End Sub

    ''' <summary>
    ''' Maps a colour code to one picture: "Gelb" and "Bereit" share the ready image, "RtGe" and
    ''' "Start" share the start image, and any unknown code shows the light off. Only "Bereit" also
    ''' re-enables the start button.
    ''' </summary>
    Sub Anzeige_Ampel(ByVal Farbe)

        If Farbe = "Rot" Then
            PictureBoxAmpelRot.BringToFront()

        ElseIf Farbe = "Gelb" Then
            PictureBoxAmpelBereit.BringToFront()

        ElseIf Farbe = "RtGe" Then
            PictureBoxAmpelStart.BringToFront()

        ElseIf Farbe = "RtGr" Then
            PictureBoxAmpelRotGruen.BringToFront()

        ElseIf Farbe = "GeGr" Then
            PictureBoxAmpelGelbGruen.BringToFront()
        ElseIf Farbe = "Gruen" Then
            PictureBoxAmpelGruen.BringToFront()
        ElseIf Farbe = "Bereit" Then
            PictureBoxAmpelBereit.BringToFront()
            ButtonStart.Enabled = True
        ElseIf Farbe = "Start" Then
            PictureBoxAmpelStart.BringToFront()
        ElseIf Farbe = "Aus" Then
            PictureBoxAmpelAus.BringToFront()
        Else
            PictureBoxAmpelAus.BringToFront()
        End If

        ' With ZufallTon = 1, each call starts its own background thread for the beep, so the
        ' blocking Console.Beep does not freeze the window; IsBackground lets the process end
        ' while a beep is still sounding.
        If Main.ZufallTon = 1 Then
            Dim Wecker As New Threading.Thread(New Threading.ParameterizedThreadStart(AddressOf Ton))
            Wecker.IsBackground = True
            Wecker.Start()
        End If


        ' After the light changes, the list of the running test is redrawn; other aktTest values
        ' such as 18 leave all displays as they are.
        If aktTest = Main.Tests.Optisch Then
            Anzeige_optisch()
        ElseIf aktTest = Main.Tests.Akustisch Then
            Anzeige_akustisch()
        ElseIf aktTest = Main.Tests.Zufall Then
            Anzeige_optaku()
        End If

    End Sub

    ''' <summary>
    ''' Thread entry point; the argument z is ignored and the tone is 440 Hz for 2000 ms.
    ''' </summary>
    Sub Ton(ByVal z)
        Console.Beep(440, 2000)
    End Sub
    ''' <summary>
    ''' Returns the largest of the first n entries that is above 0 and below 2000, or 0 when none
    ''' qualifies; for 350, 2000, 0 the result is 350. The parameters are untyped, so the array is
    ''' read late-bound.
    ''' </summary>
    Function MaxWert(ByVal Werte, ByVal n)
        Dim i As Integer
        Dim Werte_max As Integer = 0
        For i = 0 To n - 1
            If Werte(i) > Werte_max And Werte(i) < 2000 Then Werte_max = Werte(i) 'Nicht berücksichtigen von gültigen Messungen mit 2000 ms
        Next
        MaxWert = Werte_max
    End Function

    ''' <summary>
    ''' Returns the smallest of the first n entries that lies between 1 and 1999, or 2000 when none
    ''' qualifies; for 0, 2000, 420, 380 the result is 380. Callers treat 2000 as no value.
    ''' </summary>
    Function MinWert(ByVal Werte, ByVal n)
        Dim i As Integer
        Dim Werte_min As Integer = 2000 ' Geht nur bis 2000
        For i = 0 To n - 1
            If Werte(i) < Werte_min And Werte(i) > 0 And Werte(i) < 2000 Then Werte_min = Werte(i) '0 und 2000 ausklammern Startwerte
        Next
        MinWert = Werte_min
    End Function

    ''' <summary>
    ''' Rebuilds the optical box from iMW_optisch and Fehler_optisch and sizes it to the trial
    ''' count. The hint depends on Main.ModeTest2: 4 asks for braking at red, 16 shows ready,
    ''' anything else asks for a short press of the gas pedal.
    ''' </summary>
    Sub Anzeige_optisch()
        Dim k As Integer
        Dim wert_min As Integer
        Dim wert_max As Integer

        ' Each list row takes 19 pixels: for nTest = 5 the list is 95 high and the box 120 + 4 *
        ' 19 = 196.
        Label_MessWertoptisch.Height = nTest * 19
        GroupBox_optisch.Height = 120 + (nTest - 1) * 19
        GroupBox_optisch.Visible = True
        Label_MessWertoptisch.Visible = True
        LabelTest.Text = "Optischer Test"
        ButtonStart.Text = "Start akustischen Reaktionstest"

        If Main.ModeTest2 = 4 Then
            LabelHinweis.Text = "Bei Rot Bremse (rote Taste) betätigen"
        ElseIf Main.ModeTest2 = 16 Then
            LabelHinweis.Text = "Bereit zum optischen Reaktionstest"
        Else
            LabelHinweis.Text = "Zum Starten des optischen Test bitte das Gaspedal (grüne Taste) kurz betätigen"
        End If

        LabelHinweis.Visible = True

        ' Anzeigen alle Zeiten
        Dim Wert As String = ""
        Dim MWert_optisch As Integer = 0
        Dim Anz_optisch As Integer = 0
        For k = 0 To nTest - 1
            ' Rows 1 to 9 get two leading spaces so they line up with rows 10 to 20.
            If k < 9 Then Wert = Wert & "  "
            If iMW_optisch(k) = 0 Then
                Wert = Wert & (k + 1) & ":" & vbNewLine
            ElseIf iMW_optisch(k) = 2000 Then
                Wert = Wert & (k + 1) & ": --" & vbNewLine
            Else
                ' Seconds with up to three decimals: 345 ms becomes "0.345 s" and 500 ms becomes
                ' "0.5 s", using the culture's decimal separator.
                Wert = Wert & (k + 1) & ":  " & Format(iMW_optisch(k) / 1000, "0.### s") & vbNewLine
            End If
            ' Only real measurements enter the mean; 0 and 2000 are skipped, just as MinWert and
            ' MaxWert skip them.
            If iMW_optisch(k) <> 2000 And iMW_optisch(k) <> 0 Then
                MWert_optisch = MWert_optisch + iMW_optisch(k)
                Anz_optisch = Anz_optisch + 1
            End If
        Next
        wert_min = MinWert(iMW_optisch, nTest)
        ' MinWert returns 2000 when nothing qualifies, which leaves the label empty.
        If wert_min < 2000 And wert_min > 0 Then
            Label_Minoptisch.Text = Format(wert_min / 1000, "0.### s")
        Else
            Label_Minoptisch.Text = ""
        End If
        wert_max = MaxWert(iMW_optisch, nTest)
        If wert_max > 0 Then
            Label_Maxoptisch.Text = Format(wert_max / 1000, "0.### s")
        Else
            Label_Maxoptisch.Text = ""
        End If
        ' Anzeige Mittelwert optisch
        If MWert_optisch / Anz_optisch > 0 Then
            ' The / operator divides in floating point, so with no valid trial 0 / 0 gives NaN,
            ' the test above is false and the label is cleared instead of an error being raised;
            ' with 300 and 400 ms the mean shows "0.35 s".
            Label_Mitteloptisch.Text = Format(MWert_optisch / Anz_optisch / 1000, "0.### s")
        Else
            Label_Mitteloptisch.Text = ""
        End If

        Label_MessWertoptisch.Text = Wert

        ' With no errors the error row is hidden; otherwise the count is shown on a rose
        ' background.
        If Fehler_optisch = 0 Then
            Label_Fehleropt.Visible = False
            Label_Fehleroptisch.Visible = False
            Label_Fehleroptisch.BackColor = Color.GreenYellow
            Label_Fehleroptisch.Text = "Keine"
        Else
            Label_Fehleropt.Visible = True
            Label_Fehleroptisch.Visible = True
            Label_Fehleroptisch.BackColor = Color.MistyRose
            Label_Fehleroptisch.Text = Fehler_optisch
        End If

    End Sub

    ''' <summary>
    ''' Same steps as Anzeige_optisch for the acoustic list, except that it also moves the box to
    ''' position (12, 56).
    ''' </summary>
    Sub Anzeige_akustisch()
        Dim k As Integer
        Dim wert_min, wert_max As Integer

        Label_MessWertakustisch.Height = nTest * 19
        GroupBox_akustisch.Left = 12
        GroupBox_akustisch.Top = 56
        GroupBox_akustisch.Height = 120 + (nTest - 1) * 19
        GroupBox_akustisch.Visible = True
        Label_MessWertakustisch.Visible = True
        LabelTest.Text = "Akustischer Test"
        ' The start button now names the next stage.
        ButtonStart.Text = "Start akustischen/optischen Reaktionstest"

        If Main.ModeTest2 = 4 Then
            LabelHinweis.Text = "Bei Ton Bremse (rote Taste) betätigen"
        ElseIf Main.ModeTest2 = 16 Then
            LabelHinweis.Text = "Bereit zum akustischen Reaktionstest"
        Else
            LabelHinweis.Text = "Zum Starten des akustischen Test bitte das Gaspedal (grüne Taste) kurz betätigen"
        End If

        LabelHinweis.Visible = True

        Dim Wert As String = ""
        Dim MWert_akustisch As Integer = 0
        Dim Anz_akustisch As Integer = 0


        For k = 0 To nTest - 1
            If k < 9 Then Wert = Wert & "  "
            If iMW_akustisch(k) = 0 Then
                Wert = Wert & (k + 1) & ":" & vbNewLine
            ElseIf iMW_akustisch(k) = 2000 Then
                Wert = Wert & (k + 1) & ": --" & vbNewLine
            Else
                Wert = Wert & (k + 1) & ":  " & Format(iMW_akustisch(k) / 1000, "0.### s") & vbNewLine
            End If
            If iMW_akustisch(k) <> 2000 And iMW_akustisch(k) <> 0 Then
                MWert_akustisch = MWert_akustisch + iMW_akustisch(k)
                Anz_akustisch = Anz_akustisch + 1
            End If

        Next
        wert_min = MinWert(iMW_akustisch, nTest)
        If wert_min < 2000 And wert_min > 0 Then
            Label_Minakustisch.Text = Format(wert_min / 1000, "0.### s")
        Else
            Label_Minakustisch.Text = ""
        End If
        wert_max = MaxWert(iMW_akustisch, nTest)
        If wert_max > 0 Then
            Label_Maxakustisch.Text = Format(wert_max / 1000, "0.### s")
        Else
            Label_Maxakustisch.Text = ""
        End If

        ' Anzeige Mittelwert akustisch
        If MWert_akustisch / Anz_akustisch > 0 Then
            ' Same NaN case as in the optical list when no trial counts.
            Label_Mittelakustisch.Text = Format(MWert_akustisch / Anz_akustisch / 1000, "0.### s")
        Else
            Label_Mittelakustisch.Text = ""
        End If


        Label_MessWertakustisch.Text = Wert

        If Fehler_akustisch = 0 Then
            Label_Fehleraku.Visible = False
            Label_Fehlerakustisch.Visible = False
            Label_Fehlerakustisch.BackColor = Color.GreenYellow
            Label_Fehlerakustisch.Text = "Keine"
        Else
            Label_Fehleraku.Visible = True
            Label_Fehlerakustisch.Visible = True
            Label_Fehlerakustisch.BackColor = Color.MistyRose
            Label_Fehlerakustisch.Text = Fehler_akustisch
        End If

    End Sub

    ''' <summary>
    ''' Combined light-and-tone list, built with the same steps as Anzeige_akustisch; unlike the
    ''' other two it leaves the start button text unchanged.
    ''' </summary>
    Sub Anzeige_optaku()
        Dim k As Integer
        Dim wert_min, wert_max As Integer

        Label_MessWertoptaku.Height = nTest * 19
        GroupBox_optaku.Height = 120 + (nTest - 1) * 19
        GroupBox_optaku.Left = 12
        GroupBox_optaku.Top = 56

        GroupBox_optaku.Visible = True
        Label_MessWertoptaku.Visible = True
        LabelTest.Text = "Optisch/akustischer Test"
        If Main.ModeTest2 = 4 Then
            LabelHinweis.Text = "Bei Ton und roter Lampe Bremse (rote Taste) betätigen"
        ElseIf Main.ModeTest2 = 16 Then
            LabelHinweis.Text = "Bereit zum optisch/akustischen Reaktionstest"
        Else
            LabelHinweis.Text = "Zum Starten des optisch/akustischen Test bitte das Gaspedal (grüne Taste) kurz betätigen"
        End If

        LabelHinweis.Visible = True

        Dim Wert As String = ""
        Dim MWert_optaku As Integer = 0
        Dim Anz_optaku As Integer = 0

        For k = 0 To nTest - 1
            If k < 9 Then Wert = Wert & "  "
            If iMW_optaku(k) = 0 Then
                Wert = Wert & (k + 1) & ":" & vbNewLine
            ElseIf iMW_optaku(k) = 2000 Then
                Wert = Wert & (k + 1) & ": --" & vbNewLine
            Else
                Wert = Wert & (k + 1) & ":  " & Format(iMW_optaku(k) / 1000, "0.### s") & vbNewLine
            End If
            If iMW_optaku(k) <> 2000 And iMW_optaku(k) <> 0 Then
                MWert_optaku = MWert_optaku + iMW_optaku(k)
                Anz_optaku = Anz_optaku + 1
            End If
        Next
        wert_min = MinWert(iMW_optaku, nTest)
        If wert_min < 2000 And wert_min > 0 Then
            Label_Minoptaku.Text = Format(wert_min / 1000, "0.### s")
        Else
            Label_Minoptaku.Text = ""
        End If
        wert_max = MaxWert(iMW_optaku, nTest)
        If wert_max > 0 Then
            Label_Maxoptaku.Text = Format(wert_max / 1000, "0.### s")
        Else
            Label_Maxoptaku.Text = ""
        End If
        ' Anzeige Mittelwert optaku
        If MWert_optaku / Anz_optaku > 0 Then
            ' Same NaN case as the other lists when no trial counts.
            Label_Mitteloptaku.Text = Format(MWert_optaku / Anz_optaku / 1000, "0.### s")
        Else
            Label_Mitteloptaku.Text = ""
        End If


        Label_MessWertoptaku.Text = Wert

        If Fehler_optaku = 0 Then
            Label_Fehleroa.Visible = False
            Label_Fehleroptaku.Visible = False
            Label_Fehleroptaku.BackColor = Color.GreenYellow
            Label_Fehleroptaku.Text = "Keine"
        Else
            Label_Fehleroa.Visible = True
            Label_Fehleroptaku.Visible = True
            Label_Fehleroptaku.BackColor = Color.MistyRose
            Label_Fehleroptaku.Text = Fehler_optaku
        End If


    End Sub

    ''' <summary>
    ''' Builds the overall result and switches to the summary layout. The mean is taken over every
    ''' real measurement of all three tests, not over the three per-test means: with optical 300 and
    ''' 400, acoustic 500 and combined 2000, it is 1200 / 3, shown as "0.4 s".
    ''' </summary>
    Sub Anzeige_Gesamt()
        ' Sized ANZAHLTEST + 1 = 4 entries; only indexes 0 to 2 are filled and read.
        Dim WertMin_gesamt(ANZAHLTEST) As Integer
        Dim WertMax_gesamt(ANZAHLTEST) As Integer
        Dim MWert_gesamt, Anz_gesamt As Integer
        Dim WertMin, WertMax As Integer
        Dim k As Integer
        ' Berechnen Mittelwert gesamt
        MWert_gesamt = 0
        Anz_gesamt = 0

        For k = 0 To nTest - 1
            If iMW_optisch(k) <> 2000 And iMW_optisch(k) <> 0 Then
                MWert_gesamt = MWert_gesamt + iMW_optisch(k)
                Anz_gesamt = Anz_gesamt + 1
            End If
            If iMW_akustisch(k) <> 2000 And iMW_akustisch(k) <> 0 Then
                MWert_gesamt = MWert_gesamt + iMW_akustisch(k)
                Anz_gesamt = Anz_gesamt + 1
            End If
            If iMW_optaku(k) <> 2000 And iMW_optaku(k) <> 0 Then
                MWert_gesamt = MWert_gesamt + iMW_optaku(k)
                Anz_gesamt = Anz_gesamt + 1
            End If
        Next
        If Anz_gesamt > 0 Then
            Label_Mittelgesamt.Text = Format(MWert_gesamt / Anz_gesamt / 1000, "0.### s")
        Else
            Label_Mittelgesamt.Text = ""
        End If

        ' The overall minimum is the smallest of the per-test minima, and MinWert skips the 2000
        ' that a test without a measurement returns: minima 310, 2000, 290 give 290.
        WertMin_gesamt(OPTISCH) = MinWert(iMW_optisch, nTest)
        WertMin_gesamt(AKUSTISCH) = MinWert(iMW_akustisch, nTest)
        WertMin_gesamt(OPTAKU) = MinWert(iMW_optaku, nTest)
        WertMax_gesamt(OPTISCH) = MaxWert(iMW_optisch, nTest)
        WertMax_gesamt(AKUSTISCH) = MaxWert(iMW_akustisch, nTest)
        WertMax_gesamt(OPTAKU) = MaxWert(iMW_optaku, nTest)
        WertMin = MinWert(WertMin_gesamt, ANZAHLTEST)
        ' The overall maximum is the largest per-test maximum; a test without measurements
        ' contributes 0, which MaxWert skips.
        WertMax = MaxWert(WertMax_gesamt, ANZAHLTEST)
        If WertMin = 2000 Then
            Label_Mingesamt.Text = ""
        Else
            Label_Mingesamt.Text = Format(WertMin / 1000, "0.### s")
        End If
        If WertMax = 0 Then
            Label_Maxgesamt.Text = ""
        Else
            Label_Maxgesamt.Text = Format(WertMax / 1000, "0.### s")
        End If

        ' Anzeige Summenfehler
        Fehler_gesamt = Fehler_optisch + Fehler_akustisch + Fehler_optaku
        ' The sum is kept in the field because the print page reads it.
        If Fehler_gesamt = 0 Then
            Label_Fehlerges.Visible = False
            Label_FehlerGesamt.Visible = False
            Label_FehlerGesamt.BackColor = Color.GreenYellow
            Label_FehlerGesamt.Text = "Keine"
        Else
            Label_Fehlerges.Visible = True
            Label_FehlerGesamt.Visible = True
            Label_FehlerGesamt.BackColor = Color.MistyRose
            Label_FehlerGesamt.Text = Fehler_gesamt
        End If

        'Positionieren der Groupboxen
        GroupBox_optisch.Height = 120
        ' The three boxes are shrunk to 120 and stacked at tops 56, 196 and 336, with their lists
        ' hidden, so only min, max, mean and errors remain.
        GroupBox_optisch.Left = 12
        GroupBox_optisch.Top = 56
        GroupBox_optisch.Visible = True
        Label_MessWertoptisch.Visible = False

        GroupBox_akustisch.Height = 120
        GroupBox_akustisch.Left = 12
        GroupBox_akustisch.Top = 76 + GroupBox_optisch.Height
        GroupBox_akustisch.Visible = True
        Label_MessWertakustisch.Visible = False

        GroupBox_optaku.Height = 120
        GroupBox_optaku.Left = 12
        GroupBox_optaku.Top = 20 + GroupBox_akustisch.Top + GroupBox_akustisch.Height
        GroupBox_optaku.Visible = True
        Label_MessWertoptaku.Visible = False

        GroupBox_Gesamt.Top = 56
        ' With the box width of 429 from the layout, the total box lands at left 12 + 429 + 12 =
        ' 453.
        GroupBox_Gesamt.Left = GroupBox_optisch.Left + GroupBox_optisch.Width + 12
        GroupBox_Gesamt.Visible = True
        pan_Ampel.Visible = False

        ' 18 makes the next press of the start button restart the test.
        aktTest = 18

        LabelHinweis.Text = ""
        LabelTest.Text = ""
        ButtonStart.Text = "Start neuer Test"


    End Sub

    ''' <summary>
    ''' Hides all four result boxes; each display routine makes its own box visible again.
    ''' </summary>
    Private Sub Anzeige_clear()
        GroupBox_optisch.Visible = False
        GroupBox_akustisch.Visible = False
        GroupBox_optaku.Visible = False
        GroupBox_Gesamt.Visible = False
    End Sub

    ''' <summary>
    ''' Selects the whole text so a newly typed count replaces the old one.
    ''' </summary>
    Private Sub TextBox_nTest_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox_nTest.SelectionStart = 0
        TextBox_nTest.SelectionLength = Len(TextBox_nTest.Text)
    End Sub
    ''' <summary>
    ''' The text is converted implicitly to Integer, and a count outside 1 to 20 becomes 3 rather
    ''' than NTESTDEFAULT before it is written back into the box. From 3 trials up the text is
    ''' selected again.
    ''' </summary>
    Private Sub TextBox_nTest_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        nTest = TextBox_nTest.Text

        If nTest < NTESTMIN Or nTest > NTESTMAX Then
            nTest = 3
        End If
        TextBox_nTest.Text = nTest
        TextBox_nTest.Focus()
        If nTest > 2 Then
            TextBox_nTest.SelectionStart = 0
            TextBox_nTest.SelectionLength = Len(TextBox_nTest.Text)
        End If

    End Sub

    ''' <summary>
    ''' Debug shortcut straight to the totals. Printing is enabled only once the totals exist,
    ''' because the print page reads their labels.
    ''' </summary>
    Private Sub ButtonFertig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFertig.Click
        Anzeige_Gesamt()
        DruckvorschauToolStripMenuItem.Enabled = True
        DruckenToolStripMenuItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Each debug button redraws one list with the light visible and does not touch the device.
    ''' </summary>
    Private Sub Buttonoptisch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonoptisch.Click
        Anzeige_clear()
        pan_Ampel.Visible = True
        Anzeige_optisch()
    End Sub

    Private Sub Buttonakustisch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonakustisch.Click
        Anzeige_clear()
        pan_Ampel.Visible = True
        Anzeige_akustisch()

    End Sub

    Private Sub Buttonoptaku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonoptaku.Click
        Anzeige_clear()
        pan_Ampel.Visible = True
        Anzeige_optaku()

    End Sub
    Private Sub ButtonStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStart.Click

        ' 17 shows the totals and unlocks printing; 18 is set by the summary layout and restarts;
        ' any other state asks the device to start the next trial.
        If aktTest = Main.Tests.Ende Then
            Anzeige_Gesamt()
            DruckvorschauToolStripMenuItem.Enabled = True
            DruckenToolStripMenuItem.Enabled = True
        ElseIf aktTest = 18 Then
            pan_Ampel.Visible = True
            DruckvorschauToolStripMenuItem.Enabled = False
            DruckenToolStripMenuItem.Enabled = False
            Neustart()
        Else
            ' A closed port and a failed write are treated alike and reported in a critical
            ' message box; aktTest stays unchanged, so the press can be repeated.
            Dim Err As Boolean = False
            If Main.SerialPort1.IsOpen = True Then
                Try
                    Main.SerialPort1.Write("5")
                Catch
                    Err = True
                End Try
            Else
                Err = True
            End If
            If Err = True Then
                Dim Inhalt As String = "Die Verbindung zum Reaktionstestgerät wurde unterbrochen?"
                Dim MsgRet As MsgBoxResult
                Dim MsgTitle As String = "Fehler Verbindung!"
                MsgRet = MsgBox(Inhalt, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MsgTitle)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Remembers whether the light test is running, so the button alternates between on and off.
    ''' </summary>
    Dim D_toggle As Boolean
    Private Sub ButtonTestAmpel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTestAmpel.Click
        ' Int(6 * Rnd() + 1) yields 1 to 6, one value for each light pattern below.
        Dim Rnd1 As Integer = CInt(Int(6 * Rnd() + 1)) ' Generate random value between 1 and 6.

        ' 15 makes every Anzeige_Ampel call below redraw the combined list.
        aktTest = Main.Tests.Zufall

        If D_toggle = True Then
            Main.ZufallTon = 0
            Anzeige_Ampel("Aus")
            D_toggle = False
            Exit Sub
        End If

        D_toggle = True
        Main.ZufallTon = 1

        ' With ZufallTon set, this call and the random one after it each start a beep thread.
        Anzeige_Ampel("GeGr")

        Select Case Rnd1
            Case 1
                Anzeige_Ampel("Rot")
            Case 2
                Anzeige_Ampel("Gelb")
            Case 3
                Anzeige_Ampel("Gruen")
            Case 4
                Anzeige_Ampel("RtGe")
            Case 5
                Anzeige_Ampel("RtGr")
            Case 6
                Anzeige_Ampel("GeGr")
        End Select

    End Sub

    ''' <summary>
    ''' Returns to the initial state: "6" is sent to the device, the mode is 0, the optical test
    ''' comes first, all lists and error counters are cleared, the light panel shows, printing waits
    ''' for new totals, and the ready light and start button are enabled. The start button calls it
    ''' after the summary, and so does the reset menu.
    ''' </summary>
    Private Sub Neustart()
        Dim i
        If Main.SerialPort1.IsOpen = True Then Main.SerialPort1.Write("6")

        Main.ModeTest2 = 0
        aktTest = Main.Tests.Optisch 'Index der aktuellen Testnummer
        nlfd = 0

        ' Clears indexes 0 to 19, which covers every trial index reachable with nTest at most 20.
        For i = 0 To NTESTMAX - 1
            iMW_optisch(i) = 0
            iMW_akustisch(i) = 0
            iMW_optaku(i) = 0
        Next

        Fehler_optisch = 0
        Fehler_akustisch = 0
        Fehler_optaku = 0
        Fehler_gesamt = 0

        ' Only hides the boxes; each display routine sizes its box again when its test is reached.
        Anzeige_clear()
        pan_Ampel.Visible = True
        DruckvorschauToolStripMenuItem.Enabled = False
        DruckenToolStripMenuItem.Enabled = False
        PictureBoxAmpelBereit.BringToFront()
        LabelTest.Text = ""
        LabelHinweis.Text = "Bereit zum optischen Reaktionstest"
        LabelHinweis.Visible = True
        ButtonStart.Text = "Start optischen Reaktionstest"
        ButtonStart.Enabled = True

    End Sub
    ''' <summary>
    ''' Restarts only after Yes; No is the default button, so pressing Enter keeps the results.
    ''' </summary>
    Private Sub ResetToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripMenuItem1.Click
        Dim Inhalt As String
        Dim MsgRet As MsgBoxResult
        Dim MsgTitle As String

        Inhalt = "Möchten sie den aktuellen Reaktionstest wirklich Neustarten?" & vbLf & "Alle bisherigen Ergebnisse gehen verloren!"
        MsgTitle = "Reaktionstest Neustarten!"
        MsgRet = MsgBox(Inhalt, MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, MsgTitle)

        If MsgRet = vbYes Then Neustart()
    End Sub

    ''' <summary>
    ''' The same Yes/No guard runs before closing, and closing then runs Reaktionstest2_FormClosing.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Dim Inhalt As String
        Dim MsgRet As MsgBoxResult
        Dim MsgTitle As String

        Inhalt = "Möchten sie den Reaktionstest optisch/akustisch wirklich beenden?"
        MsgTitle = "Reaktionstest beenden!"
        MsgRet = MsgBox(Inhalt, MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, MsgTitle)
        If MsgRet = vbYes Then Me.Close()

    End Sub

    ''' <summary>
    ''' A new preview dialog is created and disposed for each use, and inside the block it hides the
    ''' designer's PrintPreviewDialog1 field. TopMost is lowered so this window does not cover the
    ''' preview.
    ''' </summary>
    Private Sub DruckvorschauToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckvorschauToolStripMenuItem.Click
        Using PrintPreviewDialog1 As PrintPreviewDialog = _
                   New System.Windows.Forms.PrintPreviewDialog()

            Me.TopMost = False

            PrintDocument1.DocumentName = "Reaktionstest_optisch_akustisch"
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()

            Me.TopMost = True
        End Using
    End Sub
    Private Sub DruckenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckenToolStripMenuItem.Click

        ' Printing raises PrintPage, which draws the sheet; it runs only after OK in the print
        ' dialog.
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDocument1.DocumentName = "Reaktionstest_optisch_akustisch"

        Me.PrintDialog1.ShowNetwork.ToString()

        If Me.PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.PrintDocument1.Print()
        End If

    End Sub
    ''' <summary>
    ''' Draws the one-page results sheet in millimetres: a dated title, the three trial columns at x
    ''' = 20, 80 and 140, their summaries, the overall result, and the organiser's logo and name at
    ''' the foot.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        With e.Graphics

            ' In Millimetern messen.
            .PageUnit = GraphicsUnit.Millimeter

            ' Ausgabe der Überschrift.
            .DrawString(String.Format("Reaktionstest am {0}", _
              Now.ToString("d.M.yyyy")),
              New Font("arial", 30),
              Brushes.Black, New Point(30, 10))

            .DrawString(String.Format("Reaktionszeiten"), New Font("arial", 12),
                         Brushes.Black, New Point(20, 30))
            .DrawString(String.Format("Optisch"), New Font("arial", 12),
                            Brushes.Black, New Point(20, 35))
            .DrawString(String.Format("Akustisch"), New Font("arial", 12),
                            Brushes.Black, New Point(80, 35))
            .DrawString(String.Format("Optisch/akustisch"), New Font("arial", 12),
                            Brushes.Black, New Point(140, 35))


            'Anzahl Versuche Mess-Eingaben
            Dim k As Integer
            ' Row k is drawn at y = 45 + 5k mm, and rows below 10 get a leading space to line up
            ' with two-digit rows. Values of 2000 print as dashes. After the loop k equals nTest,
            ' which pushes every summary line below the last row: with 3 trials Min sits at 65 mm,
            ' Max at 70, the mean at 78 and the error line at 85.
            For k = 0 To nTest - 1
                If k < 9 Then
                    If iMW_optisch(k) = 2000 Then
                        .DrawString(String.Format(" {0}: {1}", k + 1,
                                                  Format(0, "---")), New Font("courier new", 12),
                                                  Brushes.Black, New Point(20, 45 + k * 5))
                    Else
                        .DrawString(String.Format(" {0}: {1}", k + 1,
                                                  Format(iMW_optisch(k) / 1000, "0.### s")), New Font("courier new", 12),
                                                  Brushes.Black, New Point(20, 45 + k * 5))
                    End If
                    If iMW_akustisch(k) = 2000 Then
                        .DrawString(String.Format(" {0}: {1}", k + 1,
                                                  Format(0, "---")), New Font("courier new", 12),
                                                  Brushes.Black, New Point(80, 45 + k * 5))
                    Else
                        .DrawString(String.Format(" {0}: {1}", k + 1,
                                                  Format(iMW_akustisch(k) / 1000, "0.### s")), New Font("courier new", 12),
                                                  Brushes.Black, New Point(80, 45 + k * 5))
                    End If
                    If iMW_optaku(k) = 2000 Then
                        .DrawString(String.Format(" {0}: {1}", k + 1,
                                                  Format(0, "---")), New Font("courier new", 12),
                                                  Brushes.Black, New Point(140, 45 + k * 5))
                    Else
                        .DrawString(String.Format(" {0}: {1}", k + 1,
                                                  Format(iMW_optaku(k) / 1000, "0.### s")), New Font("courier new", 12),
                                                  Brushes.Black, New Point(140, 45 + k * 5))
                    End If
                Else
                    If iMW_optisch(k) = 2000 Then
                        .DrawString(String.Format("{0}: {1}", k + 1,
                                                  Format(0, "---")), New Font("courier new", 12),
                                                  Brushes.Black, New Point(20, 45 + k * 5))
                    Else
                        .DrawString(String.Format("{0}: {1}", k + 1,
                                                  Format(iMW_optisch(k) / 1000, "0.### s")), New Font("courier new", 12),
                                                  Brushes.Black, New Point(20, 45 + k * 5))
                    End If
                    If iMW_akustisch(k) = 2000 Then
                        .DrawString(String.Format("{0}: {1}", k + 1,
                                                      Format(0, "---")), New Font("courier new", 12),
                                                      Brushes.Black, New Point(80, 45 + k * 5))
                    Else
                        .DrawString(String.Format("{0}: {1}", k + 1,
                                                      Format(iMW_akustisch(k) / 1000, "0.### s")), New Font("courier new", 12),
                                                      Brushes.Black, New Point(80, 45 + k * 5))
                    End If
                    If iMW_optaku(k) = 2000 Then
                        .DrawString(String.Format("{0}: {1}", k + 1,
                                                      Format(0, "---")), New Font("courier new", 12),
                                                      Brushes.Black, New Point(140, 45 + k * 5))
                    Else
                        .DrawString(String.Format("{0}: {1}", k + 1,
                                                      Format(iMW_optaku(k) / 1000, "0.### s")), New Font("courier new", 12),
                                                      Brushes.Black, New Point(140, 45 + k * 5))
                    End If
                End If
            Next
            ' Minimale Werte
            .DrawString(String.Format("Min:    {0}", Label_Minoptisch.Text), New Font("courier new", 12),
                         Brushes.Black, New Point(20, 50 + k * 5))
            ' Maximale Werte
            .DrawString(String.Format("Max:    {0}", Label_Maxoptisch.Text), New Font("courier new", 12),
                         Brushes.Black, New Point(20, 55 + k * 5))
            ' Mittelwert optisch
            .DrawString(String.Format("Mittel: {0}", Label_Mitteloptisch.Text), New Font("courier new", 12, FontStyle.Bold),
                            Brushes.Black, New Point(20, 63 + k * 5))

            ' Error lines use 13 pt bold, green text for no errors and red text with the count
            ' otherwise; the same pattern repeats for the other columns and for the total.
            If Fehler_optisch = 0 Then
                .DrawString(String.Format("Keine Fehler"), New Font("courier new", 13, FontStyle.Bold),
                           Brushes.Green, New Point(20, 70 + k * 5))
            Else
                .DrawString(String.Format("Fehler: {0}", Fehler_optisch), New Font("courier new", 13, FontStyle.Bold),
                           Brushes.Red, New Point(20, 70 + k * 5))
            End If

            ' Minimale Werte
            .DrawString(String.Format("    {0}", Label_Minakustisch.Text), New Font("courier new", 12),
                         Brushes.Black, New Point(80, 50 + k * 5))
            ' Maximale Werte
            .DrawString(String.Format("    {0}", Label_Maxakustisch.Text), New Font("courier new", 12),
                         Brushes.Black, New Point(80, 55 + k * 5))
            ' Mittelwert akustisch
            .DrawString(String.Format("    {0}", Label_Mittelakustisch.Text), New Font("courier new", 12, FontStyle.Bold),
                             Brushes.Black, New Point(80, 63 + k * 5))
            If Fehler_akustisch = 0 Then
                .DrawString(String.Format("Keine Fehler"), New Font("courier new", 13, FontStyle.Bold),
                           Brushes.Green, New Point(80, 70 + k * 5))
            Else
                .DrawString(String.Format("Fehler: {0}", Fehler_akustisch), New Font("courier new", 13, FontStyle.Bold),
                           Brushes.Red, New Point(80, 70 + k * 5))
            End If

            ' Minimale Werte
            .DrawString(String.Format("    {0}", Label_Minoptaku.Text), New Font("courier new", 12),
                         Brushes.Black, New Point(140, 50 + k * 5))
            ' Maximale Werte
            .DrawString(String.Format("    {0}", Label_Maxoptaku.Text), New Font("courier new", 12),
                         Brushes.Black, New Point(140, 55 + k * 5))
            ' Mittelwert optisch/akustisch
            .DrawString(String.Format("    {0}", Label_Mitteloptaku.Text), New Font("courier new", 12, FontStyle.Bold),
                             Brushes.Black, New Point(140, 63 + k * 5))
            If Fehler_optaku = 0 Then
                .DrawString(String.Format("Keine Fehler"), New Font("courier new", 13, FontStyle.Bold),
                           Brushes.Green, New Point(140, 70 + k * 5))
            Else
                .DrawString(String.Format("Fehler: {0}", Fehler_optaku), New Font("courier new", 13, FontStyle.Bold),
                           Brushes.Red, New Point(140, 70 + k * 5))
            End If

            ' The overall block starts at 85 + 5k mm; its texts come from the labels filled by
            ' Anzeige_Gesamt and from Fehler_gesamt.
            .DrawString(String.Format("Ergebnis Gesamt"), New Font("arial", 15, FontStyle.Bold),
                             Brushes.Black, New Point(20, 85 + k * 5))


            ' Minimale Werte
            .DrawString(String.Format("Min:    {0}", Label_Mingesamt.Text), New Font("courier new", 12),
                         Brushes.Black, New Point(20, 95 + k * 5))
            ' Maximale Werte
            .DrawString(String.Format("Max:    {0}", Label_Maxgesamt.Text), New Font("courier new", 12),
                         Brushes.Black, New Point(20, 100 + k * 5))
            ' Mittelwert gesamt
            .DrawString(String.Format("Mittel: {0}", Label_Mittelgesamt.Text), New Font("courier new", 13, FontStyle.Bold),
                             Brushes.Black, New Point(20, 108 + k * 5))
            If Fehler_gesamt = 0 Then
                .DrawString(String.Format("Keine Fehler"), New Font("courier new", 13, FontStyle.Bold),
                           Brushes.Green, New Point(20, 115 + k * 5))
            Else
                .DrawString(String.Format("Fehler: {0}", Fehler_gesamt), New Font("courier new", 13, FontStyle.Bold),
                           Brushes.Red, New Point(20, 115 + k * 5))
            End If

            Dim Image As Image

            ' The logo is taken from the background image of Auswertung's logo picture box.
            Image = Auswertung.PictureBoxLogo.BackgroundImage
            ' The width is fixed at 20 mm and the height follows the image's aspect ratio, so a
            ' 400 x 200 pixel logo becomes 20 x 10 mm at (180, 280); the Double height is
            ' converted implicitly to Integer.
            Dim theRectangle As New Rectangle(180, 280, 20, 20 / Image.Width * Image.Height)
            .DrawImage(Image, theRectangle)
            ' The organiser's name is printed at the left of the same foot line as the logo.
            .DrawString(Auswertung.Benutzer, New Font("arial", 12), Brushes.Black, New Point(20, 280))


        End With
    End Sub

    ''' <summary>
    ''' Asks for the number of trials per test, with the current count as the default. An entry that
    ''' is not a whole number or lies outside 1 to 20 becomes NTESTDEFAULT, so "25" gives 1. The
    ''' configuration is written only when the count changed. Existing results are kept, and the new
    ''' count applies from the next redraw.
    ''' </summary>
    Private Sub VersucheTestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersucheTestToolStripMenuItem.Click
        'Versuche pro Test
        Dim TestTitle As String
        ' The dialog title falls back to the assembly file name when the application title is
        ' empty.
        TestTitle = My.Application.Info.Title
        If TestTitle = "" Then
            TestTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.TopMost = False
        Dim defaultResponse As String
        Dim prompt As String = "Anzahl der Versuche pro Test" & vbLf & "optisch, akustisch und optisch/akustisch." _
                       & vbLf & vbLf & "Mögliche Anzahl Versuche: 1 ... 20"
        Dim response As Object
        Dim responseInt, range_min As Integer
        Dim title As String = String.Format("{0} - Anzahl Versuche pro Test", TestTitle)
        responseInt = nTest
        ' range_min keeps the old count so that a change can be detected.
        range_min = nTest
        defaultResponse = responseInt.ToString

        response = InputBox(prompt, title, defaultResponse)
        If response IsNot "" Then
            defaultResponse = response

            Try
                responseInt = CInt(defaultResponse)
            Catch ex As Exception

                responseInt = NTESTDEFAULT
            End Try
        End If

        If responseInt < NTESTMIN Or responseInt > NTESTMAX Then
            responseInt = NTESTDEFAULT
        End If

        nTest = responseInt

        If range_min <> nTest Then
            Auswertung.ConfigSchreiben()
        End If

        Me.TopMost = True
    End Sub

    ''' <summary>
    ''' Asks for the organiser's name that is printed on the sheet; an empty answer keeps the old
    ''' name.
    ''' </summary>
    Private Sub VeranstalterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VeranstalterToolStripMenuItem.Click
        'Veranstalter
        Me.TopMost = False

        Dim defaultResponse1 As String
        Dim prompt1 As String = "Veranstalter"
        Dim responseString1 As Object
        Dim title1 As String = "Reaktionstest - Veranstalter"
        defaultResponse1 = Auswertung.Benutzer

        responseString1 = InputBox(prompt1, title1, defaultResponse1)
        If responseString1 IsNot "" Then
            Auswertung.Benutzer = responseString1
        End If
        Me.TopMost = True

        ' The comparison is case-sensitive, so the configuration is saved whenever the name
        ' changed, even if only in letter case.
        If String.Compare(defaultResponse1, Auswertung.Benutzer, False) = 0 Then Exit Sub

        Auswertung.ConfigSchreiben()

    End Sub


End Class
