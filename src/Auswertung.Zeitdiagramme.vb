' Draws the evaluation chart into PictureBoxRahmen1 on every paint, picking one of three charts by
' KurvenFlag: speed over distance for 130, 100, 50 and 30 km/h when it is 1, distance over time
' when it is 2, and speed over time otherwise. Each chart takes the same path: size the axes
' through Schritte, derive pixel scales from the box size and margins, draw the frame, grid and
' labels, then draw the phase curves from the distances and times read right after each Rechnen
' call. Rechnen and the comparison runs overwrite shared state, including Main.Reaktionszeit and
' Main.Umsetzzeit. So the order of the Rechnen calls and the restores from ReaktionszeitRet and
' UmsetzzeitRet decide which values each curve shows.
Imports System.Math
Imports System.Drawing.Drawing2D

Partial Public Class Auswertung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes all axis ranges and scales on every paint, so resizing the box or changing
    ''' KurvenFlag only needs a repaint. It leaves the shared calculation fields holding whatever
    ''' its last Rechnen call produced.
    ''' </summary>
    Private Sub PictureBoxRahmen1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxRahmen1.Paint
        Dim Schrift As Font
        Dim RectWidth As SizeF
        Dim StiftDiagr As New System.Drawing.Pen(Color.Gray, 1)
        Dim StartDiagr As New Point(0, 0)
        Dim EndeDiagr As New Point(0, 0)
        Dim BalkenDiagr As New Rectangle(0, 0, 0, 0)
        Dim Balkenfuellung As New SolidBrush(Color.Red)
        Schrift = New Font("Microsoft Sans Serif", 7.5)
        Dim strFormat As New StringFormat

        If KurvenFlag = 1 Then
            ' The x axis is sized by the stopping distance at 130 km/h because that is the fastest
            ' of the four curves drawn below. Schritte's step goes to XSchritte, and the code
            ' reads niik and Wmax right after the call as the step count and the axis maximum.
            Speedmax = 130
            Rechnen(Speedmax)
            Waymax = Anhalteweg
            XSchritte = Schritte(0, Waymax)
            nXSchritte = niik
            Xmax = Wmax
            ' Adds 5 % headroom above the top speed, so 130 km/h gives an axis request of 136.5
            ' and the top curve does not run along the frame.
            YSchritte = Schritte(0, Speedmax + (Speedmax * 0.05))
            nYSchritte = niik
            Ymax = Wmax
        Else
            ' An earlier paint leaves other speeds' values behind, so the axes are sized from a
            ' calculation at the current speed.
            Rechnen(Geschwindigkeit)
            Waymax = Anhaltezeit
            XSchritte = Schritte(0, Waymax)
            nXSchritte = niik
            Xmax = Wmax
            If KurvenFlag = 2 Then
                YSchritte = Schritte(0, Anhalteweg)
            Else
                YSchritte = Schritte(0, Geschwindigkeit + (Geschwindigkeit * 0.05))
            End If

            nYSchritte = niik
            Ymax = Wmax
        End If
        Dim mHeight As Object = PictureBoxRahmen1.Height - R_OBEN - R_UNTEN
        Dim mWidth As Object = PictureBoxRahmen1.Width - R_LINKS - R_RECHTS
        ' RxScale works out equal to xScale, because RXmax cancels: with mWidth 300, Xmax 150 and
        ' a box width of 400, RXmax = 400*150/300 = 200 and RxScale = 400/200 = 2 = 300/150. The
        ' same holds for RyScale and yScale.
        xScale = mWidth / Xmax
        yScale = mHeight / Ymax
        RXmax = (PictureBoxRahmen1.Width * Xmax) / mWidth
        RxScale = PictureBoxRahmen1.Width / RXmax
        RYmax = (PictureBoxRahmen1.Height * Ymax) / mHeight
        RyScale = PictureBoxRahmen1.Height / RYmax

        e.Graphics.DrawRectangle(StiftDiagr, R_LINKS, R_OBEN, mWidth, mHeight)

        StiftDiagr.Color = Color.Black
        StiftDiagr.Width = 2
        ' The axes are drawn 2 pixels wide over the gray frame's bottom and left edges, and the
        ' origin is at (R_LINKS, R_OBEN + mHeight).
        e.Graphics.DrawLine(StiftDiagr, R_LINKS, R_OBEN + mHeight, R_LINKS + mWidth, R_OBEN + mHeight)
        e.Graphics.DrawLine(StiftDiagr, R_LINKS, R_OBEN + mHeight, R_LINKS, R_OBEN)

        If (KurvenFlag = 1) Or (KurvenFlag = 2) Then
            StiftDiagr.Color = Color.Gray
            StiftDiagr.Width = 1
            StiftDiagr.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot

            ' The dotted grid uses half the label step and skips 0, because the y axis already
            ' sits there. Horizontal lines are measured down from Ymax, since screen y grows
            ' downward.
            For i As Object = 0 To Xmax Step XSchritte / 2
                StartDiagr.X = R_LINKS + (i * RxScale)
                StartDiagr.Y = R_OBEN
                EndeDiagr.X = R_LINKS + (i * RxScale)
                EndeDiagr.Y = R_OBEN + mHeight
                If i <> 0 Then
                    e.Graphics.DrawLine(StiftDiagr, StartDiagr, EndeDiagr)
                End If
            Next
            For j As Object = 0 To Ymax Step YSchritte / 2
                StartDiagr.X = R_LINKS
                StartDiagr.Y = R_OBEN + ((Ymax - j) * RyScale)
                EndeDiagr.X = R_LINKS + mWidth
                EndeDiagr.Y = R_OBEN + ((Ymax - j) * RyScale)
                If j <> 0 Then
                    e.Graphics.DrawLine(StiftDiagr, StartDiagr, EndeDiagr)
                End If
            Next
        End If

        strFormat.Alignment = StringAlignment.Center
        strFormat.LineAlignment = StringAlignment.Center
        For i As Object = 0 To Xmax Step XSchritte
            If i = 0 Then
                ' The origin label is formatted "0" while every other tick gets one decimal, for
                ' example "20.0".
                e.Graphics.DrawString(Format(i, "0"), Schrift, Brushes.Black, R_LINKS, R_OBEN + mHeight + (Schrift.Size / 2) + 4, strFormat)
            Else
                e.Graphics.DrawString(Format(i, "0.0"), Schrift, Brushes.Black, R_LINKS + (i * RxScale), R_OBEN + mHeight + (Schrift.Size / 2) + 4, strFormat)
            End If
        Next

        For j As Object = 0 To Ymax Step YSchritte

            If j = 0 Then
                RectWidth = e.Graphics.MeasureString("0", Schrift)
                ' The zero label is shifted left by its full measured width at axis height. Other
                ' labels are centred half their width plus 2 pixels left of the axis, so their
                ' right edge ends about 2 pixels before it.
                e.Graphics.DrawString(Format(j, "0"), Schrift, Brushes.Black, R_LINKS - RectWidth.Width, R_OBEN + mHeight, strFormat)
            Else
                RectWidth = e.Graphics.MeasureString(Format(j, "0.0"), Schrift)
                e.Graphics.DrawString(Format(j, "0.0"), Schrift, Brushes.Black, R_LINKS - RectWidth.Width / 2 - 2, R_OBEN + mHeight - (j * RyScale), strFormat)
            End If
        Next

        If KurvenFlag = 1 Then
            RectWidth = e.Graphics.MeasureString("Geschwindigkeit v [km/h]", Schrift)
            e.Graphics.DrawString("Geschwindigkeit v [km/h]", Schrift, Brushes.Black, R_LINKS + (RectWidth.Width / 2), R_OBEN - (RectWidth.Height / 2) - 2, strFormat)
            e.Graphics.DrawString("Weg s [m]", Schrift, Brushes.Black, R_LINKS + (mWidth / 2), R_OBEN + mHeight + (RectWidth.Height * 1.5) - 2, strFormat)
            ' Each pass recomputes the phase distances for one speed and draws a stepped line. It
            ' runs horizontally at that speed through the reaction (red), Umsetz (blue), Ansprech
            ' (orange) and Schwell (green) distances, then drops diagonally in purple over
            ' Bremsweg to zero speed. After the loop Speedmax is 30 and the shared fields hold the
            ' 30 km/h values.
            For k As Integer = 0 To 3
                Select Case k
                    Case 0
                        Speedmax = 130
                    Case 1
                        Speedmax = 100
                    Case 2
                        Speedmax = 50
                    Case 3
                        Speedmax = 30
                End Select

                Rechnen(Speedmax)
                StiftDiagr.Color = Color.Red
                StiftDiagr.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
                StiftDiagr.Width = 3

                StartDiagr.X = R_LINKS
                StartDiagr.Y = R_OBEN + ((Ymax - Speedmax) * RyScale)
                EndeDiagr.X = R_LINKS + (Reaktionsweg * RxScale)
                EndeDiagr.Y = R_OBEN + ((Ymax - Speedmax) * RyScale)
                e.Graphics.DrawLine(StiftDiagr, StartDiagr, EndeDiagr)

                StiftDiagr.Color = Color.Blue
                StartDiagr.X = EndeDiagr.X
                ' Each segment starts where the previous one ended; the Y self-assignments keep
                ' the line at the speed level.
                StartDiagr.Y = StartDiagr.Y
                EndeDiagr.X = R_LINKS + ((Reaktionsweg + Umsetzweg) * RxScale)
                EndeDiagr.Y = EndeDiagr.Y
                e.Graphics.DrawLine(StiftDiagr, StartDiagr, EndeDiagr)

                StiftDiagr.Color = Color.DarkOrange
                StartDiagr.X = EndeDiagr.X
                StartDiagr.Y = StartDiagr.Y
                EndeDiagr.X = R_LINKS + ((Reaktionsweg + Umsetzweg + Ansprechweg) * RxScale)
                EndeDiagr.Y = EndeDiagr.Y
                e.Graphics.DrawLine(StiftDiagr, StartDiagr, EndeDiagr)

                StiftDiagr.Color = Color.DarkGreen
                StartDiagr.X = EndeDiagr.X
                StartDiagr.Y = StartDiagr.Y
                EndeDiagr.X = R_LINKS + ((Reaktionsweg + Umsetzweg + Ansprechweg + Schwellweg) * RxScale)
                EndeDiagr.Y = EndeDiagr.Y
                e.Graphics.DrawLine(StiftDiagr, StartDiagr, EndeDiagr)

                StiftDiagr.Color = Color.Purple
                StartDiagr.X = EndeDiagr.X
                StartDiagr.Y = StartDiagr.Y
                EndeDiagr.X = R_LINKS + ((Reaktionsweg + Umsetzweg + Ansprechweg + Schwellweg + Bremsweg) * RxScale)
                ' The purple segment ends 2 pixels above the x axis instead of on it.
                EndeDiagr.Y = R_OBEN + mHeight - 2
                e.Graphics.DrawLine(StiftDiagr, StartDiagr, EndeDiagr)
            Next

        ElseIf KurvenFlag = 2 Then

            RectWidth = e.Graphics.MeasureString("Weg s [m]", Schrift)
            e.Graphics.DrawString("Weg s [m]", Schrift, Brushes.Black, R_LINKS + (RectWidth.Width / 2), R_OBEN - (RectWidth.Height / 2) - 2, strFormat)
            e.Graphics.DrawString("Zeit t [s]", Schrift, Brushes.Black, R_LINKS + (mWidth / 2), R_OBEN + mHeight + (RectWidth.Height * 1.5) - 2, strFormat)

            ' Verlustweg and Verlustzeit are the distance and time covered before braking takes
            ' effect. Reaktionszeit and Umsetzzeit are divided by 1000 while Ansprechzeit and
            ' Schwellzeit are used as they are, and only half of Schwellzeit counts toward the
            ' loss time. These first values come from whatever Rechnen state is current, and only
            ' place the labels and the dash-dot markers.
            Dim Verlustweg As Object = Reaktionsweg + Umsetzweg + Ansprechweg + Schwellweg
            Dim Verlustzeit As Object = Main.Reaktionszeit / 1000 + Main.Umsetzzeit / 1000 + Ansprechzeit + Schwellzeit / 2

            RectWidth = e.Graphics.MeasureString("Verlustzeit", Schrift)
            ' Each label is centred horizontally over its own interval: the loss time from 0 to
            ' Verlustzeit, and the braking time from Verlustzeit to Xmax.
            e.Graphics.DrawString("Verlustzeit", Schrift, Brushes.Black, R_LINKS + (Verlustzeit * RxScale / 2), R_OBEN + (YSchritte / 2 * RyScale) - RectWidth.Height, strFormat)

            RectWidth = e.Graphics.MeasureString("Bremszeit", Schrift)
            e.Graphics.DrawString("Bremszeit", Schrift, Brushes.Black, R_LINKS + ((Xmax - Verlustzeit) * RxScale / 2) + (Verlustzeit * RxScale), R_OBEN + (YSchritte / 2 * RyScale) - RectWidth.Height, strFormat)

            StiftDiagr.Color = Color.Gray
            StiftDiagr.Width = 2
            StiftDiagr.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot

            StartDiagr.X = R_LINKS + (Verlustzeit * RxScale)
            StartDiagr.Y = R_OBEN
            EndeDiagr.X = R_LINKS + (Verlustzeit * RxScale)
            EndeDiagr.Y = R_OBEN + (Ymax * RyScale)
            e.Graphics.DrawLine(StiftDiagr, StartDiagr, EndeDiagr)

            StartDiagr.X = R_LINKS
            StartDiagr.Y = R_OBEN + ((Ymax - Verlustweg) * RyScale)
            EndeDiagr.X = R_LINKS + (Xmax * RxScale)
            EndeDiagr.Y = R_OBEN + ((Ymax - Verlustweg) * RyScale)
            e.Graphics.DrawLine(StiftDiagr, StartDiagr, EndeDiagr)

            ' Sets Main's times to the copies held in ReaktionszeitRet and UmsetzzeitRet, then
            ' recomputes at the measured speed so the curve below uses those times.
            Main.Reaktionszeit = ReaktionszeitRet
            Main.Umsetzzeit = UmsetzzeitRet

            Rechnen(Geschwindigkeit)
            Verlustweg = Reaktionsweg + Umsetzweg + Ansprechweg + Schwellweg
            Verlustzeit = Main.Reaktionszeit / 1000 + Main.Umsetzzeit / 1000 + Ansprechzeit + Schwellzeit / 2

            ' Zeichnen des Graphen für nur Reaktionszeit
            StiftDiagr.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
            ' Before braking the speed is constant, so distance grows linearly: a straight line
            ' from the origin to (Verlustzeit, Verlustweg).
            StiftDiagr.Color = Color.Magenta
            StiftDiagr.Width = 3
            StartDiagr.X = R_LINKS
            StartDiagr.Y = R_OBEN + (Ymax * RyScale)
            EndeDiagr.X = R_LINKS + (Verlustzeit * RxScale)
            EndeDiagr.Y = R_OBEN + ((Ymax - Verlustweg) * RyScale)
            e.Graphics.DrawLine(StiftDiagr, StartDiagr, EndeDiagr)

            ' Zeichnen des Graphen für Reaktionszeit + Bremszeit
            Dim m As Object
            Dim o As Object
            o = Bremsweg                'maximaler Weg
            m = Bremszeit               'maximale Zeit

            ' Traces the braking parabola by stepping the speed k down 1 km/h at a time. Bremszeit
            ' and Bremsweg for k are what is still left to brake, so m - Bremszeit is the time
            ' already spent braking and o - Bremsweg the distance already covered. At k =
            ' Geschwindigkeit the first segment has zero length and starts at the end of the
            ' magenta line. After the loop the shared fields hold the values for speed 0.
            For k As Integer = Geschwindigkeit To 0 Step -1
                Rechnen(k)
                StartDiagr = EndeDiagr
                EndeDiagr.X = R_LINKS + ((Verlustzeit + m - Bremszeit) * RxScale)
                EndeDiagr.Y = R_OBEN + ((Ymax - (o - Bremsweg + Verlustweg)) * RyScale)
                e.Graphics.DrawLine(StiftDiagr, StartDiagr, EndeDiagr)
            Next

        Else

            RectWidth = e.Graphics.MeasureString("Geschwindigkeit v [km/h]", Schrift)
            e.Graphics.DrawString("Geschwindigkeit v [km/h]", Schrift, Brushes.Black, R_LINKS + (RectWidth.Width / 2), R_OBEN - (RectWidth.Height / 2) - 2, strFormat)
            e.Graphics.DrawString("Zeit t [s]", Schrift, Brushes.Black, R_LINKS + (mWidth / 2), R_OBEN + mHeight + (RectWidth.Height * 1.5) - 2, strFormat)

            ' The stacked bars span the full plot height, inset 1 pixel, and each starts where the
            ' previous one ended. The purple width is Bremszeit minus half of Schwellzeit, so all
            ' five widths sum to Reaktion + Umsetz + Ansprech + Schwellzeit/2 + Bremszeit, the
            ' same end point the curves below use. Int truncates every width, so the rounding adds
            ' up toward the right.
            BalkenDiagr.X = R_LINKS + 1
            BalkenDiagr.Y = R_OBEN + 1
            BalkenDiagr.Width = Int((Main.Reaktionszeit / 1000) * RxScale)
            BalkenDiagr.Height = (Ymax * RyScale) - 2

            Balkenfuellung.Color = Color.Red
            e.Graphics.FillRectangle(Balkenfuellung, BalkenDiagr)
            BalkenDiagr.X = BalkenDiagr.X + BalkenDiagr.Width
            BalkenDiagr.Width = Int((Main.Umsetzzeit / 1000) * RxScale)
            Balkenfuellung.Color = Color.Blue
            e.Graphics.FillRectangle(Balkenfuellung, BalkenDiagr)
            BalkenDiagr.X = BalkenDiagr.X + BalkenDiagr.Width
            BalkenDiagr.Width = Int(Ansprechzeit * RxScale)
            Balkenfuellung.Color = Color.Orange
            e.Graphics.FillRectangle(Balkenfuellung, BalkenDiagr)
            BalkenDiagr.X = BalkenDiagr.X + BalkenDiagr.Width
            BalkenDiagr.Width = Int(Schwellzeit * RxScale)
            Balkenfuellung.Color = Color.DarkGreen
            e.Graphics.FillRectangle(Balkenfuellung, BalkenDiagr)
            BalkenDiagr.X = BalkenDiagr.X + BalkenDiagr.Width
            BalkenDiagr.Width = Int((Bremszeit - Schwellzeit / 2) * RxScale)
            Balkenfuellung.Color = Color.Purple
            e.Graphics.FillRectangle(Balkenfuellung, BalkenDiagr)

            StiftDiagr.Color = Color.LightGray
            StiftDiagr.Width = 1
            StiftDiagr.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
            ' These light gray verticals start at y = 0, the top of the box rather than of the
            ' plot, and skip 0 and Xmax, where the axis and the frame edge already lie.
            For i As Object = 0 To Xmax Step XSchritte
                StartDiagr.X = R_LINKS + (i * RxScale)
                StartDiagr.Y = 0
                EndeDiagr.X = R_LINKS + (i * RxScale)
                EndeDiagr.Y = R_OBEN + (Ymax * RyScale)
                If i <> 0 And i <> Xmax Then
                    e.Graphics.DrawLine(StiftDiagr, StartDiagr, EndeDiagr)
                End If
            Next

            ' The comparison curves are drawn by temporarily overwriting Main's shared times. They
            ' are saved first and restored afterwards, and this branch fills the copies that the
            ' distance chart reads back.
            ReaktionszeitRet = Main.Reaktionszeit
            UmsetzzeitRet = Main.Umsetzzeit
            ' A slow reaction: 1700 ms reaction time with no Umsetz time, so the constant-speed
            ' part lasts 1.7 s + Ansprechzeit + Schwellzeit/2.
            Main.Reaktionszeit = 1700
            Main.Umsetzzeit = 0
            Rechnen(Geschwindigkeit)
            StiftDiagr.Color = Color.Cyan
            StiftDiagr.Width = 1
            StiftDiagr.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
            StartDiagr.X = R_LINKS
            StartDiagr.Y = R_OBEN + ((Ymax - Geschwindigkeit) * RyScale)
            EndeDiagr.X = R_LINKS + (((Main.Reaktionszeit / 1000) + (Main.Umsetzzeit / 1000) + Ansprechzeit + (Schwellzeit / 2)) * RxScale)
            EndeDiagr.Y = R_OBEN + ((Ymax - Geschwindigkeit) * RyScale)
            e.Graphics.DrawLine(StiftDiagr, StartDiagr, EndeDiagr)
            StartDiagr.X = R_LINKS + (((Main.Reaktionszeit / 1000) + (Main.Umsetzzeit / 1000) + Ansprechzeit + (Schwellzeit / 2)) * RxScale)
            StartDiagr.Y = StartDiagr.Y
            EndeDiagr.X = R_LINKS + (((Main.Reaktionszeit / 1000) + (Main.Umsetzzeit / 1000) + Ansprechzeit + (Schwellzeit / 2) + Bremszeit) * RxScale)
            EndeDiagr.Y = R_OBEN + (Ymax * RyScale)
            e.Graphics.DrawLine(StiftDiagr, StartDiagr, EndeDiagr)

            ' The 1000 ms and 300 ms curves draw only their braking diagonal from the same speed
            ' level, because the 1700 ms line already covers that level from x = 0. Umsetzzeit is
            ' still 0 here.
            Main.Reaktionszeit = 1000
            Rechnen(Geschwindigkeit)
            StartDiagr.X = R_LINKS + (((Main.Reaktionszeit / 1000) + (Main.Umsetzzeit / 1000) + Ansprechzeit + (Schwellzeit / 2)) * RxScale)
            StartDiagr.Y = StartDiagr.Y
            EndeDiagr.X = R_LINKS + (((Main.Reaktionszeit / 1000) + (Main.Umsetzzeit / 1000) + Ansprechzeit + (Schwellzeit / 2) + Bremszeit) * RxScale)
            EndeDiagr.Y = R_OBEN + (Ymax * yScale)
            e.Graphics.DrawLine(StiftDiagr, StartDiagr, EndeDiagr)

            Main.Reaktionszeit = 300
            Rechnen(Geschwindigkeit)
            StartDiagr.X = R_LINKS + (((Main.Reaktionszeit / 1000) + (Main.Umsetzzeit / 1000) + Ansprechzeit + (Schwellzeit / 2)) * RxScale)
            StartDiagr.Y = R_OBEN + ((Ymax - Geschwindigkeit) * RyScale)
            EndeDiagr.X = R_LINKS + (((Main.Reaktionszeit / 1000) + (Main.Umsetzzeit / 1000) + Ansprechzeit + (Schwellzeit / 2) + Bremszeit) * RxScale)
            EndeDiagr.Y = R_OBEN + (Ymax * RyScale)
            e.Graphics.DrawLine(StiftDiagr, StartDiagr, EndeDiagr)

            ' Main's times must be restored before the driver's own curve is drawn and before the
            ' handler returns, or the measured times stay replaced by the 300 ms comparison.
            Main.Reaktionszeit = ReaktionszeitRet
            Main.Umsetzzeit = UmsetzzeitRet
            Rechnen(Geschwindigkeit)

            StiftDiagr.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
            ' The measured curve is drawn last and thickest so it sits on top of the bars and
            ' comparison lines, ending 2 pixels above the x axis.
            StiftDiagr.Color = Color.Yellow
            StiftDiagr.Width = 3
            StartDiagr.X = R_LINKS
            StartDiagr.Y = R_OBEN + ((Ymax - Geschwindigkeit) * RyScale)
            EndeDiagr.X = R_LINKS + (((Main.Reaktionszeit / 1000) + (Main.Umsetzzeit / 1000) + Ansprechzeit + (Schwellzeit / 2)) * RxScale)
            EndeDiagr.Y = R_OBEN + ((Ymax - Geschwindigkeit) * RyScale)
            e.Graphics.DrawLine(StiftDiagr, StartDiagr, EndeDiagr)
            StartDiagr.X = EndeDiagr.X
            StartDiagr.Y = EndeDiagr.Y
            EndeDiagr.X = R_LINKS + (((Main.Reaktionszeit / 1000) + (Main.Umsetzzeit / 1000) + Ansprechzeit + (Schwellzeit / 2) + Bremszeit) * RxScale)
            EndeDiagr.Y = R_OBEN + (Ymax * RyScale) - 2
            e.Graphics.DrawLine(StiftDiagr, StartDiagr, EndeDiagr)

        End If

        StiftDiagr.Dispose()
        Balkenfuellung.Dispose()
        Schrift.Dispose()
        strFormat.Dispose()

    End Sub

End Class
