' Lets the user set the obstacle zoom and either the start-screen delay and obstacle transparency
' or the film display mode. It then copies the chosen values back into Main. Load reads Main's
' current values into private working fields and shows them. Load also disables or hides the
' controls that do not apply to the current mode. The event handlers edit only the working fields,
' so Main is not changed until OK is clicked; Abbrechen leaves it as it was.
Public Class Einstellungen
    ''' <summary>
    ''' Zoom percentage, 0 to 100, matching the TrackBar range set in the designer.
    ''' </summary>
    Private Zoom_Ein As Integer         'lokale Variable, für die eingestellte Zoom-Vergrößerung
    Private StartbildschirmZeit As Integer              ' Zeit bis zum Start
    Private TransparenzHindernis As Integer         ' Transparenzfaktor für Hindernis
    ''' <summary>
    ''' 0 = film with traffic light and speedometer, 1 = full-screen film, 2 = no film, following
    ''' the three radio button captions.
    ''' </summary>
    Private FilmFillFlag As Integer


    ''' <summary>
    ''' Scroll fires only on user movement, so Load sets the label itself instead of relying on this
    ''' handler.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        Zoom_Ein = TrackBar1.Value
        Label2.Text = Zoom_Ein & "%"
    End Sub
    ' Anzeige vorbereiten wenn Einstellungen aufgerufen wird
    Private Sub Einstellungen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Zoom_Ein = Main.Zoom                            ' Wert aus Hauptprogramm
        Label2.Text = Zoom_Ein & "%"
        ' TrackBar1.Value throws if Main.Zoom lies outside 0..100.
        TrackBar1.Value = Zoom_Ein

        If Main.SondertestHeld = True Then                   ' Sondertest ist aktiv
            pan_Zoom.Enabled = False
            ' A positive saved value takes priority over the normal start time, and ButtonOK_Click
            ' uses the same test to write back to the same field.
            If Main.ZeitStartbildschirmRetten > 0 Then  ' Buchstabentest
                StartbildschirmZeit = Main.ZeitStartbildschirmRetten
            Else
                StartbildschirmZeit = Main.ZeitStartbildschirm
            End If
            ' Out-of-range delays fall back to the default; for example a stored 0 or 75 is shown
            ' as DEFAULT_STARTZEIT.
            If StartbildschirmZeit < 1 Or StartbildschirmZeit > 60 Then
                StartbildschirmZeit = Main.DEFAULT_STARTZEIT
            End If
            txt_ZeitStartbildschirm.Text = StartbildschirmZeit      ' Anzeige
            TransparenzHindernis = Main.HindernisTransparenz
            txt_Transparenz.Text = TransparenzHindernis             ' Anzeige
            If Main.Sprache = "en" Then                             ' Bei englisch alle Texte in english
                Label1.Text = "Set the size of the displayed obstacle"
                Label14.Text = "Zoom Factor [%]"
                lbl_Zeit_Startbildschirm.Text = "Time to start the startscreen [s]"
                lbl_Transparenz.Text = "Transparency [%]"
                ButtonAbbrechen.Text = "Cancel"
                Me.Text = "Reaction test - settings"
            End If
            PanelFilmFill.Visible = False
        Else
            Panel2.Enabled = False
            FilmFillFlag = Main.FilmFillFlag
            ' A value outside 0..2 leaves every radio button unchecked and FilmFillFlag unchanged.
            ' Setting Checked raises CheckedChanged, which reassigns the same flag.
            Select Case FilmFillFlag
                Case 0
                    RadioButton1.Checked = True
                Case 1
                    RadioButton2.Checked = True
                Case 2
                    RadioButton3.Checked = True
            End Select
            Label15.Text = "Beim Wechsel von " & Chr(34) & "Film" & Chr(34) & " auf " & Chr(34) & "ohne Film" & Chr(34) & " und umgekehrt, das Reaktionstest Fenster Verkleinern und wieder Maximieren, damit die Änderung wirksam wird." & vbCrLf & vbCrLf & "Beim Wechsel von " & Chr(34) & "ohne Film" & Chr(34) & " auf " & Chr(34) & "Film" & Chr(34) & " muss der Film in " & Chr(34) & "Optionen-Film auswählen ..." & Chr(34) & " neu eingegeben werden."
        End If
    End Sub
    ' OK wird gedrückt
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' Only the working fields that Load filled for the current mode are written back.
        Main.Zoom = Zoom_Ein                                        ' Wert an Hauptprogramm
        Main.glHindernis(Zoom_Ein)                                   ' Größe Hindernis
        If Main.SondertestHeld = True Then
            If Main.ZeitStartbildschirmRetten > 0 Then
                Main.ZeitStartbildschirmRetten = StartbildschirmZeit
            Else
                Main.ZeitStartbildschirm = StartbildschirmZeit
            End If
            Main.HindernisTransparenz = TransparenzHindernis
        Else
            Main.FilmFillFlag = FilmFillFlag
            ' Choosing no film clears the stored film path, so switching back to a film requires
            ' choosing the file again.
            If Main.FilmFillFlag = 2 Then
                Main.PfadFilm = ""       ' Wenn ohne Film, dann Pfad zum Film löschen.
            End If
        End If

        Me.Close()
    End Sub
     'Den Dialog schließen, wenn auf "Abbrechen" geklickt wird
    Private Sub ButtonAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAbbrechen.Click
        ' Nothing is copied to Main, so all edits in the dialog are discarded.
        Me.Close()
    End Sub
    ' Anzeige markieren
    Private Sub txt_ZeitStartbildschirm_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ZeitStartbildschirm.GotFocus
        ' Selecting the whole text on focus lets the next typed digits replace the value instead
        ' of being appended.
        txt_ZeitStartbildschirm.SelectionStart = 0
        txt_ZeitStartbildschirm.SelectionLength = Len(txt_ZeitStartbildschirm.Text)
    End Sub
    ' Nur ganze positive Zahl in Anzeige übernehmen
    Private Sub txt_ZeitStartbildschirm_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_ZeitStartbildschirm.KeyPress
        Dim Taste As Integer
        Taste = Asc(e.KeyChar)
        ' Character codes 48..57 are the digits 0 to 9, and 8 is backspace. Every other key is
        ' swallowed, so only non-negative whole numbers can be typed.
        If Taste < 48 OrElse Taste > 57 Then    ' Nur Ziffern
            If Taste <> 8 Then           ' und Rücktaste
                e.Handled = True        ' Zurückweisen
            End If
        End If
    End Sub
    ' OK wenn LostFocus
    Private Sub txt_ZeitStartbildschirm_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ZeitStartbildschirm.LostFocus
        ' Empty or unparsable text, for example after deleting all digits, fails TryParse and
        ' falls back to the default.
        If Not Integer.TryParse(txt_ZeitStartbildschirm.Text, StartbildschirmZeit) Then  ' Wert in Arbeitsvariable
            StartbildschirmZeit = Main.DEFAULT_STARTZEIT
        End If
        ' Like Load, this accepts 1..60.
        If StartbildschirmZeit < 1 Or StartbildschirmZeit > 60 Then
            StartbildschirmZeit = Main.DEFAULT_STARTZEIT
        End If
        ' Writing the value back shows the user the value that was actually accepted, such as the
        ' default after invalid input.
        txt_ZeitStartbildschirm.Text = StartbildschirmZeit
    End Sub
    ''' <summary>
    ''' MouseDown repeats the select-all, because a click can move the caret after GotFocus has
    ''' selected the text.
    ''' </summary>
    Private Sub txt_ZeitStartbildschirm_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_ZeitStartbildschirm.MouseDown
        txt_ZeitStartbildschirm.SelectionStart = 0
        txt_ZeitStartbildschirm.SelectionLength = Len(txt_ZeitStartbildschirm.Text)
    End Sub
    Private Sub txt_Transparenz_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Transparenz.GotFocus
        txt_Transparenz.SelectionStart = 0
        txt_Transparenz.SelectionLength = Len(txt_Transparenz.Text)
    End Sub
    Private Sub txt_Transparenz_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Transparenz.KeyPress
        Dim Taste As Integer
        Taste = Asc(e.KeyChar)
        If Taste < 48 OrElse Taste > 57 Then    ' Nur Ziffern
            If Taste <> 8 Then           ' und Rücktaste
                e.Handled = True        ' Zurückweisen
            End If
        End If

    End Sub
    Private Sub txt_Transparenz_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Transparenz.LostFocus
        ' Same validation as the start time, but in the range 0..100 percent with
        ' DEFAULT_TRANSPARENZ as the fallback.
        If Not Integer.TryParse(txt_Transparenz.Text, TransparenzHindernis) Then  ' Wert übernehmen
            TransparenzHindernis = Main.DEFAULT_TRANSPARENZ
        End If
        If TransparenzHindernis < 0 Or TransparenzHindernis > 100 Then
            TransparenzHindernis = Main.DEFAULT_TRANSPARENZ
        End If
        txt_Transparenz.Text = TransparenzHindernis
    End Sub
    Private Sub txt_Transparenz_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Transparenz.MouseDown
        txt_Transparenz.SelectionStart = 0
        txt_Transparenz.SelectionLength = Len(txt_Transparenz.Text)

    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when a button is unchecked, so the flag holds the value from
    ''' whichever handler of the group ran last.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        FilmFillFlag = 0
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        FilmFillFlag = 1
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        FilmFillFlag = 2
    End Sub
End Class
