' Declares the reaction test's main window: its designer-created controls and timers, the serial
' port, and the fields that hold test state, timings, film paths and mode numbers, followed by the
' constructor and disposal. The WithEvents fields let event handlers in the class attach through
' Handles clauses. They stay Nothing until InitializeComponent has run in the constructor. Fields
' marked Shared belong to the class itself, so their values last as long as the process and other
' code can reach them as Main.Name. The film is driven through mciSendString, the string-command
' entry point of the Windows multimedia library (here its stand-in in stubs/Winmm.vb).
Imports System
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ResetRanglisteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReinerReaktionstestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_Held_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_Held_fenroNor_Reaktionszeit As System.Windows.Forms.Label
    Friend WithEvents lbl_Held_fenroNor As System.Windows.Forms.Label
    Friend WithEvents lbl_Held_Reaktionszeit As System.Windows.Forms.Label
    Friend WithEvents lbl_Held_fenroNor_Reaktionszeit_Wert As System.Windows.Forms.Label
    Friend WithEvents lbl_Held_Reaktionszeit_Wert As System.Windows.Forms.Label
    Friend WithEvents lbl_Held_fenroNor_ As System.Windows.Forms.Label
    Friend WithEvents lbl_Held_Ergebnis As System.Windows.Forms.Label
    Friend WithEvents lbl_Held_Neuer_Versuch As System.Windows.Forms.Label
    Friend WithEvents PictureBoxMovie1 As System.Windows.Forms.PictureBox

    Private filename As String
    Private filenameStart As String
    Private filenameWerbung As String
    Private retVal As Integer
    ''' <summary>
    ''' Starts as 128 spaces because a ByVal String passed to a Declare function is marshaled as a
    ''' writable ANSI buffer, and the called function can write its reply into that space.
    ''' </summary>
    Private retData As String = Space(128)
    ''' <summary>
    ''' Shared fields exist once per process rather than once per Main instance, so every form
    ''' instance would see and change the same values.
    ''' </summary>
    Private Shared _continue As Boolean
    Private Shared VideoNeustart As Boolean
    Private Shared _serialPort As SerialPort
    Public Shared PfadFilm As String
    Public Shared PfadStartfilm As String
    Public D As Boolean
    Private FirstStart As Boolean = False
    Private Hindernis As Boolean = False
    Private cntTimer1 As Integer
    Private cntTimer2 As Integer
    Private cntcomPort As Integer
    Private FehlerZeiger As Integer
    ''' <summary>
    ''' Has no size until an array is assigned, so it is Nothing before first use.
    ''' </summary>
    Private Buffer As Byte()
    Private COMFehler As String()
    Private ToRead As Integer
    Private ArduinoAntwort As String
    Private ArduinoVersion1 As String
    Private ArduinoVersion2 As String
    Private Lebenszeichen As Boolean
    Private PortName As String
    Private PortBeschreibung As String
    Private PortID As String
    Private TestZeiten As Integer
    Private FilmStartHand As Boolean
    Private MovieLength As Integer
    Private D_Gruen As Integer
    Private D_Rot As Integer
    Private D_Fertig As Integer
    ''' <summary>
    ''' Public Shared, so other classes can read and set the measured times and these settings
    ''' without holding a reference to the form.
    ''' </summary>
    Public Shared Reaktionszeit As Integer
    Public Shared Umsetzzeit As Integer
    Public Shared Zoom As Integer
    Public Shared HindernisTransparent As Boolean
    Public Shared ModeTest2 As Integer
    Public Shared FilmFillFlag As Integer
    Public Shared Sprache As String
    Private Fahren As Boolean
    Private ZufallLampe As Integer
    Public ZufallTon As Integer
    Private ZufallnOptAku As Integer
    Private nOptAku As Integer
    Private TimeNeustart As Integer
    Public Shared SondertestHeld As Boolean
    Public Shared ZeitStartbildschirm As Integer
    Public Shared ZeitStartbildschirmRetten As Integer
    Public Shared HindernisTransparenz As Integer
    Private SondertestHeldDemo As Boolean
    Private SondertestHeldDemoRun As Boolean
    Private SondertestHeldRun As Boolean
    Private ReaktionstestOnlyRun As Boolean
    Private CounterSondertestHeld As Integer
    Private FormHideFlag As Boolean = False
    Private toggle As Boolean = False
    ''' <summary>
    ''' As structures these start at their defaults, Color.Empty and the point (0, 0), until
    ''' assigned.
    ''' </summary>
    Private myColor As Color
    Private picBoxMovieLocation As Point
    Private picBoxMovie1Location As Point
    Private Eingeschlafen As Boolean = False
    Public Shared MovieLeft As Integer
    Public Shared MovieTop As Integer
    Public Shared MovieWidth As Integer
    Public Shared MovieHeight As Integer
    ''' <summary>
    ''' Declared without an As clause, so these are Object fields holding boxed Integers, and they
    ''' are ordinary writable fields rather than constants.
    ''' </summary>
    Public NORMALER_TEST = 0
    Public HARDWARE_TEST = 1
    Public MPU_TEST = 2
    Public MPU_HARDWARE_TEST = 3
    Public HELD_TEST = 4
    Public HELD_TEST_START = 5
    ''' <summary>
    ''' These reuse 4 and 5, the same numbers as HELD_TEST and HELD_TEST_START, so a mode value of 4
    ''' or 5 matches both names in any comparison.
    ''' </summary>
    Public REAKTIONSTEST_ONLY = 4
    Public REAKTIONSTEST_ONLY_START = 5

    ''' <summary>
    ''' InitializeComponent must run first, because it creates the controls and assigns the
    ''' WithEvents fields, and that assignment is what connects their Handles clauses.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container's components are released only on explicit disposal; when the call
            ' comes from the finalizer, disposing is False and managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed if releasing a component
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
