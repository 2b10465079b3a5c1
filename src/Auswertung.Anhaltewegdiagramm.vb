' Paints a stopping-distance chart into PictureBoxRahmen on every Paint event. It first calls
' Rechnen for the top speed and reads Anhalteweg to size both axes. It then gets tick steps from
' Schritte and derives pixel scales, and draws the frame, axes and labels. KurvenFlag = 1 selects
' curves of stopping distance over speed; any other value selects a bar of the distance parts at
' the current speed, with guide lines. Rechnen leaves its results in fields that Anhalteweg and
' the bar read. So Main.Reaktionszeit and Main.Umsetzzeit are overwritten for the comparison runs,
' then restored, and Rechnen(Geschwindigkeit) is run again.
Imports System.Resources
Imports System.Runtime.InteropServices


Partial Public Class Auswertung
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Everything is recomputed here on each paint, so the drawing does not depend on any state
    ''' left by an earlier paint.
    ''' </summary>
    Private Sub PictureBoxRahmen_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxRahmen.Paint
        Dim objPen As New Pen(Color.Gray, 1) 'Stift definieren
        Dim P1 As New Point(0, 0)
        Dim P2 As New Point(0, 0)
        Dim Fnt As New Font("Microsoft Sans Serif", 7.5)
        Dim rectText As Rectangle

        Dim szText As SizeF
        Dim sf As New StringFormat  'Stringformat erstellen
        rectText = New Rectangle(0, 0, 0, 0)
        Dim objBrush As New SolidBrush(Color.Red)

        ' Curve mode spans speeds up to VMAX; bar mode spans only the current speed, so its X axis
        ' ends at that speed's stopping distance.
        If KurvenFlag = 1 Then
            Speedmax = VMAX 'Skalierung Geschwindigkeit B-Linie
        Else
            Speedmax = Geschwindigkeit
        End If
        ' Rechnen has to run before Anhalteweg is read. In bar mode this same call leaves the
        ' distance fields that the bars are drawn from further down.
        Rechnen(Speedmax)
        Waymax = Anhalteweg 'Skalierung Anhalteweg

        'X-Schritte bestimmung
        XSchritte = Schritte(0, Waymax)
        ' niik and Wmax are read straight after each Schritte call, before the Y call, so the X
        ' count and maximum are taken first.
        nXSchritte = niik
        Xmax = Wmax

        'y-Schritte bestimmung
        YSchritte = Schritte(0, Speedmax + (Speedmax * 0.05))
        ' The Y range gets 5 % headroom above the top speed. For example, 100 km/h is stepped over
        ' 0 to 105.
        nYSchritte = niik
        Ymax = Wmax

        'X-Max definieren (Linie "Bewegung bis zum stehen")
        Dim pulldownX = PictureBoxRahmen.Width - R_LINKS - R_RECHTS  'Anzahl Pixel bezogen auf den nutzbaren Bereich (PictureBoxRahmen) in mm
        Dim pulldownY = PictureBoxRahmen.Height - R_OBEN - R_UNTEN 'Anzahl Pixel bezogen auf den nutzbaren Bereich (PictureBoxRahmen) in mm

        ' Pixels per axis unit inside the margins. For example, with pulldownX 300 and Xmax 60,
        ' xScale is 5.
        xScale = pulldownX / Xmax 'Umrechnungswert für Pix/mm
        yScale = pulldownY / Ymax

        'neues Max ansetzten
        RXmax = PictureBoxRahmen.Width * Xmax / pulldownX
        ' RxScale works out to pulldownX / Xmax, the same value as xScale. With a width of 400,
        ' RXmax = 400 * 60 / 300 = 80 and RxScale = 400 / 80 = 5.
        RxScale = PictureBoxRahmen.Width / RXmax

        RYmax = PictureBoxRahmen.Height * Ymax / pulldownY
        RyScale = PictureBoxRahmen.Height / RYmax

        'Rahmen zeichnen
        e.Graphics.DrawRectangle(objPen, R_LINKS, R_OBEN, pulldownX, pulldownY)    'x1,y1,x2,y2
        ' The thin gray frame is drawn first, so the bottom and left sides are then overdrawn as
        ' 2-pixel black axes.
        objPen.Color = Color.Black
        objPen.Width = 2 'Strichstärke festlegen
        e.Graphics.DrawLine(objPen, R_LINKS, R_OBEN + pulldownY, R_LINKS + pulldownX, R_OBEN + pulldownY)  'Strich unten (x)
        e.Graphics.DrawLine(objPen, R_LINKS, R_OBEN + pulldownY, R_LINKS, R_OBEN)   'strich links (Y)

        ' Dotted grid for curve mode only, with lines at half the label step.
        If KurvenFlag = 1 Then
            'Kurve zeichnen
            objPen.Color = Color.Gray
            objPen.Width = 1 'Strichstärke festlegen
            objPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
            Dim i
            ' The line at 0 is skipped because the axis already lies there.
            For i = 0 To Xmax Step XSchritte / 2
                P1.X = R_LINKS + (i * RxScale)
                P1.Y = R_OBEN
                P2.X = R_LINKS + (i * RxScale)
                P2.Y = R_OBEN + pulldownY

                If i <> 0 Then e.Graphics.DrawLine(objPen, P1, P2)
            Next

            For i = 0 To Ymax Step YSchritte / 2
                P1.X = R_LINKS
                ' Screen Y grows downward, so a value i sits (Ymax - i) units below the top
                ' margin. i = 0 lands on the X axis.
                P1.Y = R_OBEN + ((Ymax - i) * RyScale)

                P2.X = R_LINKS + pulldownX
                P2.Y = R_OBEN + ((Ymax - i) * RyScale)

                If i <> 0 Then e.Graphics.DrawLine(objPen, P1, P2)
            Next
        End If

        ' Text Formatstring festlegen 
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        ' X-Achse beschriftung
        For x As Object = 0 To Xmax Step XSchritte
            ' Zero is labelled "0" and every other tick "0.0". Each label is centred on its tick,
            ' just below the axis.
            If x = 0 Then
                e.Graphics.DrawString(Format(x, "0"), Fnt, Brushes.Black, R_LINKS, R_OBEN + pulldownY + (Fnt.Size / 2) + 4, sf)
            Else
                e.Graphics.DrawString(Format(x, "0.0"), Fnt, Brushes.Black, R_LINKS + (x * RxScale), R_OBEN + pulldownY + (Fnt.Size / 2) + 4, sf)
            End If
        Next

        ' Y-Achse beschriftung
        For y As Object = 0 To Ymax Step YSchritte
            ' The zero label is shifted left by one "0" width so it does not overlap the X axis
            ' labels at the origin.
            If y = 0 Then 'Besonderheit mit Text 0.0 und 0
                szText = e.Graphics.MeasureString("0", Fnt)
                e.Graphics.DrawString(Format(y, "0"), Fnt, Brushes.Black, R_LINKS - szText.Width, R_OBEN + pulldownY, sf)
            Else
                szText = e.Graphics.MeasureString(Format(y, "0.0"), Fnt)
                ' Centring the text at half its width plus 2 left of the axis makes it end 2
                ' pixels before the axis line.
                e.Graphics.DrawString(Format(y, "0.0"), Fnt, Brushes.Black, R_LINKS - (szText.Width / 2) - 2, R_OBEN + pulldownY - (y * RyScale), sf)
            End If
        Next

        ' Achsenbeschriftung ( Inhalt )
        szText = e.Graphics.MeasureString("Geschwindigkeit v [km/h]", Fnt)
        e.Graphics.DrawString("Geschwindigkeit v [km/h]", Fnt, Brushes.Black, R_LINKS + (szText.Width / 2), R_OBEN - (szText.Height / 2) - 2, sf)
        ' The speed title's height is reused here, which works because both titles use the same
        ' font.
        e.Graphics.DrawString("Weg s [m]", Fnt, Brushes.Black, R_LINKS + (pulldownX / 2), R_OBEN + pulldownY + (szText.Height * 1.5) - 2, sf)

        Dim X1 As Integer
        If KurvenFlag = 1 Then 'Verlaufskurve der Aufzeichnung
            objPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
            objPen.Color = Color.Blue
            objPen.Width = 1
            ' The user's times are saved before the comparison curves overwrite them. The
            ' conversion time is set to 0 for those curves.
            ReaktionszeitRet = Main.Reaktionszeit
            UmsetzzeitRet = Main.Umsetzzeit
            Main.Reaktionszeit = 100
            Main.Umsetzzeit = 0

            ' Each curve starts at the origin. The first DrawLine has equal ends and only seeds P2
            ' for the loop.
            P1.X = R_LINKS
            P1.Y = R_OBEN + (Ymax * RyScale)
            P2.X = P1.X
            P2.Y = P1.Y

            e.Graphics.DrawLine(objPen, P1, P2)
            ' Plots one point per whole km/h from 1 to Speedmax, joining stopping distance at
            ' speed i to the previous point. If Speedmax is below 1, no segment is drawn.
            For i As Object = 1 To Speedmax
                Rechnen(i)
                P1 = P2
                P2.X = R_LINKS + (Anhalteweg * RxScale)
                P2.Y = R_OBEN + ((Ymax - i) * RyScale)
                e.Graphics.DrawLine(objPen, P1, P2)
            Next

            Main.Reaktionszeit = 400
            P1.X = R_LINKS
            P1.Y = R_OBEN + (Ymax * RyScale)
            P2.X = P1.X
            P2.Y = P1.Y

            e.Graphics.DrawLine(objPen, P1, P2)
            For i As Object = 1 To Speedmax
                Rechnen(i)
                P1 = P2
                P2.X = R_LINKS + (Anhalteweg * RxScale)
                P2.Y = R_OBEN + ((Ymax - i) * RyScale)
                e.Graphics.DrawLine(objPen, P1, P2)
            Next

            Main.Reaktionszeit = 1000
            P1.X = R_LINKS
            ' yScale is used here instead of RyScale; the two are equal, so the start point still
            ' lies at the origin.
            P1.Y = R_OBEN + (Ymax * yScale)
            P2.X = P1.X
            P2.Y = P1.Y

            e.Graphics.DrawLine(objPen, P1, P2)
            For i As Object = 1 To Speedmax
                Rechnen(i)
                P1 = P2
                P2.X = R_LINKS + (Anhalteweg * RxScale)
                P2.Y = R_OBEN + ((Ymax - i) * RyScale)
                e.Graphics.DrawLine(objPen, P1, P2)
            Next
            ' The user's times are restored, and Rechnen is run again so the distance fields hold
            ' the current speed's values once the loops end.
            Main.Reaktionszeit = ReaktionszeitRet    'Rücksetzen der richtigen Reaktionszeit
            Main.Umsetzzeit = UmsetzzeitRet  'Rücksetzen der richtigen Umsetzzeit
            Rechnen(Geschwindigkeit) 'Korrigieren um Haltefluchtlinie zu ermöglichen

            ' The thick magenta curve uses the restored times and is drawn last, so it lies over
            ' the comparison curves.
            objPen.Color = Color.Magenta
            objPen.Width = 3 'Strichstärke festlegen

            P1.X = R_LINKS
            P1.Y = R_OBEN + (Ymax * RyScale)
            P2.X = P1.X
            P2.Y = P1.Y

            e.Graphics.DrawLine(objPen, P1, P2)
            For i As Object = 1 To Speedmax
                Rechnen(i)
                P1 = P2
                P2.X = R_LINKS + (Anhalteweg * RxScale)
                P2.Y = R_OBEN + ((Ymax - i) * RyScale)
                e.Graphics.DrawLine(objPen, P1, P2)
            Next

        Else   'Balkendiagram
            ' The bar starts 1 pixel inside the frame and fills the plot height minus 2, so the
            ' frame stays visible above and below it.
            rectText.X = R_LINKS + 1
            rectText.Y = R_OBEN + 1
            ' Widths are truncated with Int, and each segment starts where the previous truncated
            ' one ended. This can leave the bar end a few pixels short of Anhalteweg * RxScale.
            rectText.Width = Int(Reaktionsweg * RxScale)
            rectText.Height = Ymax * RyScale - 2
            objBrush.Color = Color.Red
            e.Graphics.FillRectangle(objBrush, rectText)

            rectText.X = rectText.X + rectText.Width
            rectText.Width = Int(Umsetzweg * RxScale)
            objBrush.Color = Color.Blue
            e.Graphics.FillRectangle(objBrush, rectText)

            rectText.X = rectText.X + rectText.Width
            rectText.Width = Int(Ansprechweg * RxScale)
            objBrush.Color = Color.Orange
            e.Graphics.FillRectangle(objBrush, rectText)

            rectText.X = rectText.X + rectText.Width
            rectText.Width = Int(Schwellweg * RxScale)
            objBrush.Color = Color.DarkGreen
            e.Graphics.FillRectangle(objBrush, rectText)

            rectText.X = rectText.X + rectText.Width
            ' X1 keeps the start of the braking segment so the next segment can be laid over it.
            X1 = rectText.X
            rectText.Width = Int(Bremsweg * RxScale)
            objBrush.Color = Color.Purple
            e.Graphics.FillRectangle(objBrush, rectText)

            ' Schwellweg2 is painted dark green over the beginning of the braking segment, from
            ' the same start X.
            rectText.X = X1
            rectText.Width = Int(Schwellweg2 * RxScale)
            objBrush.Color = Color.DarkGreen
            e.Graphics.FillRectangle(objBrush, rectText)

            'Kurve zeichnen
            objPen.Color = Color.LightGray
            objPen.Width = 1 'Strichstärke festlegen
            objPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
            ' Vertical guides run from the very top of the picture box down to the axis, at full
            ' label steps. They skip 0 and Xmax, where the axis and frame already lie.
            For i As Object = 0 To Xmax Step XSchritte
                P1.X = R_LINKS + (i * RxScale)
                P1.Y = 0
                P2.X = R_LINKS + (i * RxScale)
                P2.Y = R_OBEN + (Ymax * RyScale)
                If i <> 0 And i <> Xmax Then e.Graphics.DrawLine(objPen, P1, P2)
            Next

            ' The user's times are saved again, and Rechnen is rerun with a reaction time of 1700
            ' and no conversion time for the first cyan guide.
            ReaktionszeitRet = Main.Reaktionszeit
            UmsetzzeitRet = Main.Umsetzzeit
            Main.Reaktionszeit = 1700
            Main.Umsetzzeit = 0
            Rechnen(Geschwindigkeit)

            objPen.Color = Color.Cyan
            objPen.Width = 1 'Strichstärke festlegen
            objPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid

            'Fluchtlinien
            P1.X = R_LINKS
            P1.Y = R_OBEN + ((Ymax - Geschwindigkeit) * RyScale)
            ' The horizontal guide ends where the reaction, conversion, response and threshold
            ' distances end. Braking starts from that point.
            P2.X = R_LINKS + ((Reaktionsweg + Umsetzweg + Ansprechweg + Schwellweg) * RxScale)
            P2.Y = R_OBEN + ((Ymax - Geschwindigkeit) * RyScale)
            e.Graphics.DrawLine(objPen, P1, P2)

            ' P1.Y stays at the speed height of the previous line. The slope then runs down to the
            ' axis at the end of the braking distance.
            P1.X = R_LINKS + ((Reaktionsweg + Umsetzweg + Ansprechweg + Schwellweg) * RxScale)
            P1.Y = P1.Y
            P2.X = R_LINKS + ((Reaktionsweg + Umsetzweg + Ansprechweg + Schwellweg + Bremsweg) * RxScale)
            P2.Y = R_OBEN + (Ymax * RyScale)
            e.Graphics.DrawLine(objPen, P1, P2)

            ' The second guide uses a reaction time of 1000. Its slope starts further left than
            ' the 1700 one and keeps the same speed height.
            Main.Reaktionszeit = 1000
            Rechnen(Geschwindigkeit)
            P1.X = R_LINKS + ((Reaktionsweg + Umsetzweg + Ansprechweg + Schwellweg) * RxScale)
            P1.Y = P1.Y
            P2.X = R_LINKS + ((Reaktionsweg + Umsetzweg + Ansprechweg + Schwellweg + Bremsweg) * RxScale)
            ' yScale equals RyScale here, so this end point is still on the X axis.
            P2.Y = R_OBEN + (Ymax * yScale)
            e.Graphics.DrawLine(objPen, P1, P2)

            ' The third guide uses a reaction time of 300 and recomputes its speed height instead
            ' of reusing P1.Y.
            Main.Reaktionszeit = 300
            Rechnen(Geschwindigkeit)
            P1.X = R_LINKS + ((Reaktionsweg + Umsetzweg + Ansprechweg + Schwellweg) * RxScale)
            P1.Y = R_OBEN + ((Ymax - Geschwindigkeit) * RyScale)
            P2.X = R_LINKS + ((Reaktionsweg + Umsetzweg + Ansprechweg + Schwellweg + Bremsweg) * RxScale)
            P2.Y = R_OBEN + (Ymax * RyScale)
            e.Graphics.DrawLine(objPen, P1, P2)

            Main.Reaktionszeit = ReaktionszeitRet    'Rücksetzen der richtigen Reaktionszeit
            Main.Umsetzzeit = UmsetzzeitRet  'Rücksetzen der richtigen Umsetzzeit
            ' The user's times are restored, and Rechnen is rerun so the yellow stop line uses the
            ' real distances.
            Rechnen(Geschwindigkeit) 'Korrigieren um Haltefluchtlinie zu ermöglichen

            objPen.Color = Color.Yellow
            objPen.Width = 3 'Strichstärke festlegen
            'Haltelinie
            P1.X = R_LINKS
            P1.Y = R_OBEN + ((Ymax - Geschwindigkeit) * RyScale)
            P2.X = R_LINKS + ((Reaktionsweg + Umsetzweg + Ansprechweg + Schwellweg) * RxScale)
            P2.Y = R_OBEN + ((Ymax - Geschwindigkeit) * RyScale)
            e.Graphics.DrawLine(objPen, P1, P2)
            P1.X = P2.X
            P1.Y = P2.Y
            P2.X = R_LINKS + ((Reaktionsweg + Umsetzweg + Ansprechweg + Schwellweg + Bremsweg) * RxScale)
            ' The line ends 2 pixels above the axis, so the 3-pixel-wide yellow line does not
            ' cover the black X axis.
            P2.Y = (R_OBEN + ((Ymax * RyScale))) - 2
            e.Graphics.DrawLine(objPen, P1, P2)     'Steigung Anhalteweg

        End If
        objPen.Dispose()
        Fnt.Dispose()
        sf.Dispose()
        objBrush.Dispose()
    End Sub

End Class
