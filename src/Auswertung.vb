' Declares the state of the evaluation form: its designer-created controls and menu items, the
' selectable vehicle and road-condition texts, the help texts for each braking phase, and the
' numeric fields for times, distances and scaling values. The public shared fields hold vehicle
' type, speed, deceleration and user name at class level, so every instance sees the same values
' and any code can reach them without a form reference. The constructor only runs
' InitializeComponent, after all field initializers have already run. Dispose releases the
' components container and then the base form.
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.IO.Ports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Auswertung

    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Four vehicle type names, created anew for each form instance because this is an instance
    ''' field.
    ''' </summary>
    Dim FAHRZEUGE As String() = {"PKW", "LKW", "Motorrad", "Nix"}

    Private VMAX As Integer = 200   ' Obere Grenze
    Private VMIN As Integer = 1     ' Untere Grenze
    ''' <summary>
    ''' These two fields have no As clause, so they are typed Object and hold boxed Double values
    ''' (0.15 and 0.22); any arithmetic with them is resolved at run time through late binding.
    ''' </summary>
    Dim Schwellzeithydraulisch = 0.15
    Dim Schwellzeitdruckluft = 0.22

    Dim R_OBEN As Integer = 16
    Dim R_UNTEN As Integer = 29
    Dim R_LINKS As Integer = 33
    ''' <summary>
    ''' Unlike its three neighbours, R_RECHTS has no As Integer, so it is an Object holding the
    ''' boxed Integer 17.
    ''' </summary>
    Dim R_RECHTS = 17
    Dim HindernisZoomRetten As Integer

    ''' <summary>
    ''' Shared fields exist once for the class, not once per form, so a value set here stays in
    ''' place after a form is closed and is seen by the next instance.
    ''' </summary>
    Public Shared Fahrzeugart As Integer
    Public Shared Geschwindigkeit As Integer
    Public Shared Verzoegerung As Double
    Public Shared Benutzer As String

    Dim Verzoegerungindex As Double
    ''' <summary>
    ''' One As clause covers every name in the list, so all four are Double; the same holds for the
    ''' two lines below.
    ''' </summary>
    Dim Bremszeit, Anhaltezeit, Schwellzeit, Ansprechzeit As Double
    Dim Reaktionsweg, Umsetzweg, Schwellweg, Schwellweg2 As Double
    Dim Ansprechweg, Bremsweg, Anhalteweg As Double

    ''' <summary>
    ''' Created by its initializer when the form is constructed, before InitializeComponent runs,
    ''' and not placed in the components container.
    ''' </summary>
    Dim tt As New ToolTip

    Private niik As Integer
    Dim Wmax As Double

    Dim KurvenFlag As Integer = 0

    ''' <summary>
    ''' These fields have no numeric type, so values stored in them are boxed and every calculation
    ''' with them is late-bound; an expression mixing one of them with a Double yields an Object
    ''' that needs converting back.
    ''' </summary>
    Dim Speedmax, Waymax, Xmax, Ymax, RXmax, RYmax, ReaktionszeitRet, UmsetzzeitRet As Object
    Dim xScale, yScale, RxScale, RyScale As Object
    Dim RandLinks, RandOben As Object

    ''' <summary>
    ''' XSchritte and YSchritte are Double while their n-prefixed partners are Integer, so assigning
    ''' a fractional step such as 2.5 to nXSchritte would round it to 2 under banker's rounding.
    ''' </summary>
    Dim XSchritte, YSchritte As Double
    Dim nXSchritte, nYSchritte As Integer

    ''' <summary>
    ''' Eight general road-condition descriptions; the three lists below hold 11 car, 6 truck and 3
    ''' motorcycle descriptions, so any index used with one of them must stay below that array's
    ''' length.
    ''' </summary>
    Dim TextVerzoegerung As String() = {"Nasses Glatteis", "Glatteis", "Trockenes Glatteis", "Schneeglätte", "Verschmierte Fahrbahn", "Schneekette auf Eis", "Gestreute Schneefahrbahn", "Schnee festgefahren, M&S Reifen"}
    Dim TextVerzoegerungPKW As String() = {"Schlechte Wegstrecke", "Nasse Fahrbahn", "Nasser Asphalt", "Trockene Fahrbahn und M&S Reifen", "Beladen, trockener Beton", "Beladen, trockenes Pflaster", "Trockene Fahrbahn", "Gürtelreifen, griffige Fahrbahn", "ABS, trockene, saubere Fahrbahn", "Sportwagen, Gürtelreifen, griffige Fahrbahn", "Besonders griffige Fahrbahn"}
    Dim TextVerzoegerungLKW As String() = {"Beladen, Nässe, schleudernd", "Leicht beladen, Nässe, kräftig schleudernd", "Trockene Fahrbahn", "Unbeladen, trockene Fahrbahn", "Anhänger leer, trockene Fahrbahn", "Leicht, trockene Fahrbahn"}
    Dim TextVerzoegerungMOTORRAD As String() = {"Nur Hinterrad", "Nur Vorderrad", "Opt. Bremseinsatz"}

    ''' <summary>
    ''' Help texts use Chr(13), a carriage return, as their only line separator, and two in a row
    ''' leave an empty line between paragraphs. The closing paragraph here is repeated word for word
    ''' in Hilfe_Umsetz, so a change to it has to be made in both.
    ''' </summary>
    Dim Hilfe_Reaktion As String = "Reaktionszeit" & Chr(13) & "ist die Zeitspanne zwischen Wahrnehmen der Entscheidungsauslösung und dem Beginn der Betätigung der Betätigungseinrichtung (Fuß vom Gas nehmen)." & Chr(13) & Chr(13) & "In dieser Zeit legt das Fahrzeug den Reaktionsweg (roter Bereich) zurück." & Chr(13) _
        & Chr(13) & "Bei einem Autofahrer wird für die Reaktions- und Umsetzzeit die Dauer von einer Sekunde angenommen. Bei aufmerksamen, geübten Fahrern ist sie kürzer. Drogen, Alkohol und Medikamente verlängern sie deutlich. Die Reaktionszeit bestimmt maßgeblich die Länge des notwendigen Sicherheitsabstands."

    Dim Hilfe_Umsetz As String = "Umsetzzeit" & Chr(13) & "ist die Zeit vom Umsetzen des Gaspedals bis zum Beginn der Kraftwirkung auf die Betätigungseinrichtung bis zur jeweiligen Endstellung entsprechend der Betätigungskraft oder des Betätigungsweges (Fuß vom Gas auf Bremse)." & Chr(13) & Chr(13) & "In dieser Zeit legt das Fahrzeug den Umsetzweg (blauer Bereich) zurück." & Chr(13) _
        & Chr(13) & "Bei einem Autofahrer wird für die Reaktions- und Umsetzzeit die Dauer von einer Sekunde angenommen. Bei aufmerksamen, geübten Fahrern ist sie kürzer. Drogen, Alkohol und Medikamente verlängern sie deutlich. Die Reaktionszeit bestimmt maßgeblich die Länge des notwendigen Sicherheitsabstands."

    ''' <summary>
    ''' Hilfe_Ansprech and Hilfe_Schwell end with the same shared sentence, so keep the two in step
    ''' when editing.
    ''' </summary>
    Dim Hilfe_Ansprech As String = "Ansprechzeit ist die Zeit, die vom Beginn der Kraftwirkung auf die Betätigungseinrichtung bis zum Einsetzen der Bremskraft vergeht." & Chr(13) & Chr(13) & "In dieser Zeit legt das Fahrzeug den Ansprechweg (oranger Bereich) zurück." & Chr(13) _
        & Chr(13) & "Die Summe der Ansprech- und Schwelldauer dient der Beurteilung des Zeitverhaltens der Bremsanlage bis zum Erreichen der vollen Bremswirkung."

    Dim Hilfe_Schwell As String = "Schwellzeit ist die Zeit, die vom Einsetzen der Bremskraft bis zum Erreichen eines gewissen Wertes vergeht (75% des asymptotischen Wertes des Druckes im Radzylinder)" & Chr(13) & Chr(13) & "In dieser Zeit legt das Fahrzeug den Schwellhweg (grüner Bereich) zurück." & Chr(13) _
        & Chr(13) & "Die Summe der Ansprech- und Schwelldauer dient der Beurteilung des Zeitverhaltens der Bremsanlage bis zum Erreichen der vollen Bremswirkung."

    Dim Hilfe_Brems As String = "Bremszeit" & Chr(13) & "ist die Zeit, die das Fahrzeug bis zum Stillstand benötigt." & Chr(13) & Chr(13) & "Bremsweg ist der Weg den ein Fahrzeug während der Bremsdauer zurücklegt. Wenn der Beginn des Stillstehens das Ende der Bremsdauer bestimmt, dann nennt man den Weg Bremsweg bis zum Stillstand"

    Dim Hilfe_Anhalte As String = "Anhaltezeit" & Chr(13) & "ist die Zeit, die ein Fahrzeug vom Zeitpunkt des Auftretens eines Hindernisses bis zum Stillstand zurücklegt." & Chr(13) & Chr(13) & "Anhalteweg ist die Strecke, die ein Fahrzeug vom Zeitpunkt des Auftretens eines Hindernisses bis zum Stillstand zurücklegt"

    ''' <summary>
    ''' Three values; index starts at 0, the first entry, and any index above 2 would throw
    ''' IndexOutOfRangeException.
    ''' </summary>
    Dim Diameter As Integer() = {10, 15, 20}
    Dim index As Integer = 0
    ''' <summary>
    ''' Their types match Fahrzeugart, Geschwindigkeit, Verzoegerungindex and Benutzer, but unlike
    ''' the Shared fields these belong to each form instance.
    ''' </summary>
    Private Fahrzeugart_Ein As Integer
    Private Geschwindigkeit_Ein As Integer
    Private Verzoegerungindex_Ein As Double
    Private Zoom_Ein As Integer
    Private Benutzer_Ein As String
    Private nTest_Ein As Integer

    ''' <summary>
    ''' All field initializers above run before this body, so arrays, texts and tt already exist
    ''' when InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base Dispose even if releasing the components throws. The
        ' container is only released when disposing is True, meaning an explicit Dispose call
        ' rather than finalization, and only when one was created.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
