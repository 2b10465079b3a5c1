''' <summary>
''' Tests the evaluation dialog opened after a normal test run. They cover the distances derived
''' from the measured times, the vehicle type and speed input with its limits, the saving of changed
''' values to the config, and printing and help. Each test opens Auswertung through ImDialog from
''' ButtonAuswertung and drives it from the worker thread through Fenster.Invoke, so the modal
''' dialog stays open on the UI thread.
''' </summary>
Module WegberechnungTests

    ' Bei 50 km/h (Vorgabe ohne Config) ist der Reaktionsweg 50 km/h * Reaktionszeit / 3600.
    Public Sub TestAuswertungRechnetWegeAusGemessenenZeiten()
        Dim Fenster = MainMitGeraet()
        NormalerTest(Fenster)
        ' Both times are read in milliseconds, as the division by 1000 on the next line shows.
        Dim Reaktion = Global.Reaktionstest.Main.Reaktionszeit, Umsetzung = Global.Reaktionstest.Main.Umsetzzeit
        Dim Dialog = Global.Reaktionstest.My.MyProject.Forms.Auswertung
        ImDialog(Dialog, Sub() Fenster.ButtonAuswertung.PerformClick(),
                 Sub()
                     Warte(Function() Dialog.LabelReaktionszeitms.Text.StartsWith("tR"), 3000)
                     Gleich(Format(Reaktion / 1000, "tR = 0.000 s"), Dialog.LabelReaktionszeitms.Text, "Reaktionszeit")
                     ' Converting km/h to m/s (divided by 3.6) and ms to s (divided by 1000) gives
                     ' the factor 3600. For 250 ms: 50 * 250 / 3600 = 3.47, shown as "sR = 3.5 m".
                     Gleich(Format(50 * Reaktion / 3600, "sR = 0.0 m"), Dialog.LabelReaktionswegm.Text, "Reaktionsweg")
                     Gleich(Format(50 * Umsetzung / 3600, "sU = 0.0 m"), Dialog.LabelUmsetzwegm.Text, "Umsetzweg")
                     Pruefe(Dialog.LabelAnhaltewegm.Text.StartsWith("sAH = "), Dialog.LabelAnhaltewegm.Text)
                     ' Ein Klick auf einen Wert erklärt ihn in einer Meldung.
                     Fenster.Invoke(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Dialog.LabelAnhaltewegm, {EventArgs.Empty}))
                     Pruefe(Meldungen.Titel.Contains("Anhaltezeit/Anhalteweg"), "keine Hilfe zum Anhalteweg")
                     ' Die Weg-Zeit-Kurve behält ihren Maßstab, wenn nur sie neu gezeichnet wird.
                     Dim Ymax = GetType(Global.Reaktionstest.Auswertung).GetField("Ymax", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                     ' The work runs inside Invoke, so the private field Ymax is read on the UI
                     ' thread right after each repaint. The values before and after the second
                     ' repaint of PictureBoxRahmen1 must match.
                     Dim Massstab As Object() = Fenster.Invoke(Function()
                                                                   Dialog.Button3.PerformClick()
                                                                   Dialog.PictureBoxRahmen.Refresh()
                                                                   Dialog.PictureBoxRahmen1.Refresh()
                                                                   Dim Erst = Ymax.GetValue(Dialog)
                                                                   Dialog.PictureBoxRahmen1.Refresh()
                                                                   Return New Object() {Erst, Ymax.GetValue(Dialog)}
                                                               End Function)
                     Gleich(Massstab(0), Massstab(1), "Maßstab beim Neuzeichnen")
                     ZeigtDruckvorschau(Fenster, Dialog.PrintDocument1, Dialog.DruckvorschauToolStripMenuItem)
                 End Sub)
    End Sub

    ' LKW (Index 10: 4,5 m/s²); unlesbare Geschwindigkeit wird 50, 0 wird 1, zu hohe 200 (VMAX),
    ' ohne Änderung bleibt sie; beim Schließen werden die geänderten Werte in die Config geschrieben.
    Public Sub TestAuswertungLkwUndFalscheGeschwindigkeit()
        MitKonfig("", Sub(Datei)
                          Dim Fenster = MainMitGeraet()
                          NormalerTest(Fenster)
                          Dim Dialog = Global.Reaktionstest.My.MyProject.Forms.Auswertung
                          ImDialog(Dialog, Sub() Fenster.ButtonAuswertung.PerformClick(),
                                   Sub()
                                       Warte(Function() Dialog.LabelReaktionszeitms.Text.StartsWith("tR"), 3000)
                                       Fenster.Invoke(Sub() Dialog.ComboBoxFahrzeugart.SelectedIndex = 1)
                                       Gleich(Format(4.5, "0.# m/s²"), Dialog.LabelVerzoegerungWert.Text, "Verzögerung LKW")
                                       ' The braking distance is v²/(2a) with v in km/h, which
                                       ' gives v²/a/25.92. For 50 km/h and 4.5 m/s²: 2500 / 116.64
                                       ' = 21.43, shown as "sB = 21.4 m".
                                       Gleich(Format(50 * 50 / 4.5 / 25.92, "sB = 0.0 m"), Dialog.LabelBremswegm.Text, "Bremsweg LKW")
                                       For Each Eingabe In {"schnell", "0", "500", Nothing}
                                           Fenster.Invoke(Sub()
                                                              ' Focusing the box and then moving focus to another
                                                              ' control makes the dialog validate the typed text.
                                                              Dialog.TextBoxGeschwindigkeit.Focus()
                                                              If Eingabe IsNot Nothing Then Dialog.TextBoxGeschwindigkeit.Text = Eingabe
                                                              Dialog.ButtonZurück.Focus()
                                                          End Sub)
                                           ' For Nothing the box is left unchanged, so the 200
                                           ' km/h clamped from "500" must remain. In VB, Nothing =
                                           ' "schnell" is False, so the expected value is "200
                                           ' km/h".
                                           Gleich(If(Eingabe = "schnell", "50 km/h", If(Eingabe = "0", "1 km/h", "200 km/h")), Dialog.TextBoxGeschwindigkeit.Text, "Geschwindigkeit aus " & Eingabe)
                                       Next
                                       ' With the speed clamped to 200 km/h: 40000 / 116.64 =
                                       ' 342.94, shown as "sB = 342.9 m".
                                       Gleich(Format(200 * 200 / 4.5 / 25.92, "sB = 0.0 m"), Dialog.LabelBremswegm.Text, "Bremsweg bei 200")
                                   End Sub)
                          ' ImDialog has returned and the dialog is closed, so the config file now
                          ' holds what the dialog wrote on closing.
                          Dim Zeilen = IO.File.ReadAllLines(Datei)
                          Pruefe(Zeilen.Contains("Fahrzeugart = 1") AndAlso Zeilen.Contains("Geschwindigkeit = 200"), String.Join("|", Zeilen))
                      End Sub)
    End Sub

    ' Drucken geht über den Druckdialog (OK) an den PDF-Drucker; dazu die Hilfe aus dem Menü.
    Public Sub TestAuswertungDrucktUndZeigtHilfe()
        Dim Fenster = MainMitGeraet()
        NormalerTest(Fenster)
        Dim Dialog = Global.Reaktionstest.My.MyProject.Forms.Auswertung
        Dim Hilfe = Global.Reaktionstest.My.MyProject.Forms.Hilfe  ' My.Forms gilt je Thread
        ImDialog(Dialog, Sub() Fenster.ButtonAuswertung.PerformClick(),
                 Sub()
                     Fenster.Invoke(Sub() Dialog.HilfeToolStripMenuItem.PerformClick())
                     Pruefe(Hilfe.Visible, "keine Hilfe aus der Auswertung")
                     Dim Seiten = 0, Ende = 0
                     ' The counters are captured by the lambdas and are incremented on the UI
                     ' thread, where printing runs; the worker only polls them.
                     AddHandler Dialog.PrintDocument1.PrintPage, Sub() Seiten += 1
                     AddHandler Dialog.PrintDocument1.EndPrint, Sub() Ende += 1
                     ' BeginInvoke is used because the click opens a modal dialog, and a blocking
                     ' Invoke would leave the worker waiting until that dialog closed.
                     Fenster.BeginInvoke(New Action(Sub() Dialog.DruckenToolStripMenuItem1.PerformClick()))
                     Dim Druckdialog As Form = Nothing
                     Pruefe(Warte(Function()
                                      Druckdialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "DialogForm")
                                      Return Druckdialog IsNot Nothing
                                  End Function, 5000), "kein Druckdialog")
                     ' Setting DialogResult on a modal form closes it, which is the same as
                     ' pressing OK and starts the print.
                     Fenster.Invoke(Sub() Druckdialog.DialogResult = DialogResult.OK)
                     Pruefe(Warte(Function() Ende > 0, 10000), "nicht gedruckt")
                     ' The handlers were added just before printing, so this count covers only
                     ' this print job.
                     Gleich(1, Seiten, "gedruckte Seiten")
                     Hilfe.Close()
    End Sub)
    End Sub

End Module
