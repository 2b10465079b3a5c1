' Evaluates a reaction test on a Windows form. Each of the three buttons stores a curve choice in
' KurvenFlag, recalculates from the shared speed through Rechnen, shows the values through Anzeige
' and repaints both chart picture boxes. Printing and print preview both run the same PrintPage
' handler, which copies the texts of the result labels, snapshots the two chart picture boxes and
' draws the logo and organiser name on a millimetre page, so the labels must already be filled
' when printing starts. Results are written to and read back from a comma-separated file in the
' user's Documents folder chosen by the demo flag, and a per-user folder under local application
' data is created on demand.
Partial Public Class Auswertung
    Inherits System.Windows.Forms.Form

    Public Enum Fahrzeugarten
        PKW
        LKW
        MOTORRAD
        ENDE
    End Enum

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim g As Graphics = e.Graphics 'Standart Graphics - Zeichnungsteil
        ' From here all positions and rectangles are in millimetres from the page origin, so
        ' Point(20, 50) means 20 mm right and 50 mm down; the font sizes remain in points.
        g.PageUnit = GraphicsUnit.Millimeter
        g.DrawString(String.Format("Reaktionstest am {0}", Now.ToString("d.M.yyyy")), New Font("arial", 30), Brushes.Black, _
                 New Point(30, 10)) 'Große Überschrift 

        g.DrawString(String.Format("Fahrzeugart: {0}   Geschwindigkeit: v = {1} km/h   Verzögerung: a = {2} m/s²", _
                    FAHRZEUGE(Fahrzeugart), Geschwindigkeit.ToString(), Verzoegerung.ToString()), _
                 New Font("arial", 12), Brushes.Black, New Point(20, 30))

        ' SelectedItem is formatted as it stands; with no road condition selected the text after
        ' the colon stays empty.
        g.DrawString(String.Format("Straßenzustand: {0}", ComboBoxVerzoegerung.SelectedItem), _
                 New Font("arial", 12), Brushes.Black, New Point(20, 35))

        'Ausgabe der Zeiten
        g.DrawString(String.Format("Reaktionszeit: {0}", LabelReaktionszeitms.Text), _
                 New Font("courier new", 13), Brushes.Red, New Point(20, 50))
        g.DrawString(String.Format("Umsetzzeit:    {0}", LabelUmsetzzeitms.Text), _
                 New Font("courier new", 13), Brushes.Blue, New Point(20, 56))
        g.DrawString(String.Format("Ansprechzeit:  {0}", LabelAnsprechzeitms.Text), _
                 New Font("courier new", 13), Brushes.DarkOrange, New Point(20, 62))
        g.DrawString(String.Format("Schwellzeit:   {0}", LabelSchwellzeitms.Text), _
                 New Font("courier new", 13), Brushes.DarkGreen, New Point(20, 68))
        g.DrawString(String.Format("Bremszeit:     {0}", LabelBremszeitms.Text), _
                 New Font("courier new", 13), Brushes.Purple, New Point(20, 74))
        g.DrawString(String.Format("Anhaltezeit:  {0}", LabelAnhaltezeitms.Text), _
                 New Font("courier new", 13), Brushes.Black, New Point(20, 80))
        'Ausgabe der Wege
        g.DrawString(String.Format("Reaktionsweg: {0}", LabelReaktionswegm.Text), _
                 New Font("courier new", 13), Brushes.Red, New Point(110, 50))
        g.DrawString(String.Format("Umsetzweg:    {0}", LabelUmsetzwegm.Text), _
                 New Font("courier new", 13), Brushes.Blue, New Point(110, 56))
        g.DrawString(String.Format("Ansprechweg:  {0}", LabelAnsprechwegm.Text), _
                 New Font("courier new", 13), Brushes.DarkOrange, New Point(110, 62))
        g.DrawString(String.Format("Schwellweg:   {0}", LabelSchwellwegm.Text), _
                 New Font("courier new", 13), Brushes.DarkGreen, New Point(110, 68))
        g.DrawString(String.Format("Bremsweg:     {0}", LabelBremswegm.Text), _
                 New Font("courier new", 13), Brushes.Purple, New Point(110, 74))
        g.DrawString(String.Format("Anhalteweg:  {0}", LabelAnhaltewegm.Text), _
                 New Font("courier new", 13), Brushes.Black, New Point(110, 80))

        'Übertragung: Wie geht man mit Grafiken vor Ausdruck um:
        '1. Zusätzlich zu den Anzeigebildern pictureboxRahmen(1) pictureboxrahmen(2) muss eine zweite hoffentlich identische PictureBox existieren für den Ausdruck
        '2. Ich kann mir den aktueller Inhalt der Picturebox in ein beliebiges Bitmap ablegen. Der Inhalt ist auch noch vorhanden, ohne die Pictureboxes zu invalidieren
        'DrawToBitmap(bmp,Rectangle) ist der Vorgang. Zuvor die Größe des Bitmps setzen. Bereits verifizier: Das Lageverhältnis der einzelnen Bildschirmelemente
        '   bleibt auch im Druck erhalten. 3. das logo ist leider eine 'Background_Image
        '   einer Picturebox, und läßt sich nicht einfach auslesen. Ich hole mir das Bild und eben die Eigenschaft .backgroundimage

        'Ausgabe_Bild rechter_oberer_Rechteck



        Dim ausgabe_rahmen_grafik1_h As System.Drawing.Size = Me.PictureBoxRahmen.ClientSize
        ' Snapshot of the chart as it was last drawn on screen; DrawToBitmap copies the control's
        ' current rendering, and DrawImage then stretches it into a 120 x 80 mm box whatever the
        ' control's aspect ratio.
        Dim ausgabe_bmp1 As Bitmap = New Bitmap(ausgabe_rahmen_grafik1_h.Width, Me.PictureBoxRahmen.ClientSize.Height)
        Me.PictureBoxRahmen.DrawToBitmap(ausgabe_bmp1, Me.PictureBoxRahmen.ClientRectangle)
        Dim ausgabe_rahmen_grafik1_pos As New System.Drawing.Rectangle(30, 100, 120, 80)
        g.DrawImage(ausgabe_bmp1, ausgabe_rahmen_grafik1_pos)
        ausgabe_bmp1.Dispose()

        'Ausgabe_Bild rechter_unterer_Rechteck
        Dim ausgabe_bmp2 As Bitmap = New Bitmap(Me.PictureBoxRahmen1.ClientSize.Width, Me.PictureBoxRahmen1.ClientSize.Height)
        ' The lower chart gets the same treatment and is placed 90 mm below the upper one.
        Me.PictureBoxRahmen1.DrawToBitmap(ausgabe_bmp2, Me.PictureBoxRahmen1.ClientRectangle)
        Dim ausgabe_rahmen_grafik2_pos As New System.Drawing.Rectangle(30, 190, 120, 80)
        g.DrawImage(ausgabe_bmp2, ausgabe_rahmen_grafik2_pos)
        ausgabe_bmp2.Dispose()

        'Ausgabe Logo
        Dim ausgabe_logo_grafik As System.Drawing.Image = Me.PictureBoxLogo.BackgroundImage()
        ' The logo is 20 mm wide and its height follows the image's aspect ratio, for example a
        ' 200 x 100 pixel image gives 20 / 200 * 100 = 10 mm.
        Dim ausgabe_logo_pos As New System.Drawing.Rectangle(180, 280, 20, CInt(20.0 / ausgabe_logo_grafik.Width * ausgabe_logo_grafik.Height))
        g.DrawImage(ausgabe_logo_grafik, ausgabe_logo_pos)

        'Ausgabe Veranstalter
        g.DrawString(Benutzer, _
                     New Font("arial", 12), Brushes.Black, New Point(20, 280))

        'Achtung: Hier findet keine Invalidation statt, wenn noch etwas in die pictureboxen 1 und 2 hinzugeschrieben ist, geht es im Bildschirm verlustig. Simulations- oder Bildschirmgrafiken gehen
        'verloren. Die Texte bleiben erhalten.
    End Sub

    Private Sub DruckenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckenToolStripMenuItem1.Click
        PrintDialog1.Document = PrintDocument1 'Zuordung: Druckaufruf nach Formular "drucken wenn ok.
        PrintDocument1.DocumentName = "Reaktionstest" 'Zuordnung der txt, die im Formular auftaucht
        PrintDialog1.ShowNetwork.ToString()
        ' Printing happens only when the user confirms the dialog; since the handler never sets
        ' HasMorePages, Print raises PrintPage for exactly one page.
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then 'Aufruf Druckerdialogsfeld
            PrintDocument1.Print() 'Aufruf printdokument1
        End If
    End Sub

    Private Sub DruckvorschauToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DruckvorschauToolStripMenuItem.Click


        ' The preview renders through the same PrintPage handler as real printing, and Using
        ' disposes the dialog once it is closed.
        Using PPD As New PrintPreviewDialog()
            PrintDocument1.DocumentName = "Reaktionstest" 'Zuordnung der txt, die im Formular auftaucht
            PPD.Document = PrintDocument1 ' Zuordnung : Drucken auf Formular wir aufgerufen
            PPD.ShowDialog() 'Aufruf Druckformular
        End Using

    End Sub


    Private Sub VeranstalterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VeranstalterToolStripMenuItem.Click
        ' Deklaration der notwendigen lokalen Variablen.
        Dim Prompt As String
        Dim Title As String
        Dim HoleText As Object
        Prompt = "Veranstalter"   ' Eine Meldung festlegen.
        Title = "Reaktionstest - Auswertung" ' Titel festlegen.
        Dim Inhalt As String
        Inhalt = Benutzer
        ' Anzeigen von Meldung, Titel und Standardwert mit Standarddialogfeld.
        HoleText = InputBox(Prompt, Title, Inhalt, -1, -1)

        ' Benutzer hat auf OK geklickt oder Enter gedrückt, Textinhalt wird zurückgegeben.
        If HoleText = "" Then
        Else
            ' An empty result, which is also what Cancel returns, keeps the previous organiser;
            ' any other text replaces it.
            Benutzer = HoleText
        End If

    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        Dim strAppTitle As String
        ' Uses the assembly title for the help window caption, falling back to the assembly name
        ' without extension when no title is set.
        If My.Application.Info.Title <> "" Then
            strAppTitle = My.Application.Info.Title
        Else
            strAppTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Hilfe.Text = String.Format("{0} - Hilfe", strAppTitle)
        ' Show opens the help window modelessly so it can stay open beside this form, whereas the
        ' About box below is shown modally.
        Hilfe.Show()
    End Sub


    Private Sub InfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem.Click
        AboutBox1.ShowDialog() ' About bringen. 
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The flag is stored before recalculating, and the two Invalidate calls make both picture
        ' boxes repaint after the new values are displayed.
        KurvenFlag = 0
        'Übergabe der Geschwindigkeit an Up an Rechenprogramm
        Rechnen(Geschwindigkeit)
        'Daten ausgeben
        Anzeige()
        'Grafische Ausgabe neu anstoßen.
        PictureBoxRahmen.Invalidate()
        PictureBoxRahmen1.Invalidate()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        KurvenFlag = 1
        'Übergabe der Geschwindigkeit an Up an Rechenprogramm
        Rechnen(Geschwindigkeit)
        'Daten ausgeben
        Anzeige()
        'Grafische Ausgabe neu anstoßen.
        PictureBoxRahmen.Invalidate()
        PictureBoxRahmen1.Invalidate()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        KurvenFlag = 2
        'Übergabe der Geschwindigkeit an Up an Rechenprogramm
        Rechnen(Geschwindigkeit)
        'Daten ausgeben
        Anzeige()
        'Grafische Ausgabe neu anstoßen.
        PictureBoxRahmen.Invalidate()
        PictureBoxRahmen1.Invalidate()
    End Sub


    ''' <summary>
    ''' Writes the fixed header block, then one line of Zeilen + 1 values from
    ''' Main.Held_ErgebnisArray joined by commas, then an end marker. Every header line and the end
    ''' line contain a dash, which is how Held_ErgebnisLesen tells them apart from the data line.
    ''' </summary>
    Public Sub Held_ErgebnisSchreiben(ByVal Zeilen As Integer, ByVal Spalten As Integer, ByVal Test As Boolean)
        Dim ErgebnisZeilen(Zeilen) As String
        Dim ErgebnisHeader(11) As String
        ErgebnisHeader(0) = "---------------------------------------------"
        ErgebnisHeader(1) = "-            Reaktionstestgerät             -"
        ErgebnisHeader(2) = "-            G.Brivador Software             -"
        ErgebnisHeader(3) = "---------------------------------------------"
        ErgebnisHeader(4) = "-            Entwickelt für die             -"
        ErgebnisHeader(5) = "-                Fa. Muster                 -"
        ErgebnisHeader(6) = "---------------------------------------------"
        ErgebnisHeader(7) = "-     Autor:      G. Brivador                -"
        ErgebnisHeader(8) = "-     Dateiname:  Reaktionstest             -"
        ErgebnisHeader(9) = "-     Version:    3.0                       -"
        ErgebnisHeader(10) = "-     First Edit: 03.01.2021                -"
        ErgebnisHeader(11) = "---------------------------------------------"


        Dim Pfad As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Dim Dateiname As String
        ' The demo flag selects a separate file, so demo and real results do not overwrite each
        ' other; Held_ErgebnisLesen applies the same rule.
        If Test = Main.HELDDEMO Then
            Dateiname = "\ErgebnisDemo.Held"
        Else
            Dateiname = "\Ergebnis.Held"
        End If
        'Transfer der Ergebnisse in Reihensequenz aus dem Array nach Neufassung
        Using SW As New System.IO.StreamWriter(Pfad + Convert.ToString(Dateiname))
            With SW
                Dim s As String
                For Each s In ErgebnisHeader
                    .WriteLine(s)
                Next ' Kopfdaten ausgeben

                Dim Schleife As Integer
                Dim a As String = ""
                ' Example: with Zeilen = 2 and array values 4, 7 and 9 the loop builds "4,7,9",
                ' leaving out the comma after the last value.
                For Schleife = 0 To Zeilen
                    a = a & Main.Held_ErgebnisArray(Schleife)
                    If Schleife < Zeilen Then
                        a = a & ","
                    End If
                Next
                .WriteLine(a)
                .WriteLine("-------------- END OF RESULT --------------") 'Schlusskennung
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Reads the file written by Held_ErgebnisSchreiben back into Main.Held_ErgebnisArray,
    ''' converting each field to an integer.
    ''' </summary>
    Public Sub Held_ErgebnisLesen(ByVal Zeilen As Integer, ByVal Spalten As Integer, ByVal Test As Integer)
        Dim Pfad As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Dim Dateiname As String
        If Test = Main.HELDDEMO Then
            Dateiname = "\ErgebnisDemo.Held"
        Else
            Dateiname = "\Ergebnis.Held"
        End If
        Dim i As Integer
        Try
            For Each line In System.IO.File.ReadLines(Pfad + Convert.ToString(Dateiname))
                ' Lines containing a dash are the header and end lines and are skipped; every
                ' other line is parsed as a data line, so if there are several the last one
                ' decides the array contents.
                If InStr(1, line, "-", CompareMethod.Text) = 0 Then
                    Dim Splits() As String = Split(line, ",")
                    ' The data line must hold at least Main.ANZAHLERGEBNIS + 1 fields; fewer
                    ' fields or non-numeric text raise an exception that the Catch below handles.
                    For i = 0 To Main.ANZAHLERGEBNIS Step 1
                        Main.Held_ErgebnisArray(i) = Convert.ToInt32(Splits(i))
                    Next
                End If
            Next
        Catch ex As Exception
            ' A missing file or any failure while parsing resets the whole array to zero,
            ' including entries already filled from the line.
            For i = 0 To Main.ANZAHLERGEBNIS Step 1
                Main.Held_ErgebnisArray(i) = 0
            Next
        End Try
    End Sub

    ''' <summary>
    ''' Returns the path of the per-user folder under local application data, creating the folder if
    ''' it does not exist yet.
    ''' </summary>
    Public Function DirectoryExist() As String
        Dim lokal As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        Dim lokalDir As String = lokal.TrimEnd("\"c) + "\G.Brivador"
        Dim Pfad As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Dim PfadDir As String = Pfad.TrimEnd("\"c)
        Dim lokalInfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(lokalDir)
        Try
            ' The config file is moved out of Documents only in the call that creates the folder;
            ' once the folder exists, a config file left in Documents stays where it is.
            If lokalInfo.Exists = False Then
                lokalInfo.Create()
                If My.Computer.FileSystem.FileExists(PfadDir + "\Reaktionstest.config") Then
                    My.Computer.FileSystem.MoveFile(PfadDir + "\Reaktionstest.config", lokalDir + "\Reaktionstest.config")
                End If
            End If
        Catch exc As Exception
            ' Errors only go to the console, and the folder path is returned even when creating
            ' the folder or moving the file failed.
            Console.WriteLine("Das ging in die Hose: {0}", exc.ToString())
        End Try
        Return lokalDir
    End Function
End Class
