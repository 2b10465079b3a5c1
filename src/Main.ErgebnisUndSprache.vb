' Drives the tester's main window: it turns a measured reaction time in milliseconds into a rated,
' centered result screen, switches menu and result texts between German and English, and toggles a
' borderless full-screen layout for the movie picture boxes. Changing language can swap the start
' movie path between _DE_ and _EN_ variants, reopen it through MCI and arm TimerStartbildschirm,
' whose one-shot tick stops the movie, shows PictureBoxMovie1 and loops movie1. The shared fields
' carry language, timing and ranking settings across the class, and the pure-reaction menu item
' switches between the normal test and the reaction-only mode, full screen included.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Members take the default values 0 to 24 in declaration order, so RT_BEREIT is 0 and
    ''' MPU_HARDWARETEST_BEREIT is 24.
    ''' </summary>
    Public Enum RT_Status
        RT_BEREIT
        RT_START
        RT_STARTTEST2
        RT_GRUEN
        RT_GRUENTEST2
        RT_ROT
        RT_ROTTEST2
        RT_FERTIG
        RT_FERTIG2
        RT_ERR_BREMSE
        RT_ERR_BREMSE_EINGESCHLAFEN
        RT_ERR_GAS
        RT_ERR_GAS_EINGESCHLAFEN
        RT_OPTISCH
        RT_AKUSTISCH
        RT_OPTAKU
        RT_STOP
        RT_TEST2_ENDE
        RT_TEST2_NEUSTART
        RT_HARDWARETEST_BEREIT
        RT_HARDWARETEST_GAS
        RT_HARDWARETEST_GAS_WEG
        RT_HARDWARETEST_BREMSE
        RT_HARDWARETEST_BREMSE_WEG
        MPU_HARDWARETEST_BEREIT
    End Enum

    ''' <summary>
    ''' The sub-tests of Reaktionstest2 in the order they run; the values are the aktTest numbers
    ''' that Reaktionstest2 draws and ends on (13 optical, 14 acoustic, 15 random, 17 totals).
    ''' </summary>
    Public Enum Tests
        Optisch = RT_Status.RT_OPTISCH
        Akustisch = RT_Status.RT_AKUSTISCH
        Zufall = RT_Status.RT_OPTAKU
        Ende = RT_Status.RT_TEST2_ENDE
    End Enum

    ''' <summary>
    ''' Fills the form with the result panel, formats and rates Reaktionszeit, then stacks the
    ''' labels from y = 80 downward, each centered on the form width.
    ''' </summary>
    Private Sub ReaktionOnly_Auswertung()
        pan_Auswertung_Held.Left = 0
        pan_Auswertung_Held.Top = 0
        pan_Auswertung_Held.Width = Me.Width
        pan_Auswertung_Held.Height = Me.Height
        ' Milliseconds become seconds with three decimals in the current culture's separator, e.g.
        ' 245 becomes "0.245 s".
        lbl_Held_Reaktionszeit_Wert.Text = Format((Reaktionszeit) / 1000, "0.##0") & " s"
        ' Bands are checked from slowest down: over 500, 401-500, 301-400, 201-300, 101-200 ms;
        ' anything 100 ms or less, including 0, gets the top rating. For 245 ms the 201-300 band
        ' yields "Not bad!".
        If Reaktionszeit > 500 Then
            If sprache = "en" Then
                lbl_Held_Ergebnis.Text = "Sleep well!"
            Else
                lbl_Held_Ergebnis.Text = "Eingeschlafen?"
            End If
        ElseIf Reaktionszeit > 400 And Reaktionszeit <= 500 Then
            If sprache = "en" Then
                lbl_Held_Ergebnis.Text = "Always look at the road!"
            Else
                lbl_Held_Ergebnis.Text = "Immer auf die Straße schauen!"
            End If
        ElseIf Reaktionszeit > 300 And Reaktionszeit <= 400 Then
            If sprache = "en" Then
                lbl_Held_Ergebnis.Text = "Forgotten your glasses? This could be better!"
            Else
                lbl_Held_Ergebnis.Text = "Brille vergessen? Das könnte besser sein!"
            End If
        ElseIf Reaktionszeit > 200 And Reaktionszeit <= 300 Then
            If sprache = "en" Then
                lbl_Held_Ergebnis.Text = "Not bad!"
            Else
                lbl_Held_Ergebnis.Text = "Nicht schlecht!"
            End If
        ElseIf Reaktionszeit > 100 And Reaktionszeit <= 200 Then
            If sprache = "en" Then
                lbl_Held_Ergebnis.Text = "<<<<< Full well! >>>>>"
            Else
                lbl_Held_Ergebnis.Text = "<<<<< Voll gut! >>>>>"
            End If
        Else
            If sprache = "en" Then
                lbl_Held_Ergebnis.Text = "<<<<<<<<<< FULL MEGA! >>>>>>>>>>"
            Else
                lbl_Held_Ergebnis.Text = "<<<<<<<<<< MEGA GUT! >>>>>>>>>>"
            End If
        End If
        ' Texts are set before the layout below reads label widths for centering.
        If sprache = "en" Then
            lbl_Held_Headline.Text = "Reaction time"
            lbl_Held_Neuer_Versuch.Text = "Want to try again? Gas pedal or green button!"
        Else
            lbl_Held_Headline.Text = "Reaktionszeit"
            lbl_Held_Neuer_Versuch.Text = "Neuer Versuch? Gaspedal bzw. grüne Taste!"
        End If


        Dim x As Integer
        Dim x2 As Integer
        Dim uBoundy As Integer = 80
        Dim uBoxy As Integer

        ' The "/" division gives a Double that is rounded when stored in the Integer x.
        x = ((Me.Width) - lbl_Held_Headline.Width) / 2 ''Overall x-Value
        lbl_Held_Headline.Location = New Point(x, uBoundy)

        uBoxy = lbl_Held_Reaktionszeit.Height
        uBoundy += uBoxy + 60 ''new y
        ' Centers the label pair as one block with an 80 pixel gap: on a 1280 wide form with
        ' widths 300 and 200 the block is 580, so x = 350 and x2 = 730.
        x = lbl_Held_Reaktionszeit.Width + lbl_Held_Reaktionszeit_Wert.Width + 80
        x = ((Me.Width) - x) / 2 ''Overall x-Value

        x2 = (x + lbl_Held_Reaktionszeit.Width) + 80
        lbl_Held_Reaktionszeit.Location = New Point(x, uBoundy)
        lbl_Held_Reaktionszeit_Wert.Location = New Point(x2, uBoundy)


        ' Leaves an empty row where the hidden comparison labels would sit.
        uBoundy += uBoxy
        lbl_Held_eVest_Reaktionszeit.Visible = False
        lbl_Held_eVest.Visible = False
        lbl_Held_eVest_.Visible = False
        lbl_Held_eVest_Reaktionszeit_Wert.Visible = False



        uBoundy += uBoxy
        lbl_Held_Ergebnis.Location = New Point(((Me.Width) - lbl_Held_Ergebnis.Width) / 2, uBoundy)

        ' The retry prompt goes 50 pixels lower than a plain row step.
        uBoundy += uBoxy + 50
        lbl_Held_Neuer_Versuch.Location = New Point(((Me.Width) - lbl_Held_Neuer_Versuch.Width) / 2, uBoundy)

        '' Display Ergebnis Overpic
        pan_Auswertung_Held.BackgroundImage = My.Resources.Ergebnis_Screen_Only
    End Sub

    Private Sub Held_Rangliste(ByVal Test As Integer)

    End Sub

    ''' <summary>
    ''' The shared Sprache is updated before ConfigSprache, so the rest of the class sees the new
    ''' language too.
    ''' </summary>
    Private Sub EnglischToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglischToolStripMenuItem.Click
        Sprache = "en"
        ConfigSprache(Sprache)
    End Sub

    Private Sub DeutschToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeutschToolStripMenuItem.Click
        Sprache = "de"
        ConfigSprache(Sprache)
    End Sub

    ''' <summary>
    ''' Relabels menus and result labels for the given language and, when the start movie path
    ''' carries the other language's tag, swaps it and restarts the start screen.
    ''' </summary>
    Private Sub ConfigSprache(ByVal Sprache As String)
        If Sprache = "en" Then
            SpracheToolStripMenuItem.Text = "Language"
            EnglischToolStripMenuItem.Text = "English"
            DeutschToolStripMenuItem.Text = "German"
            ReaktionstestToolStripMenuItem.Text = "Reaction test"
            Reaktionstest2ToolStripMenuItem.Text = "Optical/acoustic"
            MPUTestToolStripMenuItem.Text = "MPU test"
            BeendenToolStripMenuItem.Text = "Exit"
            ToolStripMenuItem1.Text = "Option"
            FilmeAuswählenToolStripMenuItem.Text = "Choose movie ..."
            StartfilmAuswählenToolStripMenuItem.Text = "Choose start movie ..."
            ResetToolStripMenuItem.Text = "Full screen"
            ResetRanglisteToolStripMenuItem.Text = "Reset ranking list"
            TestReaktionstestToolStripMenuItem.Text = "Device Test"
            ResetReaktionstestToolStripMenuItem.Text = "Reboot reaction test"
            EinstellungenToolStripMenuItem1.Text = "Settings ..."
            HilfeToolStripMenuItem.Text = "Help"
            InfoToolStripMenuItem1.Text = "Info"
            EnglischToolStripMenuItem.Checked = True
            DeutschToolStripMenuItem.Checked = False

            ' A path like "Start_DE_1.avi" becomes "Start_EN_1.avi"; paths without the tag skip
            ' the movie reload and timer entirely.
            If InStr(1, PfadStartfilm, "_DE_") > 0 Then
                PfadStartfilm = Replace(PfadStartfilm, "_DE_", "_EN_")
                filenameStart = PfadStartfilm
                ' The old movie1 alias is closed before StartFilmÖffnen runs with the changed
                ' filenameStart.
                mciSendString("close movie1", (0), 0, 0)
                StartFilmÖffnen()

                ' Arms the timer for one second, so its tick shows and loops the new start movie
                ' shortly after.
                TimerStartbildschirm.Interval = 1000
                TimerStartbildschirm.Enabled = True
            End If
            'Reaktionszeitschreiben localize
            lbl_Held_Headline.Text = "Reaction times"
            lbl_Held_Reaktionszeit.Text = "Your result:"
            lbl_Held_eVest_Reaktionszeit.Text = "Result"
            lbl_Held_Neuer_Versuch.Text = "Want to try again? Press Clutch!"

        Else
            SpracheToolStripMenuItem.Text = "Sprache"
            EnglischToolStripMenuItem.Text = "Englisch"
            DeutschToolStripMenuItem.Text = "Deutsch"
            ReaktionstestToolStripMenuItem.Text = "Reaktionstest"
            Reaktionstest2ToolStripMenuItem.Text = "Optisch/akustisch"
            MPUTestToolStripMenuItem.Text = "MPU Test"
            BeendenToolStripMenuItem.Text = "Beenden"
            ToolStripMenuItem1.Text = "Optionen"
            FilmeAuswählenToolStripMenuItem.Text = "Film auswählen ..."
            StartfilmAuswählenToolStripMenuItem.Text = "Startfilm auswählen ..."
            ResetToolStripMenuItem.Text = "Vollbild"
            ResetRanglisteToolStripMenuItem.Text = "Reset Rangliste"
            TestReaktionstestToolStripMenuItem.Text = "Gerätetest"
            ResetReaktionstestToolStripMenuItem.Text = "Neustart Reaktionstest"
            EinstellungenToolStripMenuItem1.Text = "Einstellungen ..."
            HilfeToolStripMenuItem.Text = "Hilfe"
            InfoToolStripMenuItem1.Text = "Info"
            EnglischToolStripMenuItem.Checked = False
            DeutschToolStripMenuItem.Checked = True
            ' Mirror of the English branch, swapping _EN_ back to _DE_.
            If InStr(1, PfadStartfilm, "_EN_") > 0 Then
                PfadStartfilm = Replace(PfadStartfilm, "_EN_", "_DE_")
                filenameStart = PfadStartfilm
                mciSendString("close movie1", (0), 0, 0)
                StartFilmÖffnen()

                TimerStartbildschirm.Interval = 1000
                TimerStartbildschirm.Enabled = True
            End If
            ' Reaktionszeitschreiben localize
            lbl_Held_Headline.Text = "Reaktionszeiten"
            lbl_Held_Reaktionszeit.Text = "Deine Reaktionszeit:"
            lbl_Held_eVest_Reaktionszeit.Text = "Reaktionszeit"
            lbl_Held_Neuer_Versuch.Text = "Neuer Versuch? Kupplung ziehen!"

        End If
        ' These texts are the same in both languages.
        lbl_Held_eVest.Text = "fenroNor"
        lbl_Held_eVest_.Text = ":"
        lbl_Held_eVest_Reaktionszeit_Wert.Text = "0,060 s"

    End Sub

    ''' <summary>
    ''' The parameter shadows the toggle field: False makes the movie box fill a borderless, black,
    ''' maximized form and hides the other controls, True restores the sizable window, saved color
    ''' and movie position.
    ''' </summary>
    Private Sub FilmFill(ByVal toggle As Boolean)

        If toggle = False Then
            PictureBoxMovie.Dock = DockStyle.Fill
            Me.FormBorderStyle = FormBorderStyle.None
            Me.WindowState = FormWindowState.Maximized
            ' Saved before overwriting, since the restore branch puts this value back.
            myColor = Me.BackColor
            Me.BackColor = Color.Black
            PictureBoxMovie.Location = New System.Drawing.Point( _
               (Me.Width - PictureBoxMovie.Width) \ 2, (Me.Height - PictureBoxMovie.Height) \ 2)
            MenuStrip.Visible = False
            LabelHinweis.Visible = False
            pan_Auswertung.Visible = False
            PictureBoxTacho.Visible = False
            pan_Ampel.Visible = False
            ButtonStart.Visible = False
            ' Order matters: PictureBox0 is brought forward last, so it ends above the movie.
            PictureBoxMovie.BringToFront()
            PictureBox0.BringToFront()
        Else
            PictureBoxMovie.Dock = DockStyle.None
            Me.FormBorderStyle = FormBorderStyle.Sizable
            Me.WindowState = FormWindowState.Maximized
            PictureBoxMovie.Location = picBoxMovieLocation
            Me.BackColor = myColor
            MenuStrip.Visible = True
            LabelHinweis.Visible = True
            pan_Auswertung.Visible = True
            PictureBoxTacho.Visible = True
            pan_Ampel.Visible = True
            ButtonStart.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Same switch as FilmFill for both movie boxes, driven by the toggle field and leaving the
    ''' other controls as they are.
    ''' </summary>
    Private Sub MovieFill()

        If toggle = False Then
            PictureBoxMovie.Dock = DockStyle.Fill
            PictureBoxMovie1.Dock = DockStyle.Fill
            Me.FormBorderStyle = FormBorderStyle.None
            Me.WindowState = FormWindowState.Maximized
            myColor = Me.BackColor
            Me.BackColor = Color.Black
            PictureBoxMovie.Location = New System.Drawing.Point( _
               (Me.Width - PictureBoxMovie.Width) \ 2, (Me.Height - PictureBoxMovie.Height) \ 2)
            PictureBoxMovie1.Location = New System.Drawing.Point( _
               (Me.Width - PictureBoxMovie1.Width) \ 2, (Me.Height - PictureBoxMovie1.Height) \ 2)
            MenuStrip.Visible = False
        Else
            PictureBoxMovie.Dock = DockStyle.None
            PictureBoxMovie1.Dock = DockStyle.None
            Me.FormBorderStyle = FormBorderStyle.Sizable
            Me.WindowState = FormWindowState.Maximized
            PictureBoxMovie.Location = picBoxMovieLocation
            ' picBoxMovieLocation and picBoxMovie1Location supply the positions each box returns
            ' to.
            PictureBoxMovie1.Location = picBoxMovie1Location
            Me.BackColor = myColor
            MenuStrip.Visible = True
        End If

    End Sub

''' <summary>
''' Acts as one-shot: it sets the interval for its next run, disables itself, closes
''' HindernisOpacity and HindernisReh, stops the movie alias and shows PictureBoxMovie1 looping
''' movie1.
''' </summary>
Private Sub TimerStartbildschirm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartbildschirm.Tick

    Static Filmende As Boolean = False

    ' A ZeitStartbildschirm of 5 gives 5000 ms; 0 falls back to 1000 ms.
    If ZeitStartbildschirm = 0 Then
        TimerStartbildschirm.Interval = 1000
    Else
        TimerStartbildschirm.Interval = ZeitStartbildschirm * 1000
    End If
    ' Disabling after setting Interval keeps the new value for the next time the timer is enabled;
    ' ConfigSprache sets 1000 itself before enabling.
    TimerStartbildschirm.Enabled = False
    pan_Auswertung_Held.Visible = False

    HindernisOpacity.Close()
    HindernisReh.Close()
    retVal = mciSendString("stop movie", "", 0, 0)

    PictureBoxMovie.Visible = False
    PictureBoxMovie1.Visible = True

    ' "repeat" makes MCI loop movie1 until it is stopped or closed.
    retVal = mciSendString("play movie1 repeat", "", 0, 0)

End Sub

''' <summary>
''' Asks for confirmation in the current language and, on Yes, clears the ranking array and writes
''' it through Auswertung.Held_ErgebnisSchreiben.
''' </summary>
Private Sub ResetRanglisteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetRanglisteToolStripMenuItem.Click
    Dim msg, title As String
    Dim response As MsgBoxResult
    If sprache = "en" Then
        msg = "Do you really want to delete the ranking list?"
        title = "Delete ranking list!"
    Else
        msg = "Möchten sie die Rangliste wirklich löschen?"
        title = "Rangliste löschen!"
    End If
    
    ' DefaultButton2 makes No the default, so pressing Enter keeps the list.
    response = MsgBox(msg, MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, title)

    Select Case response
        Case MsgBoxResult.Yes
            ' ReDim without Preserve drops all stored results and zeroes indices 0 to
            ' ANZAHLERGEBNIS.
            ReDim Held_ErgebnisArray(ANZAHLERGEBNIS)

            If SondertestHeldDemo = True Then
                Auswertung.Held_ErgebnisSchreiben(ANZAHLERGEBNIS, ANZAHLWERT, HELDDEMO)
            Else
                Auswertung.Held_ErgebnisSchreiben(ANZAHLERGEBNIS, ANZAHLWERT, HELDTEST)
            End If

        Case MsgBoxResult.No

    End Select
End Sub

''' <summary>
''' Toggles the pure reaction mode: leaving it starts the normal test and restores the window;
''' entering it shows start instructions, configures the mode, starts the test and goes full screen.
''' </summary>
Private Sub ReinerReaktionstestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReinerReaktionstestToolStripMenuItem.Click
    If ReaktionOnly = True Then
        ReaktionOnly = False
        ReinerReaktionstestToolStripMenuItem.Checked = False
        TestStarten(NORMALER_TEST)
        FilmFill(True)
    Else
        Dim msg, title As String, response As MsgBoxResult
        ' Here only "de" gives German text; any other language value shows English.
        If SprachE = "de" Then
            msg = "Zum Starten kurz aufs Gaspedal oder die grüne Taste drücken!"
            title = "Den Reaktionstest starten!"
        Else
            msg = "Please press the accelerator pedal or the green button!"
            title = "To start reaction test"
        End If
        response = MsgBox(msg, MsgBoxStyle.OkOnly, title)
        If response = MsgBoxResult.Ok Then

        End If

        ' The flag and check mark change only after the message box is closed.
        ReaktionOnly = True
        ReinerReaktionstestToolStripMenuItem.Checked = True
        ConfigReaktionOnly()
        TestStarten(REAKTIONSTEST_ONLY)
        FilmFill(False)
    End If



End Sub


End Class
