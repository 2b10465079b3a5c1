' Computes and shows a vehicle's stopping time and distance from a chosen vehicle type, speed and
' deceleration level, combined with the reaction and transfer times held on Main. On load the form
' places itself, reads the config file through ConfigLesen, fills the selection boxes and runs
' fVerzoegerung, Rechnen and Anzeige. Each later change to speed, vehicle type or deceleration
' repeats the needed part of that chain and then repaints the two frame picture boxes. The chosen
' values live in shared fields so other code can read them without a form instance. Load snapshots
' the settings in the _Ein fields, and FormClosing compares against them to decide whether
' ConfigSchreiben runs.
Partial Public Class Auswertung
    Inherits System.Windows.Forms.Form

    ' neu
    Private Sub Auswertung_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' neu 200712
        Main.locsizeAuswertung(0) = Me.Top
        ' Window bounds are stored on Main at every close, whether or not the settings changed,
        ' and Load reuses them when all four are positive.
        Main.locsizeAuswertung(1) = Me.Left
        Main.locsizeAuswertung(2) = Me.Width
        Main.locsizeAuswertung(3) = Me.Height


        ' jetzt die eigentlichen Testparameter
        Main.PictureBoxTacho.Refresh()                                  ' Zur Sicherheit noch mal refresh
        ' sichern der Parameter nur wenn geändert
        If ((Fahrzeugart_Ein <> Fahrzeugart) Or (Geschwindigkeit_Ein <> Geschwindigkeit) Or (Verzoegerungindex_Ein <> Verzoegerungindex) Or (Zoom_Ein <> Main.Zoom) Or (Benutzer_Ein <> Benutzer) Or (nTest_Ein <> Reaktionstest2.nTest)) Then
            ' Any difference, including Main.Zoom, the user name or Reaktionstest2.nTest, leads to
            ' one write of the whole configuration.
            ConfigSchreiben()
        End If
    End Sub


    Private Sub Auswertung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The range is set before ConfigLesen assigns TrackBar1.Value, since a TrackBar rejects a
        ' Value outside Minimum to Maximum.
        TrackBar1.Maximum = VMAX
        TrackBar1.Minimum = VMIN

        ' Saved bounds are reused only if all four are positive; otherwise the form gets the
        ' default placement below.
        If ((Main.locsizeAuswertung(0) > 0) And (Main.locsizeAuswertung(1) > 0) And (Main.locsizeAuswertung(2) > 0) And (Main.locsizeAuswertung(3) > 0)) Then
            ' sind ok
            Me.Top = Main.locsizeAuswertung(0)
            Me.Left = Main.locsizeAuswertung(1)
            Me.Width = Main.locsizeAuswertung(2)
            Me.Height = Main.locsizeAuswertung(3)
        Else
            ' Default placement: aligned with the left edge of Main's movie box and just below
            ' Main's menu strip.
            Me.Left = Main.Left + Main.PictureBoxMovie.Left
            Me.Top = Main.Top + Main.MenuStrip.Height

            ' muss in der verbliebenen Breite des Bildschirms bleiben
            Dim Breite As Integer
            ' The width is whatever Main leaves beside pan_Ampel, but never less than the right
            ' edge of GroupBox2 plus 10 pixels; for example, Main 1000 wide, pan_Ampel 300 wide
            ' and a movie box left edge of 20 give 680.
            Dim MinBreite As Integer = GroupBox2.Left + GroupBox2.Width + 10
            Breite = Main.Width - Main.pan_Ampel.Width - Main.PictureBoxMovie.Left
            If Breite < MinBreite Then
                Me.Width = MinBreite
            Else
                Me.Width = Breite
            End If
            Me.Height = Main.PictureBoxMovie.Top + Main.PictureBoxMovie.Height
        End If

        HindernisZoomRetten = Main.Zoom
        ' ConfigLesen overwrites Main.Zoom, so the zoom saved just before is put back right after,
        ' and the zoom read from the file is not kept.
        ConfigLesen()           ' Konfiguration einlesen
        Main.Zoom = HindernisZoomRetten


        ComboBoxFahrzeugart.Items.Clear()
        ComboBoxFahrzeugart.Text = ""
        ComboBoxFahrzeugart.Items.Add("PKW")
        ComboBoxFahrzeugart.Items.Add("LKW")
        ComboBoxFahrzeugart.Items.Add("MOTORRAD")

        ' This index is valid because ConfigLesen limited Fahrzeugart to 0 to 2; the
        ' SelectedIndexChanged it raises does nothing, since the index already equals Fahrzeugart.
        ComboBoxFahrzeugart.SelectedIndex = Fahrzeugart

        TextBoxGeschwindigkeit.Text = Format(Geschwindigkeit, "# km/h")
        ' Fills the deceleration list for the current vehicle, then fVerzoegerung turns the index
        ' into m/s² before Rechnen needs it.
        AnzeigeVerzoegerung(Verzoegerungindex)              ' in die Auswahl Liste
        fVerzoegerung(Verzoegerungindex)                    ' gibt Verzoegerung in Abhängigkeit von Fahrzeugart und Verzöcherungsindex zurück
        LabelVerzoegerungWert.Text = Format(Verzoegerung, "0.# m/s²") ' Anzeige  
        Rechnen(Geschwindigkeit)
        Anzeige()
        PictureBoxRahmen.Invalidate()
        PictureBoxRahmen1.Invalidate()

        tt.AutoPopDelay = 5000
        tt.InitialDelay = 1000
        tt.ReshowDelay = 500
        tt.ShowAlways = True

        ButtonZurück.Focus()

        ' zum Speichern am Ende (FormClosing)
        Fahrzeugart_Ein = Fahrzeugart
        ' Taken after all loading, so values replaced or defaulted by ConfigLesen count as the
        ' starting point.
        Geschwindigkeit_Ein = Geschwindigkeit
        Verzoegerungindex_Ein = Verzoegerungindex
        Zoom_Ein = Main.Zoom
        Benutzer_Ein = Benutzer
        nTest_Ein = Reaktionstest2.nTest
    End Sub

    '**********************************************************************************************************************
    ' Aus der Datei Reaktionstest.config wird die Konfiguration gelesen. 
    Public Sub ConfigLesen()
        ' ConfigDatei lesen mit Defaluewerten vorbelegen
        ' neu 200712
        Ansprechzeit = 0.05
        ' Defaults are set before reading, so any key missing from the file, or not reached
        ' because of an error, keeps its default.
        Fahrzeugart = Fahrzeugarten.PKW
        Geschwindigkeit = 50
        Verzoegerungindex = 15
        Main.Zoom = 50
        Main.PfadFilm = ""
        Main.PfadStartfilm = ""
        Main.ZeitStartbildschirmRetten = 0
        Main.Sprache = "de"
        Main.ZeitStartbildschirm = Main.DEFAULT_STARTZEIT
        Main.HindernisTransparenz = Main.DEFAULT_TRANSPARENZ
        Main.FilmFillFlag = 0
        Benutzer = ""                                                                   ' Default löscht den Namen des Benutzers
        Reaktionstest2.nTest = Reaktionstest2.NTESTDEFAULT                              ' gibt die Länge Reihe an, ob 1 Test oder Reihe von Testen gemacht werden 
        Dim Pfad = DirectoryExist()
        Try
            ' Reads Reaktionstest.config line by line from the folder that DirectoryExist returns.
            ' Any exception, such as a missing file or a value that cannot be converted, ends the
            ' loop silently, and values read before it are kept.
            For Each objPeek In System.IO.File.ReadLines(Pfad & Convert.ToString("\Reaktionstest.config"))
                ' Lines without "=" are skipped, keys are compared case-insensitively, and unknown
                ' keys are ignored; only the text between the first "=" and any second "=" is used
                ' as the value.
                If InStr(objPeek, "=", CompareMethod.Text) Then
                    Dim strTeile = Split(objPeek, "=")                                  'nach "=" zerlegen
                    strTeile(0) = Trim(strTeile(0))
                    strTeile(1) = Trim(strTeile(1))                                     'lerzeichen abschneiden
                    If StrComp(strTeile(0), "Fahrzeugart", CompareMethod.Text) = 0 Then                   ' StrComp Ergibt 0 wenn identisch
                        Fahrzeugart = CInt(strTeile(1))
                    ElseIf StrComp(strTeile(0), "Geschwindigkeit", CompareMethod.Text) = 0 Then
                        Geschwindigkeit = CInt(strTeile(1))
                    ElseIf StrComp(strTeile(0), "Verzögerung", CompareMethod.Text) = 0 Then
                        ' The key is spelled with an umlaut; the value is the list index, not the
                        ' deceleration in m/s².
                        Verzoegerungindex = CDbl(strTeile(1))
                    ElseIf StrComp(strTeile(0), "Zoom", CompareMethod.Text) = 0 Then
                        Main.Zoom = CInt(strTeile(1))
                    ElseIf StrComp(strTeile(0), "Benutzer", CompareMethod.Text) = 0 Then
                        Benutzer = CStr(strTeile(1))
                    ElseIf StrComp(strTeile(0), "nTest", CompareMethod.Text) = 0 Then
                        Reaktionstest2.nTest = CInt(strTeile(1))
                    ElseIf StrComp(strTeile(0), "Film", CompareMethod.Text) = 0 Then
                        Main.PfadFilm = CStr(strTeile(1))
                    ElseIf StrComp(strTeile(0), "Startfilm", CompareMethod.Text) = 0 Then
                        Main.PfadStartfilm = CStr(strTeile(1))
                    ElseIf StrComp(strTeile(0), "Sprache", CompareMethod.Text) = 0 Then
                        Main.Sprache = CStr(strTeile(1))
                    ElseIf StrComp(strTeile(0), "Startzeit", CompareMethod.Text) = 0 Then
                        Main.ZeitStartbildschirm = CInt(strTeile(1))
                    ElseIf StrComp(strTeile(0), "Transparenz", CompareMethod.Text) = 0 Then
                        Main.HindernisTransparenz = CInt(strTeile(1))
                    ElseIf StrComp(strTeile(0), "FilmFill", CompareMethod.Text) = 0 Then
                        Main.FilmFillFlag = CInt(strTeile(1))
                    End If
                End If
            Next

        Catch ex As Exception
        End Try
        ' Variablen überprüfen, wegen Fehleingaben in ConfigDatei
        If Fahrzeugart > Fahrzeugarten.MOTORRAD Or Fahrzeugart < Fahrzeugarten.PKW Then Fahrzeugart = Fahrzeugarten.PKW
        If Main.FilmFillFlag > 2 Then Main.FilmFillFlag = 0
        ' The upper bound is the last entry of the combined list for the vehicle, and an index out
        ' of range falls back to 15 for PKW and 10 otherwise. The same rules run again in
        ' ComboBoxFahrzeugart_SelectedIndexChanged.
        Select Case Fahrzeugart
            Case Fahrzeugarten.PKW
                If Verzoegerungindex > (TextVerzoegerung.Count - 1 + TextVerzoegerungPKW.Count) Or Verzoegerungindex < 0 Then Verzoegerungindex = 15
                Schwellzeit = Schwellzeithydraulisch
            Case Fahrzeugarten.LKW
                If Verzoegerungindex > (TextVerzoegerung.Count - 1 + TextVerzoegerungLKW.Count) Or Verzoegerungindex < 0 Then Verzoegerungindex = 10
                Schwellzeit = Schwellzeitdruckluft
            Case Fahrzeugarten.MOTORRAD
                If Verzoegerungindex > (TextVerzoegerung.Count - 1 + TextVerzoegerungMOTORRAD.Count) Or Verzoegerungindex < 0 Then Verzoegerungindex = 10
                Schwellzeit = Schwellzeithydraulisch
        End Select
        ' A speed outside VMIN to VMAX falls back to 50 before it is written to TrackBar1.Value.
        If Geschwindigkeit > VMAX Or Geschwindigkeit < VMIN Then Geschwindigkeit = 50
        If Main.Zoom > 100 Or Main.Zoom < 0 Then Main.Zoom = 50

        ' Variablen anzeigen
        TrackBar1.Value = Geschwindigkeit
        ' Language is converted to lower case, and anything other than de or en becomes de; the
        ' start time must lie in 0 to 60 and the transparency in 0 to 100, otherwise the defaults
        ' from Main apply.
        Main.Sprache = LCase(Main.Sprache)
        If (Main.Sprache <> "de") And (Main.Sprache <> "en") Then Main.Sprache = "de"
        If Main.ZeitStartbildschirm < 0 Or Main.ZeitStartbildschirm > 60 Then Main.ZeitStartbildschirm = Main.DEFAULT_STARTZEIT
        If Main.HindernisTransparenz < 0 Or Main.HindernisTransparenz > 100 Then Main.HindernisTransparenz = Main.DEFAULT_TRANSPARENZ
    End Sub

    '***************************************************************************************************

    Private Sub Rechnen(ByVal Speed As Integer)
        ' rechnet alle Parameter aus

        On Error Resume Next

        ' neu
        Bremszeit = (Speed / Verzoegerung) / 3.6
        ' Times in seconds: Reaktionszeit and Umsetzzeit come in milliseconds, braking time is v/a
        ' with v converted from km/h by 3.6, and only half of Schwellzeit counts. For example, 50
        ' km/h at 7 m/s² gives Bremszeit = 50 / 7 / 3.6 ≈ 1.984 s.
        Anhaltezeit = Main.Reaktionszeit / 1000 + Main.Umsetzzeit / 1000 + Bremszeit + Ansprechzeit + Schwellzeit / 2
        ' km/h times ms divided by 3600 gives meters, since 1 km/h is 1/3.6 m/s and 1 ms is 1/1000
        ' s; 50 km/h with 1000 ms gives about 13.9 m.
        Reaktionsweg = Speed * Main.Reaktionszeit / 3600             ' Reaktionsweg in Meter
        Umsetzweg = Speed * Main.Umsetzzeit / 3600
        Ansprechweg = Speed * Ansprechzeit / 3.6
        ' Distance covered at full speed during half the threshold time, 7.2 being 2 × 3.6.
        Schwellweg = Speed * Schwellzeit / 7.2
        Schwellweg2 = (Speed * Schwellzeit / 7.2) - (Verzoegerung * Schwellzeit * Schwellzeit / 51.84)
        ' v²/(2a) with v in km/h, 25.92 being 2 × 3.6²; 50 km/h at 7 m/s² gives 2500 / 7 / 25.92 ≈
        ' 13.8 m.
        Bremsweg = Speed * Speed / Verzoegerung / 25.92       ' reichnen in Meter
        ' Stopping distance is the sum of the reaction, transfer, response, threshold and braking
        ' distances.
        Anhalteweg = Reaktionsweg + Umsetzweg + Ansprechweg + Schwellweg + Bremsweg
    End Sub

    ''' <summary>
    ''' Writes every result into its label, times with three decimals and distances with one; each
    ''' format string carries the symbol and unit as literal text, so 1.984 becomes "tB = 1.984 s".
    ''' </summary>
    Private Sub Anzeige()
        'Zeigt alle Ergebnisse an

        LabelReaktionszeitms.Text = Format(Main.Reaktionszeit / 1000, "tR = 0.000 s")
        LabelUmsetzzeitms.Text = Format(Main.Umsetzzeit / 1000, "tU = 0.000 s")
        LabelBremszeitms.Text = Format(Bremszeit, "tB = 0.000 s")
        LabelAnsprechzeitms.Text = Format(Ansprechzeit, "tA = 0.000 s")
        LabelSchwellzeitms.Text = Format(Schwellzeit, "tS = 0.000 s")
        LabelAnhaltezeitms.Text = Format(Anhaltezeit, "tAH = 0.000 s")

        LabelReaktionswegm.Text = Format(Reaktionsweg, "sR = 0.0 m")
        LabelUmsetzwegm.Text = Format(Umsetzweg, "sU = 0.0 m")
        LabelBremswegm.Text = Format(Bremsweg, "sB = 0.0 m")
        LabelAnsprechwegm.Text = Format(Ansprechweg, "sA = 0.0 m")
        LabelSchwellwegm.Text = Format(Schwellweg, "sS = 0.0 m")
        LabelAnhaltewegm.Text = Format(Anhalteweg, "sAH = 0.0 m")
    End Sub
    ''' <summary>
    ''' Checks the typed speed once the box loses focus. The km/h suffix is dropped first, text that
    ''' CInt still cannot convert becomes 50, a value above VMAX becomes VMAX and one not above VMIN
    ''' becomes 1.
    ''' </summary>
    Private Sub TextBoxGeschwindigkeit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxGeschwindigkeit.LostFocus
        ' Geschwindigkeit wurde eingegeben

        ' 200712 Fehlerabfangen

        Try
            Geschwindigkeit = CInt(Replace(TextBoxGeschwindigkeit.Text, "km/h", ""))
        Catch
            Geschwindigkeit = 50
        End Try

        If (Geschwindigkeit > VMAX) Then
            Geschwindigkeit = VMAX
        ElseIf (Geschwindigkeit <= VMIN) Then
            Geschwindigkeit = 1
        End If
        ' The corrected value is written back with its unit and passed to the slider before the
        ' recompute.
        TextBoxGeschwindigkeit.Text = Format(Geschwindigkeit, "# km/h")
        TrackBar1.Value = Geschwindigkeit
        Rechnen(Geschwindigkeit)
        Anzeige()
        PictureBoxRahmen.Invalidate()
        PictureBoxRahmen1.Invalidate()

    End Sub

    ''' <summary>
    ''' Selecting all the text on focus or click lets a typed number replace the formatted value and
    ''' its km/h suffix, which CInt could not parse.
    ''' </summary>
    Private Sub TextBoxGeschwindigkeit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxGeschwindigkeit.GotFocus
        TextBoxGeschwindigkeit.SelectionStart = 0
        TextBoxGeschwindigkeit.SelectionLength = Len(TextBoxGeschwindigkeit.Text)
    End Sub

    Private Sub TextBoxGeschwindigkeit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxGeschwindigkeit.Click
        TextBoxGeschwindigkeit.SelectionStart = 0
        TextBoxGeschwindigkeit.SelectionLength = Len(TextBoxGeschwindigkeit.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds the deceleration list from the shared entries followed by the current vehicle's
    ''' entries, then selects the given index. That selection raises
    ''' ComboBoxVerzoegerung_SelectedIndexChanged, which recomputes only if the index differs from
    ''' Verzoegerungindex.
    ''' </summary>
    Private Sub AnzeigeVerzoegerung(ByVal VerAnzeigeHand As Integer)
        Dim i, k, l, m As Integer
        ' Für Benutzerfreundlichkeit nur Verzoegerungen anzeigen, die auch erreichbar sind
        ' Anzeige der standart Verzögerungen in ComboBoxVerzoegerung
        ComboBoxVerzoegerung.Items.Clear()
        For i = 0 To (TextVerzoegerung.Count - 1)
            ComboBoxVerzoegerung.Items.Add((TextVerzoegerung(i)))
        Next i
        Select Case Fahrzeugart
            Case Fahrzeugarten.PKW
                ' Anzeige der PKW Verzögerungen in ComboBoxVerzoegerung
                For k = 0 To (TextVerzoegerungPKW.Count - 1)
                    ComboBoxVerzoegerung.Items.Add((TextVerzoegerungPKW(k)))
                Next k
            Case Fahrzeugarten.LKW
                ' Anzeige der LKW Verzögerungen in ComboBoxVerzoegerung
                For l = 0 To (TextVerzoegerungLKW.Count - 1)
                    ComboBoxVerzoegerung.Items.Add((TextVerzoegerungLKW(l)))
                Next l
            Case Fahrzeugarten.MOTORRAD
                ' Anzeige der MOTORRAD Verzögerungen in ComboBoxVerzoegerung
                For m = 0 To (TextVerzoegerungMOTORRAD.Count - 1)
                    ComboBoxVerzoegerung.Items.Add((TextVerzoegerungMOTORRAD(m)))
                Next m
        End Select
        ' The index must lie inside the rebuilt list; Load and the vehicle change handler limit
        ' Verzoegerungindex before calling here.
        ComboBoxVerzoegerung.SelectedIndex = VerAnzeigeHand
    End Sub

    ''' <summary>
    ''' Maps a list index to a deceleration in m/s²: indices 0 to 7 give the same value for every
    ''' vehicle, and higher indices depend on Fahrzeugart. An index with no matching Case leaves
    ''' Verzoegerung unchanged. For example, PKW with index 15 gives 7 m/s² and LKW with index 10
    ''' gives 4.5 m/s².
    ''' </summary>
    Private Sub fVerzoegerung(ByVal VerAnzeigeHand As Integer) ' gibt Verzoegerung in Abhängigkeit zurück
        ' Standart Verzögerungen für alle Fahrzeugarten
        Select Case VerAnzeigeHand
            Case 0
                Verzoegerung = 0.5
            Case 1
                Verzoegerung = 1
            Case 2
                Verzoegerung = 1.5
            Case 3
                Verzoegerung = 1.5
            Case 4
                Verzoegerung = 1.5
            Case 5
                Verzoegerung = 2
            Case 6
                Verzoegerung = 2
            Case 7
                Verzoegerung = 2.5
        End Select
        ' Fahrzeugart must already be set when this runs, because the same index means a different
        ' value for each vehicle.
        Select Case Fahrzeugart
            Case Fahrzeugarten.PKW
                ' Fahrzeugart PKW
                Select Case VerAnzeigeHand
                    Case 8
                        Verzoegerung = 4
                    Case 9
                        Verzoegerung = 4.5
                    Case 10
                        Verzoegerung = 5.5
                    Case 11
                        Verzoegerung = 5.5
                    Case 12
                        Verzoegerung = 6
                    Case 13
                        Verzoegerung = 6
                    Case 14
                        Verzoegerung = 6.5
                    Case 15
                        Verzoegerung = 7
                    Case 16
                        Verzoegerung = 7.5
                    Case 17
                        Verzoegerung = 7.5
                    Case 18
                        Verzoegerung = 8
                End Select
            Case Fahrzeugarten.LKW
                ' Fahrzeugartt LKW
                Select Case VerAnzeigeHand
                    Case 8
                        Verzoegerung = 3
                    Case 9
                        Verzoegerung = 3.5
                    Case 10
                        Verzoegerung = 4.5
                    Case 11
                        Verzoegerung = 5
                    Case 12
                        Verzoegerung = 5
                    Case 13
                        Verzoegerung = 5.5
                End Select
                ' Fahrzeugart Motorrad
            Case Fahrzeugarten.MOTORRAD
                Select Case VerAnzeigeHand
                    Case 8
                        Verzoegerung = 4
                    Case 9
                        Verzoegerung = 6.5
                    Case 10
                        Verzoegerung = 10
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' GotFocus and LostFocus keep Fahrzeugart and the combo box selection in step.
    ''' </summary>
    Private Sub ComboBoxFahrzeugart_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxFahrzeugart.GotFocus
        ' Fahrzeugart (PKW, LKW, MOTORRAD)

        Fahrzeugart = ComboBoxFahrzeugart.SelectedIndex

    End Sub


    Private Sub ComboBoxFahrzeugart_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxFahrzeugart.LostFocus
        ComboBoxFahrzeugart.SelectedIndex = Fahrzeugart
    End Sub

    Private Sub ComboBoxFahrzeugart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFahrzeugart.SelectedIndexChanged
        ' Comparing with the stored type means that setting the same index again, as Load and
        ' LostFocus do, causes no recompute.
        If Fahrzeugart <> ComboBoxFahrzeugart.SelectedIndex Then
            'Nur wenn wirklich geändert wurde wegen Prozessorzeit
            Fahrzeugart = ComboBoxFahrzeugart.SelectedIndex
            ' The index is limited to the new vehicle's list, since its length can differ, and the
            ' threshold time for the new type is picked.
            Select Case Fahrzeugart
                Case Fahrzeugarten.PKW
                    If Verzoegerungindex > (TextVerzoegerung.Count - 1 + TextVerzoegerungPKW.Count) Or Verzoegerungindex < 0 Then Verzoegerungindex = 15
                    Schwellzeit = Schwellzeithydraulisch
                Case Fahrzeugarten.LKW
                    If Verzoegerungindex > (TextVerzoegerung.Count - 1 + TextVerzoegerungLKW.Count) Or Verzoegerungindex < 0 Then Verzoegerungindex = 10
                    Schwellzeit = Schwellzeitdruckluft
                Case Fahrzeugarten.MOTORRAD
                    If Verzoegerungindex > (TextVerzoegerung.Count - 1 + TextVerzoegerungMOTORRAD.Count) Or Verzoegerungindex < 0 Then Verzoegerungindex = 10
                    Schwellzeit = Schwellzeithydraulisch
            End Select
            ' The list is rebuilt before fVerzoegerung runs, so the shown entries and the computed
            ' value both belong to the new vehicle.
            AnzeigeVerzoegerung(Verzoegerungindex)                      ' in die Auswahl Liste
            fVerzoegerung(Verzoegerungindex)                ' gibt Verzoegerung in Abhängigkeit von Fahrzeugart und Verzöcherungsindex zurück
            LabelVerzoegerungWert.Text = Format(Verzoegerung, "0.# m/s²")       ' Anzeige  
            ComboBoxVerzoegerung.SelectedIndex = Verzoegerungindex
            Rechnen(Geschwindigkeit)
            Anzeige()
            PictureBoxRahmen.Invalidate()
            PictureBoxRahmen1.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' GotFocus and LostFocus keep Verzoegerungindex and the list selection in step.
    ''' </summary>
    Private Sub ComboBoxVerzoegerung_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxVerzoegerung.GotFocus
        Verzoegerungindex = CDbl(ComboBoxVerzoegerung.SelectedIndex)
    End Sub

    Private Sub ComboBoxVerzoegerung_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxVerzoegerung.LostFocus
        ComboBoxVerzoegerung.SelectedIndex = Verzoegerungindex
    End Sub

    Private Sub ComboBoxVerzoegerung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxVerzoegerung.SelectedIndexChanged
        ' Reacts only to a real change, so a selection made by AnzeigeVerzoegerung with the
        ' current index is ignored; otherwise it recomputes the deceleration, the results and the
        ' display in the same order as Load.
        If Verzoegerungindex <> ComboBoxVerzoegerung.SelectedIndex Then
            'Nur wenn wirklich geändert wurde wegen Prozessorzeit
            Verzoegerungindex = CDbl(ComboBoxVerzoegerung.SelectedIndex)
            fVerzoegerung(Verzoegerungindex)                ' gibt Verzoegerung in Abhängigkeit von Fahrzeugart und Verzöcherungsindex zurück
            LabelVerzoegerungWert.Text = Format(Verzoegerung, "0.# m/s²")       ' Anzeige  
            Rechnen(Geschwindigkeit)
            Anzeige()
            PictureBoxRahmen.Invalidate()
            PictureBoxRahmen1.Invalidate()
        End If
    End Sub
End Class
