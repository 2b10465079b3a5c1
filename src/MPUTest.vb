' Drives the hardware check screen: it sizes and places ten round lamps in two rows of five, two
' pedal rectangles and a hint label to fit the client area, and colours them when a key or pedal
' is reported or clicked. Load and every Resize run ElementeAnpassen, and Load then runs ClearAll,
' which gives every shape the solid dark grey fill that all later colour changes rely on.
' MPU_WartenHardwareTest takes answer codes from the device and lights the matching shapes, while
' the mouse handlers light a single shape only while it is held down. The two menu items pass a
' mode number to Main.TestStarten.
Imports Microsoft.VisualBasic.PowerPacks

Public Class MPUTest
    ''' <summary>
    ''' Minimum gaps in pixels, vertical and horizontal, used only to work out the two candidate
    ''' lamp diameters in ElementeAnpassen; because they are Object, the arithmetic on them is late
    ''' bound.
    ''' </summary>
    Public ABSTANDY As Object = 20
    Public ABSTANDX As Object = 20


    ''' <summary>
    ''' ClearAll runs on load because the handlers below change only FillColor, and that colour is
    ''' only painted once FillStyle is solid.
    ''' </summary>
    Private Sub MPUTest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 1101
        Me.Height = 775
        Me.TopMost = True
        ElementeAnpassen()
        ClearAll()
    End Sub
    Private Sub MPUTest_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Main is set back to maximised whenever this dialog closes.
        Main.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub MPUTest_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Every size change, maximising included, recomputes all sizes and positions, so the lamp
        ' group keeps its proportions.
        ElementeAnpassen()
    End Sub
    Private Sub ClearAll()

        ' FillStyle is set along with the colour because a PowerPacks shape paints its FillColor
        ' only with a non-transparent fill style.
        OvalShape1.FillStyle = FillStyle.Solid
        OvalShape1.FillColor = Color.DarkGray
        OvalShape2.FillStyle = FillStyle.Solid
        OvalShape2.FillColor = Color.DarkGray
        OvalShape3.FillStyle = FillStyle.Solid
        OvalShape3.FillColor = Color.DarkGray
        OvalShape4.FillStyle = FillStyle.Solid
        OvalShape4.FillColor = Color.DarkGray
        OvalShape5.FillStyle = FillStyle.Solid
        OvalShape5.FillColor = Color.DarkGray
        OvalShape6.FillStyle = FillStyle.Solid
        OvalShape6.FillColor = Color.DarkGray
        OvalShape7.FillStyle = FillStyle.Solid
        OvalShape7.FillColor = Color.DarkGray
        OvalShape8.FillStyle = FillStyle.Solid
        OvalShape8.FillColor = Color.DarkGray
        OvalShape9.FillStyle = FillStyle.Solid
        OvalShape9.FillColor = Color.DarkGray
        OvalShape10.FillStyle = FillStyle.Solid
        OvalShape10.FillColor = Color.DarkGray
        RectangleShape1.FillStyle = FillStyle.Solid
        RectangleShape1.FillColor = Color.DarkGray
        RectangleShape2.FillStyle = FillStyle.Solid
        RectangleShape2.FillColor = Color.DarkGray

    End Sub
    ''' <summary>
    ''' Takes the lamp diameter kreisd as the smaller of what the height and the width allow, then
    ''' derives the gaps and an offset that centres the whole group along the other axis. Vertically
    ''' there are two lamp rows plus a pedal 1.5 diameters tall, so 3.5 diameters and 4 gaps;
    ''' horizontally there are five lamps and 6 gaps. All locals are Integers, so each Double result
    ''' is rounded when it is assigned.
    ''' </summary>
    Private Sub ElementeAnpassen()
        Dim Abstand As Integer
        Dim breite As Integer
        Dim Hoehe As Integer
        Dim kreisd As Integer
        Dim ybuffer As Integer
        Dim y As Integer
        Dim x As Integer

        Hoehe = ClientSize.Height - Me.MenuStrip1.Height
        breite = ClientSize.Width
        ' ybuffer first holds the diameter the height allows and is later reused as the horizontal
        ' offset; y first holds the diameter the width allows and later becomes the vertical
        ' offset.
        ybuffer = (Hoehe - 4 * ABSTANDY) / 3.5
        y = (breite - 6 * ABSTANDX) / 5
        ' Example with a 1083 x 728 client area and a 28-pixel menu: Hoehe 700, ybuffer
        ' (700-80)/3.5 = 177, y (1083-120)/5 = 193, so the height limits. Then kreisd 177, Abstand
        ' (700-619.5)/4 = 20, x = 20, ybuffer 541.5-442.5-60 = 39, and the first lamp sits at (59,
        ' 48).
        If ybuffer < y Then
            kreisd = ybuffer
            Abstand = (Hoehe - 3.5 * kreisd) / 4
            x = (breite - 5 * kreisd) / 6
            ' When the height limits, the horizontal gap is made equal to the vertical one,
            ' replacing the width-based value. The offset breite/2 - 2.5*kreisd - 3*x centres a
            ' row that is 5*kreisd + 6*x wide, and the rows start directly under the menu.
            x = Abstand
            ybuffer = breite / 2 - 2.5 * kreisd - 3 * x
            y = Me.MenuStrip1.Height
        Else
            kreisd = y
            Abstand = (Hoehe - 3.5 * kreisd) / 4
            x = (breite - 5 * kreisd) / 6
            ' When the width limits, both gaps take the width-based value. The vertical offset
            ' centres the 3.5 diameters and 4 gaps inside the area below the menu, and there is no
            ' horizontal offset.
            Abstand = x
            y = Hoehe / 2 - 1.75 * kreisd - 2 * Abstand + Me.MenuStrip1.Height
            ybuffer = 0
        End If

        OvalShape1.Size = New Size(kreisd, kreisd)
        OvalShape2.Size = OvalShape1.Size
        OvalShape3.Size = OvalShape1.Size
        OvalShape4.Size = OvalShape1.Size
        OvalShape5.Size = OvalShape1.Size
        OvalShape6.Size = OvalShape1.Size
        OvalShape7.Size = OvalShape1.Size
        OvalShape8.Size = OvalShape1.Size
        OvalShape9.Size = OvalShape1.Size
        OvalShape10.Size = OvalShape1.Size

        ' The first row sits one gap below the top offset and the second row one gap and one
        ' diameter lower; each column is x + kreisd to the right of the previous one.
        OvalShape1.Location = New Point(ybuffer + x, y + Abstand)
        OvalShape2.Location = New Point(ybuffer + 2 * x + kreisd, y + Abstand)
        OvalShape3.Location = New Point(ybuffer + 3 * x + 2 * kreisd, y + Abstand)
        OvalShape4.Location = New Point(ybuffer + 4 * x + 3 * kreisd, y + Abstand)
        OvalShape5.Location = New Point(ybuffer + 5 * x + 4 * kreisd, y + Abstand)
        OvalShape6.Location = New Point(ybuffer + x, y + 2 * Abstand + kreisd)
        OvalShape7.Location = New Point(ybuffer + 2 * x + kreisd, y + 2 * Abstand + kreisd)
        OvalShape8.Location = New Point(ybuffer + 3 * x + 2 * kreisd, y + 2 * Abstand + kreisd)
        OvalShape9.Location = New Point(ybuffer + 4 * x + 3 * kreisd, y + 2 * Abstand + kreisd)
        OvalShape10.Location = New Point(ybuffer + 5 * x + 4 * kreisd, y + 2 * Abstand + kreisd)
        ' Pedals are kreisd/1.5 wide and 1.5*kreisd tall and start one gap below the second row.
        ' Shifting them by half the width difference centres them under the first and fifth
        ' columns; with kreisd 177 they are 118 wide and shifted by 29.5.
        RectangleShape1.Size = New Size(kreisd / 1.5, kreisd * 1.5)
        RectangleShape2.Size = RectangleShape1.Size
        RectangleShape1.Location = New Point(ybuffer + x + (kreisd - kreisd / 1.5) / 2, y + 3 * Abstand + 2 * kreisd)
        RectangleShape2.Location = New Point(ybuffer + 5 * x + 4 * kreisd + (kreisd - kreisd / 1.5) / 2, y + 3 * Abstand + 2 * kreisd)

        ' The hint spans columns two to four, three diameters and two gaps wide, and its top is
        ' half a diameter below the top of the pedals.
        LabelHinweis.Location = New Point(ybuffer + 2 * x + kreisd, y + 3 * Abstand + 2.5 * kreisd)
        LabelHinweis.Width = 3 * kreisd + 2 * x
    End Sub
    ''' <summary>
    ''' Codes 200 and 201 light the right and left pedal, and 204 to 208 each light one lamp in each
    ''' row, in the same colours the mouse handlers use; 202 and 203 only change the text. A known
    ''' code clears nothing, so shapes lit by earlier presses stay lit until an unknown code
    ''' arrives, which shows the prompt and resets every shape through ClearAll. Antwort is an
    ''' Object, so the Case comparisons are late bound.
    ''' </summary>
    Public Sub MPU_WartenHardwareTest(ByVal status As Object, ByVal Antwort As Object)

        LabelHinweis.ForeColor = Color.Red
        LabelHinweis.BackColor = Color.LemonChiffon
        Select Case Antwort
            Case 200
                LabelHinweis.Text = "Gaspedal betätigt!"
                RectangleShape2.FillColor = Color.White
            Case 201
                LabelHinweis.Text = "Bremspedal betätigt!"
                RectangleShape1.FillColor = Color.White
            Case 202
                LabelHinweis.Text = "Taste für Hohen Ton betätigt!"
            Case 203
                LabelHinweis.Text = "Taset für Tiefen Ton betätigt!"
            Case 204
                LabelHinweis.Text = "Taste für Rot betätigt!"
                OvalShape7.FillColor = Color.Red
                OvalShape4.FillColor = Color.Red
            Case 205
                LabelHinweis.Text = "Taste für Blau betätigt!"
                OvalShape6.FillColor = Color.Blue
                OvalShape3.FillColor = Color.Blue
            Case 206
                LabelHinweis.Text = "Taste für Gelb betätigt!"
                OvalShape8.FillColor = Color.Yellow
                OvalShape5.FillColor = Color.Yellow
            Case 207
                LabelHinweis.Text = "Taste für Weiß betätigt!"
                OvalShape9.FillColor = Color.White
                OvalShape2.FillColor = Color.White
            Case 208
                LabelHinweis.Text = "Taste für Grün betätigt!"
                OvalShape10.FillColor = Color.Green
                OvalShape1.FillColor = Color.Green
            Case Else
                LabelHinweis.Text = "Zum Testen der Hardware bitte die Tasten betätigen."
                ClearAll()
        End Select

    End Sub

    ''' <summary>
    ''' Each mouse handler pair shows a shape's colour while the button is held and resets only that
    ''' shape to dark grey on release, leaving the label and the other shapes alone.
    ''' </summary>
    Private Sub OvalShape1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape1.MouseDown
        OvalShape1.FillColor = Color.Green
    End Sub

    Private Sub OvalShape1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape1.MouseUp
        OvalShape1.FillColor = Color.DarkGray
    End Sub

    Private Sub OvalShape2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape2.MouseDown
        OvalShape2.FillColor = Color.White
    End Sub

    Private Sub OvalShape2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape2.MouseUp
        OvalShape2.FillColor = Color.DarkGray
    End Sub


    Private Sub OvalShape3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape3.MouseDown
        OvalShape3.FillColor = Color.Blue
    End Sub

    Private Sub OvalShape3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape3.MouseUp
        OvalShape3.FillColor = Color.DarkGray
    End Sub

    Private Sub OvalShape4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape4.MouseDown
        OvalShape4.FillColor = Color.Red
    End Sub

    Private Sub OvalShape4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape4.MouseUp
        OvalShape4.FillColor = Color.DarkGray
    End Sub

    Private Sub OvalShape5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape5.MouseDown
        OvalShape5.FillColor = Color.Yellow
    End Sub

    Private Sub OvalShape5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape5.MouseUp
        OvalShape5.FillColor = Color.DarkGray
    End Sub

    Private Sub OvalShape6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape6.MouseDown
        OvalShape6.FillColor = Color.Blue
    End Sub

    Private Sub OvalShape6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape6.MouseUp
        OvalShape6.FillColor = Color.DarkGray
    End Sub

    Private Sub OvalShape7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape7.MouseDown
        OvalShape7.FillColor = Color.Red
    End Sub

    Private Sub OvalShape7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape7.MouseUp
        OvalShape7.FillColor = Color.DarkGray
    End Sub

    Private Sub OvalShape8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape8.MouseDown
        OvalShape8.FillColor = Color.Yellow
    End Sub

    Private Sub OvalShape8_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape8.MouseUp
        OvalShape8.FillColor = Color.DarkGray
    End Sub

    Private Sub OvalShape9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape9.MouseDown
        OvalShape9.FillColor = Color.White
    End Sub

    Private Sub OvalShape9_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape9.MouseUp
        OvalShape9.FillColor = Color.DarkGray
    End Sub

    Private Sub OvalShape10_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape10.MouseDown
        OvalShape10.FillColor = Color.Green
    End Sub

    Private Sub OvalShape10_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OvalShape10.MouseUp
        OvalShape10.FillColor = Color.DarkGray
    End Sub

    Private Sub RectangleShape1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RectangleShape1.MouseDown
        RectangleShape1.FillColor = Color.White
    End Sub

    Private Sub RectangleShape1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RectangleShape1.MouseUp
        RectangleShape1.FillColor = Color.DarkGray
    End Sub

    Private Sub RectangleShape2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RectangleShape2.MouseDown
        RectangleShape2.FillColor = Color.White
    End Sub

    Private Sub RectangleShape2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RectangleShape2.MouseUp
        RectangleShape2.FillColor = Color.DarkGray
    End Sub

    ''' <summary>
    ''' The Gerätetest menu item passes MPU_TEST (2) and the Demomode starten item passes
    ''' MPU_HARDWARE_TEST (3); this form does not read these numbers itself.
    ''' </summary>
    Private Sub GerätetestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GerätetestToolStripMenuItem.Click
        Main.TestStarten(Main.MPU_TEST)
    End Sub

    Private Sub DemomodeStartenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DemomodeStartenToolStripMenuItem.Click
        Main.TestStarten(Main.MPU_HARDWARE_TEST)
    End Sub

End Class
