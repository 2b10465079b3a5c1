Partial Class Main
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.ButtonStart = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TimerAnzeigesuchen = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.cbSerialPortNames = New System.Windows.Forms.ComboBox()
        Me.LabelHinweis = New System.Windows.Forms.Label()
        Me.OpenFileDialogVideo = New System.Windows.Forms.OpenFileDialog()
        Me.pan_Auswertung = New System.Windows.Forms.Panel()
        Me.LabelUmsetzzeit = New System.Windows.Forms.Label()
        Me.LabelReaktionszeit = New System.Windows.Forms.Label()
        Me.ButtonAuswertung = New System.Windows.Forms.Button()
        Me.lbl_Umsetzzeit = New System.Windows.Forms.Label()
        Me.lbl_Reaktionszeit = New System.Windows.Forms.Label()
        Me.ButtonPlay = New System.Windows.Forms.Button()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.ReaktionstestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReinerReaktionstestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Reaktionstest2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeldToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MPUTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilmeAuswählenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartfilmAuswählenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilmStartStopToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetRanglisteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TestReaktionstestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetReaktionstestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.EinstellungenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpracheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglischToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeutschToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.InfoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerStart = New System.Windows.Forms.Timer(Me.components)
        Me.TimerPortsuchen = New System.Windows.Forms.Timer(Me.components)
        Me.pan_Ampel = New System.Windows.Forms.Panel()
        Me.PictureBoxAmpelRot = New System.Windows.Forms.PictureBox()
        Me.PictureBoxAmpelGruen = New System.Windows.Forms.PictureBox()
        Me.PictureBoxAmpelStart = New System.Windows.Forms.PictureBox()
        Me.PictureBoxAmpelBereit = New System.Windows.Forms.PictureBox()
        Me.PictureBoxAmpelAus = New System.Windows.Forms.PictureBox()
        Me.ButtonPause = New System.Windows.Forms.Button()
        Me.LabelDebug = New System.Windows.Forms.Label()
        Me.TimerNeustart = New System.Windows.Forms.Timer(Me.components)
        Me.ProgressBarNeustart = New System.Windows.Forms.ProgressBar()
        Me.pan_Auswertung_Held = New System.Windows.Forms.Panel()
        Me.lbl_Held_Neuer_Versuch = New System.Windows.Forms.Label()
        Me.lbl_Held_Ergebnis = New System.Windows.Forms.Label()
        Me.lbl_Held_eVest_Reaktionszeit_Wert = New System.Windows.Forms.Label()
        Me.lbl_Held_Reaktionszeit_Wert = New System.Windows.Forms.Label()
        Me.lbl_Held_eVest_ = New System.Windows.Forms.Label()
        Me.lbl_Held_Headline = New System.Windows.Forms.Label()
        Me.lbl_Held_eVest_Reaktionszeit = New System.Windows.Forms.Label()
        Me.lbl_Held_eVest = New System.Windows.Forms.Label()
        Me.lbl_Held_Reaktionszeit = New System.Windows.Forms.Label()
        Me.Timer1Held = New System.Windows.Forms.Timer(Me.components)
        Me.TimerStartbildschirm = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBoxTacho = New System.Windows.Forms.PictureBox()
        Me.PictureBox0 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxMovie = New System.Windows.Forms.PictureBox()
        Me.PictureBoxAuto = New System.Windows.Forms.PictureBox()
        Me.PictureBoxAutoBremse = New System.Windows.Forms.PictureBox()
        Me.PictureBoxMovie1 = New System.Windows.Forms.PictureBox()
        Me.StatusStrip1.SuspendLayout()
        Me.pan_Auswertung.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.pan_Ampel.SuspendLayout()
        CType(Me.PictureBoxAmpelRot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAmpelGruen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAmpelStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAmpelBereit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAmpelAus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Auswertung_Held.SuspendLayout()
        CType(Me.PictureBoxTacho, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxMovie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAuto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAutoBremse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxMovie1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 115200
        '
        'ButtonStart
        '
        Me.ButtonStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStart.Location = New System.Drawing.Point(916, 434)
        Me.ButtonStart.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonStart.Name = "ButtonStart"
        Me.ButtonStart.Size = New System.Drawing.Size(300, 39)
        Me.ButtonStart.TabIndex = 0
        Me.ButtonStart.Text = "Reaktionstest &starten"
        Me.ButtonStart.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 643)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1228, 25)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(153, 20)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(153, 20)
        Me.ToolStripStatusLabel3.Text = "ToolStripStatusLabel3"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(153, 20)
        Me.ToolStripStatusLabel2.Text = "ToolStripStatusLabel2"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(153, 20)
        Me.ToolStripStatusLabel4.Text = "ToolStripStatusLabel4"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(153, 20)
        Me.ToolStripStatusLabel5.Text = "ToolStripStatusLabel5"
        '
        'TimerAnzeigesuchen
        '
        Me.TimerAnzeigesuchen.Enabled = True
        Me.TimerAnzeigesuchen.Interval = 500
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'cbSerialPortNames
        '
        Me.cbSerialPortNames.FormattingEnabled = True
        Me.cbSerialPortNames.Location = New System.Drawing.Point(20, 46)
        Me.cbSerialPortNames.Margin = New System.Windows.Forms.Padding(4)
        Me.cbSerialPortNames.Name = "cbSerialPortNames"
        Me.cbSerialPortNames.Size = New System.Drawing.Size(305, 24)
        Me.cbSerialPortNames.TabIndex = 5
        '
        'LabelHinweis
        '
        Me.LabelHinweis.BackColor = System.Drawing.SystemColors.Info
        Me.LabelHinweis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelHinweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHinweis.ForeColor = System.Drawing.Color.Blue
        Me.LabelHinweis.Location = New System.Drawing.Point(19, 598)
        Me.LabelHinweis.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelHinweis.Name = "LabelHinweis"
        Me.LabelHinweis.Size = New System.Drawing.Size(1203, 34)
        Me.LabelHinweis.TabIndex = 11
        Me.LabelHinweis.Text = "Hinweis"
        Me.LabelHinweis.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OpenFileDialogVideo
        '
        Me.OpenFileDialogVideo.FileName = "OpenFileDialog1"
        '
        'pan_Auswertung
        '
        Me.pan_Auswertung.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.pan_Auswertung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_Auswertung.Controls.Add(Me.LabelUmsetzzeit)
        Me.pan_Auswertung.Controls.Add(Me.LabelReaktionszeit)
        Me.pan_Auswertung.Controls.Add(Me.ButtonAuswertung)
        Me.pan_Auswertung.Controls.Add(Me.lbl_Umsetzzeit)
        Me.pan_Auswertung.Controls.Add(Me.lbl_Reaktionszeit)
        Me.pan_Auswertung.Location = New System.Drawing.Point(909, 481)
        Me.pan_Auswertung.Margin = New System.Windows.Forms.Padding(4)
        Me.pan_Auswertung.Name = "pan_Auswertung"
        Me.pan_Auswertung.Size = New System.Drawing.Size(313, 104)
        Me.pan_Auswertung.TabIndex = 20
        Me.pan_Auswertung.Visible = False
        '
        'LabelUmsetzzeit
        '
        Me.LabelUmsetzzeit.AutoSize = True
        Me.LabelUmsetzzeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUmsetzzeit.Location = New System.Drawing.Point(204, 32)
        Me.LabelUmsetzzeit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelUmsetzzeit.Name = "LabelUmsetzzeit"
        Me.LabelUmsetzzeit.Size = New System.Drawing.Size(20, 24)
        Me.LabelUmsetzzeit.TabIndex = 24
        Me.LabelUmsetzzeit.Text = "s"
        '
        'LabelReaktionszeit
        '
        Me.LabelReaktionszeit.AutoSize = True
        Me.LabelReaktionszeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelReaktionszeit.Location = New System.Drawing.Point(204, 4)
        Me.LabelReaktionszeit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelReaktionszeit.Name = "LabelReaktionszeit"
        Me.LabelReaktionszeit.Size = New System.Drawing.Size(20, 24)
        Me.LabelReaktionszeit.TabIndex = 23
        Me.LabelReaktionszeit.Text = "s"
        '
        'ButtonAuswertung
        '
        Me.ButtonAuswertung.BackColor = System.Drawing.Color.Green
        Me.ButtonAuswertung.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAuswertung.ForeColor = System.Drawing.Color.Gold
        Me.ButtonAuswertung.Location = New System.Drawing.Point(5, 58)
        Me.ButtonAuswertung.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonAuswertung.Name = "ButtonAuswertung"
        Me.ButtonAuswertung.Size = New System.Drawing.Size(300, 39)
        Me.ButtonAuswertung.TabIndex = 1
        Me.ButtonAuswertung.Text = "&Auswertung"
        Me.ButtonAuswertung.UseVisualStyleBackColor = False
        '
        'lbl_Umsetzzeit
        '
        Me.lbl_Umsetzzeit.AutoSize = True
        Me.lbl_Umsetzzeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Umsetzzeit.Location = New System.Drawing.Point(3, 32)
        Me.lbl_Umsetzzeit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Umsetzzeit.Name = "lbl_Umsetzzeit"
        Me.lbl_Umsetzzeit.Size = New System.Drawing.Size(189, 24)
        Me.lbl_Umsetzzeit.TabIndex = 21
        Me.lbl_Umsetzzeit.Text = "Umsetzzeit      tU = "
        '
        'lbl_Reaktionszeit
        '
        Me.lbl_Reaktionszeit.AutoSize = True
        Me.lbl_Reaktionszeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Reaktionszeit.Location = New System.Drawing.Point(3, 4)
        Me.lbl_Reaktionszeit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Reaktionszeit.Name = "lbl_Reaktionszeit"
        Me.lbl_Reaktionszeit.Size = New System.Drawing.Size(188, 24)
        Me.lbl_Reaktionszeit.TabIndex = 20
        Me.lbl_Reaktionszeit.Text = "Reaktionszeit  tR = "
        '
        'ButtonPlay
        '
        Me.ButtonPlay.Location = New System.Drawing.Point(40, 514)
        Me.ButtonPlay.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonPlay.Name = "ButtonPlay"
        Me.ButtonPlay.Size = New System.Drawing.Size(100, 39)
        Me.ButtonPlay.TabIndex = 22
        Me.ButtonPlay.Text = "Play"
        Me.ButtonPlay.UseVisualStyleBackColor = True
        Me.ButtonPlay.Visible = False
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReaktionstestToolStripMenuItem, Me.ToolStripMenuItem1, Me.ÜberToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip.Size = New System.Drawing.Size(1228, 28)
        Me.MenuStrip.TabIndex = 23
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'ReaktionstestToolStripMenuItem
        '
        Me.ReaktionstestToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReinerReaktionstestToolStripMenuItem, Me.Reaktionstest2ToolStripMenuItem, Me.HeldToolStripMenuItem, Me.MPUTestToolStripMenuItem, Me.ToolStripMenuItem3, Me.BeendenToolStripMenuItem})
        Me.ReaktionstestToolStripMenuItem.Name = "ReaktionstestToolStripMenuItem"
        Me.ReaktionstestToolStripMenuItem.Size = New System.Drawing.Size(109, 24)
        Me.ReaktionstestToolStripMenuItem.Text = "&Reaktionstest"
        '
        'ReinerReaktionstestToolStripMenuItem
        '
        Me.ReinerReaktionstestToolStripMenuItem.Name = "ReinerReaktionstestToolStripMenuItem"
        Me.ReinerReaktionstestToolStripMenuItem.Size = New System.Drawing.Size(193, 24)
        Me.ReinerReaktionstestToolStripMenuItem.Text = "Reaktionstest"
        '
        'Reaktionstest2ToolStripMenuItem
        '
        Me.Reaktionstest2ToolStripMenuItem.Name = "Reaktionstest2ToolStripMenuItem"
        Me.Reaktionstest2ToolStripMenuItem.Size = New System.Drawing.Size(193, 24)
        Me.Reaktionstest2ToolStripMenuItem.Text = "&Optisch/akustisch"
        '
        'HeldToolStripMenuItem
        '
        Me.HeldToolStripMenuItem.Name = "HeldToolStripMenuItem"
        Me.HeldToolStripMenuItem.Size = New System.Drawing.Size(193, 24)
        Me.HeldToolStripMenuItem.Text = "Held"
        Me.HeldToolStripMenuItem.Visible = False
        '
        'MPUTestToolStripMenuItem
        '
        Me.MPUTestToolStripMenuItem.Name = "MPUTestToolStripMenuItem"
        Me.MPUTestToolStripMenuItem.Size = New System.Drawing.Size(193, 24)
        Me.MPUTestToolStripMenuItem.Text = "MPU Test"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(190, 6)
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(193, 24)
        Me.BeendenToolStripMenuItem.Text = "B&eenden..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FilmeAuswählenToolStripMenuItem, Me.StartfilmAuswählenToolStripMenuItem, Me.FilmStartStopToolStripMenuItem1, Me.ResetToolStripMenuItem, Me.ResetRanglisteToolStripMenuItem, Me.ToolStripMenuItem5, Me.TestReaktionstestToolStripMenuItem, Me.ResetReaktionstestToolStripMenuItem, Me.ToolStripMenuItem4, Me.EinstellungenToolStripMenuItem1, Me.SpracheToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(83, 24)
        Me.ToolStripMenuItem1.Text = "&Optionen"
        '
        'FilmeAuswählenToolStripMenuItem
        '
        Me.FilmeAuswählenToolStripMenuItem.Name = "FilmeAuswählenToolStripMenuItem"
        Me.FilmeAuswählenToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.FilmeAuswählenToolStripMenuItem.Text = "&Film auswählen ..."
        '
        'StartfilmAuswählenToolStripMenuItem
        '
        Me.StartfilmAuswählenToolStripMenuItem.Name = "StartfilmAuswählenToolStripMenuItem"
        Me.StartfilmAuswählenToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.StartfilmAuswählenToolStripMenuItem.Text = "Startfilm auswählen ..."
        Me.StartfilmAuswählenToolStripMenuItem.Visible = False
        '
        'FilmStartStopToolStripMenuItem1
        '
        Me.FilmStartStopToolStripMenuItem1.Enabled = False
        Me.FilmStartStopToolStripMenuItem1.Name = "FilmStartStopToolStripMenuItem1"
        Me.FilmStartStopToolStripMenuItem1.Size = New System.Drawing.Size(226, 24)
        Me.FilmStartStopToolStripMenuItem1.Text = "Film Start/Stop"
        Me.FilmStartStopToolStripMenuItem1.Visible = False
        '
        'ResetToolStripMenuItem
        '
        Me.ResetToolStripMenuItem.Name = "ResetToolStripMenuItem"
        Me.ResetToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.ResetToolStripMenuItem.Text = "&Reset Film"
        '
        'ResetRanglisteToolStripMenuItem
        '
        Me.ResetRanglisteToolStripMenuItem.Name = "ResetRanglisteToolStripMenuItem"
        Me.ResetRanglisteToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.ResetRanglisteToolStripMenuItem.Text = "Reset Rangliste"
        Me.ResetRanglisteToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(223, 6)
        '
        'TestReaktionstestToolStripMenuItem
        '
        Me.TestReaktionstestToolStripMenuItem.Name = "TestReaktionstestToolStripMenuItem"
        Me.TestReaktionstestToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.TestReaktionstestToolStripMenuItem.Text = "Geräte&test"
        '
        'ResetReaktionstestToolStripMenuItem
        '
        Me.ResetReaktionstestToolStripMenuItem.Name = "ResetReaktionstestToolStripMenuItem"
        Me.ResetReaktionstestToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.ResetReaktionstestToolStripMenuItem.Text = "&Neustart Reaktionstest"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(223, 6)
        '
        'EinstellungenToolStripMenuItem1
        '
        Me.EinstellungenToolStripMenuItem1.Name = "EinstellungenToolStripMenuItem1"
        Me.EinstellungenToolStripMenuItem1.Size = New System.Drawing.Size(226, 24)
        Me.EinstellungenToolStripMenuItem1.Text = "&Einstellungen..."
        '
        'SpracheToolStripMenuItem
        '
        Me.SpracheToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglischToolStripMenuItem, Me.DeutschToolStripMenuItem})
        Me.SpracheToolStripMenuItem.Name = "SpracheToolStripMenuItem"
        Me.SpracheToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.SpracheToolStripMenuItem.Text = "Sprache"
        Me.SpracheToolStripMenuItem.Visible = False
        '
        'EnglischToolStripMenuItem
        '
        Me.EnglischToolStripMenuItem.Name = "EnglischToolStripMenuItem"
        Me.EnglischToolStripMenuItem.Size = New System.Drawing.Size(132, 24)
        Me.EnglischToolStripMenuItem.Text = "Englisch"
        '
        'DeutschToolStripMenuItem
        '
        Me.DeutschToolStripMenuItem.Name = "DeutschToolStripMenuItem"
        Me.DeutschToolStripMenuItem.Size = New System.Drawing.Size(132, 24)
        Me.DeutschToolStripMenuItem.Text = "Deutsch"
        '
        'ÜberToolStripMenuItem
        '
        Me.ÜberToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem, Me.ToolStripMenuItem2, Me.InfoToolStripMenuItem1})
        Me.ÜberToolStripMenuItem.Name = "ÜberToolStripMenuItem"
        Me.ÜberToolStripMenuItem.Size = New System.Drawing.Size(28, 24)
        Me.ÜberToolStripMenuItem.Text = "&?"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(110, 24)
        Me.HilfeToolStripMenuItem.Text = "&Hilfe"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(107, 6)
        '
        'InfoToolStripMenuItem1
        '
        Me.InfoToolStripMenuItem1.Name = "InfoToolStripMenuItem1"
        Me.InfoToolStripMenuItem1.Size = New System.Drawing.Size(110, 24)
        Me.InfoToolStripMenuItem1.Text = "&Info"
        '
        'TimerStart
        '
        Me.TimerStart.Enabled = True
        Me.TimerStart.Interval = 5000
        '
        'TimerPortsuchen
        '
        Me.TimerPortsuchen.Enabled = True
        Me.TimerPortsuchen.Interval = 2000
        '
        'pan_Ampel
        '
        Me.pan_Ampel.Controls.Add(Me.PictureBoxAmpelRot)
        Me.pan_Ampel.Controls.Add(Me.PictureBoxAmpelGruen)
        Me.pan_Ampel.Controls.Add(Me.PictureBoxAmpelStart)
        Me.pan_Ampel.Controls.Add(Me.PictureBoxAmpelBereit)
        Me.pan_Ampel.Controls.Add(Me.PictureBoxAmpelAus)
        Me.pan_Ampel.Location = New System.Drawing.Point(905, 46)
        Me.pan_Ampel.Margin = New System.Windows.Forms.Padding(4)
        Me.pan_Ampel.Name = "pan_Ampel"
        Me.pan_Ampel.Size = New System.Drawing.Size(321, 356)
        Me.pan_Ampel.TabIndex = 34
        '
        'PictureBoxAmpelRot
        '
        Me.PictureBoxAmpelRot.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxAmpelRot.BackgroundImage = CType(resources.GetObject("PictureBoxAmpelRot.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxAmpelRot.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBoxAmpelRot.Location = New System.Drawing.Point(8, 2)
        Me.PictureBoxAmpelRot.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBoxAmpelRot.Name = "PictureBoxAmpelRot"
        Me.PictureBoxAmpelRot.Size = New System.Drawing.Size(307, 351)
        Me.PictureBoxAmpelRot.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxAmpelRot.TabIndex = 19
        Me.PictureBoxAmpelRot.TabStop = False
        '
        'PictureBoxAmpelGruen
        '
        Me.PictureBoxAmpelGruen.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxAmpelGruen.BackgroundImage = CType(resources.GetObject("PictureBoxAmpelGruen.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxAmpelGruen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBoxAmpelGruen.Location = New System.Drawing.Point(8, 2)
        Me.PictureBoxAmpelGruen.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBoxAmpelGruen.Name = "PictureBoxAmpelGruen"
        Me.PictureBoxAmpelGruen.Size = New System.Drawing.Size(307, 351)
        Me.PictureBoxAmpelGruen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxAmpelGruen.TabIndex = 18
        Me.PictureBoxAmpelGruen.TabStop = False
        '
        'PictureBoxAmpelStart
        '
        Me.PictureBoxAmpelStart.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxAmpelStart.BackgroundImage = CType(resources.GetObject("PictureBoxAmpelStart.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxAmpelStart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBoxAmpelStart.Location = New System.Drawing.Point(8, 2)
        Me.PictureBoxAmpelStart.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBoxAmpelStart.Name = "PictureBoxAmpelStart"
        Me.PictureBoxAmpelStart.Size = New System.Drawing.Size(307, 351)
        Me.PictureBoxAmpelStart.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxAmpelStart.TabIndex = 17
        Me.PictureBoxAmpelStart.TabStop = False
        '
        'PictureBoxAmpelBereit
        '
        Me.PictureBoxAmpelBereit.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxAmpelBereit.BackgroundImage = CType(resources.GetObject("PictureBoxAmpelBereit.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxAmpelBereit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBoxAmpelBereit.Location = New System.Drawing.Point(8, 2)
        Me.PictureBoxAmpelBereit.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBoxAmpelBereit.Name = "PictureBoxAmpelBereit"
        Me.PictureBoxAmpelBereit.Size = New System.Drawing.Size(307, 351)
        Me.PictureBoxAmpelBereit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxAmpelBereit.TabIndex = 16
        Me.PictureBoxAmpelBereit.TabStop = False
        '
        'PictureBoxAmpelAus
        '
        Me.PictureBoxAmpelAus.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxAmpelAus.BackgroundImage = CType(resources.GetObject("PictureBoxAmpelAus.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxAmpelAus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBoxAmpelAus.Location = New System.Drawing.Point(8, 2)
        Me.PictureBoxAmpelAus.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBoxAmpelAus.Name = "PictureBoxAmpelAus"
        Me.PictureBoxAmpelAus.Size = New System.Drawing.Size(307, 351)
        Me.PictureBoxAmpelAus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxAmpelAus.TabIndex = 15
        Me.PictureBoxAmpelAus.TabStop = False
        '
        'ButtonPause
        '
        Me.ButtonPause.Location = New System.Drawing.Point(148, 514)
        Me.ButtonPause.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonPause.Name = "ButtonPause"
        Me.ButtonPause.Size = New System.Drawing.Size(100, 39)
        Me.ButtonPause.TabIndex = 35
        Me.ButtonPause.Text = "Pause"
        Me.ButtonPause.UseVisualStyleBackColor = True
        Me.ButtonPause.Visible = False
        '
        'LabelDebug
        '
        Me.LabelDebug.AutoSize = True
        Me.LabelDebug.Location = New System.Drawing.Point(16, 580)
        Me.LabelDebug.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelDebug.Name = "LabelDebug"
        Me.LabelDebug.Size = New System.Drawing.Size(51, 17)
        Me.LabelDebug.TabIndex = 36
        Me.LabelDebug.Text = "Label1"
        Me.LabelDebug.Visible = False
        '
        'TimerNeustart
        '
        Me.TimerNeustart.Interval = 1000
        '
        'ProgressBarNeustart
        '
        Me.ProgressBarNeustart.BackColor = System.Drawing.Color.Silver
        Me.ProgressBarNeustart.ForeColor = System.Drawing.Color.Red
        Me.ProgressBarNeustart.Location = New System.Drawing.Point(20, 598)
        Me.ProgressBarNeustart.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBarNeustart.Maximum = 5
        Me.ProgressBarNeustart.Name = "ProgressBarNeustart"
        Me.ProgressBarNeustart.Size = New System.Drawing.Size(187, 33)
        Me.ProgressBarNeustart.Step = 5
        Me.ProgressBarNeustart.TabIndex = 45
        Me.ProgressBarNeustart.Value = 5
        Me.ProgressBarNeustart.Visible = False
        '
        'pan_Auswertung_Held
        '
        Me.pan_Auswertung_Held.BackColor = System.Drawing.Color.Black
        Me.pan_Auswertung_Held.BackgroundImage = My.Resources.Resources.Ergebnis_Screen_kl
        Me.pan_Auswertung_Held.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pan_Auswertung_Held.Controls.Add(Me.lbl_Held_Neuer_Versuch)
        Me.pan_Auswertung_Held.Controls.Add(Me.lbl_Held_Ergebnis)
        Me.pan_Auswertung_Held.Controls.Add(Me.lbl_Held_eVest_Reaktionszeit_Wert)
        Me.pan_Auswertung_Held.Controls.Add(Me.lbl_Held_Reaktionszeit_Wert)
        Me.pan_Auswertung_Held.Controls.Add(Me.lbl_Held_eVest_)
        Me.pan_Auswertung_Held.Controls.Add(Me.lbl_Held_Headline)
        Me.pan_Auswertung_Held.Controls.Add(Me.lbl_Held_eVest_Reaktionszeit)
        Me.pan_Auswertung_Held.Controls.Add(Me.lbl_Held_eVest)
        Me.pan_Auswertung_Held.Controls.Add(Me.lbl_Held_Reaktionszeit)
        Me.pan_Auswertung_Held.Location = New System.Drawing.Point(559, 64)
        Me.pan_Auswertung_Held.Name = "pan_Auswertung_Held"
        Me.pan_Auswertung_Held.Size = New System.Drawing.Size(324, 176)
        Me.pan_Auswertung_Held.TabIndex = 46
        Me.pan_Auswertung_Held.Visible = False
        '
        'lbl_Held_Neuer_Versuch
        '
        Me.lbl_Held_Neuer_Versuch.AutoSize = True
        Me.lbl_Held_Neuer_Versuch.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Held_Neuer_Versuch.ForeColor = System.Drawing.Color.White
        Me.lbl_Held_Neuer_Versuch.Location = New System.Drawing.Point(273, 194)
        Me.lbl_Held_Neuer_Versuch.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Held_Neuer_Versuch.Name = "lbl_Held_Neuer_Versuch"
        Me.lbl_Held_Neuer_Versuch.Size = New System.Drawing.Size(149, 39)
        Me.lbl_Held_Neuer_Versuch.TabIndex = 47
        Me.lbl_Held_Neuer_Versuch.Text = "Versuch"
        Me.lbl_Held_Neuer_Versuch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Held_Ergebnis
        '
        Me.lbl_Held_Ergebnis.AutoSize = True
        Me.lbl_Held_Ergebnis.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Held_Ergebnis.ForeColor = System.Drawing.Color.White
        Me.lbl_Held_Ergebnis.Location = New System.Drawing.Point(86, 195)
        Me.lbl_Held_Ergebnis.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Held_Ergebnis.Name = "lbl_Held_Ergebnis"
        Me.lbl_Held_Ergebnis.Size = New System.Drawing.Size(160, 39)
        Me.lbl_Held_Ergebnis.TabIndex = 46
        Me.lbl_Held_Ergebnis.Text = "Ergebnis"
        Me.lbl_Held_Ergebnis.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Held_eVest_Reaktionszeit_Wert
        '
        Me.lbl_Held_eVest_Reaktionszeit_Wert.AutoSize = True
        Me.lbl_Held_eVest_Reaktionszeit_Wert.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Held_eVest_Reaktionszeit_Wert.ForeColor = System.Drawing.Color.White
        Me.lbl_Held_eVest_Reaktionszeit_Wert.Location = New System.Drawing.Point(511, 357)
        Me.lbl_Held_eVest_Reaktionszeit_Wert.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Held_eVest_Reaktionszeit_Wert.Name = "lbl_Held_eVest_Reaktionszeit_Wert"
        Me.lbl_Held_eVest_Reaktionszeit_Wert.Size = New System.Drawing.Size(110, 31)
        Me.lbl_Held_eVest_Reaktionszeit_Wert.TabIndex = 45
        Me.lbl_Held_eVest_Reaktionszeit_Wert.Text = "0.000 s"
        Me.lbl_Held_eVest_Reaktionszeit_Wert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Held_Reaktionszeit_Wert
        '
        Me.lbl_Held_Reaktionszeit_Wert.AutoSize = True
        Me.lbl_Held_Reaktionszeit_Wert.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Held_Reaktionszeit_Wert.ForeColor = System.Drawing.Color.White
        Me.lbl_Held_Reaktionszeit_Wert.Location = New System.Drawing.Point(511, 315)
        Me.lbl_Held_Reaktionszeit_Wert.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Held_Reaktionszeit_Wert.Name = "lbl_Held_Reaktionszeit_Wert"
        Me.lbl_Held_Reaktionszeit_Wert.Size = New System.Drawing.Size(110, 31)
        Me.lbl_Held_Reaktionszeit_Wert.TabIndex = 44
        Me.lbl_Held_Reaktionszeit_Wert.Text = "0.000 s"
        Me.lbl_Held_Reaktionszeit_Wert.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Held_eVest_
        '
        Me.lbl_Held_eVest_.AutoSize = True
        Me.lbl_Held_eVest_.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Held_eVest_.ForeColor = System.Drawing.Color.White
        Me.lbl_Held_eVest_.Location = New System.Drawing.Point(480, 357)
        Me.lbl_Held_eVest_.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Held_eVest_.Name = "lbl_Held_eVest_"
        Me.lbl_Held_eVest_.Size = New System.Drawing.Size(23, 31)
        Me.lbl_Held_eVest_.TabIndex = 43
        Me.lbl_Held_eVest_.Text = ":"
        Me.lbl_Held_eVest_.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Held_Headline
        '
        Me.lbl_Held_Headline.AutoSize = True
        Me.lbl_Held_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Held_Headline.ForeColor = System.Drawing.Color.White
        Me.lbl_Held_Headline.Location = New System.Drawing.Point(228, 251)
        Me.lbl_Held_Headline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Held_Headline.Name = "lbl_Held_Headline"
        Me.lbl_Held_Headline.Size = New System.Drawing.Size(275, 39)
        Me.lbl_Held_Headline.TabIndex = 42
        Me.lbl_Held_Headline.Text = "Reaktionszeiten"
        Me.lbl_Held_Headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Held_eVest_Reaktionszeit
        '
        Me.lbl_Held_eVest_Reaktionszeit.AutoSize = True
        Me.lbl_Held_eVest_Reaktionszeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Held_eVest_Reaktionszeit.ForeColor = System.Drawing.Color.White
        Me.lbl_Held_eVest_Reaktionszeit.Location = New System.Drawing.Point(157, 357)
        Me.lbl_Held_eVest_Reaktionszeit.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Held_eVest_Reaktionszeit.Name = "lbl_Held_eVest_Reaktionszeit"
        Me.lbl_Held_eVest_Reaktionszeit.Size = New System.Drawing.Size(192, 31)
        Me.lbl_Held_eVest_Reaktionszeit.TabIndex = 41
        Me.lbl_Held_eVest_Reaktionszeit.Text = "Reaktionszeit"
        Me.lbl_Held_eVest_Reaktionszeit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Held_eVest
        '
        Me.lbl_Held_eVest.AutoSize = True
        Me.lbl_Held_eVest.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Held_eVest.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Held_eVest.ForeColor = System.Drawing.Color.Red
        Me.lbl_Held_eVest.Location = New System.Drawing.Point(345, 346)
        Me.lbl_Held_eVest.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Held_eVest.Name = "lbl_Held_eVest"
        Me.lbl_Held_eVest.Size = New System.Drawing.Size(127, 46)
        Me.lbl_Held_eVest.TabIndex = 40
        Me.lbl_Held_eVest.Text = "eVest"
        Me.lbl_Held_eVest.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Held_Reaktionszeit
        '
        Me.lbl_Held_Reaktionszeit.AutoSize = True
        Me.lbl_Held_Reaktionszeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Held_Reaktionszeit.ForeColor = System.Drawing.Color.White
        Me.lbl_Held_Reaktionszeit.Location = New System.Drawing.Point(210, 315)
        Me.lbl_Held_Reaktionszeit.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Held_Reaktionszeit.Name = "lbl_Held_Reaktionszeit"
        Me.lbl_Held_Reaktionszeit.Size = New System.Drawing.Size(293, 31)
        Me.lbl_Held_Reaktionszeit.TabIndex = 39
        Me.lbl_Held_Reaktionszeit.Text = "Deine Reaktionszeit :"
        Me.lbl_Held_Reaktionszeit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1Held
        '
        Me.Timer1Held.Interval = 1
        '
        'PictureBoxTacho
        '
        Me.PictureBoxTacho.Location = New System.Drawing.Point(198, 138)
        Me.PictureBoxTacho.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBoxTacho.Name = "PictureBoxTacho"
        Me.PictureBoxTacho.Size = New System.Drawing.Size(313, 289)
        Me.PictureBoxTacho.TabIndex = 37
        Me.PictureBoxTacho.TabStop = False
        '
        'PictureBox0
        '
        Me.PictureBox0.BackColor = System.Drawing.Color.Red
        Me.PictureBox0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox0.Location = New System.Drawing.Point(20, 391)
        Me.PictureBox0.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox0.Name = "PictureBox0"
        Me.PictureBox0.Size = New System.Drawing.Size(133, 82)
        Me.PictureBox0.TabIndex = 33
        Me.PictureBox0.TabStop = False
        Me.PictureBox0.Visible = False
        '
        'PictureBoxMovie
        '
        Me.PictureBoxMovie.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxMovie.Location = New System.Drawing.Point(19, 44)
        Me.PictureBoxMovie.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBoxMovie.Name = "PictureBoxMovie"
        Me.PictureBoxMovie.Size = New System.Drawing.Size(883, 542)
        Me.PictureBoxMovie.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxMovie.TabIndex = 21
        Me.PictureBoxMovie.TabStop = False
        '
        'PictureBoxAuto
        '
        Me.PictureBoxAuto.Image = CType(resources.GetObject("PictureBoxAuto.Image"), System.Drawing.Image)
        Me.PictureBoxAuto.Location = New System.Drawing.Point(949, 294)
        Me.PictureBoxAuto.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBoxAuto.Name = "PictureBoxAuto"
        Me.PictureBoxAuto.Size = New System.Drawing.Size(307, 133)
        Me.PictureBoxAuto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxAuto.TabIndex = 41
        Me.PictureBoxAuto.TabStop = False
        Me.PictureBoxAuto.Visible = False
        '
        'PictureBoxAutoBremse
        '
        Me.PictureBoxAutoBremse.Image = CType(resources.GetObject("PictureBoxAutoBremse.Image"), System.Drawing.Image)
        Me.PictureBoxAutoBremse.Location = New System.Drawing.Point(653, 420)
        Me.PictureBoxAutoBremse.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBoxAutoBremse.Name = "PictureBoxAutoBremse"
        Me.PictureBoxAutoBremse.Size = New System.Drawing.Size(307, 133)
        Me.PictureBoxAutoBremse.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxAutoBremse.TabIndex = 44
        Me.PictureBoxAutoBremse.TabStop = False
        Me.PictureBoxAutoBremse.Visible = False
        '
        'PictureBoxMovie1
        '
        Me.PictureBoxMovie1.BackColor = System.Drawing.Color.Black
        Me.PictureBoxMovie1.Location = New System.Drawing.Point(411, 64)
        Me.PictureBoxMovie1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBoxMovie1.Name = "PictureBoxMovie1"
        Me.PictureBoxMovie1.Size = New System.Drawing.Size(100, 50)
        Me.PictureBoxMovie1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxMovie1.TabIndex = 52
        Me.PictureBoxMovie1.TabStop = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1228, 668)
        Me.Controls.Add(Me.PictureBoxMovie1)
        Me.Controls.Add(Me.pan_Auswertung_Held)
        Me.Controls.Add(Me.ProgressBarNeustart)
        Me.Controls.Add(Me.PictureBoxTacho)
        Me.Controls.Add(Me.LabelDebug)
        Me.Controls.Add(Me.ButtonPause)
        Me.Controls.Add(Me.pan_Ampel)
        Me.Controls.Add(Me.PictureBox0)
        Me.Controls.Add(Me.cbSerialPortNames)
        Me.Controls.Add(Me.ButtonPlay)
        Me.Controls.Add(Me.pan_Auswertung)
        Me.Controls.Add(Me.LabelHinweis)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.ButtonStart)
        Me.Controls.Add(Me.PictureBoxMovie)
        Me.Controls.Add(Me.PictureBoxAuto)
        Me.Controls.Add(Me.PictureBoxAutoBremse)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Main"
        Me.Opacity = 0R
        Me.Text = "Reaktionstest - K. Mustermann"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pan_Auswertung.ResumeLayout(False)
        Me.pan_Auswertung.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.pan_Ampel.ResumeLayout(False)
        CType(Me.PictureBoxAmpelRot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAmpelGruen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAmpelStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAmpelBereit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAmpelAus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Auswertung_Held.ResumeLayout(False)
        Me.pan_Auswertung_Held.PerformLayout()
        CType(Me.PictureBoxTacho, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxMovie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAuto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAutoBremse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxMovie1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
