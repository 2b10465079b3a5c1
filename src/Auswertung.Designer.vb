Partial Class Auswertung
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Auswertung))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxWege = New System.Windows.Forms.GroupBox()
        Me.LabelSchwellwegm = New System.Windows.Forms.Label()
        Me.LabelAnhaltewegm = New System.Windows.Forms.Label()
        Me.LabelBremswegm = New System.Windows.Forms.Label()
        Me.LabelAnsprechwegm = New System.Windows.Forms.Label()
        Me.LabelUmsetzwegm = New System.Windows.Forms.Label()
        Me.LabelReaktionswegm = New System.Windows.Forms.Label()
        Me.LabelSchwellweg = New System.Windows.Forms.Label()
        Me.LabelAnhalteweg = New System.Windows.Forms.Label()
        Me.LabelBremsweg = New System.Windows.Forms.Label()
        Me.LabelAnsprechweg = New System.Windows.Forms.Label()
        Me.LabelUmsetzweg = New System.Windows.Forms.Label()
        Me.LabelReaktionsweg = New System.Windows.Forms.Label()
        Me.GroupBoxZeiten = New System.Windows.Forms.GroupBox()
        Me.LabelSchwellzeitms = New System.Windows.Forms.Label()
        Me.LabelAnhaltezeitms = New System.Windows.Forms.Label()
        Me.LabelBremszeitms = New System.Windows.Forms.Label()
        Me.LabelAnsprechzeitms = New System.Windows.Forms.Label()
        Me.LabelUmsetzzeitms = New System.Windows.Forms.Label()
        Me.LabelReaktionszeitms = New System.Windows.Forms.Label()
        Me.LabelSchwellzeit = New System.Windows.Forms.Label()
        Me.LabelAnhaltezeit = New System.Windows.Forms.Label()
        Me.LabelBremszeit = New System.Windows.Forms.Label()
        Me.LabelAnsprechzeit = New System.Windows.Forms.Label()
        Me.LabelUmsetzzeit = New System.Windows.Forms.Label()
        Me.LabelReaktionszeit = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PictureBoxLogo = New System.Windows.Forms.PictureBox()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.LabelVerzoegerungWert = New System.Windows.Forms.Label()
        Me.ButtonZurück = New System.Windows.Forms.Button()
        Me.ComboBoxVerzoegerung = New System.Windows.Forms.ComboBox()
        Me.LabelVerzoegerung = New System.Windows.Forms.Label()
        Me.TextBoxGeschwindigkeit = New System.Windows.Forms.TextBox()
        Me.LabelGeschwindigkeit = New System.Windows.Forms.Label()
        Me.ComboBoxFahrzeugart = New System.Windows.Forms.ComboBox()
        Me.LabelFahrzeugart = New System.Windows.Forms.Label()
        Me.PictureBoxRahmen = New System.Windows.Forms.PictureBox()
        Me.PictureBoxRahmen1 = New System.Windows.Forms.PictureBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VeranstalterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DruckvorschauToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxWege.SuspendLayout()
        Me.GroupBoxZeiten.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBoxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRahmen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRahmen1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Controls.Add(Me.GroupBoxWege)
        Me.GroupBox1.Controls.Add(Me.GroupBoxZeiten)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 32)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(775, 255)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'GroupBoxWege
        '
        Me.GroupBoxWege.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBoxWege.Controls.Add(Me.LabelSchwellwegm)
        Me.GroupBoxWege.Controls.Add(Me.LabelAnhaltewegm)
        Me.GroupBoxWege.Controls.Add(Me.LabelBremswegm)
        Me.GroupBoxWege.Controls.Add(Me.LabelAnsprechwegm)
        Me.GroupBoxWege.Controls.Add(Me.LabelUmsetzwegm)
        Me.GroupBoxWege.Controls.Add(Me.LabelReaktionswegm)
        Me.GroupBoxWege.Controls.Add(Me.LabelSchwellweg)
        Me.GroupBoxWege.Controls.Add(Me.LabelAnhalteweg)
        Me.GroupBoxWege.Controls.Add(Me.LabelBremsweg)
        Me.GroupBoxWege.Controls.Add(Me.LabelAnsprechweg)
        Me.GroupBoxWege.Controls.Add(Me.LabelUmsetzweg)
        Me.GroupBoxWege.Controls.Add(Me.LabelReaktionsweg)
        Me.GroupBoxWege.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxWege.ForeColor = System.Drawing.Color.Black
        Me.GroupBoxWege.Location = New System.Drawing.Point(388, 18)
        Me.GroupBoxWege.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBoxWege.Name = "GroupBoxWege"
        Me.GroupBoxWege.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBoxWege.Size = New System.Drawing.Size(376, 220)
        Me.GroupBoxWege.TabIndex = 20
        Me.GroupBoxWege.TabStop = False
        Me.GroupBoxWege.Text = "Wege"
        '
        'LabelSchwellwegm
        '
        Me.LabelSchwellwegm.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelSchwellwegm.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSchwellwegm.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelSchwellwegm.Location = New System.Drawing.Point(180, 113)
        Me.LabelSchwellwegm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelSchwellwegm.Name = "LabelSchwellwegm"
        Me.LabelSchwellwegm.Size = New System.Drawing.Size(188, 27)
        Me.LabelSchwellwegm.TabIndex = 30
        Me.LabelSchwellwegm.Text = "0 m"
        Me.LabelSchwellwegm.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelAnhaltewegm
        '
        Me.LabelAnhaltewegm.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelAnhaltewegm.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAnhaltewegm.Location = New System.Drawing.Point(180, 177)
        Me.LabelAnhaltewegm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelAnhaltewegm.Name = "LabelAnhaltewegm"
        Me.LabelAnhaltewegm.Size = New System.Drawing.Size(188, 31)
        Me.LabelAnhaltewegm.TabIndex = 29
        Me.LabelAnhaltewegm.Text = "0 m"
        Me.LabelAnhaltewegm.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelBremswegm
        '
        Me.LabelBremswegm.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelBremswegm.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBremswegm.ForeColor = System.Drawing.Color.Purple
        Me.LabelBremswegm.Location = New System.Drawing.Point(180, 140)
        Me.LabelBremswegm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelBremswegm.Name = "LabelBremswegm"
        Me.LabelBremswegm.Size = New System.Drawing.Size(188, 23)
        Me.LabelBremswegm.TabIndex = 28
        Me.LabelBremswegm.Text = "0 m"
        Me.LabelBremswegm.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelAnsprechwegm
        '
        Me.LabelAnsprechwegm.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelAnsprechwegm.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAnsprechwegm.ForeColor = System.Drawing.Color.DarkOrange
        Me.LabelAnsprechwegm.Location = New System.Drawing.Point(180, 86)
        Me.LabelAnsprechwegm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelAnsprechwegm.Name = "LabelAnsprechwegm"
        Me.LabelAnsprechwegm.Size = New System.Drawing.Size(188, 27)
        Me.LabelAnsprechwegm.TabIndex = 27
        Me.LabelAnsprechwegm.Text = "0 m"
        Me.LabelAnsprechwegm.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelUmsetzwegm
        '
        Me.LabelUmsetzwegm.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelUmsetzwegm.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUmsetzwegm.ForeColor = System.Drawing.Color.Blue
        Me.LabelUmsetzwegm.Location = New System.Drawing.Point(180, 59)
        Me.LabelUmsetzwegm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelUmsetzwegm.Name = "LabelUmsetzwegm"
        Me.LabelUmsetzwegm.Size = New System.Drawing.Size(188, 27)
        Me.LabelUmsetzwegm.TabIndex = 26
        Me.LabelUmsetzwegm.Text = "0 m"
        Me.LabelUmsetzwegm.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelReaktionswegm
        '
        Me.LabelReaktionswegm.BackColor = System.Drawing.Color.Transparent
        Me.LabelReaktionswegm.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelReaktionswegm.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelReaktionswegm.ForeColor = System.Drawing.Color.Red
        Me.LabelReaktionswegm.Location = New System.Drawing.Point(180, 32)
        Me.LabelReaktionswegm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelReaktionswegm.Name = "LabelReaktionswegm"
        Me.LabelReaktionswegm.Size = New System.Drawing.Size(188, 27)
        Me.LabelReaktionswegm.TabIndex = 25
        Me.LabelReaktionswegm.Text = "0 m"
        Me.LabelReaktionswegm.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelSchwellweg
        '
        Me.LabelSchwellweg.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelSchwellweg.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSchwellweg.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelSchwellweg.Location = New System.Drawing.Point(13, 113)
        Me.LabelSchwellweg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelSchwellweg.Name = "LabelSchwellweg"
        Me.LabelSchwellweg.Size = New System.Drawing.Size(159, 27)
        Me.LabelSchwellweg.TabIndex = 24
        Me.LabelSchwellweg.Text = "Schwellweg:"
        '
        'LabelAnhalteweg
        '
        Me.LabelAnhalteweg.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelAnhalteweg.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAnhalteweg.Location = New System.Drawing.Point(13, 177)
        Me.LabelAnhalteweg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelAnhalteweg.Name = "LabelAnhalteweg"
        Me.LabelAnhalteweg.Size = New System.Drawing.Size(143, 31)
        Me.LabelAnhalteweg.TabIndex = 23
        Me.LabelAnhalteweg.Text = "Anhalteweg:"
        '
        'LabelBremsweg
        '
        Me.LabelBremsweg.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelBremsweg.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBremsweg.ForeColor = System.Drawing.Color.Purple
        Me.LabelBremsweg.Location = New System.Drawing.Point(13, 140)
        Me.LabelBremsweg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelBremsweg.Name = "LabelBremsweg"
        Me.LabelBremsweg.Size = New System.Drawing.Size(143, 23)
        Me.LabelBremsweg.TabIndex = 22
        Me.LabelBremsweg.Text = "Bremsweg:"
        '
        'LabelAnsprechweg
        '
        Me.LabelAnsprechweg.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelAnsprechweg.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAnsprechweg.ForeColor = System.Drawing.Color.DarkOrange
        Me.LabelAnsprechweg.Location = New System.Drawing.Point(13, 86)
        Me.LabelAnsprechweg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelAnsprechweg.Name = "LabelAnsprechweg"
        Me.LabelAnsprechweg.Size = New System.Drawing.Size(159, 27)
        Me.LabelAnsprechweg.TabIndex = 21
        Me.LabelAnsprechweg.Text = "Ansprechweg:"
        '
        'LabelUmsetzweg
        '
        Me.LabelUmsetzweg.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelUmsetzweg.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUmsetzweg.ForeColor = System.Drawing.Color.Blue
        Me.LabelUmsetzweg.Location = New System.Drawing.Point(13, 59)
        Me.LabelUmsetzweg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelUmsetzweg.Name = "LabelUmsetzweg"
        Me.LabelUmsetzweg.Size = New System.Drawing.Size(159, 27)
        Me.LabelUmsetzweg.TabIndex = 20
        Me.LabelUmsetzweg.Text = "Umsetzweg:"
        '
        'LabelReaktionsweg
        '
        Me.LabelReaktionsweg.BackColor = System.Drawing.Color.Transparent
        Me.LabelReaktionsweg.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelReaktionsweg.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelReaktionsweg.ForeColor = System.Drawing.Color.Red
        Me.LabelReaktionsweg.Location = New System.Drawing.Point(13, 32)
        Me.LabelReaktionsweg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelReaktionsweg.Name = "LabelReaktionsweg"
        Me.LabelReaktionsweg.Size = New System.Drawing.Size(159, 27)
        Me.LabelReaktionsweg.TabIndex = 19
        Me.LabelReaktionsweg.Text = "Reaktionsweg:"
        '
        'GroupBoxZeiten
        '
        Me.GroupBoxZeiten.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBoxZeiten.Controls.Add(Me.LabelSchwellzeitms)
        Me.GroupBoxZeiten.Controls.Add(Me.LabelAnhaltezeitms)
        Me.GroupBoxZeiten.Controls.Add(Me.LabelBremszeitms)
        Me.GroupBoxZeiten.Controls.Add(Me.LabelAnsprechzeitms)
        Me.GroupBoxZeiten.Controls.Add(Me.LabelUmsetzzeitms)
        Me.GroupBoxZeiten.Controls.Add(Me.LabelReaktionszeitms)
        Me.GroupBoxZeiten.Controls.Add(Me.LabelSchwellzeit)
        Me.GroupBoxZeiten.Controls.Add(Me.LabelAnhaltezeit)
        Me.GroupBoxZeiten.Controls.Add(Me.LabelBremszeit)
        Me.GroupBoxZeiten.Controls.Add(Me.LabelAnsprechzeit)
        Me.GroupBoxZeiten.Controls.Add(Me.LabelUmsetzzeit)
        Me.GroupBoxZeiten.Controls.Add(Me.LabelReaktionszeit)
        Me.GroupBoxZeiten.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxZeiten.Location = New System.Drawing.Point(8, 18)
        Me.GroupBoxZeiten.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBoxZeiten.Name = "GroupBoxZeiten"
        Me.GroupBoxZeiten.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBoxZeiten.Size = New System.Drawing.Size(376, 220)
        Me.GroupBoxZeiten.TabIndex = 19
        Me.GroupBoxZeiten.TabStop = False
        Me.GroupBoxZeiten.Text = "Zeiten"
        '
        'LabelSchwellzeitms
        '
        Me.LabelSchwellzeitms.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelSchwellzeitms.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSchwellzeitms.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelSchwellzeitms.Location = New System.Drawing.Point(180, 113)
        Me.LabelSchwellzeitms.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelSchwellzeitms.Name = "LabelSchwellzeitms"
        Me.LabelSchwellzeitms.Size = New System.Drawing.Size(188, 27)
        Me.LabelSchwellzeitms.TabIndex = 30
        Me.LabelSchwellzeitms.Text = "0 ms"
        Me.LabelSchwellzeitms.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelAnhaltezeitms
        '
        Me.LabelAnhaltezeitms.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelAnhaltezeitms.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAnhaltezeitms.Location = New System.Drawing.Point(180, 177)
        Me.LabelAnhaltezeitms.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelAnhaltezeitms.Name = "LabelAnhaltezeitms"
        Me.LabelAnhaltezeitms.Size = New System.Drawing.Size(188, 31)
        Me.LabelAnhaltezeitms.TabIndex = 29
        Me.LabelAnhaltezeitms.Text = "0 ms"
        Me.LabelAnhaltezeitms.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelBremszeitms
        '
        Me.LabelBremszeitms.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelBremszeitms.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBremszeitms.ForeColor = System.Drawing.Color.Purple
        Me.LabelBremszeitms.Location = New System.Drawing.Point(180, 140)
        Me.LabelBremszeitms.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelBremszeitms.Name = "LabelBremszeitms"
        Me.LabelBremszeitms.Size = New System.Drawing.Size(188, 23)
        Me.LabelBremszeitms.TabIndex = 28
        Me.LabelBremszeitms.Text = "0 ms"
        Me.LabelBremszeitms.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelAnsprechzeitms
        '
        Me.LabelAnsprechzeitms.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelAnsprechzeitms.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAnsprechzeitms.ForeColor = System.Drawing.Color.DarkOrange
        Me.LabelAnsprechzeitms.Location = New System.Drawing.Point(180, 86)
        Me.LabelAnsprechzeitms.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelAnsprechzeitms.Name = "LabelAnsprechzeitms"
        Me.LabelAnsprechzeitms.Size = New System.Drawing.Size(188, 27)
        Me.LabelAnsprechzeitms.TabIndex = 27
        Me.LabelAnsprechzeitms.Text = "0 ms"
        Me.LabelAnsprechzeitms.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelUmsetzzeitms
        '
        Me.LabelUmsetzzeitms.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelUmsetzzeitms.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUmsetzzeitms.ForeColor = System.Drawing.Color.Blue
        Me.LabelUmsetzzeitms.Location = New System.Drawing.Point(180, 59)
        Me.LabelUmsetzzeitms.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelUmsetzzeitms.Name = "LabelUmsetzzeitms"
        Me.LabelUmsetzzeitms.Size = New System.Drawing.Size(188, 27)
        Me.LabelUmsetzzeitms.TabIndex = 26
        Me.LabelUmsetzzeitms.Text = "0 ms"
        Me.LabelUmsetzzeitms.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelReaktionszeitms
        '
        Me.LabelReaktionszeitms.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelReaktionszeitms.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelReaktionszeitms.ForeColor = System.Drawing.Color.Red
        Me.LabelReaktionszeitms.Location = New System.Drawing.Point(180, 32)
        Me.LabelReaktionszeitms.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelReaktionszeitms.Name = "LabelReaktionszeitms"
        Me.LabelReaktionszeitms.Size = New System.Drawing.Size(188, 27)
        Me.LabelReaktionszeitms.TabIndex = 25
        Me.LabelReaktionszeitms.Text = "0 ms"
        Me.LabelReaktionszeitms.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelSchwellzeit
        '
        Me.LabelSchwellzeit.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelSchwellzeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSchwellzeit.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelSchwellzeit.Location = New System.Drawing.Point(17, 113)
        Me.LabelSchwellzeit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelSchwellzeit.Name = "LabelSchwellzeit"
        Me.LabelSchwellzeit.Size = New System.Drawing.Size(155, 27)
        Me.LabelSchwellzeit.TabIndex = 24
        Me.LabelSchwellzeit.Text = "Schwellzeit:"
        '
        'LabelAnhaltezeit
        '
        Me.LabelAnhaltezeit.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelAnhaltezeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAnhaltezeit.Location = New System.Drawing.Point(17, 177)
        Me.LabelAnhaltezeit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelAnhaltezeit.Name = "LabelAnhaltezeit"
        Me.LabelAnhaltezeit.Size = New System.Drawing.Size(155, 31)
        Me.LabelAnhaltezeit.TabIndex = 23
        Me.LabelAnhaltezeit.Text = "Anhaltezeit:"
        '
        'LabelBremszeit
        '
        Me.LabelBremszeit.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelBremszeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBremszeit.ForeColor = System.Drawing.Color.Purple
        Me.LabelBremszeit.Location = New System.Drawing.Point(17, 140)
        Me.LabelBremszeit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelBremszeit.Name = "LabelBremszeit"
        Me.LabelBremszeit.Size = New System.Drawing.Size(155, 23)
        Me.LabelBremszeit.TabIndex = 22
        Me.LabelBremszeit.Text = "Bremszeit:"
        '
        'LabelAnsprechzeit
        '
        Me.LabelAnsprechzeit.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelAnsprechzeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAnsprechzeit.ForeColor = System.Drawing.Color.DarkOrange
        Me.LabelAnsprechzeit.Location = New System.Drawing.Point(17, 86)
        Me.LabelAnsprechzeit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelAnsprechzeit.Name = "LabelAnsprechzeit"
        Me.LabelAnsprechzeit.Size = New System.Drawing.Size(155, 27)
        Me.LabelAnsprechzeit.TabIndex = 21
        Me.LabelAnsprechzeit.Text = "Ansprechzeit:"
        '
        'LabelUmsetzzeit
        '
        Me.LabelUmsetzzeit.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelUmsetzzeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUmsetzzeit.ForeColor = System.Drawing.Color.Blue
        Me.LabelUmsetzzeit.Location = New System.Drawing.Point(17, 59)
        Me.LabelUmsetzzeit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelUmsetzzeit.Name = "LabelUmsetzzeit"
        Me.LabelUmsetzzeit.Size = New System.Drawing.Size(155, 27)
        Me.LabelUmsetzzeit.TabIndex = 20
        Me.LabelUmsetzzeit.Text = "Umsetzzeit:"
        '
        'LabelReaktionszeit
        '
        Me.LabelReaktionszeit.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelReaktionszeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelReaktionszeit.ForeColor = System.Drawing.Color.Red
        Me.LabelReaktionszeit.Location = New System.Drawing.Point(17, 32)
        Me.LabelReaktionszeit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelReaktionszeit.Name = "LabelReaktionszeit"
        Me.LabelReaktionszeit.Size = New System.Drawing.Size(155, 21)
        Me.LabelReaktionszeit.TabIndex = 19
        Me.LabelReaktionszeit.Text = "Reaktionszeit:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PictureBoxLogo)
        Me.GroupBox2.Controls.Add(Me.TrackBar1)
        Me.GroupBox2.Controls.Add(Me.LabelVerzoegerungWert)
        Me.GroupBox2.Controls.Add(Me.ButtonZurück)
        Me.GroupBox2.Controls.Add(Me.ComboBoxVerzoegerung)
        Me.GroupBox2.Controls.Add(Me.LabelVerzoegerung)
        Me.GroupBox2.Controls.Add(Me.TextBoxGeschwindigkeit)
        Me.GroupBox2.Controls.Add(Me.LabelGeschwindigkeit)
        Me.GroupBox2.Controls.Add(Me.ComboBoxFahrzeugart)
        Me.GroupBox2.Controls.Add(Me.LabelFahrzeugart)
        Me.GroupBox2.Location = New System.Drawing.Point(795, 32)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(373, 255)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        '
        'PictureBoxLogo
        '
        Me.PictureBoxLogo.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBoxLogo.BackgroundImage = My.Resources.Resources.Logo_Grau_600
        Me.PictureBoxLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBoxLogo.Enabled = False
        Me.PictureBoxLogo.Location = New System.Drawing.Point(12, 202)
        Me.PictureBoxLogo.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBoxLogo.Name = "PictureBoxLogo"
        Me.PictureBoxLogo.Padding = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.PictureBoxLogo.Size = New System.Drawing.Size(156, 42)
        Me.PictureBoxLogo.TabIndex = 9
        Me.PictureBoxLogo.TabStop = False
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(12, 78)
        Me.TrackBar1.Margin = New System.Windows.Forms.Padding(4)
        Me.TrackBar1.Maximum = 200
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(344, 56)
        Me.TrackBar1.TabIndex = 3
        Me.TrackBar1.TickFrequency = 25
        Me.TrackBar1.Value = 1
        '
        'LabelVerzoegerungWert
        '
        Me.LabelVerzoegerungWert.BackColor = System.Drawing.Color.White
        Me.LabelVerzoegerungWert.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelVerzoegerungWert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVerzoegerungWert.Location = New System.Drawing.Point(176, 132)
        Me.LabelVerzoegerungWert.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelVerzoegerungWert.Name = "LabelVerzoegerungWert"
        Me.LabelVerzoegerungWert.Size = New System.Drawing.Size(180, 25)
        Me.LabelVerzoegerungWert.TabIndex = 4
        Me.LabelVerzoegerungWert.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonZurück
        '
        Me.ButtonZurück.BackColor = System.Drawing.Color.Green
        Me.ButtonZurück.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonZurück.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonZurück.ForeColor = System.Drawing.Color.Gold
        Me.ButtonZurück.Location = New System.Drawing.Point(176, 201)
        Me.ButtonZurück.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonZurück.Name = "ButtonZurück"
        Me.ButtonZurück.Size = New System.Drawing.Size(180, 43)
        Me.ButtonZurück.TabIndex = 0
        Me.ButtonZurück.Text = "&Zurück"
        Me.ButtonZurück.UseVisualStyleBackColor = False
        '
        'ComboBoxVerzoegerung
        '
        Me.ComboBoxVerzoegerung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxVerzoegerung.FormattingEnabled = True
        Me.ComboBoxVerzoegerung.Location = New System.Drawing.Point(8, 166)
        Me.ComboBoxVerzoegerung.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxVerzoegerung.Name = "ComboBoxVerzoegerung"
        Me.ComboBoxVerzoegerung.Size = New System.Drawing.Size(347, 26)
        Me.ComboBoxVerzoegerung.TabIndex = 4
        '
        'LabelVerzoegerung
        '
        Me.LabelVerzoegerung.AutoSize = True
        Me.LabelVerzoegerung.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelVerzoegerung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVerzoegerung.Location = New System.Drawing.Point(8, 133)
        Me.LabelVerzoegerung.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelVerzoegerung.Name = "LabelVerzoegerung"
        Me.LabelVerzoegerung.Size = New System.Drawing.Size(96, 18)
        Me.LabelVerzoegerung.TabIndex = 4
        Me.LabelVerzoegerung.Text = "Verzögerung:"
        '
        'TextBoxGeschwindigkeit
        '
        Me.TextBoxGeschwindigkeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxGeschwindigkeit.Location = New System.Drawing.Point(176, 52)
        Me.TextBoxGeschwindigkeit.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxGeschwindigkeit.Name = "TextBoxGeschwindigkeit"
        Me.TextBoxGeschwindigkeit.Size = New System.Drawing.Size(179, 24)
        Me.TextBoxGeschwindigkeit.TabIndex = 2
        '
        'LabelGeschwindigkeit
        '
        Me.LabelGeschwindigkeit.AutoSize = True
        Me.LabelGeschwindigkeit.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelGeschwindigkeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGeschwindigkeit.Location = New System.Drawing.Point(8, 52)
        Me.LabelGeschwindigkeit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelGeschwindigkeit.Name = "LabelGeschwindigkeit"
        Me.LabelGeschwindigkeit.Size = New System.Drawing.Size(120, 18)
        Me.LabelGeschwindigkeit.TabIndex = 2
        Me.LabelGeschwindigkeit.Text = "Geschwindigkeit:"
        '
        'ComboBoxFahrzeugart
        '
        Me.ComboBoxFahrzeugart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxFahrzeugart.FormattingEnabled = True
        Me.ComboBoxFahrzeugart.Location = New System.Drawing.Point(176, 16)
        Me.ComboBoxFahrzeugart.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxFahrzeugart.Name = "ComboBoxFahrzeugart"
        Me.ComboBoxFahrzeugart.Size = New System.Drawing.Size(179, 26)
        Me.ComboBoxFahrzeugart.TabIndex = 1
        '
        'LabelFahrzeugart
        '
        Me.LabelFahrzeugart.AutoSize = True
        Me.LabelFahrzeugart.Cursor = System.Windows.Forms.Cursors.Help
        Me.LabelFahrzeugart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFahrzeugart.Location = New System.Drawing.Point(8, 20)
        Me.LabelFahrzeugart.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelFahrzeugart.Name = "LabelFahrzeugart"
        Me.LabelFahrzeugart.Size = New System.Drawing.Size(91, 18)
        Me.LabelFahrzeugart.TabIndex = 0
        Me.LabelFahrzeugart.Text = "Fahrzeugart:"
        '
        'PictureBoxRahmen
        '
        Me.PictureBoxRahmen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBoxRahmen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxRahmen.Location = New System.Drawing.Point(16, 294)
        Me.PictureBoxRahmen.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBoxRahmen.Name = "PictureBoxRahmen"
        Me.PictureBoxRahmen.Size = New System.Drawing.Size(505, 368)
        Me.PictureBoxRahmen.TabIndex = 4
        Me.PictureBoxRahmen.TabStop = False
        '
        'PictureBoxRahmen1
        '
        Me.PictureBoxRahmen1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBoxRahmen1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxRahmen1.Location = New System.Drawing.Point(531, 294)
        Me.PictureBoxRahmen1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBoxRahmen1.Name = "PictureBoxRahmen1"
        Me.PictureBoxRahmen1.Size = New System.Drawing.Size(505, 368)
        Me.PictureBoxRahmen1.TabIndex = 2
        Me.PictureBoxRahmen1.TabStop = False
        '
        'PrintDocument1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DruckenToolStripMenuItem, Me.ToolStripMenuItem2})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(1448, 28)
        Me.MenuStrip1.TabIndex = 24
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DruckenToolStripMenuItem
        '
        Me.DruckenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VeranstalterToolStripMenuItem, Me.ToolStripMenuItem1, Me.DruckvorschauToolStripMenuItem, Me.DruckenToolStripMenuItem1})
        Me.DruckenToolStripMenuItem.Name = "DruckenToolStripMenuItem"
        Me.DruckenToolStripMenuItem.Size = New System.Drawing.Size(99, 24)
        Me.DruckenToolStripMenuItem.Text = "Auswertung"
        '
        'VeranstalterToolStripMenuItem
        '
        Me.VeranstalterToolStripMenuItem.Name = "VeranstalterToolStripMenuItem"
        Me.VeranstalterToolStripMenuItem.Size = New System.Drawing.Size(174, 24)
        Me.VeranstalterToolStripMenuItem.Text = "Veranstalter..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(171, 6)
        '
        'DruckvorschauToolStripMenuItem
        '
        Me.DruckvorschauToolStripMenuItem.Name = "DruckvorschauToolStripMenuItem"
        Me.DruckvorschauToolStripMenuItem.Size = New System.Drawing.Size(174, 24)
        Me.DruckvorschauToolStripMenuItem.Text = "Druckvorschau"
        '
        'DruckenToolStripMenuItem1
        '
        Me.DruckenToolStripMenuItem1.Name = "DruckenToolStripMenuItem1"
        Me.DruckenToolStripMenuItem1.Size = New System.Drawing.Size(174, 24)
        Me.DruckenToolStripMenuItem1.Text = "Drucken ..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem, Me.ToolStripMenuItem3, Me.InfoToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(28, 24)
        Me.ToolStripMenuItem2.Text = "&?"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(110, 24)
        Me.HilfeToolStripMenuItem.Text = "&Hilfe"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(107, 6)
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(110, 24)
        Me.InfoToolStripMenuItem.Text = "&Info"
        '
        'Button1
        '
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button1.Location = New System.Drawing.Point(1176, 37)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(256, 80)
        Me.Button1.TabIndex = 25
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button2.Location = New System.Drawing.Point(1176, 122)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(256, 80)
        Me.Button2.TabIndex = 26
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button3.Location = New System.Drawing.Point(1177, 207)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(255, 80)
        Me.Button3.TabIndex = 27
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Auswertung
        '
        Me.AcceptButton = Me.ButtonZurück
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.ButtonZurück
        Me.ClientSize = New System.Drawing.Size(1448, 697)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PictureBoxRahmen)
        Me.Controls.Add(Me.PictureBoxRahmen1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Auswertung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reaktionstest - Auswertung"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBoxWege.ResumeLayout(False)
        Me.GroupBoxZeiten.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBoxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRahmen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRahmen1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
