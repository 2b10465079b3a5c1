' Runs the main window of the reaction test: it opens the main film and the start film through
' Windows MCI, scales each to fit its picture box, and starts tests by sending one command string
' over SerialPort1. TestStarten is the common entry for every test start. If the port is closed or
' a write throws, it switches the window to port selection and enables TimerPortsuchen, which
' calls GetSerialPortNames on each tick. FilmÖffnen and StartFilmÖffnen must open their films
' before resizeVideo and resizeStartVideo run, because the sizing asks MCI for the open film's
' frame. The remaining handlers pause, resume, reset, or report on the open main film, and open
' the analysis, about and help windows.
Imports System.Security.Cryptography
Imports System.Threading
Imports System.IO
Imports System.Deployment
Imports System.Array
Imports System.Drawing.Drawing2D
Imports System.Threading.Thread
Imports System.Math

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'Wie soll der Film in der Mitte angezeigt werden??

    '+++++++++++++++++++++++++++ auswerten und dann Testanfordern ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++ 
    Private Sub ButtonAuswertung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAuswertung.Click
        ' The obstacle picture is hidden before the modal analysis window opens, so it is not left
        ' over the film afterwards.
        PictureBox0.Visible = False
        Auswertung.ShowDialog()
        'zum Schluss ButtonStart anspringen, Vorteil: Taste leuchtet bei Problemen 
        ButtonStart.Focus()
    End Sub

    '+++++++++++++++++++++++++++ Menü Reaktionstest beenden ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        ' Writes the configuration and closes at once, without the confirmation that
        ' Reaktionstestbeenden asks for.
        Auswertung.ConfigSchreiben()
        Me.Close()
    End Sub

    '+++++++++++++++++++++++++++ Reaktionstest beenden ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub Reaktionstestbeenden()

        ' Asks before closing, in German or English according to Sprache. The configuration is
        ' written only when the answer is Yes.
        Dim MyQuestion As String
        Dim MsgBoxTitel As String
        If Sprache = "de" Then
            MyQuestion = "Möchten sie den Reaktionstest wirklich beenden?"
            MsgBoxTitel = "Reaktionstest beenden!"
        Else
            MyQuestion = "Do you really want to finish the reaction test?"
            MsgBoxTitel = "Exit reaction test!"
        End If

        Dim style As MsgBoxStyle
        ' DefaultButton2 makes No the default, so pressing Enter does not close the test by
        ' accident.
        style = MsgBoxStyle.YesNo Or MsgBoxStyle.Question _
                Or MsgBoxStyle.DefaultButton2
        Dim MyAnswer As MsgBoxResult = MsgBox(MyQuestion, style, MsgBoxTitel)
        If MyAnswer = MsgBoxResult.Yes Then
            'Form öffnen und (bereits geänderte) Konfiguration in neu zusammengesetzte 
            'Konfigurationsdatei schreiben
            Auswertung.ConfigSchreiben()
            Me.Close()
        End If
    End Sub


    '+++++++++++++++++++++++++++ Test 0 starten ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub ButtonStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStart.Click

        'Timer für Autorestart ausschalten
        TimerNeustart.Enabled = False
        ' Stopping the restart timer and hiding its progress bar first keeps an automatic restart
        ' from firing during a test that has been started by hand.
        ProgressBarNeustart.Visible = False

        'Test 0 starten (ohne Verzögerung) > kein Sondertest starten
        TestStarten(NORMALER_TEST)
    End Sub

    ''' <summary>
    ''' Sends the device command for the chosen test kind, or switches the window into reconnect
    ''' mode on failure. WelchenTest is compared with the test fields in the order written, and the
    ''' first match chooses the command; a value that matches none sends "2". The tacho is hidden
    ''' for the hero and reaction-only tests.
    ''' </summary>
    Public Sub TestStarten(ByVal WelchenTest As Integer)

        'Tacho und Autobilder unsichtbar machen
        PictureBoxAuto.Visible = False
        PictureBoxAutoBremse.Visible = False
        ' The tacho is shown only in the normal test, because the hero and reaction-only tests run
        ' without it.
        If SondertestHeld Or ReaktionOnly Then
            PictureBoxTacho.Visible = False
        Else
            PictureBoxTacho.Visible = True
        End If

        'Hintergrund-Farbe von Label LabelHinweis normal machen
        LabelHinweis.BackColor = SystemColors.Info

        Dim Fehler As Boolean = False
        ' A closed port and a write that throws are both treated as a lost connection.
        If SerialPort1.IsOpen Then
            Try
                If WelchenTest = HARDWARE_TEST Then
                    '******** Hardwaretest#1, falls eingeschaltet im Menü *******
                    '$E-ODDHXXXW1P1! /r Start
                    SerialPort1.Write("9")
                ElseIf WelchenTest = MPU_TEST Then
                    '******** Test 0, MPU_Test #4 *******
                    '$E-ODDHXXXW1P0! /r wie Start ohne Relaisansteuerung
                    SerialPort1.Write("8")
                ElseIf WelchenTest = MPU_HARDWARE_TEST Then
                    '******** MPU_Hardwaretest #5, falls eingeschaltet im Menü *******
                    '$E-ODDHXXXW1P1! /r Start ohne Relaisansteuerung
                    SerialPort1.Write("10")
                ElseIf ((WelchenTest = HELD_TEST) Or (WelchenTest = REAKTIONSTEST_ONLY)) Then
                    '******** Test Held mit Warnblinklicht und Bremsen' oder Reaktionstest_only *******
                    '$E-ODDHXXXW1P1! /r Start
                    SerialPort1.Write("30")
                ElseIf WelchenTest = HELD_TEST_START Then
                    '******** Test Held mit Warnblinklicht normaler Start *******
                    '$E-ODDHXXXW1P1! /r Start
                    SerialPort1.Write("35")
                Else
                    SerialPort1.Write("2")
                End If

            Catch
                Fehler = True
            End Try
        Else
            Fehler = True
        End If


        ' On a lost connection the start button and analysis panel are hidden, the port list is
        ' shown, and the test menus are disabled. TimerPortsuchen is then enabled so the port
        ' search repeats until the device appears again.
        If Fehler Then

            Dim MyQuestion As String
            Dim MyAnswer As MsgBoxResult
            Dim style As MsgBoxStyle
            Dim MsgBoxTitel As String
            If Sprache = "de" Then
                MyQuestion = "Die Verbindung zum Reaktionstestgerät wurde unterbrochen?"
                MsgBoxTitel = "Fehler Verbindung!"
                LabelHinweis.Text = "Reaktionstestgerät mit dem PC verbinden und Portnummer der Schnittstelle auswählen"
            Else
                MyQuestion = "The connection to the reaction tester was interrupted?"
                MsgBoxTitel = "Connection error!"
                LabelHinweis.Text = "Connect the reaction tester to the PC and select the port number of the serial interface."
            End If

            style = MsgBoxStyle.Critical
            MyAnswer = MsgBox(MyQuestion, style, MsgBoxTitel)
            cbSerialPortNames.Visible = True
            ButtonStart.Visible = False
            pan_Auswertung.Visible = False
            'Timer starten
            'Schauen ob das Gerät wieder angeschaltet wurde / Portnummber geändert wurde
            'es kann alles so weiter gemacht werden, wie nach dem normalen Anschalten
            TimerPortsuchen.Enabled = True
            Reaktionstest2ToolStripMenuItem.Visible = False
            ReinerReaktionstestToolStripMenuItem.Enabled = False
            TestReaktionstestToolStripMenuItem.Enabled = False
            ResetReaktionstestToolStripMenuItem.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick the main film, then stores the path and writes the configuration before
    ''' the film is opened. Cancelling the dialog changes nothing.
    ''' </summary>
    Private Sub FilmeAuswählenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilmeAuswählenToolStripMenuItem.Click
        'Auswahlbox für Film
        Dim OpenFileDialog1 As New OpenFileDialog()
        If Sprache = "de" Then
            OpenFileDialog1.Title = "Bitte einen Film auswählen"
            OpenFileDialog1.Filter = "Film Dateien | *.mp4;*.wmv;*.mov;*.avi"
        Else
            OpenFileDialog1.Title = "Please choose a movie"
            OpenFileDialog1.Filter = "Movie files | *.mp4;*.wmv;*.mov;*.avi"
        End If

        ' Die Anzeige des Dialogs
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            filename = OpenFileDialog1.FileName
            PfadFilm = filename
            Auswertung.ConfigSchreiben()
            ' The alias movie of the film open so far is closed first, or the new one cannot take it.
            mciSendString("close movie", (0), 0, 0)
            FilmÖffnen()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the main film menu, but for the start film played in PictureBoxMovie1 under the
    ''' alias movie1.
    ''' </summary>
    Private Sub StartfilmAuswählenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartfilmAuswählenToolStripMenuItem.Click
        Dim OpenFileDialog1 As New OpenFileDialog()
        If Sprache = "de" Then
            OpenFileDialog1.Title = "Bitte einen Film auswählen"
            OpenFileDialog1.Filter = "Film Dateien | *.mp4;*.wmv;*.mov;*.avi"
        Else
            OpenFileDialog1.Title = "Please choose a movie"
            OpenFileDialog1.Filter = "Movie files | *.mp4;*.wmv;*.mov;*.avi"
        End If
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' A dialog that reports OK with an empty name leaves the old start film untouched.
            If OpenFileDialog1.FileName = "" Then Exit Sub
            filenameStart = OpenFileDialog1.FileName
            PfadStartfilm = filenameStart
            Auswertung.ConfigSchreiben()
            mciSendString("close movie1", (0), 0, 0)
            StartFilmÖffnen()
            'Falls ein Sondertest aktiv ist und der Startbildschirm-Anzeigezeit 
            'gesetzt ist nach der Film geänderten Zeit wieder herzustellen
            If ZeitStartbildschirmRetten > 0 Then
                ' The saved display time is restored once and then cleared, so a later start film
                ' choice does not restore it again.
                ZeitStartbildschirm = ZeitStartbildschirmRetten
                ZeitStartbildschirmRetten = 0
            End If
        End If
    End Sub


    ''' <summary>
    ''' Opens the main film under the MCI alias movie inside PictureBoxMovie, sizes it, and reads
    ''' its length. It then shows only the first frame.
    ''' </summary>
    Private Sub FilmÖffnen()
        ' This 128-character buffer gives MCI room to write the length reply; the buffer size is
        ' passed along with it.
        Dim Antwort As String = Space(128)


        'Den Dateipfad in " " einschließen, sonst kommt bei Leerzeichen in der 
        'open-Anweisung eine Fehlermeldung und wenn Unicodezeichen auftauchen
        'wird der Pfad (normal von rechts links gelesen, in den Debugmeldungen von
        'rechts nach links !
        filename = Chr(34) & filename & Chr(34)

        ' "style child" with the picture box handle as parent makes MCI draw the film inside
        ' PictureBoxMovie instead of in its own window. All later commands address the film by the
        ' alias movie.
        retVal = mciSendString("open " & filename & " type mpegvideo alias movie parent " _
                & PictureBoxMovie.Handle.ToInt32 & " style child", Nothing, 0, 0)
        'de: Grösse des Films umrechnen
        'en: Calculate the size of the film
        resizeVideo()

        'Konfiguration Filmanzeige
        ' set time format to milliseconds (250 = a quarter of a second)
        retVal = mciSendString("Set movie time format milliseconds", Nothing, 0, 0)

        'Filmlänge in milli secunden bestimmen
        retVal = mciSendString("status movie length", Antwort, 128, 0)
        ' The reply ends in a null character, which is removed before CInt. Any reply that is not
        ' numeric gives a length of 0.
        Try
            MovieLength = CInt(Antwort.Trim.Replace(Chr(0), ""))
        Catch
            MovieLength = 0
        End Try
        ToolStripStatusLabel4.Text = "t=" & MovieLength & "ms"
        If D Then LabelDebug.Text = ("MovieLength [Int][ms] = " & MovieLength & _
                                " | Filmlänge [string][ms] = " & Antwort.Trim)

        ' Playing and then pausing right away loads and shows the first frame. The film then waits
        ' at that frame for resume.
        retVal = mciSendString("play movie", Nothing, 0, 0)
        'aber sofort wieder anhalten, nur erstes Bild sichtbar
        retVal = mciSendString("pause movie", Nothing, 0, 0)

        If D Then
            FilmStartStopToolStripMenuItem1.Visible = True
            FilmStartStopToolStripMenuItem1.Enabled = True
            FilmStartStopToolStripMenuItem1.Text = "Film Start"
        End If

    End Sub

    ''' <summary>
    ''' Opens the start film under the alias movie1 inside PictureBoxMovie1 and sizes it. It is then
    ''' played and stopped so its first frame shows.
    ''' </summary>
    Private Sub StartFilmÖffnen()
        'Den Dateipfad in " " einschließen, sonst kommt bei Leerzeichen in der 
        'open-Anweisung eine Fehlermeldung und wenn Unicodezeichen auftauchen
        'wird der Pfad (normal von rechts links gelesen, in den Debugmeldungen von
        'rechts nach links !
        filenameStart = Chr(34) & filenameStart & Chr(34)
        ' The path must already be quoted here, because a space in the path would otherwise split
        ' the MCI command.
        retVal = mciSendString("open " & filenameStart & _
                               " type mpegvideo alias movie1 parent " _
                         & PictureBoxMovie1.Handle.ToInt32 & _
                               " style child", Nothing, 0, 0)
        'de: Grösse des Films umrechnen
        'en: Calculate the size of the film
        resizeStartVideo()

        retVal = mciSendString("play movie1", Nothing, 0, 0)
        'aber sofort wieder anhalten, nur erstes Bild sichtbar
        retVal = mciSendString("stop movie1", Nothing, 0, 0)
    End Sub

    ''' <summary>
    ''' Fits the main film into PictureBoxMovie at its own aspect ratio and centres it. The original
    ''' frame size comes from movieWindowSize as "left top width height".
    ''' </summary>
    Public Sub resizeVideo()
        Dim a, heightOrig, FinalWidth, FinalHeight, widthRatio As Integer
        Dim heightRatio, movieRatio As Single
        'get original size of movie
        'de: Größe des Films auslesen
        'en: read the size of the film
        Dim movieWinSize As Array = Split(movieWindowSize)
        ' The fourth field, the height, can carry the null terminator of the MCI reply, so
        ' everything from the first null character on is cut off before it is converted.
        If movieWinSize.Length > 3 Then
            'de: Suche mit InStr nach dem ersten "\0" bei dem Wert 4, wegen der Sicherheit schon jetzt
            'en: search with InStr for the first "\0" with the value 4, because of safety now
            Dim InstrPos As Integer = InStr(movieWinSize.GetValue(3), Chr(0))
            If InstrPos > 0 Then
                'de: lösche das erste "\0" bei dem Wert 4
                'en: delete the first "\0" at the value of 4
                movieWinSize(3) = CInt(Strings.Left(movieWinSize.GetValue(3), InstrPos - 1))
            End If
        End If

        For i As Integer = 0 To Len(movieWindowSize) - 1
            a = Asc(movieWindowSize(i))
        Next

        ' If the reply has fewer than four fields, the frame size is unknown, so the film is
        ' simply placed over the whole form.
        If movieWinSize.Length < 4 Then
            sizeLocateMovie(0, 0, Me.Width, Me.Height)
            Exit Sub
        End If

        'de: Breite des Films festhalten
        'en: hold the size (width) of the film
        widthRatio = CInt(movieWinSize.GetValue(2))
        'en: hold the size (height) of the film
        heightOrig = CInt(movieWinSize.GetValue(3))
        ' In the hero and reaction-only tests, the film box takes the form's size before the scale
        ' is computed.
        If SondertestHeld Or ReaktionOnly Then
            'de: Größe des Film auf PictureBox
            'en: size of the film on Picturebox
            PictureBoxMovie.Width = Me.Width
            PictureBoxMovie.Height = Me.Height
        End If

        'Qotient berechnen A/E (Ausgabe/Eingabe)
        movieRatio = CSng(PictureBoxMovie.Width) / CSng(widthRatio)
        heightRatio = CSng(PictureBoxMovie.Height) / CSng(heightOrig)

        ' The smaller of the width and height scales wins, so the film fits without cropping.
        ' Example: a 640x360 film in an 800x600 box gives 1.25 and 1.667, so the scale is 1.25,
        ' the size 800x450, and the offsets 0 and 75.
        If (heightRatio < movieRatio) Then
            movieRatio = heightRatio
        End If

        FinalWidth = CInt(CSng(widthRatio * movieRatio))
        FinalHeight = CInt(CSng(heightOrig * movieRatio))
        ' Results smaller than 10 pixels in either direction leave both the film window and the
        ' shared placement fields unchanged.
        If FinalWidth >= 10 Then
            If FinalHeight >= 10 Then
                ' Only the main film's placement is copied into the shared MovieLeft, MovieTop,
                ' MovieWidth and MovieHeight fields.
                sizeLocateMovie(CInt((PictureBoxMovie.Width - FinalWidth) / 2), _
                                CInt((PictureBoxMovie.Height - FinalHeight) / 2), _
                                FinalWidth, FinalHeight)
                'Movielänge global
                MovieLeft = CInt((PictureBoxMovie.Width - FinalWidth) / 2)
                MovieTop = CInt((PictureBoxMovie.Height - FinalHeight) / 2)
                MovieWidth = FinalWidth
                MovieHeight = FinalHeight
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same fitting as resizeVideo, for the start film. It reads movie1's frame and places it
    ''' through sizeLocateMovie1, without touching the shared placement fields.
    ''' </summary>
    Public Sub resizeStartVideo()
        Dim a, heightOrig, FinalWidth, FinalHeight, widthRatio As Integer
        Dim heightRatio, movieRatio As Single
        'get original size of movie
        'de: Größe des Films auslesen
        'en: read the size of the film
        Dim movieWinSize As Array = Split(movie1WindowSize)
        If movieWinSize.Length > 3 Then
            'de: Suche mit InStr nach dem ersten "\0" bei dem Wert 4, wegen der Sicherheit schon jetzt
            'en: search with InStr for the first "\0" with the value 4, because of safety now
            Dim InstrPos As Integer = InStr(movieWinSize.GetValue(3), Chr(0))
            If InstrPos > 0 Then
                'de: lösche das erste "\0" bei dem Wert 4
                'en: delete the first "\0" at the value of 4
                movieWinSize(3) = CInt(Strings.Left(movieWinSize.GetValue(3), InstrPos - 1))
            End If
        End If

        For i As Integer = 0 To Len(movie1WindowSize) - 1
            a = Asc(movie1WindowSize(i))
        Next

        ' Without a readable frame size, the start film also falls back to covering the whole
        ' form.
        If movieWinSize.Length < 4 Then
            sizeLocateMovie1(0, 0, Me.Width, Me.Height)
            Exit Sub
        End If

        'de: Breite des Films festhalten
        'en: hold the size (width) of the film
        widthRatio = CInt(movieWinSize.GetValue(2))
        'en: hold the size (height) of the film
        heightOrig = CInt(movieWinSize.GetValue(3))
        ' PictureBoxMovie is set to the form size here, while the scale below is computed from
        ' PictureBoxMovie1's size.
        PictureBoxMovie.Width = Me.Width
        PictureBoxMovie.Height = Me.Height

        'Qotient berechnen A/E (Ausgabe/Eingabe)
        movieRatio = CSng(PictureBoxMovie1.Width) / CSng(widthRatio)
        heightRatio = CSng(PictureBoxMovie1.Height) / CSng(heightOrig)

        If (heightRatio < movieRatio) Then
            movieRatio = heightRatio
        End If

        FinalWidth = CInt(CSng(widthRatio * movieRatio))
        FinalHeight = CInt(CSng(heightOrig * movieRatio))
        If FinalWidth >= 10 Then
            If FinalHeight >= 10 Then
                sizeLocateMovie1(CInt((PictureBoxMovie1.Width - FinalWidth) / 2), _
                                CInt((PictureBoxMovie1.Height - FinalHeight) / 2), _
                                FinalWidth, FinalHeight)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Asks MCI for the main film's full-size frame rectangle and returns the reply from retData,
    ''' trimmed. It answers only while the alias movie is open.
    ''' </summary>
    Public ReadOnly Property movieWindowSize() As String
        Get
            retVal = mciSendString("where movie destination max", retData, 128, 0)
            Return retData.Trim
        End Get

    End Property

    ''' <summary>
    ''' Same query as movieWindowSize, for the start film alias movie1.
    ''' </summary>
    Public ReadOnly Property movie1WindowSize() As String
        Get
            retVal = mciSendString("where movie1 destination max", retData, 128, 0)
            Return retData.Trim
        End Get

    End Property

    ''' <summary>
    ''' Moves and resizes the main film's drawing area, in pixels relative to its parent picture
    ''' box.
    ''' </summary>
    Public Sub sizeLocateMovie(ByVal LeftPos As Integer, ByVal Top As Integer, ByVal Width As Integer, ByVal Height As Integer)
        Try
            retVal = mciSendString("put movie window at " & LeftPos & " " & Top & " " & Width & " " & Height, Nothing, 0, 0)
        Catch ex As Exception
            MessageBox.Show(ex.Message, " Error", MessageBoxButtons.OK)
        End Try
    End Sub


    ''' <summary>
    ''' Counterpart of sizeLocateMovie for the start film alias movie1.
    ''' </summary>
    Public Sub sizeLocateMovie1(ByVal leftPos As Integer, ByVal top As Integer, ByVal Width As Integer, ByVal Height As Integer)
        Try
            retVal = mciSendString("put movie1 window at " & leftPos & " " & top & " " & Width & " " & Height, Nothing, 0, 0)
        Catch ex As Exception
            MessageBox.Show(ex.Message, " Error", MessageBoxButtons.OK)
        End Try
    End Sub


    Private Sub PictureBoxMovie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxMovie.Click

        Dim Antwort As String = Space(128)

    End Sub


    ''' <summary>
    ''' Reports True only when the first seven characters of MCI's mode reply are "playing".
    ''' </summary>
    Private Function playingStatus() As Boolean
        Dim myStatus As String
        myStatus = Space(128)
        retVal = mciSendString("status movie mode", myStatus, 128, 0)
        If (myStatus.Substring(0, 7) = "playing") Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns False only when the trimmed mode reply is exactly one character long; any other
    ''' reply, including an empty one, counts as loaded.
    ''' </summary>
    Private Function loadStatus() As Boolean
        Dim myStatus As String
        myStatus = Space(128)
        retVal = mciSendString("status movie mode", myStatus, 128, 0)
        myStatus = myStatus.Trim()
        If myStatus.Length = 1 Then
            Return False
        Else
            Return True
        End If
    End Function


    '++++++++++++++++++++++++++++++++++++++++++ Timer ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++ 


    '+++++++++++++++++++++++++++ Timer Start ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub TimerStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStart.Tick
        'Timer abschalten
        TimerStart.Enabled = False

        ' The timer has already turned itself off, so the title with the version number is set
        ' once per enable.
        If Sprache = "de" Then
            'Titel anpassen und Versionsangabe
            Me.Text = "Reaktionstest - Version " & My.Application.Info.Version.ToString
        Else
            'Titel anpassen und Versionsangabe
            Me.Text = "Reaction test - version " & My.Application.Info.Version.ToString
        End If
        Dim myVersion As String = String.Format( _
            " Version {0}.{1:00} (c) M.Muster 2017 build {2} rev {3}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, _
            My.Application.Info.Version.Build, My.Application.Info.Version.Revision)

    End Sub


    '+++++++++++++++++++++++++++ Testlabel Film starten von Hand ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub FilmStartStopToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilmStartStopToolStripMenuItem1.Click
        'Film starten mit Hilfe des Tests 
        'nur wichtig für den Testbetrieb zum Erkennen von Problemen
        If FilmStartHand Then
            ' FilmStartHand tracks whether the film was resumed by hand. The menu text always
            ' names the next action.
            FilmStartHand = False
            FilmStartStopToolStripMenuItem1.Text = "Film Start"
            retVal = mciSendString("pause movie", Nothing, 0, 0)
        Else
            FilmStartHand = True
            FilmStartStopToolStripMenuItem1.Text = "Film Stop"
            retVal = mciSendString("resume movie", Nothing, 0, 0)
        End If
    End Sub


    '+++++++++++++++++++++++++++ Timer Portsuchen ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub TimerPortsuchen_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerPortsuchen.Tick
        'Bei Anforderungsproblemen oder nicht angezeigten Start wieder aufrufen, wenn das Gerät angeschlossen ist
        If SondertestHeldDemo Then
            ' In the device-free demo of the hero test, no port search takes place.
            Exit Sub
        Else
            ' Runs on every tick while the timer is enabled, which happens after a failed test
            ' start.
            GetSerialPortNames()
        End If
    End Sub


    '+++++++++++++++++++++++++++ Menü aufrufen oder Aktionsanzeigen ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub InfoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem1.Click
        ' The about window opens modally, so the main window waits until it is closed.
        AboutBox1.ShowDialog()
    End Sub


    '+++++++++++++++++++++++++++ Menü Reset ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub ResetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripMenuItem.Click
        ' In the hero test, toggle is cleared and MovieFill runs before the film is rewound.
        Me.Refresh()
        If SondertestHeld Then
            toggle = False
            MovieFill()
        End If
        ' reset movie position and wait for play or resume
        retVal = mciSendString("play movie from " & 0, Nothing, 0, 0)
        ' Rewinding plays from position 0 and pauses at once. This leaves the first frame showing
        ' and the manual start item back at "Film Start".
        FilmStartHand = False
        FilmStartStopToolStripMenuItem1.Text = "Film Start"
        retVal = mciSendString("pause movie", Nothing, 0, 0)
    End Sub


    '+++++++++++++++++++++++++++ Testlabel Hindernis ein/ausschalten ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub LabelHinweis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelHinweis.Click

        'Picturebox0 verstecken oder anzeigen, falls gesetzt
        If D Then
            ' The obstacle is resized to the current zoom before it is toggled, so it matches the
            ' film box each time it appears.
            glHindernis(Zoom)

            '+++++++++ Testaufbau: Picturebox0 verstecken oder anzeigen, falls gesetzt
            'Keiler-Bild setzen
            PictureBox0.BackgroundImage = My.Resources.Keiler1
            If Hindernis Then
                'Keiler verstecken
                PictureBox0.Visible = False
                Hindernis = False
            Else
                'Keiler anzeigen
                PictureBox0.Visible = True
                Hindernis = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Sizes and centres the obstacle picture PictureBox0 over PictureBoxMovie. Example: a
    ''' 900-pixel-wide box at a zoom of 50 gives 100 + 800 * 50 / 100 = 500 pixels wide and about
    ''' 333 pixels high. It does nothing in the hero test.
    ''' </summary>
    Public Sub glHindernis(ByVal Zoomfaktor As Integer)

        If SondertestHeld Then
            '*********************************************************************************
            'Für Sondertest zum Erkennen des Helds nicht aufrufen!!!!!!!!!!!!!!!
            '*********************************************************************************
        Else

            'Keiler mehr oder weniger großendsprechend des Zoomfaktors anpassen
            If PictureBoxMovie.Width > 100 Then
                ' Film boxes 100 pixels wide or narrower take the box width directly, so the
                ' obstacle never grows wider than the film.
                PictureBox0.Width = 100 + (PictureBoxMovie.Width - 100) * Zoomfaktor / 100
            Else
                PictureBox0.Width = PictureBoxMovie.Width
            End If
            ' The height is two thirds of the width, which keeps a 3:2 picture shape.
            PictureBox0.Height = PictureBox0.Width / 1.5
            'Keiler zentrieren
            PictureBox0.Left = PictureBoxMovie.Left + (PictureBoxMovie.Width - PictureBox0.Width) / 2
            PictureBox0.Top = PictureBoxMovie.Top + (PictureBoxMovie.Height - PictureBox0.Height) / 2
        End If
    End Sub

    ''' <summary>
    ''' Handles ButtonPlay. It writes the film length, the current position and the load state into
    ''' LabelDebug, then resumes the main film.
    ''' </summary>
    Private Sub ButtonPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPlay.Click
        Dim Antwort As String = Space(128)
        Dim Position, Laenge As Integer

        'Filmlaenge holen
        retVal = mciSendString("status movie length", Antwort, 128, 0)
        'Filmlänge in int Wandeln
        Try
            ' Unreadable MCI replies become 0, so the debug line always shows numbers.
            Laenge = CInt(Antwort.Trim.Replace(Chr(0), ""))
        Catch
            Laenge = 0
        End Try

        'Position holen
        Antwort = Space(128)     ' MCI overwrites only the start, so no digits of the length stay
        retVal = mciSendString("status movie position", Antwort, 128, 0)
        'String in int umwandeln
        Try
            Position = CInt(Antwort.Trim.Replace(Chr(0), ""))
        Catch
            Position = 0
        End Try

        LabelDebug.Text = ("MovieLength=" & MovieLength.ToString() & " || Loadstatus=" & loadStatus() & " | Filmlänge=" & Laenge.ToString() & " | aktuelle Pos=" & Position.ToString())


        ' Resume continues from the paused position; it does not restart the film.
        retVal = mciSendString("resume movie", Nothing, 0, 0)


    End Sub

    ''' <summary>
    ''' Writes the same debug figures as the play handler, without MovieLength, then pauses the main
    ''' film at its current position.
    ''' </summary>
    Private Sub ButtonPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPause.Click
        Dim Antwort As String = Space(128)
        Dim Position, Laenge As Integer


        'Filmlaenge holen
        retVal = mciSendString("status movie length", Antwort, 128, 0)
        'Filmlänge in int Wandeln
        Try
            Laenge = CInt(Antwort.Trim.Replace(Chr(0), ""))
        Catch
            Laenge = 0
        End Try

        'Position holen
        Antwort = Space(128)     ' MCI overwrites only the start, so no digits of the length stay
        retVal = mciSendString("status movie position", Antwort, 128, 0)
        'String in int umwandeln
        Try
            Position = CInt(Antwort.Trim.Replace(Chr(0), ""))
        Catch
            Position = 0
        End Try

        LabelDebug.Text = ("Loadstatus=" & loadStatus() & " | Filmlänge=" & Laenge.ToString() & " | aktuelle Pos=" & Position.ToString())

        retVal = mciSendString("pause movie", Nothing, 0, 0)

    End Sub


    ''' <summary>
    ''' Titles the help window with the assembly title, or the assembly file name without extension
    ''' when no title is set.
    ''' </summary>
    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        Dim ProgrammName As String

        If My.Application.Info.Title <> "" Then
            ProgrammName = My.Application.Info.Title
        Else
            ProgrammName = System.IO.Path.GetFileNameWithoutExtension( _
                My.Application.Info.AssemblyName)
        End If
        Hilfe.Text = System.String.Format("{0} - Hilfe", ProgrammName)

        ' Show opens the help window without blocking, unlike the analysis and about windows,
        ' which open modally.
        Hilfe.Show()
    End Sub

End Class
