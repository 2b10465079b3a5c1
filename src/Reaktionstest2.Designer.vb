<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Reaktionstest2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Reaktionstest2))
        Me.LabelTest = New System.Windows.Forms.Label
        Me.GroupBox_optisch = New System.Windows.Forms.GroupBox
        Me.Label_MessWertoptisch = New System.Windows.Forms.Label
        Me.Label_Fehleroptisch = New System.Windows.Forms.Label
        Me.Label_Fehleropt = New System.Windows.Forms.Label
        Me.Label_Mitteloptisch = New System.Windows.Forms.Label
        Me.Label_Maxoptisch = New System.Windows.Forms.Label
        Me.Label_Minoptisch = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox_akustisch = New System.Windows.Forms.GroupBox
        Me.Label_MessWertakustisch = New System.Windows.Forms.Label
        Me.Label_Fehlerakustisch = New System.Windows.Forms.Label
        Me.Label_Fehleraku = New System.Windows.Forms.Label
        Me.Label_Mittelakustisch = New System.Windows.Forms.Label
        Me.Label_Maxakustisch = New System.Windows.Forms.Label
        Me.Label_Minakustisch = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox_optaku = New System.Windows.Forms.GroupBox
        Me.Label_MessWertoptaku = New System.Windows.Forms.Label
        Me.Label_Fehleroptaku = New System.Windows.Forms.Label
        Me.Label_Fehleroa = New System.Windows.Forms.Label
        Me.Label_Mitteloptaku = New System.Windows.Forms.Label
        Me.Label_Maxoptaku = New System.Windows.Forms.Label
        Me.Label_Minoptaku = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.GroupBox_Gesamt = New System.Windows.Forms.GroupBox
        Me.Label_FehlerGesamt = New System.Windows.Forms.Label
        Me.Label_Fehlerges = New System.Windows.Forms.Label
        Me.Label_Mittelgesamt = New System.Windows.Forms.Label
        Me.Label_Maxgesamt = New System.Windows.Forms.Label
        Me.Label_Mingesamt = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.GroupBoxDebug = New System.Windows.Forms.GroupBox
        Me.LabeloptakuVersuche = New System.Windows.Forms.Label
        Me.ButtonTestAmpel = New System.Windows.Forms.Button
        Me.Buttonoptisch = New System.Windows.Forms.Button
        Me.Buttonakustisch = New System.Windows.Forms.Button
        Me.Buttonoptaku = New System.Windows.Forms.Button
        Me.ButtonFertig = New System.Windows.Forms.Button
        Me.TextBox_nTest = New System.Windows.Forms.TextBox
        Me.pan_Ampel = New System.Windows.Forms.Panel
        Me.PictureBoxAmpelGelbGruen = New System.Windows.Forms.PictureBox
        Me.PictureBoxAmpelRotGruen = New System.Windows.Forms.PictureBox
        Me.PictureBoxAmpelRot = New System.Windows.Forms.PictureBox
        Me.PictureBoxAmpelGruen = New System.Windows.Forms.PictureBox
        Me.PictureBoxAmpelStart = New System.Windows.Forms.PictureBox
        Me.PictureBoxAmpelBereit = New System.Windows.Forms.PictureBox
        Me.PictureBoxAmpelAus = New System.Windows.Forms.PictureBox
        Me.LabelHinweis = New System.Windows.Forms.Label
        Me.ButtonStart = New System.Windows.Forms.Button
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.DruckvorschauToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VersucheTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VeranstalterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.LabeloptakuTest = New System.Windows.Forms.Label
        Me.GroupBox_optisch.SuspendLayout()
        Me.GroupBox_akustisch.SuspendLayout()
        Me.GroupBox_optaku.SuspendLayout()
        Me.GroupBox_Gesamt.SuspendLayout()
        Me.GroupBoxDebug.SuspendLayout()
        Me.pan_Ampel.SuspendLayout()
        CType(Me.PictureBoxAmpelGelbGruen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAmpelRotGruen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAmpelRot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAmpelGruen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAmpelStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAmpelBereit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAmpelAus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelTest
        '
        Me.LabelTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTest.Location = New System.Drawing.Point(24, 36)
        Me.LabelTest.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelTest.Name = "LabelTest"
        Me.LabelTest.Size = New System.Drawing.Size(876, 22)
        Me.LabelTest.TabIndex = 0
        Me.LabelTest.Text = "Aktueller Test"
        Me.LabelTest.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox_optisch
        '
        Me.GroupBox_optisch.Controls.Add(Me.Label_MessWertoptisch)
        Me.GroupBox_optisch.Controls.Add(Me.Label_Fehleroptisch)
        Me.GroupBox_optisch.Controls.Add(Me.Label_Fehleropt)
        Me.GroupBox_optisch.Controls.Add(Me.Label_Mitteloptisch)
        Me.GroupBox_optisch.Controls.Add(Me.Label_Maxoptisch)
        Me.GroupBox_optisch.Controls.Add(Me.Label_Minoptisch)
        Me.GroupBox_optisch.Controls.Add(Me.Label4)
        Me.GroupBox_optisch.Controls.Add(Me.Label3)
        Me.GroupBox_optisch.Controls.Add(Me.Label2)
        Me.GroupBox_optisch.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_optisch.Location = New System.Drawing.Point(16, 69)
        Me.GroupBox_optisch.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox_optisch.Name = "GroupBox_optisch"
        Me.GroupBox_optisch.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox_optisch.Size = New System.Drawing.Size(429, 148)
        Me.GroupBox_optisch.TabIndex = 4
        Me.GroupBox_optisch.TabStop = False
        Me.GroupBox_optisch.Text = "Reaktionszeit optisch"
        '
        'Label_MessWertoptisch
        '
        Me.Label_MessWertoptisch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_MessWertoptisch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_MessWertoptisch.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_MessWertoptisch.Location = New System.Drawing.Point(229, 106)
        Me.Label_MessWertoptisch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_MessWertoptisch.Name = "Label_MessWertoptisch"
        Me.Label_MessWertoptisch.Size = New System.Drawing.Size(177, 22)
        Me.Label_MessWertoptisch.TabIndex = 14
        Me.Label_MessWertoptisch.Text = "[ms]"
        Me.Label_MessWertoptisch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Fehleroptisch
        '
        Me.Label_Fehleroptisch.BackColor = System.Drawing.Color.MistyRose
        Me.Label_Fehleroptisch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Fehleroptisch.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Fehleroptisch.Location = New System.Drawing.Point(80, 106)
        Me.Label_Fehleroptisch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Fehleroptisch.Name = "Label_Fehleroptisch"
        Me.Label_Fehleroptisch.Size = New System.Drawing.Size(83, 24)
        Me.Label_Fehleroptisch.TabIndex = 13
        Me.Label_Fehleroptisch.Text = "n"
        Me.Label_Fehleroptisch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Fehleropt
        '
        Me.Label_Fehleropt.AutoSize = True
        Me.Label_Fehleropt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Fehleropt.Location = New System.Drawing.Point(12, 106)
        Me.Label_Fehleropt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Fehleropt.Name = "Label_Fehleropt"
        Me.Label_Fehleropt.Size = New System.Drawing.Size(70, 24)
        Me.Label_Fehleropt.TabIndex = 12
        Me.Label_Fehleropt.Text = "Fehler:"
        Me.Label_Fehleropt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Mitteloptisch
        '
        Me.Label_Mitteloptisch.BackColor = System.Drawing.Color.Beige
        Me.Label_Mitteloptisch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Mitteloptisch.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Mitteloptisch.Location = New System.Drawing.Point(148, 62)
        Me.Label_Mitteloptisch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Mitteloptisch.Name = "Label_Mitteloptisch"
        Me.Label_Mitteloptisch.Size = New System.Drawing.Size(119, 24)
        Me.Label_Mitteloptisch.TabIndex = 9
        Me.Label_Mitteloptisch.Text = "Wert [ms]"
        '
        'Label_Maxoptisch
        '
        Me.Label_Maxoptisch.BackColor = System.Drawing.Color.Beige
        Me.Label_Maxoptisch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Maxoptisch.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Maxoptisch.Location = New System.Drawing.Point(287, 62)
        Me.Label_Maxoptisch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Maxoptisch.Name = "Label_Maxoptisch"
        Me.Label_Maxoptisch.Size = New System.Drawing.Size(119, 24)
        Me.Label_Maxoptisch.TabIndex = 8
        Me.Label_Maxoptisch.Text = "9999,99 ms"
        '
        'Label_Minoptisch
        '
        Me.Label_Minoptisch.BackColor = System.Drawing.Color.Beige
        Me.Label_Minoptisch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Minoptisch.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Minoptisch.Location = New System.Drawing.Point(12, 62)
        Me.Label_Minoptisch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Minoptisch.Name = "Label_Minoptisch"
        Me.Label_Minoptisch.Size = New System.Drawing.Size(119, 24)
        Me.Label_Minoptisch.TabIndex = 7
        Me.Label_Minoptisch.Text = "0,999 s"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(148, 37)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 22)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Mittlere"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(287, 37)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 22)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Größte"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 37)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 24)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Kleinste"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox_akustisch
        '
        Me.GroupBox_akustisch.Controls.Add(Me.Label_MessWertakustisch)
        Me.GroupBox_akustisch.Controls.Add(Me.Label_Fehlerakustisch)
        Me.GroupBox_akustisch.Controls.Add(Me.Label_Fehleraku)
        Me.GroupBox_akustisch.Controls.Add(Me.Label_Mittelakustisch)
        Me.GroupBox_akustisch.Controls.Add(Me.Label_Maxakustisch)
        Me.GroupBox_akustisch.Controls.Add(Me.Label_Minakustisch)
        Me.GroupBox_akustisch.Controls.Add(Me.Label11)
        Me.GroupBox_akustisch.Controls.Add(Me.Label12)
        Me.GroupBox_akustisch.Controls.Add(Me.Label13)
        Me.GroupBox_akustisch.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_akustisch.Location = New System.Drawing.Point(16, 224)
        Me.GroupBox_akustisch.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox_akustisch.Name = "GroupBox_akustisch"
        Me.GroupBox_akustisch.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox_akustisch.Size = New System.Drawing.Size(429, 148)
        Me.GroupBox_akustisch.TabIndex = 5
        Me.GroupBox_akustisch.TabStop = False
        Me.GroupBox_akustisch.Text = "Reaktionszeit akustisch"
        '
        'Label_MessWertakustisch
        '
        Me.Label_MessWertakustisch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_MessWertakustisch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_MessWertakustisch.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_MessWertakustisch.Location = New System.Drawing.Point(229, 106)
        Me.Label_MessWertakustisch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_MessWertakustisch.Name = "Label_MessWertakustisch"
        Me.Label_MessWertakustisch.Size = New System.Drawing.Size(177, 22)
        Me.Label_MessWertakustisch.TabIndex = 15
        Me.Label_MessWertakustisch.Text = "[ms]"
        Me.Label_MessWertakustisch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Fehlerakustisch
        '
        Me.Label_Fehlerakustisch.BackColor = System.Drawing.Color.MistyRose
        Me.Label_Fehlerakustisch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Fehlerakustisch.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Fehlerakustisch.Location = New System.Drawing.Point(80, 106)
        Me.Label_Fehlerakustisch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Fehlerakustisch.Name = "Label_Fehlerakustisch"
        Me.Label_Fehlerakustisch.Size = New System.Drawing.Size(83, 24)
        Me.Label_Fehlerakustisch.TabIndex = 13
        Me.Label_Fehlerakustisch.Text = "n"
        Me.Label_Fehlerakustisch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Fehleraku
        '
        Me.Label_Fehleraku.AutoSize = True
        Me.Label_Fehleraku.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Fehleraku.Location = New System.Drawing.Point(12, 106)
        Me.Label_Fehleraku.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Fehleraku.Name = "Label_Fehleraku"
        Me.Label_Fehleraku.Size = New System.Drawing.Size(70, 24)
        Me.Label_Fehleraku.TabIndex = 12
        Me.Label_Fehleraku.Text = "Fehler:"
        Me.Label_Fehleraku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Mittelakustisch
        '
        Me.Label_Mittelakustisch.BackColor = System.Drawing.Color.Beige
        Me.Label_Mittelakustisch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Mittelakustisch.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Mittelakustisch.Location = New System.Drawing.Point(148, 62)
        Me.Label_Mittelakustisch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Mittelakustisch.Name = "Label_Mittelakustisch"
        Me.Label_Mittelakustisch.Size = New System.Drawing.Size(119, 24)
        Me.Label_Mittelakustisch.TabIndex = 9
        Me.Label_Mittelakustisch.Text = "Wert [ms]"
        '
        'Label_Maxakustisch
        '
        Me.Label_Maxakustisch.BackColor = System.Drawing.Color.Beige
        Me.Label_Maxakustisch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Maxakustisch.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Maxakustisch.Location = New System.Drawing.Point(287, 62)
        Me.Label_Maxakustisch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Maxakustisch.Name = "Label_Maxakustisch"
        Me.Label_Maxakustisch.Size = New System.Drawing.Size(119, 24)
        Me.Label_Maxakustisch.TabIndex = 8
        Me.Label_Maxakustisch.Text = "Wert [ms]"
        '
        'Label_Minakustisch
        '
        Me.Label_Minakustisch.BackColor = System.Drawing.Color.Beige
        Me.Label_Minakustisch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Minakustisch.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Minakustisch.Location = New System.Drawing.Point(12, 62)
        Me.Label_Minakustisch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Minakustisch.Name = "Label_Minakustisch"
        Me.Label_Minakustisch.Size = New System.Drawing.Size(119, 24)
        Me.Label_Minakustisch.TabIndex = 7
        Me.Label_Minakustisch.Text = "Wert [ms]"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(148, 37)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 22)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Mittlere"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(287, 37)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 22)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Größte"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 37)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(76, 24)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Kleinste"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox_optaku
        '
        Me.GroupBox_optaku.Controls.Add(Me.Label_MessWertoptaku)
        Me.GroupBox_optaku.Controls.Add(Me.Label_Fehleroptaku)
        Me.GroupBox_optaku.Controls.Add(Me.Label_Fehleroa)
        Me.GroupBox_optaku.Controls.Add(Me.Label_Mitteloptaku)
        Me.GroupBox_optaku.Controls.Add(Me.Label_Maxoptaku)
        Me.GroupBox_optaku.Controls.Add(Me.Label_Minoptaku)
        Me.GroupBox_optaku.Controls.Add(Me.Label17)
        Me.GroupBox_optaku.Controls.Add(Me.Label18)
        Me.GroupBox_optaku.Controls.Add(Me.Label19)
        Me.GroupBox_optaku.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_optaku.Location = New System.Drawing.Point(16, 379)
        Me.GroupBox_optaku.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox_optaku.Name = "GroupBox_optaku"
        Me.GroupBox_optaku.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox_optaku.Size = New System.Drawing.Size(429, 148)
        Me.GroupBox_optaku.TabIndex = 6
        Me.GroupBox_optaku.TabStop = False
        Me.GroupBox_optaku.Text = "Reaktionszeit optisch und akustisch"
        '
        'Label_MessWertoptaku
        '
        Me.Label_MessWertoptaku.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label_MessWertoptaku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_MessWertoptaku.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_MessWertoptaku.Location = New System.Drawing.Point(229, 106)
        Me.Label_MessWertoptaku.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_MessWertoptaku.Name = "Label_MessWertoptaku"
        Me.Label_MessWertoptaku.Size = New System.Drawing.Size(177, 22)
        Me.Label_MessWertoptaku.TabIndex = 15
        Me.Label_MessWertoptaku.Text = "[ms]"
        Me.Label_MessWertoptaku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Fehleroptaku
        '
        Me.Label_Fehleroptaku.BackColor = System.Drawing.Color.MistyRose
        Me.Label_Fehleroptaku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Fehleroptaku.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Fehleroptaku.Location = New System.Drawing.Point(80, 106)
        Me.Label_Fehleroptaku.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Fehleroptaku.Name = "Label_Fehleroptaku"
        Me.Label_Fehleroptaku.Size = New System.Drawing.Size(83, 24)
        Me.Label_Fehleroptaku.TabIndex = 11
        Me.Label_Fehleroptaku.Text = "n"
        Me.Label_Fehleroptaku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Fehleroa
        '
        Me.Label_Fehleroa.AutoSize = True
        Me.Label_Fehleroa.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Fehleroa.Location = New System.Drawing.Point(12, 106)
        Me.Label_Fehleroa.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Fehleroa.Name = "Label_Fehleroa"
        Me.Label_Fehleroa.Size = New System.Drawing.Size(70, 24)
        Me.Label_Fehleroa.TabIndex = 10
        Me.Label_Fehleroa.Text = "Fehler:"
        Me.Label_Fehleroa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Mitteloptaku
        '
        Me.Label_Mitteloptaku.BackColor = System.Drawing.Color.Beige
        Me.Label_Mitteloptaku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Mitteloptaku.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Mitteloptaku.Location = New System.Drawing.Point(148, 62)
        Me.Label_Mitteloptaku.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Mitteloptaku.Name = "Label_Mitteloptaku"
        Me.Label_Mitteloptaku.Size = New System.Drawing.Size(119, 24)
        Me.Label_Mitteloptaku.TabIndex = 9
        Me.Label_Mitteloptaku.Text = "Wert [ms]"
        '
        'Label_Maxoptaku
        '
        Me.Label_Maxoptaku.BackColor = System.Drawing.Color.Beige
        Me.Label_Maxoptaku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Maxoptaku.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Maxoptaku.Location = New System.Drawing.Point(287, 62)
        Me.Label_Maxoptaku.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Maxoptaku.Name = "Label_Maxoptaku"
        Me.Label_Maxoptaku.Size = New System.Drawing.Size(119, 24)
        Me.Label_Maxoptaku.TabIndex = 8
        Me.Label_Maxoptaku.Text = "Wert [ms]"
        '
        'Label_Minoptaku
        '
        Me.Label_Minoptaku.BackColor = System.Drawing.Color.Beige
        Me.Label_Minoptaku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Minoptaku.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Minoptaku.Location = New System.Drawing.Point(12, 62)
        Me.Label_Minoptaku.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Minoptaku.Name = "Label_Minoptaku"
        Me.Label_Minoptaku.Size = New System.Drawing.Size(119, 24)
        Me.Label_Minoptaku.TabIndex = 7
        Me.Label_Minoptaku.Text = "Wert [ms]"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(148, 37)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 22)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Mittlere"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(287, 37)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 22)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Größte"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(12, 37)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(76, 24)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Kleinste"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox_Gesamt
        '
        Me.GroupBox_Gesamt.Controls.Add(Me.Label_FehlerGesamt)
        Me.GroupBox_Gesamt.Controls.Add(Me.Label_Fehlerges)
        Me.GroupBox_Gesamt.Controls.Add(Me.Label_Mittelgesamt)
        Me.GroupBox_Gesamt.Controls.Add(Me.Label_Maxgesamt)
        Me.GroupBox_Gesamt.Controls.Add(Me.Label_Mingesamt)
        Me.GroupBox_Gesamt.Controls.Add(Me.Label31)
        Me.GroupBox_Gesamt.Controls.Add(Me.Label32)
        Me.GroupBox_Gesamt.Controls.Add(Me.Label33)
        Me.GroupBox_Gesamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Gesamt.Location = New System.Drawing.Point(16, 534)
        Me.GroupBox_Gesamt.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox_Gesamt.Name = "GroupBox_Gesamt"
        Me.GroupBox_Gesamt.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox_Gesamt.Size = New System.Drawing.Size(429, 148)
        Me.GroupBox_Gesamt.TabIndex = 7
        Me.GroupBox_Gesamt.TabStop = False
        Me.GroupBox_Gesamt.Text = "Reaktionszeit Gesamtergebnis"
        '
        'Label_FehlerGesamt
        '
        Me.Label_FehlerGesamt.BackColor = System.Drawing.Color.MistyRose
        Me.Label_FehlerGesamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_FehlerGesamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_FehlerGesamt.Location = New System.Drawing.Point(153, 106)
        Me.Label_FehlerGesamt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_FehlerGesamt.Name = "Label_FehlerGesamt"
        Me.Label_FehlerGesamt.Size = New System.Drawing.Size(81, 24)
        Me.Label_FehlerGesamt.TabIndex = 11
        Me.Label_FehlerGesamt.Text = "n"
        Me.Label_FehlerGesamt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Fehlerges
        '
        Me.Label_Fehlerges.AutoSize = True
        Me.Label_Fehlerges.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Fehlerges.Location = New System.Drawing.Point(12, 106)
        Me.Label_Fehlerges.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Fehlerges.Name = "Label_Fehlerges"
        Me.Label_Fehlerges.Size = New System.Drawing.Size(141, 24)
        Me.Label_Fehlerges.TabIndex = 10
        Me.Label_Fehlerges.Text = "Summe Fehler:"
        Me.Label_Fehlerges.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Mittelgesamt
        '
        Me.Label_Mittelgesamt.BackColor = System.Drawing.Color.LightCyan
        Me.Label_Mittelgesamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Mittelgesamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Mittelgesamt.Location = New System.Drawing.Point(148, 62)
        Me.Label_Mittelgesamt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Mittelgesamt.Name = "Label_Mittelgesamt"
        Me.Label_Mittelgesamt.Size = New System.Drawing.Size(119, 24)
        Me.Label_Mittelgesamt.TabIndex = 9
        Me.Label_Mittelgesamt.Text = "Wert [ms]"
        '
        'Label_Maxgesamt
        '
        Me.Label_Maxgesamt.BackColor = System.Drawing.Color.LightCyan
        Me.Label_Maxgesamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Maxgesamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Maxgesamt.Location = New System.Drawing.Point(287, 62)
        Me.Label_Maxgesamt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Maxgesamt.Name = "Label_Maxgesamt"
        Me.Label_Maxgesamt.Size = New System.Drawing.Size(119, 24)
        Me.Label_Maxgesamt.TabIndex = 8
        Me.Label_Maxgesamt.Text = "Wert [ms]"
        '
        'Label_Mingesamt
        '
        Me.Label_Mingesamt.BackColor = System.Drawing.Color.LightCyan
        Me.Label_Mingesamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Mingesamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Mingesamt.Location = New System.Drawing.Point(12, 62)
        Me.Label_Mingesamt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Mingesamt.Name = "Label_Mingesamt"
        Me.Label_Mingesamt.Size = New System.Drawing.Size(119, 24)
        Me.Label_Mingesamt.TabIndex = 7
        Me.Label_Mingesamt.Text = "Wert [ms]"
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(148, 37)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 22)
        Me.Label31.TabIndex = 6
        Me.Label31.Text = "Mittlere"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(287, 37)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 22)
        Me.Label32.TabIndex = 5
        Me.Label32.Text = "Größte"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(12, 37)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(76, 24)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "Kleinste"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxDebug
        '
        Me.GroupBoxDebug.Controls.Add(Me.LabeloptakuVersuche)
        Me.GroupBoxDebug.Controls.Add(Me.ButtonTestAmpel)
        Me.GroupBoxDebug.Controls.Add(Me.Buttonoptisch)
        Me.GroupBoxDebug.Controls.Add(Me.Buttonakustisch)
        Me.GroupBoxDebug.Controls.Add(Me.Buttonoptaku)
        Me.GroupBoxDebug.Controls.Add(Me.ButtonFertig)
        Me.GroupBoxDebug.Controls.Add(Me.TextBox_nTest)
        Me.GroupBoxDebug.Location = New System.Drawing.Point(533, 439)
        Me.GroupBoxDebug.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBoxDebug.Name = "GroupBoxDebug"
        Me.GroupBoxDebug.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBoxDebug.Size = New System.Drawing.Size(333, 192)
        Me.GroupBoxDebug.TabIndex = 10
        Me.GroupBoxDebug.TabStop = False
        Me.GroupBoxDebug.Text = "GroupBox1"
        Me.GroupBoxDebug.Visible = False
        '
        'LabeloptakuVersuche
        '
        Me.LabeloptakuVersuche.AutoSize = True
        Me.LabeloptakuVersuche.Location = New System.Drawing.Point(12, 165)
        Me.LabeloptakuVersuche.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabeloptakuVersuche.Name = "LabeloptakuVersuche"
        Me.LabeloptakuVersuche.Size = New System.Drawing.Size(76, 17)
        Me.LabeloptakuVersuche.TabIndex = 16
        Me.LabeloptakuVersuche.Text = "nVersuche"
        '
        'ButtonTestAmpel
        '
        Me.ButtonTestAmpel.Location = New System.Drawing.Point(16, 126)
        Me.ButtonTestAmpel.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonTestAmpel.Name = "ButtonTestAmpel"
        Me.ButtonTestAmpel.Size = New System.Drawing.Size(100, 28)
        Me.ButtonTestAmpel.TabIndex = 15
        Me.ButtonTestAmpel.Text = "Ampeltest"
        Me.ButtonTestAmpel.UseVisualStyleBackColor = True
        '
        'Buttonoptisch
        '
        Me.Buttonoptisch.Location = New System.Drawing.Point(225, 20)
        Me.Buttonoptisch.Margin = New System.Windows.Forms.Padding(4)
        Me.Buttonoptisch.Name = "Buttonoptisch"
        Me.Buttonoptisch.Size = New System.Drawing.Size(100, 28)
        Me.Buttonoptisch.TabIndex = 14
        Me.Buttonoptisch.Text = "optisch"
        Me.Buttonoptisch.UseVisualStyleBackColor = True
        '
        'Buttonakustisch
        '
        Me.Buttonakustisch.Location = New System.Drawing.Point(225, 55)
        Me.Buttonakustisch.Margin = New System.Windows.Forms.Padding(4)
        Me.Buttonakustisch.Name = "Buttonakustisch"
        Me.Buttonakustisch.Size = New System.Drawing.Size(100, 28)
        Me.Buttonakustisch.TabIndex = 13
        Me.Buttonakustisch.Text = "akustisch"
        Me.Buttonakustisch.UseVisualStyleBackColor = True
        '
        'Buttonoptaku
        '
        Me.Buttonoptaku.Location = New System.Drawing.Point(225, 90)
        Me.Buttonoptaku.Margin = New System.Windows.Forms.Padding(4)
        Me.Buttonoptaku.Name = "Buttonoptaku"
        Me.Buttonoptaku.Size = New System.Drawing.Size(100, 28)
        Me.Buttonoptaku.TabIndex = 12
        Me.Buttonoptaku.Text = "opt && aku"
        Me.Buttonoptaku.UseVisualStyleBackColor = True
        '
        'ButtonFertig
        '
        Me.ButtonFertig.Location = New System.Drawing.Point(225, 123)
        Me.ButtonFertig.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonFertig.Name = "ButtonFertig"
        Me.ButtonFertig.Size = New System.Drawing.Size(100, 31)
        Me.ButtonFertig.TabIndex = 11
        Me.ButtonFertig.Text = "Fertig"
        Me.ButtonFertig.UseVisualStyleBackColor = True
        '
        'TextBox_nTest
        '
        Me.TextBox_nTest.Location = New System.Drawing.Point(16, 23)
        Me.TextBox_nTest.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_nTest.Name = "TextBox_nTest"
        Me.TextBox_nTest.Size = New System.Drawing.Size(64, 22)
        Me.TextBox_nTest.TabIndex = 10
        '
        'pan_Ampel
        '
        Me.pan_Ampel.Controls.Add(Me.PictureBoxAmpelGelbGruen)
        Me.pan_Ampel.Controls.Add(Me.PictureBoxAmpelRotGruen)
        Me.pan_Ampel.Controls.Add(Me.PictureBoxAmpelRot)
        Me.pan_Ampel.Controls.Add(Me.PictureBoxAmpelGruen)
        Me.pan_Ampel.Controls.Add(Me.PictureBoxAmpelStart)
        Me.pan_Ampel.Controls.Add(Me.PictureBoxAmpelBereit)
        Me.pan_Ampel.Controls.Add(Me.PictureBoxAmpelAus)
        Me.pan_Ampel.Location = New System.Drawing.Point(523, 69)
        Me.pan_Ampel.Margin = New System.Windows.Forms.Padding(4)
        Me.pan_Ampel.Name = "pan_Ampel"
        Me.pan_Ampel.Size = New System.Drawing.Size(321, 356)
        Me.pan_Ampel.TabIndex = 35
        '
        'PictureBoxAmpelGelbGruen
        '
        Me.PictureBoxAmpelGelbGruen.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxAmpelGelbGruen.BackgroundImage = My.Resources.Resources.Ampel_Gelb_Gruen
        Me.PictureBoxAmpelGelbGruen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBoxAmpelGelbGruen.Location = New System.Drawing.Point(8, 2)
        Me.PictureBoxAmpelGelbGruen.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBoxAmpelGelbGruen.Name = "PictureBoxAmpelGelbGruen"
        Me.PictureBoxAmpelGelbGruen.Size = New System.Drawing.Size(307, 351)
        Me.PictureBoxAmpelGelbGruen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxAmpelGelbGruen.TabIndex = 21
        Me.PictureBoxAmpelGelbGruen.TabStop = False
        '
        'PictureBoxAmpelRotGruen
        '
        Me.PictureBoxAmpelRotGruen.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxAmpelRotGruen.BackgroundImage = My.Resources.Resources.Ampel_Rot_Gruen
        Me.PictureBoxAmpelRotGruen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBoxAmpelRotGruen.Location = New System.Drawing.Point(8, 2)
        Me.PictureBoxAmpelRotGruen.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBoxAmpelRotGruen.Name = "PictureBoxAmpelRotGruen"
        Me.PictureBoxAmpelRotGruen.Size = New System.Drawing.Size(307, 351)
        Me.PictureBoxAmpelRotGruen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxAmpelRotGruen.TabIndex = 20
        Me.PictureBoxAmpelRotGruen.TabStop = False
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
        'LabelHinweis
        '
        Me.LabelHinweis.BackColor = System.Drawing.SystemColors.Info
        Me.LabelHinweis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelHinweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHinweis.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LabelHinweis.Location = New System.Drawing.Point(24, 686)
        Me.LabelHinweis.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelHinweis.Name = "LabelHinweis"
        Me.LabelHinweis.Size = New System.Drawing.Size(875, 34)
        Me.LabelHinweis.TabIndex = 36
        Me.LabelHinweis.Text = "Aktueller Hinweis"
        Me.LabelHinweis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonStart
        '
        Me.ButtonStart.Location = New System.Drawing.Point(533, 639)
        Me.ButtonStart.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonStart.Name = "ButtonStart"
        Me.ButtonStart.Size = New System.Drawing.Size(300, 39)
        Me.ButtonStart.TabIndex = 37
        Me.ButtonStart.Text = "Reaktionstest &starten"
        Me.ButtonStart.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetToolStripMenuItem, Me.EinstellungenToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(916, 28)
        Me.MenuStrip1.TabIndex = 38
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ResetToolStripMenuItem
        '
        Me.ResetToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetToolStripMenuItem1, Me.ToolStripMenuItem1, Me.DruckvorschauToolStripMenuItem, Me.DruckenToolStripMenuItem, Me.ToolStripMenuItem3, Me.BeendenToolStripMenuItem})
        Me.ResetToolStripMenuItem.Name = "ResetToolStripMenuItem"
        Me.ResetToolStripMenuItem.Size = New System.Drawing.Size(117, 24)
        Me.ResetToolStripMenuItem.Text = "&Reaktionstest2"
        '
        'ResetToolStripMenuItem1
        '
        Me.ResetToolStripMenuItem1.Name = "ResetToolStripMenuItem1"
        Me.ResetToolStripMenuItem1.Size = New System.Drawing.Size(174, 24)
        Me.ResetToolStripMenuItem1.Text = "&Reset..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(171, 6)
        '
        'DruckvorschauToolStripMenuItem
        '
        Me.DruckvorschauToolStripMenuItem.Enabled = False
        Me.DruckvorschauToolStripMenuItem.Name = "DruckvorschauToolStripMenuItem"
        Me.DruckvorschauToolStripMenuItem.Size = New System.Drawing.Size(174, 24)
        Me.DruckvorschauToolStripMenuItem.Text = "Druckvorschau"
        '
        'DruckenToolStripMenuItem
        '
        Me.DruckenToolStripMenuItem.Enabled = False
        Me.DruckenToolStripMenuItem.Name = "DruckenToolStripMenuItem"
        Me.DruckenToolStripMenuItem.Size = New System.Drawing.Size(174, 24)
        Me.DruckenToolStripMenuItem.Text = "Drucken..."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(171, 6)
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(174, 24)
        Me.BeendenToolStripMenuItem.Text = "B&eenden..."
        '
        'EinstellungenToolStripMenuItem
        '
        Me.EinstellungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VersucheTestToolStripMenuItem, Me.VeranstalterToolStripMenuItem})
        Me.EinstellungenToolStripMenuItem.Name = "EinstellungenToolStripMenuItem"
        Me.EinstellungenToolStripMenuItem.Size = New System.Drawing.Size(109, 24)
        Me.EinstellungenToolStripMenuItem.Text = "&Einstellungen"
        '
        'VersucheTestToolStripMenuItem
        '
        Me.VersucheTestToolStripMenuItem.Name = "VersucheTestToolStripMenuItem"
        Me.VersucheTestToolStripMenuItem.Size = New System.Drawing.Size(202, 24)
        Me.VersucheTestToolStripMenuItem.Text = "Versuche pro Test..."
        '
        'VeranstalterToolStripMenuItem
        '
        Me.VeranstalterToolStripMenuItem.Name = "VeranstalterToolStripMenuItem"
        Me.VeranstalterToolStripMenuItem.Size = New System.Drawing.Size(202, 24)
        Me.VeranstalterToolStripMenuItem.Text = "Veranstalter..."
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
        'LabeloptakuTest
        '
        Me.LabeloptakuTest.AutoSize = True
        Me.LabeloptakuTest.Location = New System.Drawing.Point(453, 428)
        Me.LabeloptakuTest.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabeloptakuTest.Name = "LabeloptakuTest"
        Me.LabeloptakuTest.Size = New System.Drawing.Size(76, 17)
        Me.LabeloptakuTest.TabIndex = 39
        Me.LabeloptakuTest.Text = "nVersuche"
        Me.LabeloptakuTest.Visible = False
        '
        'Reaktionstest2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(916, 743)
        Me.Controls.Add(Me.LabeloptakuTest)
        Me.Controls.Add(Me.ButtonStart)
        Me.Controls.Add(Me.LabelHinweis)
        Me.Controls.Add(Me.pan_Ampel)
        Me.Controls.Add(Me.GroupBoxDebug)
        Me.Controls.Add(Me.GroupBox_Gesamt)
        Me.Controls.Add(Me.GroupBox_optaku)
        Me.Controls.Add(Me.GroupBox_akustisch)
        Me.Controls.Add(Me.GroupBox_optisch)
        Me.Controls.Add(Me.LabelTest)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Reaktionstest2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reaktionstest - optisch/akustisch"
        Me.GroupBox_optisch.ResumeLayout(False)
        Me.GroupBox_optisch.PerformLayout()
        Me.GroupBox_akustisch.ResumeLayout(False)
        Me.GroupBox_akustisch.PerformLayout()
        Me.GroupBox_optaku.ResumeLayout(False)
        Me.GroupBox_optaku.PerformLayout()
        Me.GroupBox_Gesamt.ResumeLayout(False)
        Me.GroupBox_Gesamt.PerformLayout()
        Me.GroupBoxDebug.ResumeLayout(False)
        Me.GroupBoxDebug.PerformLayout()
        Me.pan_Ampel.ResumeLayout(False)
        CType(Me.PictureBoxAmpelGelbGruen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAmpelRotGruen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAmpelRot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAmpelGruen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAmpelStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAmpelBereit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAmpelAus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelTest As System.Windows.Forms.Label
    Friend WithEvents GroupBox_optisch As System.Windows.Forms.GroupBox
    Friend WithEvents Label_Mitteloptisch As System.Windows.Forms.Label
    Friend WithEvents Label_Maxoptisch As System.Windows.Forms.Label
    Friend WithEvents Label_Minoptisch As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label_MessWertoptisch As System.Windows.Forms.Label
    Friend WithEvents Label_Fehleroptisch As System.Windows.Forms.Label
    Friend WithEvents Label_Fehleropt As System.Windows.Forms.Label
    Friend WithEvents GroupBox_akustisch As System.Windows.Forms.GroupBox
    Friend WithEvents Label_Fehlerakustisch As System.Windows.Forms.Label
    Friend WithEvents Label_Fehleraku As System.Windows.Forms.Label
    Friend WithEvents Label_Mittelakustisch As System.Windows.Forms.Label
    Friend WithEvents Label_Maxakustisch As System.Windows.Forms.Label
    Friend WithEvents Label_Minakustisch As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_optaku As System.Windows.Forms.GroupBox
    Friend WithEvents Label_Fehleroptaku As System.Windows.Forms.Label
    Friend WithEvents Label_Fehleroa As System.Windows.Forms.Label
    Friend WithEvents Label_Mitteloptaku As System.Windows.Forms.Label
    Friend WithEvents Label_Maxoptaku As System.Windows.Forms.Label
    Friend WithEvents Label_Minoptaku As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Gesamt As System.Windows.Forms.GroupBox
    Friend WithEvents Label_FehlerGesamt As System.Windows.Forms.Label
    Friend WithEvents Label_Fehlerges As System.Windows.Forms.Label
    Friend WithEvents Label_Mittelgesamt As System.Windows.Forms.Label
    Friend WithEvents Label_Maxgesamt As System.Windows.Forms.Label
    Friend WithEvents Label_Mingesamt As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label_MessWertakustisch As System.Windows.Forms.Label
    Friend WithEvents Label_MessWertoptaku As System.Windows.Forms.Label
    Friend WithEvents GroupBoxDebug As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonFertig As System.Windows.Forms.Button
    Friend WithEvents TextBox_nTest As System.Windows.Forms.TextBox
    Friend WithEvents Buttonoptisch As System.Windows.Forms.Button
    Friend WithEvents Buttonakustisch As System.Windows.Forms.Button
    Friend WithEvents Buttonoptaku As System.Windows.Forms.Button
    Friend WithEvents pan_Ampel As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxAmpelRot As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxAmpelGruen As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxAmpelStart As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxAmpelBereit As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxAmpelAus As System.Windows.Forms.PictureBox
    Friend WithEvents LabelHinweis As System.Windows.Forms.Label
    Friend WithEvents ButtonStart As System.Windows.Forms.Button
    Friend WithEvents PictureBoxAmpelRotGruen As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxAmpelGelbGruen As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonTestAmpel As System.Windows.Forms.Button
    Friend WithEvents LabeloptakuVersuche As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ResetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents DruckvorschauToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VersucheTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VeranstalterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DruckenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabeloptakuTest As System.Windows.Forms.Label
End Class
