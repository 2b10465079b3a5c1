' Serves as the main window of the reaction trainer. It paints a speedometer whose needle follows
' Auswertung.Geschwindigkeit while Fahren is set, routes menu clicks to modal dialogs or to
' TestStarten with one of the mode fields, and switches the form between its normal, reaction-only
' and Held layouts. After an error, TimerFehler starts a countdown in TimerNeustart_Tick, which
' then picks the next mode from the shared flags SondertestHeld, ReaktionOnly, SondertestHeldDemo
' and Eingeschlafen. In the Held demo, Timer1Held counts ticks that both trigger the light changes
' and supply the reaction time that Held_Auswertung displays.
Imports System.Threading
Imports System.IO
Imports System.Drawing.Drawing2D


Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Variablen"

#End Region

#Region "Steuerelemente"

#End Region

#Region "Tacho"

    ''' <summary>
    ''' Draws the whole dial on each paint from the box size, so it scales with the control: disc,
    ''' tick rims, numerals 0 to 220, the vehicle label and the needle. Angles are mathematical
    ''' degrees with y flipped; 222° is 0 km/h at the lower left and -42° is 220 km/h at the lower
    ''' right, a span of 264°.
    ''' </summary>
    Private Sub PictureBoxTacho_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles PictureBoxTacho.Paint
        ''Zeichnungen festlegen
        Dim g As Graphics = e.Graphics
        Dim h, w, h2, w2 As Integer
        Dim a, b As Double
        Dim x, y As Integer
        Dim winkel As Integer
        Dim pen As New Pen(Color.Black, 1) 'Stiftfarbe festlegen
        Dim myFont As New Font("Microsoft Sans Serif", 7.5) 'Schriftart für Text
        Dim Rect As Rectangle
        Dim r As Integer
        Dim Fill As New SolidBrush(Color.Red) 'Füllfarbe "rot"
        Dim Size As SizeF
        Dim DrawFormat As New StringFormat
        DrawFormat.Alignment = StringAlignment.Center
        DrawFormat.LineAlignment = StringAlignment.Center

        ''Tacho zeichnen
        '#Äussere Halbtonalse
        h = PictureBoxTacho.Height
        w = PictureBoxTacho.Width
        h2 = CInt(h / 2)
        w2 = CInt(w / 2)

        ' r is the dial diameter: the smaller side minus a 10 px margin, so the circle fits either
        ' orientation.
        If w > h Then
            r = h - 10
        Else
            r = w - 10
        End If

        Dim r1, r2, r3 As Integer
        Dim x1, x2, x3, x4 As Integer
        Dim y1, y2, y3, y4 As Integer
        ' Ring diameters as fractions of r; for a 300×200 box r = 190, r1 = 171, r2 = 162 (162.45
        ' rounded on Integer assignment) and r3 = 38.
        r1 = r - (r * 0.1)
        r2 = r1 - (r1 * 0.05)
        r3 = r * 0.2
        ' Top-left corners that centre each circle on (w2, h2); with h2 = 100 and r = 190, y1 = 5.
        y1 = h2 - (r / 2)
        y2 = h2 - (r1 / 2)
        y3 = h2 - (r2 / 2)
        y4 = h2 - (r3 / 2)
        x1 = w2 - (r / 2)
        x2 = w2 - (r1 / 2)
        x3 = w2 - (r2 / 2)
        x4 = w2 - (r3 / 2)

        pen.Width = 4
        pen.Color = Color.Black
        ' The outer grey disc is filled first, then outlined with the 4 px black pen.
        Fill.Color = ColorTranslator.FromHtml("#68606D")
        g.FillEllipse(Fill, x1, y1, r, r)
        g.DrawEllipse(pen, x1, y1, r, r)

        '#Innere Halbtonalse
        pen.Width = 2
        pen.Color = Color.White

        Dim myPath = New GraphicsPath()

        Rect = New Rectangle(x2, y2, r1, r1)

        myPath.StartFigure()
        ' GDI+ measures arc angles clockwise in screen space, so a start of 138 with a sweep of
        ' 264 covers the same range as math angles 222 down to -42. The path is built now, before
        ' Rect is reused for the label box, so it keeps the r1 circle.
        myPath.AddArc(Rect, 138, 264)

        ' 45 minor ticks, one every 6°, each drawn as a full line from the centre. The r1 disc
        ' filled afterwards hides the inner part, leaving only the rim between r1 and r.
        For winkel = -42 To 222 Step 6
            a = ((Math.Cos((Math.PI * winkel) / 180)) * (r - 3)) / 2 + w2
            b = (h2 - (Math.Sin(Math.PI * winkel / 180) * (r - 3)) / 2)

            x = a
            y = b

            ' Speed maps to angle as 222 − 264·v/220, so 50 km/h gives 222 − 60 = 162°, which is
            ' the tick drawn red.
            If winkel = 162 Then 'rote Farbe für 50 km/h
                pen.Color = Color.Red
            Else
                pen.Color = Color.White
            End If

            e.Graphics.DrawLine(pen, w2, h2, x, y)
        Next

        Fill.Color = ColorTranslator.FromHtml("#68606D")
        ' Covers the minor tick lines inside r1, so only their outer ends stay visible.
        g.FillEllipse(Fill, x2, y2, r1, r1)

        '#Zwischentonalse
        pen.Width = 6
        ' Twelve major ticks every 24°, which is every 20 km/h. They are drawn over the r1 disc
        ' and then cut back by the r2 disc, so they reach further inward than the minor ticks.
        For winkel = -42 To 222 Step 24

            a = ((Math.Cos((Math.PI * winkel) / 180)) * (r - 3)) / 2 + w2
            b = (h2 - (Math.Sin(Math.PI * winkel / 180) * (r - 3)) / 2)

            x = a
            y = b

            e.Graphics.DrawLine(pen, w2, h2, x, y)
        Next
        Fill.Color = ColorTranslator.FromHtml("#68606D")
        ' Covers the inner part of the major ticks, then paints the lighter hub of diameter r3.
        g.FillEllipse(Fill, x3, y3, r2, r2)
        Fill.Color = ColorTranslator.FromHtml("#A8A2B0")
        g.FillEllipse(Fill, x4, y4, r3, r3)

        '#Beschriftungsfeld
        pen.Width = 2
        ' The width of eight wide capitals sizes the label box, so longer vehicle names fit.
        Size = e.Graphics.MeasureString("MMMMMMMM", myFont)

        Fill.Color = ColorTranslator.FromHtml("#B0B096")

        Rect.X = CInt(w2 - Size.Width / 2)
        ' The box is two text lines high, with its vertical centre at h2 + r/3, the same point
        ' where the vehicle name is drawn centred.
        Rect.Y = CInt(h2 + r / 3 - Size.Height)
        Rect.Width = CInt(Size.Width)
        Rect.Height = CInt(Size.Height * 2)

        e.Graphics.FillRectangle(Fill, Rect)
        pen.Color = ColorTranslator.FromHtml("#5B594D")

        e.Graphics.DrawRectangle(pen, Rect)
        pen.Color = Color.White

        '#Anzeige_km/h
        myFont = New Font(myFont.FontFamily, CSng(r * 0.03))
        ' The font size scales with the dial, so r = 190 gives 5.7 pt; the text sits centred at
        ' r/5 above the hub.
        e.Graphics.DrawString("km/h", myFont, Brushes.White, CSng(w2), CSng(h2 - r / 5), DrawFormat)

        '#Anzeige_PKW/LKW
        If Auswertung.Fahrzeugart = Auswertung.Fahrzeugarten.PKW Then
            ' Fahrzeugart 0, 1 and 2 select PKW, LKW and Motorrad; any other value leaves the box
            ' empty.
            e.Graphics.DrawString("PKW", myFont, Brushes.Black, CSng(w2), CSng(h2 + r / 3), DrawFormat)
        ElseIf Auswertung.Fahrzeugart = Auswertung.Fahrzeugarten.LKW Then
            e.Graphics.DrawString("LKW", myFont, Brushes.Black, CSng(w2), CSng(h2 + r / 3), DrawFormat)
        ElseIf Auswertung.Fahrzeugart = Auswertung.Fahrzeugarten.MOTORRAD Then
            e.Graphics.DrawString("Motorrad", myFont, Brushes.Black, CSng(w2), CSng(h2 + r / 3), DrawFormat)
        Else
            e.Graphics.DrawString("", myFont, Brushes.Black, CSng(w2), CSng(h2 + r / 3), DrawFormat)
        End If

        '#äussere Ziffern
        myFont = New Font(myFont.FontFamily, CSng(r * 0.05))
        myFont = New Font(myFont, FontStyle.Bold)
        ' Numerals are pulled inward by their own measured width so they sit inside the major
        ' ticks; the width of "220" is used for the upper half.
        Size = e.Graphics.MeasureString("220", myFont)
        Dim ziffer As Integer = 220
        ' Six labels at -42, -18, 6, 30, 54 and 78° count down from 220 to 120; ziffer carries on
        ' into the next loop.
        For winkel = -42 To 78 Step 24
            a = ((Math.Cos((Math.PI * winkel) / 180)) * (r2 - Size.Width)) / 2 + w2
            b = (h2 - (Math.Sin(Math.PI * winkel / 180) * (r2 - Size.Width)) / 2)

            x = a
            y = b

            e.Graphics.DrawString(ziffer, myFont, Brushes.White, x, y, DrawFormat)
            ziffer -= 20
        Next

        ' At 102° neither branch matches, so "100" still uses the three-digit width of "220". 80
        ' to 20 use the width of "80", and 0 at 222° uses the width of "0".
        For winkel = 102 To 222 Step 24
            If winkel > 102 And winkel < 222 Then
                Size = e.Graphics.MeasureString("80", myFont)
            ElseIf winkel = 222 Then
                Size = e.Graphics.MeasureString("0", myFont)
            End If
            a = ((Math.Cos((Math.PI * winkel) / 180)) * (r2 - Size.Width)) / 2 + w2
            b = (h2 - (Math.Sin(Math.PI * winkel / 180) * (r2 - Size.Width)) / 2)

            x = a
            y = b

            e.Graphics.DrawString(ziffer, myFont, Brushes.White, x, y, DrawFormat)
            ziffer -= 20
        Next

        ''Zeiger zeichnen
        pen.Width = 4
        Dim zeigerWinkel As Integer
        If Fahren = True Then
            ' "/" is floating division and the result is rounded on assignment; 100 km/h gives 222
            ' − 120 = 102°, the angle of the "100" label.
            zeigerWinkel = 222 - (222 - (-42)) * Auswertung.Geschwindigkeit / 220
        Else
            zeigerWinkel = 222    ''Tacho unterer Anschlag 0
        End If

        ' The needle is slightly shorter than the tick lines ((r−10)/2 against (r−3)/2), so its
        ' tip stays inside the rim.
        a = ((Math.Cos((Math.PI * zeigerWinkel) / 180)) * (r - 10)) / 2 + w2
        b = (h2 - (Math.Sin(Math.PI * zeigerWinkel / 180) * (r - 10)) / 2)

        x = CInt(a)
        y = CInt(b)

        e.Graphics.DrawLine(pen, w2, h2, x, y)

        ' Drawn last, so the white arc outlining the minor tick ring lies on top of the ticks and
        ' the discs.
        e.Graphics.DrawPath(New Pen(Color.White, 2), myPath)
    End Sub

#End Region

#Region "Menu"

    ''' <summary>
    ''' Uses the assembly title for the dialog caption, or the assembly file name when the title is
    ''' empty. ShowDialog blocks until the settings dialog closes.
    ''' </summary>
    Private Sub EinstellungenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinstellungenToolStripMenuItem1.Click
        Dim ApplicationTitle As String
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Einstellungen.Text = String.Format("{0} - Einstellungen", ApplicationTitle)
        Einstellungen.ShowDialog()
    End Sub

    Private Sub Reaktionstest2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reaktionstest2ToolStripMenuItem.Click
        Dim ApplicationTitle As String
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Reaktionstest2.Text = String.Format("{0} - optisch/akustisch", ApplicationTitle)
        ' The main window is minimized before the modal dialog opens and is not restored in this
        ' handler.
        Me.WindowState = FormWindowState.Minimized
        Reaktionstest2.ShowDialog()
    End Sub

    ''' <summary>
    ''' Undoes the menu lockout of the hardware test, then restarts whichever mode the shared flags
    ''' select.
    ''' </summary>
    Private Sub ResetReaktionstestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetReaktionstestToolStripMenuItem.Click

        Me.FilmeAuswählenToolStripMenuItem.Enabled = True
        Me.StartfilmAuswählenToolStripMenuItem.Enabled = True
        ' Unlike the other items, the test item comes back only while FilmFillFlag is below 2.
        If FilmFillFlag < 2 Then Me.TestReaktionstestToolStripMenuItem.Enabled = True
        Me.ResetToolStripMenuItem.Enabled = True
        Me.EinstellungenToolStripMenuItem1.Enabled = True
        Me.SpracheToolStripMenuItem.Enabled = True

        ' Held restarts through its _START mode, reaction-only through REAKTIONSTEST_ONLY; only
        ' the normal mode shows the start button and movie box again.
        If SondertestHeld = True Then
            Me.LabelHinweis.Visible = False
            TestStarten(Me.HELD_TEST_START)
        ElseIf ReaktionOnly = True Then
            Me.LabelHinweis.Visible = False
            TestStarten(Me.REAKTIONSTEST_ONLY)
        Else
            ButtonStart.Visible = True
            ButtonStart.Enabled = True   'ButtonStart Enablen, sobald der Test nochmal gestartet werden kann
            PictureBoxMovie.Visible = True
            TestStarten(Me.NORMALER_TEST)
        End If

    End Sub

    ''' <summary>
    ''' Locks the same menu items that the reset handler unlocks, and hides both movie boxes, before
    ''' the hardware test starts.
    ''' </summary>
    Private Sub TestReaktionstestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestReaktionstestToolStripMenuItem.Click

        Me.PictureBoxMovie.Visible = False
        Me.PictureBoxMovie1.Visible = False
        Me.FilmeAuswählenToolStripMenuItem.Enabled = False
        Me.StartfilmAuswählenToolStripMenuItem.Enabled = False
        Me.TestReaktionstestToolStripMenuItem.Enabled = False
        Me.ResetToolStripMenuItem.Enabled = False
        Me.EinstellungenToolStripMenuItem1.Enabled = False
        Me.SpracheToolStripMenuItem.Enabled = False
        LabelHinweis.Visible = True
        TestStarten(Me.HARDWARE_TEST)

    End Sub

#End Region

#Region "Neustart"

    ''' <summary>
    ''' Begins the error countdown; the tick handler counts TimeNeustart down and restarts the test
    ''' when it reaches 0.
    ''' </summary>
    Private Sub TimerFehler()
        TimerNeustart.Enabled = True
        Me.TimeNeustart = 5
        ProgressBarNeustart.Visible = True
        ProgressBarNeustart.BringToFront()
        ' The ProgressBar throws if Value exceeds Maximum, so the bar's Maximum must be at least
        ' 5.
        ProgressBarNeustart.Value = Me.TimeNeustart
    End Sub

    ''' <summary>
    ''' Starting from 5, ticks one to five show 5, 4, 3, 2 and 1. The sixth tick finds 0, stops the
    ''' timer, hides the bar and starts the next round.
    ''' </summary>
    Private Sub TimerNeustart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerNeustart.Tick

        If Me.TimeNeustart > 0 Then
            Me.ProgressBarNeustart.Value = Me.TimeNeustart
            If Me.TimeNeustart = 1 Then
                ProgressBarNeustart.ForeColor = Color.Red
            ElseIf Me.TimeNeustart = 2 Then
                ProgressBarNeustart.ForeColor = Color.Red
            Else : ProgressBarNeustart.ForeColor = Color.Red
            End If
            Me.TimeNeustart -= 1
        Else
            Me.TimerNeustart.Enabled = False
            Me.ProgressBarNeustart.Visible = False
            ProgressBarNeustart.ForeColor = Color.Red
            ' The next mode follows the same order as the reset handler: Held, then reaction-only,
            ' then normal.
            If SondertestHeld = True Then
                If SondertestHeldDemo = True Then
                    ' The demo goes straight through start to green and lets Timer1Held take over
                    ' the timing, instead of calling TestStarten.
                    WartenStartHeld(RT_Status.RT_START)
                    WartenStartHeld(RT_Status.RT_GRUEN)
                    Timer1Held.Enabled = True
                    SondertestHeldDemoRun = True
                    If Eingeschlafen = True Then
                        Eingeschlafen = False
                        TimerStartbildschirm.Enabled = True
                    End If
                Else
                    SondertestHeldRun = False
                    ' A normal restart uses the _START variant; after falling asleep it uses
                    ' HELD_TEST and re-arms the start screen timer.
                    If Eingeschlafen = False Then
                        TestStarten(Me.HELD_TEST_START)
                    Else
                        Eingeschlafen = False
                        TimerStartbildschirm.Enabled = True
                        TestStarten(Me.HELD_TEST)
                    End If
                End If

            ElseIf ReaktionOnly = True Then

                ' Mirrors the Held branch, but does not touch TimerStartbildschirm.
                ReaktionstestOnlyRun = False
                If Eingeschlafen = False Then
                    TestStarten(Me.REAKTIONSTEST_ONLY_START)
                Else
                    Eingeschlafen = False
                    TestStarten(Me.REAKTIONSTEST_ONLY)
                End If
            Else
                TestStarten(Me.NORMALER_TEST)
            End If
        End If
    End Sub

#End Region

#Region "Zeit"

    ''' <summary>
    ''' Ticks count only in demo mode. The counter is not reset at 500, so Held_Auswertung can read
    ''' the ticks elapsed since red.
    ''' </summary>
    Private Sub Timer1Held_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1Held.Tick
        If SondertestHeldDemo Then
            CounterSondertestHeld += 1
            ' At tick 500 the light turns red; reaction time is measured from here.
            If CounterSondertestHeld = 500 Then
                WartenStartHeld(RT_Status.RT_ROT)
                Me.SondertestHeldDemoRun = False
            ElseIf CounterSondertestHeld = 800 Then
                WartenStartHeld(RT_Status.RT_ERR_BREMSE_EINGESCHLAFEN)
                CounterSondertestHeld = 0
                Me.SondertestHeldDemoRun = False
                Timer1Held.Enabled = False
            End If
        End If
    End Sub

#End Region

#Region "MPUTest"

    Private Sub MPUTestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MPUTestToolStripMenuItem.Click
        Dim ApplicationTitle As String
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        MPUTest.Text = String.Format("{0} - MPU Test", ApplicationTitle)
        ' Like the two-way test, this minimizes the main form before the modal MPU dialog opens.
        Me.WindowState = FormWindowState.Minimized
        MPUTest.ShowDialog()
    End Sub

#End Region

#Region "Held"

    ''' <summary>
    ''' The flag must be set here because ConfigSondertestHeld clears ReaktionOnly but never sets
    ''' SondertestHeld itself.
    ''' </summary>
    Private Sub HeldToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeldToolStripMenuItem.Click
        SondertestHeld = True
        ConfigSondertestHeld()
    End Sub

    ''' <summary>
    ''' Switches the form to the reaction-only layout: it hides Held-specific menus and the dial,
    ''' centres PictureBox0 and sets the CarCrash icon on this form and the default instances of
    ''' three other forms.
    ''' </summary>
    Private Sub ConfigReaktionOnly()
        HeldToolStripMenuItem.Visible = False
        StartfilmAuswählenToolStripMenuItem.Visible = False
        SpracheToolStripMenuItem.Visible = False
        ResetRanglisteToolStripMenuItem.Visible = False
        Me.SondertestHeldRun = False
        Me.ReaktionstestOnlyRun = False
        SondertestHeld = False
        PictureBox0.Top = CInt((Me.Height - PictureBox0.Height) / 2)
        PictureBox0.Left = CInt((Me.Width - PictureBox0.Width) / 2)
        pan_Ampel.Visible = False
        pan_Auswertung.Visible = False
        PictureBoxTacho.Visible = False
        ButtonStart.Visible = False
        ' With 0 or less, the timer keeps its existing interval; 3 seconds becomes 3000 ms.
        If ZeitStartbildschirm > 0 Then
            TimerStartbildschirm.Interval = ZeitStartbildschirm * 1000
        End If

        Icon = My.Resources.CarCrash
        AboutBox1.Icon = My.Resources.CarCrash
        Einstellungen.Icon = My.Resources.CarCrash
        Hilfe.Icon = My.Resources.CarCrash

        ' Headline and eVest labels use size 50 and the rest size 40. UseCompatibleTextRendering
        ' makes the labels draw through GDI+ rather than TextRenderer.
        lbl_Held_Headline.Font = CustomFont.GetInstance(50, FontStyle.Bold)
        lbl_Held_Headline.UseCompatibleTextRendering = True
        lbl_Held_Reaktionszeit.Font = CustomFont.GetInstance(40, FontStyle.Bold)
        lbl_Held_Reaktionszeit.UseCompatibleTextRendering = True
        lbl_Held_Reaktionszeit_Wert.Font = CustomFont.GetInstance(40, FontStyle.Bold)
        lbl_Held_Reaktionszeit_Wert.UseCompatibleTextRendering = True
        lbl_Held_eVest_Reaktionszeit.Font = CustomFont.GetInstance(40, FontStyle.Bold)
        lbl_Held_eVest_Reaktionszeit.UseCompatibleTextRendering = True
        lbl_Held_eVest_Reaktionszeit_Wert.Font = CustomFont.GetInstance(40, FontStyle.Bold)
        lbl_Held_eVest_Reaktionszeit_Wert.UseCompatibleTextRendering = True
        lbl_Held_eVest.Font = CustomFont.GetInstance(50, FontStyle.Bold)
        lbl_Held_eVest.UseCompatibleTextRendering = True
        lbl_Held_eVest_.Font = CustomFont.GetInstance(40, FontStyle.Bold)
        lbl_Held_eVest_.UseCompatibleTextRendering = True
        lbl_Held_Ergebnis.Font = CustomFont.GetInstance(40, FontStyle.Bold)
        lbl_Held_Ergebnis.UseCompatibleTextRendering = True
        lbl_Held_Ergebnis.Font = CustomFont.GetInstance(40, FontStyle.Bold)
        lbl_Held_Ergebnis.UseCompatibleTextRendering = True
        lbl_Held_Neuer_Versuch.Font = CustomFont.GetInstance(40, FontStyle.Bold)
        lbl_Held_Neuer_Versuch.UseCompatibleTextRendering = True

    End Sub


    ''' <summary>
    ''' Switches to the Held layout: menus outside the Held test are hidden, the two-way test item
    ''' is only disabled, the dial and start button are hidden, and the Held icon and fonts are set.
    ''' </summary>
    Private Sub ConfigSondertestHeld()
        ReinerReaktionstestToolStripMenuItem.Visible = False
        Reaktionstest2ToolStripMenuItem.Enabled = False
        MPUTestToolStripMenuItem.Visible = False
        HeldToolStripMenuItem.Visible = False
        ToolStripMenuItem3.Visible = False
        HilfeToolStripMenuItem.Visible = False
        ToolStripMenuItem2.Visible = False
        StartfilmAuswählenToolStripMenuItem.Visible = True
        SpracheToolStripMenuItem.Visible = True
        ResetRanglisteToolStripMenuItem.Visible = False
        LabelHinweis.Visible = False
        ' Called before the rest of the layout, with the shared language value as it stands.
        ConfigSprache(Sprache)
        Me.SondertestHeldRun = False
        Me.ReaktionstestOnlyRun = False
        ReaktionOnly = False
        pan_Ampel.Visible = False
        pan_Auswertung.Visible = False
        PictureBoxTacho.Visible = False
        ButtonStart.Visible = False
        If ZeitStartbildschirm > 0 Then
            TimerStartbildschirm.Interval = ZeitStartbildschirm * 1000
        End If

        Icon = My.Resources.held_nfk_icon
        AboutBox1.Icon = My.Resources.held_nfk_icon
        Einstellungen.Icon = My.Resources.held_nfk_icon
        Hilfe.Icon = My.Resources.held_nfk_icon

        lbl_Held_Headline.Font = CustomFont.GetInstance(50, FontStyle.Bold)
        lbl_Held_Headline.UseCompatibleTextRendering = True
        lbl_Held_Reaktionszeit.Font = CustomFont.GetInstance(40, FontStyle.Bold)
        lbl_Held_Reaktionszeit.UseCompatibleTextRendering = True
        lbl_Held_Reaktionszeit_Wert.Font = CustomFont.GetInstance(40, FontStyle.Bold)
        lbl_Held_Reaktionszeit_Wert.UseCompatibleTextRendering = True
        lbl_Held_eVest_Reaktionszeit.Font = CustomFont.GetInstance(40, FontStyle.Bold)
        lbl_Held_eVest_Reaktionszeit.UseCompatibleTextRendering = True
        lbl_Held_eVest_Reaktionszeit_Wert.Font = CustomFont.GetInstance(40, FontStyle.Bold)
        lbl_Held_eVest_Reaktionszeit_Wert.UseCompatibleTextRendering = True
        lbl_Held_eVest.Font = CustomFont.GetInstance(50, FontStyle.Bold)
        lbl_Held_eVest.UseCompatibleTextRendering = True
        lbl_Held_eVest_.Font = CustomFont.GetInstance(40, FontStyle.Bold)
        lbl_Held_eVest_.UseCompatibleTextRendering = True
        lbl_Held_Ergebnis.Font = CustomFont.GetInstance(40, FontStyle.Bold)
        lbl_Held_Ergebnis.UseCompatibleTextRendering = True
        lbl_Held_Ergebnis.Font = CustomFont.GetInstance(40, FontStyle.Bold)
        lbl_Held_Ergebnis.UseCompatibleTextRendering = True
        lbl_Held_Neuer_Versuch.Font = CustomFont.GetInstance(40, FontStyle.Bold)
        lbl_Held_Neuer_Versuch.UseCompatibleTextRendering = True

    End Sub

    ''' <summary>
    ''' Fills the form with the Held result panel, sets the measured time and a verdict text, then
    ''' lays out the labels top to bottom. Texts are set before layout so any resize from the new
    ''' text is already in effect when the labels are centred.
    ''' </summary>
    Private Sub Held_Auswertung()
        Dim x, y, z, xWert As Integer

        pan_Auswertung_Held.Left = 0
        pan_Auswertung_Held.Top = 0
        pan_Auswertung_Held.Width = Me.Width
        pan_Auswertung_Held.Height = Me.Height

        If SondertestHeldDemo Then
            ' Ticks past red are divided by 100 to give seconds: tick 545 gives 0.45 s. It exceeds
            ' 530, the same 0.3 s limit used for real runs, so the "glasses" text is shown.
            lbl_Held_Reaktionszeit_Wert.Text = (Format(((CounterSondertestHeld - 500) / 100), "0.##0")) & " s"
            If CounterSondertestHeld > 530 Then
                If Sprache = "en" Then
                    lbl_Held_Ergebnis.Text = "Forgotten your glasses? The eVest is much faster!"
                Else
                    lbl_Held_Ergebnis.Text = "Brille vergessen? Die eVest ist viel schneller!"
                End If
            Else
                If Sprache = "en" Then
                    lbl_Held_Ergebnis.Text = "Not bad! But the eVest is faster anyway!"
                Else
                    lbl_Held_Ergebnis.Text = "Nicht schlecht! Die eVest ist trotzdem schneller!"
                End If
            End If
        Else
            ' Milliseconds become seconds; 280 ms shows as 0.28 before formatting and, being 300
            ' or less, gets the "Not bad" text.
            lbl_Held_Reaktionszeit_Wert.Text = (Format((Reaktionszeit / 1000), "0.##0")) & " s"
            If Reaktionszeit > 300 Then
                If Sprache = "en" Then
                    lbl_Held_Ergebnis.Text = "Forgotten your glasses? The eVest is much faster!"
                Else
                    lbl_Held_Ergebnis.Text = "Brille vergessen? Die eVest ist viel schneller!"
                End If
            Else
                If Sprache = "en" Then
                    lbl_Held_Ergebnis.Text = "Not bad! But the eVest is faster anyway!"
                Else
                    lbl_Held_Ergebnis.Text = "Nicht schlecht! Die eVest ist trotzdem schneller!"
                End If
            End If
        End If

        ' Row spacing uses z, the height of the Reaktionszeit label. With z = 60 the rows fall at
        ' 80, 200, 260, 380 and 490.
        y = 80
        x = CInt((Me.Width - lbl_Held_Headline.Width) / 2)
        lbl_Held_Headline.Location = New Point(x, y)
        z = lbl_Held_Reaktionszeit.Height
        y += z + 60 + 0

        ' Label and value are 80 px apart and centred as a pair; for width 1000, label 300 and
        ' value 150: x = 235 and xWert = 615.
        x = lbl_Held_Reaktionszeit.Width + lbl_Held_Reaktionszeit_Wert.Width + 80
        x = CInt((Me.Width - x) / 2)
        xWert = x + lbl_Held_Reaktionszeit.Width + 80
        lbl_Held_Reaktionszeit.Location = New Point(x, y)
        lbl_Held_Reaktionszeit_Wert.Location = New Point(xWert, y)
        y += z
        lbl_Held_eVest_Reaktionszeit.Location = New Point(x, y)
        ' The larger eVest word sits 10 px higher, and lbl_Held_eVest_ starts half its own width
        ' before the end of it, so the two overlap.
        lbl_Held_eVest.Location = New Point((x + lbl_Held_eVest_Reaktionszeit.Width), (y - 10))
        lbl_Held_eVest_.Location = New Point(CInt(x + lbl_Held_eVest_Reaktionszeit.Width + lbl_Held_eVest.Width - (lbl_Held_eVest_.Width / 2)), y)
        lbl_Held_eVest_Reaktionszeit_Wert.Location = New Point(xWert, y)

        ' The verdict and the retry hint are each centred on their own width below the time rows.
        y += z + 60
        lbl_Held_Ergebnis.Location = New Point(CInt((Me.Width - lbl_Held_Ergebnis.Width) / 2), y)
        y += z + 50
        lbl_Held_Neuer_Versuch.Location = New Point(CInt((Me.Width - lbl_Held_Neuer_Versuch.Width) / 2), y)

    End Sub

#End Region

End Class
