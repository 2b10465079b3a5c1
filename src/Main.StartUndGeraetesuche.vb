' Handles startup, window layout, keyboard control, close confirmation and the search for the
' reaction tester on the serial ports. Main_Load resets the shared state and calls
' GetSerialPortNames, which queries WMI for serial ports, opens any whose description mentions an
' Arduino through Portoeffnen, and fills the port combo box. FindReaktionsTestgeraet tries one
' port per call, using the index cntcomPort and skipping names listed in COMFehler. PortTest and
' the write of "1" add failing ports to that list, and Timer2 is then enabled. Timer2_Tick moves
' to the next port unless a reply has arrived. SerialPort1_DataReceived reads each reply line on
' the port's thread and hands it to ausgabe on the UI thread.
Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.Threading
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Math
Imports System.Deployment.Application

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_Held_eVest_Reaktionszeit As System.Windows.Forms.Label
    Friend WithEvents lbl_Held_eVest As System.Windows.Forms.Label
    Friend WithEvents lbl_Held_eVest_Reaktionszeit_Wert As System.Windows.Forms.Label
    Friend WithEvents lbl_Held_eVest_ As System.Windows.Forms.Label

    ''' <summary>
    ''' Declared with upper bound 4, so it holds five slots, indices 0 to 4.
    ''' </summary>
    Public Shared locsizeAuswertung(4) As Object
    ''' <summary>
    ''' This value is used as an array upper bound, so Held_ErgebnisArray gets 10 entries, indices 0
    ''' to 9.
    ''' </summary>
    Public Shared ANZAHLERGEBNIS As Object = 9
    Public Shared ANZAHLWERT As Object = 2
    Public Shared Held_ErgebnisArray(ANZAHLERGEBNIS) As Integer
    Public Shared HELDDEMO As Object = 0
    Public Shared HELDTEST As Object = 1
    ''' <summary>
    ''' When this flag or SondertestHeld is set, Main_Resize uses the full-width layout. Escape
    ''' clears this flag and restores the film layout.
    ''' </summary>
    Public Shared ReaktionOnly As Boolean = False

    Public Shared DEFAULT_STARTZEIT As Object = 10
    Public Shared DEFAULT_TRANSPARENZ As Object = 50

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This temporary port is separate from SerialPort1 and is never opened, so Close and
        ' Dispose only release the object.
        Dim port As New IO.Ports.SerialPort
        port.Close()
        port.Dispose()

        ' Keeps the form's original background color in myColor.
        myColor = BackColor
        ' With KeyPreview on, Main_KeyDown receives key presses before the focused child control
        ' does.
        Me.KeyPreview = True
        D = False
        SondertestHeld = False


        ' Zeroes entries 0 to 3 of locsizeAuswertung.
        For x As Int32 = 0 To 3
            locsizeAuswertung(x) = 0
        Next

        ' The language is set before GetSerialPortNames and the hint text below, so both pick
        ' their German texts.
        Sprache = "de"

        ModeTest2 = 0

        ToolStripStatusLabel1.Text = "RT:"
        ToolStripStatusLabel2.Text = ""
        ToolStripStatusLabel3.Text = "?"
        ToolStripStatusLabel4.Text = ""
        ToolStripStatusLabel5.Text = ""

        ' Restarts the port search at the first port in the list and clears the timer and receive
        ' counters.
        Me.cntcomPort = 0
        Me.cntTimer2 = 0
        Me.ToRead = 0
        Me.Lebenszeichen = False

        GetSerialPortNames()

        FilmStartHand = False

        PictureBoxAmpelAus.BringToFront()
        ButtonStart.Visible = False
        ButtonStart.Focus()

        LabelHinweis.ForeColor = Color.Blue
        If Sprache = "de" Then
            LabelHinweis.Text = "Reaktionstestgerät mit dem PC verbinden und Portnummer der seriellen Schnittstelle auswählen."
        Else
            LabelHinweis.Text = "Connect reaction tester to PC and select port number of the serial interface"
        End If

        ' With D set, the debug panel shows sample times: 260 ms is passed to Format as 0.26 and
        ' 168 ms as 0.168. The debug menus and the status strip are also shown.
        If D Then

            D_Gruen = 0
            D_Rot = 0
            D_Fertig = 0
            Reaktionszeit = 260
            Umsetzzeit = 168
            pan_Auswertung.Visible = True
            LabelReaktionszeit.Text = Format(Reaktionszeit / 1000, "0.##0 s")
            LabelUmsetzzeit.Text = Format(Umsetzzeit / 1000, "0.##0 s")
            ButtonPause.Visible = True
            ButtonPlay.Visible = True
            LabelDebug.Visible = True
            ToolStripMenuItem3.Visible = True
            Reaktionstest2ToolStripMenuItem.Visible = True
            MPUTestToolStripMenuItem.Visible = True
            TestReaktionstestToolStripMenuItem.Enabled = True
            ResetReaktionstestToolStripMenuItem.Enabled = True
            StatusStrip1.Visible = True

            ' Writes the OS platform and NT version numbers into the debug label.
            With Environment.OSVersion
                LabelDebug.Text = "OS.Platform: " & CInt(.Platform) & " Version: " & .VersionString & " | --> NT " & .Version.Major & "." & .Version.MajorRevision & " <-- (0=Vista, 1=Win7)"
            End With

        Else
            ' In the normal build the evaluation panel and status strip are hidden, and test and
            ' reset menu items are hidden or disabled.
            pan_Auswertung.Visible = False
            StatusStrip1.Visible = False
            Reaktionstest2ToolStripMenuItem.Visible = False
            ReinerReaktionstestToolStripMenuItem.Visible = False
            MPUTestToolStripMenuItem.Enabled = False
            HeldToolStripMenuItem.Enabled = False
            TestReaktionstestToolStripMenuItem.Enabled = False
            ResetReaktionstestToolStripMenuItem.Enabled = False
        End If


        ' The Zoom value of 50 is later passed to glHindernis here and again in Main_Resize.
        Zoom = 50
        HindernisTransparent = False

        Auswertung.ConfigLesen()

        ' The film opens only when the file at PfadFilm exists and FilmFillFlag is below 2.
        ' Main_Resize treats the value 2 as the layout without a film.
        If IO.File.Exists(PfadFilm) And FilmFillFlag < 2 Then
            filename = PfadFilm
            FilmÖffnen()
        End If

        glHindernis(Zoom)

        'Initialisieren des Zufallsgenerators
        Randomize()

        'Zufallsauswahl festlegen. Für Lampe, Ton Optokopplerabschaltung bzw. Timing 
        ZufallLampe = 0
        ZufallTon = 0
        ZufallnOptAku = 0
        Fahren = False

        ' Maximizing raises Resize, so Main_Resize lays out the controls for the full screen size.
        Me.WindowState = FormWindowState.Maximized

        SondertestHeldDemo = False
        SondertestHeldDemoRun = False
        FormHideFlag = False

        ' With no start film, or a path to a missing file, the start screen time is saved in
        ' ZeitStartbildschirmRetten and set to 0. Otherwise the start film is opened and
        ' TimerStartbildschirm ticks once per second.
        If SondertestHeld Then
            ConfigSondertestHeld()
            ConfigSprache(Sprache)
            If PfadStartfilm = "" Or My.Computer.FileSystem.FileExists(PfadStartfilm) = False Then
                ZeitStartbildschirmRetten = ZeitStartbildschirm
                ZeitStartbildschirm = 0
                filenameStart = ""
            Else
                filenameStart = PfadStartfilm
                StartFilmÖffnen()
                TimerStartbildschirm.Interval = 1000
                TimerStartbildschirm.Enabled = True
            End If
            MovieFill()
        Else
            ' Outside the special test the second movie box stays hidden.
            PictureBoxMovie1.Visible = False
        End If

        Opacity = 1


    End Sub
    ''' <summary>
    ''' Chooses between two layouts. The normal one has the film on the left and a right-hand column
    ''' with the traffic light, speedometer, start button, evaluation panel and hint. The full-width
    ''' one is used for the special test or the pure reaction test.
    ''' </summary>
    Private Sub Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        If Not SondertestHeld And Not ReaktionOnly Then
            ' Each control in the right column gets Left = Width - ownWidth/2 - Abstand, so all
            ' share the centre x at Width - Abstand. Example: panel 200 wide gives Abstand 120,
            ' and on a 1280 form Left = 1280 - 100 - 120 = 1060.
            Dim Abstand As Integer = pan_Ampel.Width / 2 + 20
            pan_Ampel.Top = MenuStrip.Height
            pan_Ampel.Left = Me.Width - pan_Ampel.Width / 2 - Abstand

            ' In debug mode the hint sits above the visible status strip, so the strip height is
            ' subtracted as well.
            If D Then
                LabelHinweis.Top = Me.Height - LabelHinweis.Height - StatusStrip1.Height - MenuStrip.Height - 15
            Else
                LabelHinweis.Top = Me.Height - LabelHinweis.Height - MenuStrip.Height - 20
            End If
            LabelHinweis.Left = 15
            LabelHinweis.Width = Me.Width - 40

            ' The restart progress bar takes the hint label's place.
            ProgressBarNeustart.Top = LabelHinweis.Top
            ProgressBarNeustart.Left = LabelHinweis.Left

            ' The column is stacked from the bottom up: hint label, then the evaluation panel 3 px
            ' above it, then the start button 3 px above that.
            pan_Auswertung.Top = LabelHinweis.Top - pan_Auswertung.Height - 3
            pan_Auswertung.Left = Me.Width - pan_Auswertung.Width / 2 - Abstand

            ButtonStart.Top = pan_Auswertung.Top - ButtonStart.Height - 3
            ButtonStart.Left = Me.Width - ButtonStart.Width / 2 - Abstand

            ' The speedometer is shown at 245 x 245 only when the gap between the traffic light's
            ' bottom and the start button is more than 245 px. Otherwise it is hidden and moved
            ' 100 px past the right edge.
            If (ButtonStart.Top - pan_Ampel.Top - pan_Ampel.Height) > 245 Then
                PictureBoxTacho.Visible = True
                PictureBoxTacho.Width = 245
                PictureBoxTacho.Height = 245
                PictureBoxTacho.Top = pan_Ampel.Top + pan_Ampel.Height
                PictureBoxTacho.Left = Me.Width - PictureBoxTacho.Width / 2 - Abstand
            Else
                PictureBoxTacho.Visible = False
                PictureBoxTacho.Left = Me.Width + 100
            End If

            ' FilmFillFlag 2 means no film. All MCI devices are closed, the film box and
            ' film-related menu items are switched off, and the traffic light moves to the middle.
            If FilmFillFlag = 2 Then
                mciSendString("close all", 0, 0, 0)

                PictureBoxMovie.Visible = False
                ReinerReaktionstestToolStripMenuItem.Enabled = False
                FilmeAuswählenToolStripMenuItem.Enabled = False
                StartfilmAuswählenToolStripMenuItem.Enabled = False
                ResetToolStripMenuItem.Enabled = False
                TestReaktionstestToolStripMenuItem.Enabled = False
                pan_Ampel.Left = Me.Width / 2 - Abstand

                ' Example: Width 1280 and Abstand 120 give b = 520. That is above 245, so the
                ' speedometer is shown 300 px from the right edge.
                Dim b As Integer = Me.Width / 2 - Abstand - 20
                If b > 245 Then
                    PictureBoxTacho.Width = 245
                    PictureBoxTacho.Height = 245
                    PictureBoxTacho.Top = pan_Ampel.Top + 20
                    PictureBoxTacho.Left = Me.Width - 300
                    PictureBoxTacho.Visible = True
                Else
                    PictureBoxTacho.Visible = False
                End If


            Else

                ' The film box fills the area left of the column: 15 px from the left and Width -
                ' 2*Abstand - 10 wide. glHindernis is then called again for the new size.
                PictureBoxMovie.Visible = True
                ReinerReaktionstestToolStripMenuItem.Enabled = True
                FilmeAuswählenToolStripMenuItem.Enabled = True
                StartfilmAuswählenToolStripMenuItem.Enabled = True
                ResetToolStripMenuItem.Enabled = True
                TestReaktionstestToolStripMenuItem.Enabled = True
                PictureBoxMovie.Top = 37
                PictureBoxMovie.Left = 15
                PictureBoxMovie.Width = Me.Width - Abstand * 2 - 10
                PictureBoxMovie.Height = Me.Height - 37 - MenuStrip.Height - LabelHinweis.Height - StatusStrip1.Height - 20

                glHindernis(Zoom)

            End If
        Else
            ' Full-width layout. PictureBoxMovie1 copies the location and size of PictureBoxMovie
            ' so the two boxes overlap exactly.
            PictureBoxMovie.Top = 37
            PictureBoxMovie.Left = 0
            PictureBoxMovie.Width = Me.Width
            PictureBoxMovie.Height = Me.Height - 37 - MenuStrip.Height - StatusStrip1.Height - 20
            PictureBoxMovie1.Location = PictureBoxMovie.Location
            PictureBoxMovie1.Size = PictureBoxMovie.Size

            LabelHinweis.Top = Me.Height - LabelHinweis.Height - MenuStrip.Height - 20
            LabelHinweis.Left = 15
            LabelHinweis.Width = Me.Width - 40
            ProgressBarNeustart.Left = 15
            ProgressBarNeustart.Top = Me.Height - LabelHinweis.Height - MenuStrip.Height - 20

            ' Held_Auswertung and resizeStartVideo run only in this layout. resizeVideo below runs
            ' for both layouts.
            Held_Auswertung()

            resizeStartVideo()
        End If

        resizeVideo()
    End Sub

    ''' <summary>
    ''' Keys drive the special test: K starts or resets the demo, B ends a run, Escape leaves the
    ''' special or pure reaction mode, and Enter refreshes the special-test screen.
    ''' </summary>
    Public Sub Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.T Then  'Testmodus

        ElseIf e.KeyCode = Keys.K Then  'Sondertest Held Demo auslösen
            ' K acts only in demo mode while CounterSondertestHeld is 0. If the result panel is
            ' showing, K returns to the start state. Otherwise, if no run is active, it shows
            ' green, starts Timer1Held and marks the run active.
            If SondertestHeldDemo And CounterSondertestHeld = 0 Then
                If pan_Auswertung_Held.Visible = True Then
                    WartenStartHeld(RT_Status.RT_START)
                ElseIf Not SondertestHeldDemoRun Then
                    WartenStartHeld(RT_Status.RT_GRUEN)
                    Timer1Held.Enabled = True
                    SondertestHeldDemoRun = True
                End If
            End If
        ElseIf e.KeyCode = Keys.B Then
            ' B during an active demo run stops Timer1Held and reports RT_ERR_BREMSE. If the timer
            ' is still running after the run flag was cleared, B finishes with RT_FERTIG instead.
            ' Both paths reset the counter.
            If SondertestHeldDemoRun Then
                Timer1Held.Enabled = False
                CounterSondertestHeld = 0
                SondertestHeldDemoRun = False
                WartenStartHeld(RT_Status.RT_ERR_BREMSE)
            ElseIf Timer1Held.Enabled And Not SondertestHeldDemoRun Then
                WartenStartHeld(RT_Status.RT_FERTIG)
                Timer1Held.Enabled = False
                CounterSondertestHeld = 0
            End If
        ElseIf e.KeyCode = Keys.A Or e.KeyCode = Keys.P Then    'Taste A für Anfahren und P auf DE und EN Tastatur

        ElseIf e.KeyCode = Keys.Escape Then
            ' In the special test Escape sets toggle before MovieFill. In the pure reaction test
            ' it clears the mode, unchecks its menu item and rebuilds the film layout with
            ' FilmFill(True).
            If SondertestHeld Then
                pan_Auswertung_Held.Visible = False
                Me.MenuStrip.Visible = True
                Me.toggle = True
                MovieFill()
            ElseIf ReaktionOnly Then
                ReaktionOnly = False
                Me.ReinerReaktionstestToolStripMenuItem.Checked = False
                pan_Auswertung_Held.Visible = False
                Me.MenuStrip.Visible = True
                FilmFill(True)
                Me.Refresh()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter calls MovieFill with toggle cleared, whereas Escape calls it with toggle set.
            If SondertestHeld Then
                toggle = False
                MovieFill()
            End If
        ElseIf e.KeyCode = Keys.S Then

        End If
    End Sub

    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim MyTitle As String
        Dim MyMessage As String

        'extra Langwahl, da Intern auf en gestellt wird 
        If Sprache = "de" Then
            MyMessage = "Wollen Sie das Reaktionstestprogramm wirklich beenden?"    '   Define message.
            MyTitle = "Reaktionstest beenden!"
        Else
            MyMessage = "Do you really want to end the reaction test program?"    '   Define message.
            MyTitle = "Exit reaction test"
        End If


        ' DefaultButton2 makes No the default, so pressing Enter in the dialog keeps the program
        ' open.
        Select Case MsgBox(MyMessage, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, MyTitle)
            Case MsgBoxResult.Yes    '   User chose Yes.

                ' On Yes the configuration is written and all MCI devices are closed before the
                ' form is disposed and the application exits.
                Auswertung.ConfigSchreiben()

                retVal = mciSendString("close all", Nothing, 0, 0)

                Me.Dispose()
                Application.Exit()
            Case Else   ' User chose No.
                ' Any answer other than Yes cancels the closing, so the form stays open.
                e.Cancel = True
        End Select

    End Sub

    ''' <summary>
    ''' Sets the port to 115200 baud with 8 data bits, no parity, one stop bit, no handshake, and
    ''' RTS and DTR off. The 500 ms timeouts make a read or write that cannot finish throw a
    ''' TimeoutException instead of blocking. The port is only configured here, not opened.
    ''' </summary>
    Public Sub PortInit(ByVal COMPortName As String)
        SerialPort1.PortName = COMPortName
        SerialPort1.BaudRate = 115200
        SerialPort1.DataBits = 8
        SerialPort1.Parity = IO.Ports.Parity.None
        SerialPort1.StopBits = IO.Ports.StopBits.One
        SerialPort1.Handshake = IO.Ports.Handshake.None
        SerialPort1.Encoding = System.Text.Encoding.Default
        SerialPort1.ReadTimeout = 500
        SerialPort1.WriteTimeout = 500
        SerialPort1.RtsEnable = False
        SerialPort1.DtrEnable = False
    End Sub

    ''' <summary>
    ''' Tries one port per call. The index wraps to 0 once it reaches the port count, so with 3
    ''' ports index 3 becomes 0 and the search cycles.
    ''' </summary>
    Public Sub FindReaktionsTestgeraet()


        If cntcomPort >= My.Computer.Ports.SerialPortNames.Count Then
            cntcomPort = 0
        End If

        ToolStripStatusLabel3.Text = My.Computer.Ports.SerialPortNames.Item(cntcomPort)

        ' The value 255 means the port may be tried. It becomes 0 when the port's name is already
        ' listed in COMFehler.
        Dim chkportOk As Byte = 255

        If Not (COMFehler Is Nothing) Then
            For Each comstring As String In COMFehler
                If comstring = My.Computer.Ports.SerialPortNames.Item(cntcomPort) Then chkportOk = 0
            Next
        End If

        If chkportOk <> 0 Then
            PortInit(My.Computer.Ports.SerialPortNames.Item(cntcomPort))
            If SerialPort1.IsOpen = False Then
                ' PortTest opens and closes the port once. The port is then opened again and "1"
                ' is written to it.
                If PortTest(My.Computer.Ports.SerialPortNames.Item(cntcomPort)) Then
                    SerialPort1.Open()
                    Try
                        If SerialPort1.IsOpen Then
                            SerialPort1.Write("1")
                        End If
                    Catch ex As Exception
                        ' The first failure sizes COMFehler to the port count plus one.
                        ' FehlerZeiger points to the next free slot, so each failing name is
                        ' skipped in later rounds.
                        If (COMFehler Is Nothing) Then
                            ReDim COMFehler(My.Computer.Ports.SerialPortNames.Count)
                            COMFehler(0) = My.Computer.Ports.SerialPortNames.Item(cntcomPort)
                            FehlerZeiger = 1
                        Else
                            If FehlerZeiger > UBound(COMFehler) Then ReDim Preserve COMFehler(FehlerZeiger)
                            COMFehler(FehlerZeiger) = My.Computer.Ports.SerialPortNames.Item(cntcomPort)
                            FehlerZeiger = FehlerZeiger + 1
                        End If
                        If Sprache = "de" Then
                            MsgBox("Fehler beim schreiben von: " + My.Computer.Ports.SerialPortNames.Item(cntcomPort) + vbCrLf + (ex.Message))
                        Else
                            MsgBox("Error writing: " + My.Computer.Ports.SerialPortNames.Item(cntcomPort) + vbCrLf + (ex.Message))
                        End If
                    End Try
                End If
            End If
        End If

        ' Timer2 is enabled whatever the outcome, so its next tick decides whether to stay on this
        ' port or move on.
        Timer2.Enabled = True


    End Sub

    ''' <summary>
    ''' Returns True when SerialPort1 can be opened. It is closed and disposed again straight away,
    ''' and the caller reopens it. An exception on opening or closing records the name in COMFehler,
    ''' shows a message in the current language and returns False.
    ''' </summary>
    Private Function PortTest(ByVal PortName As String) As Boolean


        If SerialPort1.IsOpen Then
            PortTest = False
        End If

        Try

            SerialPort1.Open()

            If SerialPort1.IsOpen Then
                Try
                    SerialPort1.Close()
                    SerialPort1.Dispose()
                    Return True
                Catch ex As Exception
                    PortTest = False
                    If (COMFehler Is Nothing) Then
                        ReDim COMFehler(My.Computer.Ports.SerialPortNames.Count)
                        COMFehler(0) = PortName
                        FehlerZeiger = 1
                    Else
                        If FehlerZeiger > UBound(COMFehler) Then ReDim Preserve COMFehler(FehlerZeiger)
                        COMFehler(FehlerZeiger) = PortName
                        FehlerZeiger = FehlerZeiger + 1
                    End If

                    If Sprache = "de" Then
                        MsgBox("Fehler beim schließen von: " + PortName + vbCrLf + (ex.Message))
                    Else
                        MsgBox("Error closing: " + PortName + vbCrLf + (ex.Message))
                    End If
                    Exit Function
                End Try
            End If
            Return True

        Catch e As Exception


            PortTest = False
            If (COMFehler Is Nothing) Then
                ReDim COMFehler(My.Computer.Ports.SerialPortNames.Count)
                COMFehler(0) = PortName
                FehlerZeiger = 1
            Else
                If FehlerZeiger > UBound(COMFehler) Then ReDim Preserve COMFehler(FehlerZeiger)
                COMFehler(FehlerZeiger) = PortName
                FehlerZeiger = FehlerZeiger + 1
            End If

            If Sprache = "de" Then
                MsgBox("Fehler beim öffnen von: " + PortName + vbCrLf + (e.Message))
            Else
                MsgBox("Error open: " + PortName + vbCrLf + (e.Message))
            End If
            Exit Function

        End Try

    End Function

    Public Sub GetSerialPortNames()

        Dim objWMI, colPorts, objPort As Object
        Dim sPortBeschreibung As Boolean

        ' Binds to WMI on the local machine (".") in root\cimv2 and lists all Win32_SerialPort
        ' objects.
        objWMI = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & "." & "\root\cimv2")
        colPorts = objWMI.ExecQuery("Select * from Win32_SerialPort")

        sPortBeschreibung = False
        For Each objPort In colPorts
            ' The match on "arduino" ignores case. If several ports match, PortID keeps the last
            ' one, and Portoeffnen is called for each match.
            If InStr(objPort.Description, "arduino", CompareMethod.Text) Then
                If Sprache = "de" Then
                    PortBeschreibung = "Reaktionstestgerät"
                Else
                    PortBeschreibung = "Reaction tester"
                End If
                PortID = objPort.DeviceID
                Portoeffnen(PortID)
                sPortBeschreibung = True
            End If
        Next

        ' Index 0 is a prompt entry, so real ports start at index 1. Example: with PortID "COM3"
        ' the entry reads "COM3 Reaction tester".
        Me.cbSerialPortNames.Items.Clear()
        Me.cbSerialPortNames.BeginUpdate()
        If Sprache = "de" Then
            Me.cbSerialPortNames.Items.Add("Portnummer auswählen")
        Else
            Me.cbSerialPortNames.Items.Add("Select port number")
        End If

        For Each COMPort As String In My.Computer.Ports.SerialPortNames

            If StrComp(COMPort, PortID, CompareMethod.Text) = 0 Then
                Me.cbSerialPortNames.Items.Add(COMPort + " " + PortBeschreibung)
            Else
                Me.cbSerialPortNames.Items.Add(COMPort)
            End If

        Next
        Me.cbSerialPortNames.EndUpdate()
        ' Selecting index 0 shows the prompt rather than a port.
        Me.cbSerialPortNames.SelectedIndex = 0

        ' In the special test, if no Arduino was found, the port box is hidden and the demo mode
        ' starts in the start state.
        If SondertestHeld And Not sPortBeschreibung Then
            cbSerialPortNames.Visible = False
            SondertestHeldDemo = True
            WartenStartHeld(RT_Status.RT_START)
        End If


    End Sub

    ''' <summary>
    ''' Writes "2" to an open port and puts the display into the start state. A write error is shown
    ''' as a message.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If SerialPort1.IsOpen Then
                SerialPort1.Write("2")
            End If
            WartenStart(RT_Status.RT_START)
        Catch ex As Exception
            MsgBox("Fehler beim schreiben von: " + My.Computer.Ports.SerialPortNames.Item(cntcomPort) + vbCrLf + (ex.Message))
        End Try

    End Sub

    ''' <summary>
    ''' The dots grow by one per tick up to six. The seventh tick shows "......:" and resets the
    ''' counter, so the pattern repeats every seven ticks. The animation stops and clears itself
    ''' once TimerPortsuchen is off.
    ''' </summary>
    Private Sub TimerAnzeigesuchen_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerAnzeigesuchen.Tick
        cntTimer1 += 1
        If cntTimer1 = 1 Then
            ToolStripStatusLabel2.Text = "."
        ElseIf cntTimer1 = 2 Then
            ToolStripStatusLabel2.Text = ".."
        ElseIf cntTimer1 = 3 Then
            ToolStripStatusLabel2.Text = "..."
        ElseIf cntTimer1 = 4 Then
            ToolStripStatusLabel2.Text = "...."
        ElseIf cntTimer1 = 5 Then
            ToolStripStatusLabel2.Text = "....."
        ElseIf cntTimer1 = 6 Then
            ToolStripStatusLabel2.Text = "......"
        ElseIf cntTimer1 = 7 Then
            ToolStripStatusLabel2.Text = "......:"
            cntTimer1 = 0
        End If
        If TimerPortsuchen.Enabled = False Then
            TimerAnzeigesuchen.Enabled = False
            ToolStripStatusLabel2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Runs as a one-shot timer and switches itself off first. A reply whose first buffer byte is 2
    ''' keeps the current port. Otherwise the port is closed and FindReaktionsTestgeraet tries the
    ''' next index, which enables Timer2 again and continues the loop. cntTimer2 counts the ticks.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs)
        Timer2.Enabled = False
        If ToRead > 0 Then
            If Not Buffer Is Nothing AndAlso Buffer.Count > 0 AndAlso Buffer(0) = 2 Then
                'Nur der Protokoll mode kann nur während der Device Erkennung erkannt werden, deswegen muss der TImer nach erfolgtem Start abgeschaltet werden
                Timer2.Enabled = False
            Else
                cntcomPort += 1
                SerialPort1.Close()
                SerialPort1.Dispose()
                FindReaktionsTestgeraet()
            End If
        Else
            cntcomPort += 1
            SerialPort1.Close()
            SerialPort1.Dispose()
            FindReaktionsTestgeraet()
        End If
        cntTimer2 += 1
    End Sub

    ' Mono never raises SerialPort.DataReceived, so there a timer looks for received bytes and
    ' calls the handler itself.
    Private WithEvents TimerEmpfang As New System.Windows.Forms.Timer With {.Interval = 10, .Enabled = Type.GetType("Mono.Runtime") IsNot Nothing}
    Private Sub TimerEmpfang_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerEmpfang.Tick
        If SerialPort1.IsOpen AndAlso SerialPort1.BytesToRead > 0 Then SerialPort1_DataReceived(SerialPort1, Nothing)
    End Sub

    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived

        Try
            ' ReadLine waits up to the 500 ms ReadTimeout for a full line. Any failure stores 0 as
            ' the answer instead.
            ArduinoAntwort = SerialPort1.ReadLine()
        Catch ex As Exception
            ArduinoAntwort = 0
        End Try
        ' DataReceived runs on a worker thread, so BeginInvoke hands the line to ausgabe on the UI
        ' thread without waiting, as a Close of the port there waits for this thread.
        Me.BeginInvoke(New EventHandler(AddressOf ausgabe), ArduinoAntwort, EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Runs on the UI thread and hands the line read (passed as sender) to Lesen.
    ''' </summary>
    Private Sub ausgabe(ByVal sender As Object, ByVal e As EventArgs)
        ArduinoAntwort = sender
        Lesen()
    End Sub
End Class
