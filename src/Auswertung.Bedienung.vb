' Evaluation form for the reaction test. Moving the speed track bar or clicking either picture box
' reruns Rechnen and Anzeige, then invalidates both picture boxes so they repaint. Clicks on the
' picture boxes also cycle KurvenFlag through 1, 2 and 0. Each time and distance label opens a
' message box with the help text shared by that quantity. Schritte rounds an axis start and picks
' a step size, leaving the step count and span in niik and Wmax. The back button stores the window
' bounds in Main.locsizeAuswertung, rewrites the configuration file from shared fields and Main
' settings, and closes the form.
Partial Public Class Auswertung
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns only the step size, by assigning to the function name. Wertmin is rounded to half a
    ''' leading digit, outward from zero. The span from that rounded minimum up to Wertmax is then
    ''' normalized, and a table picks a nice step, niik and Wmax. The parameters and locals have no
    ''' type, so the arithmetic is late-bound on Object values.
    ''' </summary>
    Function Schritte(Wertmin, Wertmax)

        Dim Exponent
        ' Multiplier that gives the rounded magnitude of a negative minimum its sign back.
        Dim v As Integer = -1
        Dim Mantisse
        Dim Zahl
        ' A zero minimum skips both branches below and stays 0.
        Dim WertminGerundet = Wertmin

        '################ WertMin bestimmen ###########################
        If Wertmin > 0 Then
            ' Scales Zahl into [1, 10) while Mantisse tracks the power of ten, so Zahl * Mantisse
            ' always equals the magnitude.
            Mantisse = 1.0
            Exponent = 1
            Zahl = Wertmin
            While Zahl < 1.0
                Zahl = Zahl * 10
                Mantisse = Mantisse / 10
                Exponent = Exponent - 1
            End While

            While Zahl >= 10
                Zahl = Zahl / 10
                Mantisse = Mantisse * 10
                Exponent = Exponent + 1
            End While

            ' Rounds down to a multiple of 0.5 in the leading digit: 0.37 gives Zahl 3.7 and
            ' Mantisse 0.1, the fraction 0.7 is above 0.5, so Zahl becomes 3.5 and the result is
            ' 0.35.
            If Zahl - Int(Zahl) <= 0.5 Then
                Zahl = Int(Zahl)
            Else
                Zahl = Int(Zahl) + 0.5
            End If

            WertminGerundet = Zahl * Mantisse
        End If

        ' For negatives the magnitude is rounded up instead, so the minimum moves further below
        ' zero: -0.37 gives 3.7, then 4, then -0.4; -2.3 gives 2.5, then -2.5.
        If Wertmin < 0 Then
            Mantisse = 1.0
            Exponent = 1
            Zahl = Math.Abs(Wertmin)
            While Zahl < 1.0
                Zahl = Zahl * 10
                Mantisse = Mantisse / 10
                Exponent = Exponent - 1
            End While

            While Zahl >= 10
                Zahl = Zahl / 10
                Mantisse = Mantisse * 10
                Exponent = Exponent + 1
            End While

            If Zahl - Int(Zahl) <= 0.5 Then
                Zahl = Int(Zahl) + 0.5
            Else
                Zahl = Int(Zahl) + 1
            End If

            WertminGerundet = Zahl * Mantisse * v
        End If

        '################ WertMax bestimmen ###########################
        Zahl = Wertmax - WertminGerundet

        ' The span Wmax minus the rounded minimum is normalized into [1, 10) the same way as the
        ' minimum above.
        Mantisse = 1.0
        Exponent = 1
        ' A zero span must skip the loops, because 0 * 10 stays below 1 and the first loop would
        ' never end.
        If Zahl <> 0 Then
            While Zahl < 1.0
                Zahl = Zahl * 10
                Mantisse = Mantisse / 10
                Exponent = Exponent - 1
            End While

            While Zahl >= 10
                Zahl = Zahl / 10
                Mantisse = Mantisse * 10
                Exponent = Exponent + 1
            End While
        Else
            Zahl = 0
        End If

        ' Cases are tested in order and the first match wins, so a shared endpoint such as 1.2
        ' falls into the lower range. Example: span 37 normalizes to Zahl 3.7 with Mantisse 10 and
        ' hits 3.5 To 4.0, which gives a step of 8, 5 steps and Wmax 40.
        Select Case Zahl
            ' An exact 1 would also fit 1.0 To 1.2; listed first, it gets 5 steps of 0.2 with Wmax
            ' 1 instead of 6 steps.
            Case 1
                Schritte = 0.2 * Mantisse
                niik = 5
                Wmax = 1.0 * Mantisse

            Case 1.0 To 1.2
                Schritte = 0.2 * Mantisse
                niik = 6
                Wmax = 1.2 * Mantisse

            Case 1.2 To 1.5
                Schritte = 0.25 * Mantisse
                niik = 6
                Wmax = 1.5 * Mantisse

            Case 1.5 To 2.0
                Schritte = 0.4 * Mantisse
                niik = 5
                Wmax = 2 * Mantisse

            Case 2.0 To 2.5
                Schritte = 0.5 * Mantisse
                niik = 5
                Wmax = 2.5 * Mantisse

            Case 2.5 To 3.0
                Schritte = 0.5 * Mantisse
                niik = 6
                Wmax = 3.0 * Mantisse

            Case 3.0 To 3.5
                Schritte = 0.5 * Mantisse
                niik = 7
                Wmax = 3.5 * Mantisse

            Case 3.5 To 4.0
                Schritte = 0.8 * Mantisse
                niik = 5
                Wmax = 4.0 * Mantisse

            Case 4.0 To 5.0
                Schritte = 1.0 * Mantisse
                niik = 5
                Wmax = 5.0 * Mantisse

            Case 5.0 To 6.0
                Schritte = 1.0 * Mantisse
                niik = 6
                Wmax = 6.0 * Mantisse

            Case 6.0 To 7.0
                Schritte = 1.0 * Mantisse
                niik = 7
                Wmax = 7.0 * Mantisse

            Case 7.0 To 8.0
                Schritte = 1.0 * Mantisse
                niik = 8
                Wmax = 8.0 * Mantisse

            Case 8.0 To 9.0
                Schritte = 1.0 * Mantisse
                niik = 9
                Wmax = 9.0 * Mantisse

            Case 9.0 To 10.0
                Schritte = 2 * Mantisse
                niik = 5
                Wmax = 10.0 * Mantisse

            ' Reached for a zero span: Wmax becomes 0 and the step 1, while niik keeps its
            ' previous value.
            Case Else
                Wmax = Zahl
                Schritte = 1

        End Select

    End Function


    ''' <summary>
    ''' Clicking advances the curve mode, then recomputes and redraws.
    ''' </summary>
    Private Sub PictureBoxRahmen_Click(sender As Object, e As EventArgs) Handles PictureBoxRahmen.Click

        ' Advances 1 to 2 and 2 to 0; 0 or any other value goes to 1.
        If (KurvenFlag = 1) Then
            KurvenFlag = 2
        ElseIf (KurvenFlag = 2) Then
            KurvenFlag = 0
        Else
            KurvenFlag = 1
        End If

        ' Rechnen and Anzeige run before the invalidations, so the repaint that follows sees
        ' whatever they updated. Both boxes are invalidated because they share KurvenFlag.
        Call Rechnen(Geschwindigkeit)
        Call Anzeige()
        Call PictureBoxRahmen.Invalidate()
        Call PictureBoxRahmen1.Invalidate()

    End Sub

    ''' <summary>
    ''' Same cycle as the other picture box, so a click on either one advances the shared mode.
    ''' </summary>
    Private Sub PictureBoxRahmen1_Click(sender As Object, e As EventArgs) Handles PictureBoxRahmen1.Click

        If (KurvenFlag = 1) Then
            KurvenFlag = 2
        ElseIf (KurvenFlag = 2) Then
            KurvenFlag = 0
        Else
            KurvenFlag = 1
        End If
        Call Rechnen(Geschwindigkeit)
        Call Anzeige()
        Call PictureBoxRahmen.Invalidate()
        Call PictureBoxRahmen1.Invalidate()

    End Sub


    ''' <summary>
    ''' Reports digit keys in a message box; other characters pass through untouched.
    ''' </summary>
    Sub Auswertung_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        ' Character comparison: only '0' to '9' qualify.
        If (e.KeyChar >= "0"c) And (e.KeyChar <= "9"c) Then
            MessageBox.Show("Form.KeyPress: '" & e.KeyChar.ToString() & _
                "' pressed.")
            ' For '1', '4' and '7', Handled is set so the key is not processed further; the other
            ' digits are only reported.
            Select Case e.KeyChar
                Case "1"c, "4"c, "7"c
                    MessageBox.Show("Form.KeyPress: '" & _
                        e.KeyChar.ToString() & "' consumed.")
                    e.Handled = True

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Every time and distance label of a quantity, including its unit label, opens that quantity's
    ''' shared help text with a matching title.
    ''' </summary>
    Private Sub LabelReaktionszeit_Click(sender As Object, e As EventArgs) Handles LabelReaktionszeit.Click
        MsgBox(Hilfe_Reaktion, MsgBoxStyle.Information, "Reaktionszeit/Reaktionsweg")
    End Sub

    Private Sub LabelReaktionszeitms_Click(sender As Object, e As EventArgs) Handles LabelReaktionszeitms.Click
        MsgBox(Hilfe_Reaktion, MsgBoxStyle.Information, "Reaktionszeit/Reaktionsweg")
    End Sub

    Private Sub LabelUmsetzzeit_Click(sender As Object, e As EventArgs) Handles LabelUmsetzzeit.Click
        MsgBox(Hilfe_Umsetz, MsgBoxStyle.Information, "Umsetzzeit/Umsetzweg")
    End Sub

    Private Sub LabelUmsetzzeitms_Click(sender As Object, e As EventArgs) Handles LabelUmsetzzeitms.Click
        MsgBox(Hilfe_Umsetz, MsgBoxStyle.Information, "Umsetzzeit/Umsetzweg")
    End Sub

    Private Sub LabelReaktionsweg_Click(sender As Object, e As EventArgs) Handles LabelReaktionsweg.Click
        MsgBox(Hilfe_Reaktion, MsgBoxStyle.Information, "Reaktionszeit/Reaktionsweg")
    End Sub

    Private Sub LabelReaktionswegm_Click(sender As Object, e As EventArgs) Handles LabelReaktionswegm.Click
        MsgBox(Hilfe_Reaktion, MsgBoxStyle.Information, "Reaktionszeit/Reaktionsweg")
    End Sub

    Private Sub LabelUmsetzweg_Click(sender As Object, e As EventArgs) Handles LabelUmsetzweg.Click
        MsgBox(Hilfe_Umsetz, MsgBoxStyle.Information, "Umsetzzeit/Umsetzweg")
    End Sub

    Private Sub LabelUmsetzwegm_Click(sender As Object, e As EventArgs) Handles LabelUmsetzwegm.Click
        MsgBox(Hilfe_Umsetz, MsgBoxStyle.Information, "Umsetzzeit/Umsetzweg")
    End Sub

    ''' <summary>
    ''' Saves the window layout and settings, then closes the form.
    ''' </summary>
    Private Sub ButtonZurück_Click(sender As Object, e As EventArgs) Handles ButtonZurück.Click


        'Position und Größe in locsizeAuswertung abspeichern
        Main.locsizeAuswertung(0) = Me.Top
        ' Array layout: index 0 Top, 1 Left, 2 Width, 3 Height; whatever restores the window must
        ' use the same order.
        Main.locsizeAuswertung(1) = Me.Left
        Main.locsizeAuswertung(2) = Me.Width
        Main.locsizeAuswertung(3) = Me.Height

        ' Written before Close. An exception from writing the file propagates from here, and the
        ' form then stays open.
        Call ConfigSchreiben()

        'Beenden
        Me.Close()

    End Sub

    Private Sub LabelAnsprechzeit_Click(sender As Object, e As EventArgs) Handles LabelAnsprechzeit.Click
        MsgBox(Hilfe_Ansprech, MsgBoxStyle.Information, "Ansprechzeit/Ansprechweg")
    End Sub

    Private Sub LabelAnsprechzeitms_Click(sender As Object, e As EventArgs) Handles LabelAnsprechzeitms.Click
        MsgBox(Hilfe_Ansprech, MsgBoxStyle.Information, "Ansprechzeit/Ansprechweg")
    End Sub

    Private Sub LabelAnsprechweg_Click(sender As Object, e As EventArgs) Handles LabelAnsprechweg.Click
        MsgBox(Hilfe_Ansprech, MsgBoxStyle.Information, "Ansprechzeit/Ansprechweg")
    End Sub

    Private Sub LabelAnsprechwegm_Click(sender As Object, e As EventArgs) Handles LabelAnsprechwegm.Click
        MsgBox(Hilfe_Ansprech, MsgBoxStyle.Information, "Ansprechzeit/Ansprechweg")
    End Sub

    Private Sub LabelSchwellzeit_Click(sender As Object, e As EventArgs) Handles LabelSchwellzeit.Click
        MsgBox(Hilfe_Schwell, MsgBoxStyle.Information, "Schwellzeit/Schwellweg")
    End Sub

    Private Sub LabelSchwellzeitms_Click(sender As Object, e As EventArgs) Handles LabelSchwellzeitms.Click
        MsgBox(Hilfe_Schwell, MsgBoxStyle.Information, "Schwellzeit/Schwellweg")
    End Sub

    Private Sub LabelSchwellweg_Click(sender As Object, e As EventArgs) Handles LabelSchwellweg.Click
        MsgBox(Hilfe_Schwell, MsgBoxStyle.Information, "Schwellzeit/Schwellweg")
    End Sub

    Private Sub LabelSchwellwegm_Click(sender As Object, e As EventArgs) Handles LabelSchwellwegm.Click
        MsgBox(Hilfe_Schwell, MsgBoxStyle.Information, "Schwellzeit/Schwellweg")
    End Sub

    Private Sub LabelBremszeit_Click(sender As Object, e As EventArgs) Handles LabelBremszeit.Click
        MsgBox(Hilfe_Brems, MsgBoxStyle.Information, "Bremszeit/Bremsweg")
    End Sub

    Private Sub LabelBremszeitms_Click(sender As Object, e As EventArgs) Handles LabelBremszeitms.Click
        MsgBox(Hilfe_Brems, MsgBoxStyle.Information, "Bremszeit/Bremsweg")
    End Sub

    Private Sub LabelBremsweg_Click(sender As Object, e As EventArgs) Handles LabelBremsweg.Click
        MsgBox(Hilfe_Brems, MsgBoxStyle.Information, "Bremszeit/Bremsweg")
    End Sub

    Private Sub LabelBremswegm_Click(sender As Object, e As EventArgs) Handles LabelBremswegm.Click
        MsgBox(Hilfe_Brems, MsgBoxStyle.Information, "Bremszeit/Bremsweg")
    End Sub

    Private Sub LabelAnhaltezeit_Click(sender As Object, e As EventArgs) Handles LabelAnhaltezeit.Click
        MsgBox(Hilfe_Anhalte, MsgBoxStyle.Information, "Anhaltezeit/Anhalteweg")
    End Sub

    Private Sub LabelAnhaltezeitms_Click(sender As Object, e As EventArgs) Handles LabelAnhaltezeitms.Click
        MsgBox(Hilfe_Anhalte, MsgBoxStyle.Information, "Anhaltezeit/Anhalteweg")
    End Sub

    Private Sub LabelAnhalteweg_Click(sender As Object, e As EventArgs) Handles LabelAnhalteweg.Click
        MsgBox(Hilfe_Anhalte, MsgBoxStyle.Information, "Anhaltezeit/Anhalteweg")
    End Sub

    Private Sub LabelAnhaltewegm_Click(sender As Object, e As EventArgs) Handles LabelAnhaltewegm.Click
        MsgBox(Hilfe_Anhalte, MsgBoxStyle.Information, "Anhaltezeit/Anhalteweg")
    End Sub

    ''' <summary>
    ''' Rewrites the configuration file from scratch: a fixed header block, then one "key = value"
    ''' line per setting, then an end marker. The array is declared with bound 24, meaning 25
    ''' elements, and the initializer must hold exactly that many strings. Adding a key therefore
    ''' means raising the bound too. A Nothing Benutzer concatenates as an empty value.
    ''' </summary>
    Public Sub ConfigSchreiben()
        'config.txt schreiben
        Dim zeilen As String() = New String(24) {"---------------------------------------------",
                                                        "-            Reaktionstestgerät             -",
                                                        "-            M.Beispiel Software            -",
                                                        "---------------------------------------------",
                                                    "-            Entwickelt für die             -",
                                                    "-        Beispielverein Musterstadt         -",
                                                        "---------------------------------------------",
                                                        "-     Autor:      M. Beispiel               -",
                                                        "-     Dateiname:  Reaktionstest             -",
                                                        "-     Version:    2.0                       -",
                                                      "-     First Edit: 9.5.2017                  -",
                                                        "---------------------------------------------",
                                                        "Fahrzeugart = " + Fahrzeugart.ToString(),
                                                        "Geschwindigkeit = " + Geschwindigkeit.ToString(),
                                                        "Verzögerung = " + Verzoegerungindex.ToString(),
                                                        "Zoom = " + Main.Zoom.ToString(),
                                                        "Benutzer = " + Benutzer,
                                                        "nTest = " & Reaktionstest2.nTest,
                                                        "Film = " + Main.PfadFilm,
                                                        "Startfilm = " + Main.PfadStartfilm,
                                                        "Sprache = " + Main.Sprache,
                                                        "Startzeit = " & Main.ZeitStartbildschirm,
                                                        "Transparenz = " & Main.HindernisTransparenz,
                                                        "FilmFill = " & Main.FilmFillFlag,
                                                        "--------------- END OF CONFIG ---------------"}


        ' The file path is the folder returned by DirectoryExist with "\Reaktionstest.config"
        ' appended.
        Dim ConfigFilePfad As String = DirectoryExist()
        ' StreamWriter(path) overwrites any existing file and encodes as UTF-8, which keeps the
        ' umlauts. Using flushes and closes the file even if a write throws.
        Using writer As New System.IO.StreamWriter(ConfigFilePfad & Convert.ToString("\Reaktionstest.config"))
            For Each line As String In zeilen
                writer.WriteLine(line)
            Next
        End Using

    End Sub

    ''' <summary>
    ''' Applies the new speed from the track bar, then recomputes and redraws.
    ''' </summary>
    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        Geschwindigkeit = TrackBar1.Value

        ' Speeds below 1 are clamped to 1, and the track bar is set back so it matches.
        If Geschwindigkeit <= 0 Then
            Geschwindigkeit = 1
            TrackBar1.Value = Geschwindigkeit
        End If
        ' "#" prints the digits and the rest is literal, so 50 shows as "50 km/h". A 0 would print
        ' no digit, which the clamp above prevents.
        TextBoxGeschwindigkeit.Text = Format(Geschwindigkeit, "# km/h")
        Call Rechnen(Geschwindigkeit)
        Call Anzeige()
        Call PictureBoxRahmen.Invalidate()
        Call PictureBoxRahmen1.Invalidate()
    End Sub

    ''' <summary>
    ''' Lays the two picture boxes out side by side below GroupBox1, with equal widths and a height
    ''' capped by the space left in the form.
    ''' </summary>
    Private Sub Auswertung_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Dim w As Double
        Dim h As Double, hh As Integer
        ' Leaves 10 px at the left, between the boxes and at the right. A form 830 wide gives w =
        ' 400, with the boxes at Left 10 and Left 420.
        w = (Me.Width - 30) / 2
        PictureBoxRahmen.Left = 10
        PictureBoxRahmen.Width = w
        PictureBoxRahmen.Top = GroupBox1.Top + GroupBox1.Height + 10
        PictureBoxRahmen1.Left = 20 + PictureBoxRahmen.Width
        PictureBoxRahmen1.Width = w
        PictureBoxRahmen1.Top = GroupBox1.Top + GroupBox1.Height + 10
        ' Preferred height is two thirds of the width, 266.67 for w = 400; assigning it to the
        ' Integer Height rounds it to 267.
        h = w * 2 / 3
        hh = Me.Height - GroupBox1.Top - GroupBox1.Height - 40
        ' Takes the smaller of the preferred height and the room left, which is the form height
        ' minus GroupBox1's bottom minus 40. With GroupBox1 at Top 10 and Height 150 in a form 500
        ' high, hh = 300, so 267 is used.
        If hh > h Then
            PictureBoxRahmen.Height = h
            PictureBoxRahmen1.Height = h
        Else
            PictureBoxRahmen.Height = hh
            PictureBoxRahmen1.Height = hh
        End If


        ' Forces both boxes to repaint at their new size.
        Call PictureBoxRahmen.Invalidate()
        Call PictureBoxRahmen1.Invalidate()

    End Sub

End Class
