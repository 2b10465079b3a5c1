' Stand-in for the pedal device of the reaction tester (an Arduino on a serial port at 115200 baud),
' which this machine lacks. It opens the device end of a pseudo terminal made with socat, reads the
' commands the program writes and answers with the status codes and times, each on its own line.
' Pedal and key input comes as lines on standard input: "gas", "gas los", "bremse", "bremse los",
' "taster", and for the MPU test "hoch", "tief", "rot", "blau", "gelb", "weiss", "gruen".
' Times are measured from the signal the stand-in sends to the input that follows it.
' Start: mono Geraet.exe <pty>, e.g. /tmp/reaktionstest-geraet (see README).
Module Geraet

    Private Enum Phase
        Ruhe
        WartenGas       ' "2": waits for the gas pedal to be held
        Gruen           ' green, red follows after a random time
        Rot             ' red, waits for the gas pedal to be released
        Los             ' gas released, waits for the brake
        WartenTaster    ' "35": waits for the button on the device
        NurGruen        ' "30": green, red follows after a random time
        NurRot          ' red, waits for the brake
        Test2Bereit     ' "5": each tap on the gas pedal starts a trial
        Test2Gruen      ' green, red follows after a random time
        Test2Rot        ' red, waits up to 2 s for the brake
        Hardware        ' "9": reports the pedals
        Mpu             ' "8"/"10": reports the keys
    End Enum

    Private Const Firmware1 As Integer = 1
    Private Const Firmware2 As Integer = 3
    Private Const Zeitlimit As Integer = 2000

    Private Port As SerialPort
    Private ReadOnly Eingaben As New ConcurrentQueue(Of String)
    Private ReadOnly Uhr As Stopwatch = Stopwatch.StartNew()
    Private ReadOnly Zufall As New Random()
    Private Zustand As Phase = Phase.Ruhe
    Private Faellig As Long = Long.MaxValue
    Private Signal As Long
    Private Gas As Boolean
    Private Bremse As Boolean
    Private Reaktion As Integer
    Private Umsetzung As Integer

    Sub Main(ByVal args As String())
        Port = New SerialPort(args(0), 115200, Parity.None, 8, StopBits.One)
        Port.NewLine = vbCrLf
        Port.Open()
        Dim Leser As New Thread(Sub()
                                    Dim Zeile As String = Console.ReadLine()
                                    While Zeile IsNot Nothing
                                        Eingaben.Enqueue(Zeile.Trim().ToLowerInvariant())
                                        Zeile = Console.ReadLine()
                                    End While
                                    Eingaben.Enqueue("ende")
                                End Sub)
        Leser.IsBackground = True
        Leser.Start()

        Dim Befehl As String = ""
        Dim Zuletzt As Long
        Do
            If Port.BytesToRead > 0 Then
                Befehl &= Port.ReadExisting()
                Zuletzt = Uhr.ElapsedMilliseconds
            ElseIf Befehl <> "" AndAlso Uhr.ElapsedMilliseconds - Zuletzt > 30 Then
                ' Commands have no end mark; a pause of 30 ms closes one ("10", "30", "35").
                If Befehl = "10" OrElse Befehl = "30" OrElse Befehl = "35" Then
                    Ausfuehren(Befehl)
                Else
                    For Each Zeichen As Char In Befehl
                        Ausfuehren(Zeichen)
                    Next
                End If
                Befehl = ""
            End If
            Dim Eingabe As String = Nothing
            While Eingaben.TryDequeue(Eingabe)
                If Eingabe = "ende" Then Return
                Pedal(Eingabe)
            End While
            If Uhr.ElapsedMilliseconds >= Faellig Then Zeitablauf()
            Thread.Sleep(5)
        Loop
    End Sub

    Private Sub Senden(ByVal Wert As Integer)
        Port.WriteLine(Wert.ToString())
        Console.WriteLine("-> " & Wert)
    End Sub

    Private Sub Weiter(ByVal Neu As Phase, ByVal NachMs As Integer)
        Zustand = Neu
        Signal = Uhr.ElapsedMilliseconds
        Faellig = If(NachMs < 0, Long.MaxValue, Signal + NachMs)
    End Sub

    Private Function Vergangen() As Integer
        Return CInt(Uhr.ElapsedMilliseconds - Signal)
    End Function

    Private Sub Ausfuehren(ByVal Befehl As String)
        Console.WriteLine("<- " & Befehl)
        Select Case Befehl
            Case "1"
                Weiter(Phase.Ruhe, -1)
                Senden(45)
            Case "2"
                Senden(46)
                Weiter(Phase.WartenGas, -1)
                If Gas Then Pedal("gas")
            Case "3"
                Senden(Reaktion)
            Case "4"
                Senden(Umsetzung)
            Case "5"
                Senden(56)
                Weiter(Phase.Test2Bereit, -1)
            Case "6"
                Weiter(Phase.Ruhe, -1)
            Case "9"
                Senden(90)
                Senden(Firmware1)
                Senden(Firmware2)
                Weiter(Phase.Hardware, -1)
            Case "8", "10"
                Senden(100)
                Weiter(Phase.Mpu, -1)
            Case "30"
                Senden(32)
                Weiter(Phase.NurGruen, Zufall.Next(2000, 5000))
            Case "35"
                Weiter(Phase.WartenTaster, -1)
        End Select
    End Sub

    Private Sub Pedal(ByVal Eingabe As String)
        Select Case Eingabe
            Case "gas" : Gas = True
            Case "gas los" : Gas = False
            Case "bremse" : Bremse = True
            Case "bremse los" : Bremse = False
        End Select
        Select Case Zustand
            Case Phase.WartenGas
                If Eingabe = "gas" Then
                    Senden(47)
                    Weiter(Phase.Gruen, Zufall.Next(2000, 5000))
                End If
            Case Phase.Gruen
                If Eingabe = "gas los" Then Fehler(80)
                If Eingabe = "bremse" Then Fehler(81)
            Case Phase.Rot
                If Eingabe = "gas los" Then
                    Reaktion = Vergangen()
                    Weiter(Phase.Los, Zeitlimit)
                ElseIf Eingabe = "bremse" Then
                    Fehler(81)
                End If
            Case Phase.Los
                If Eingabe = "bremse" Then
                    Umsetzung = Vergangen()
                    Weiter(Phase.Ruhe, -1)
                    Senden(49)
                End If
            Case Phase.WartenTaster
                If Eingabe = "taster" Then
                    Senden(31)
                    Senden(32)
                    Weiter(Phase.NurGruen, Zufall.Next(2000, 5000))
                End If
            Case Phase.NurGruen
                If Eingabe = "bremse" Then Fehler(81)
            Case Phase.NurRot
                If Eingabe = "bremse" Then
                    Reaktion = Vergangen()
                    Weiter(Phase.Ruhe, -1)
                    Senden(34)
                End If
            Case Phase.Test2Bereit
                If Eingabe = "gas" Then
                    Senden(57)
                    Weiter(Phase.Test2Gruen, Zufall.Next(2000, 5000))
                End If
            Case Phase.Test2Rot
                If Eingabe = "bremse" Then Test2Ende(Vergangen())
            Case Phase.Hardware
                Select Case Eingabe
                    Case "gas" : Senden(91)
                    Case "gas los" : Senden(92)
                    Case "bremse" : Senden(95)
                    Case "bremse los" : Senden(96)
                End Select
            Case Phase.Mpu
                Dim Tasten As String() = {"gas", "bremse", "hoch", "tief", "rot", "blau", "gelb", "weiss", "gruen"}
                Dim Nummer As Integer = Array.IndexOf(Tasten, Eingabe)
                If Nummer >= 0 Then Senden(200 + Nummer)
        End Select
    End Sub

    Private Sub Zeitablauf()
        Select Case Zustand
            Case Phase.Gruen
                Senden(48)
                Weiter(Phase.Rot, Zeitlimit)
            Case Phase.Rot
                Fehler(82)
            Case Phase.Los
                Fehler(83)
            Case Phase.NurGruen
                Senden(33)
                Weiter(Phase.NurRot, Zeitlimit)
            Case Phase.NurRot
                Fehler(39)
            Case Phase.Test2Gruen
                Senden(58)
                Weiter(Phase.Test2Rot, Zeitlimit)
            Case Phase.Test2Rot
                Test2Ende(Zeitlimit)
        End Select
    End Sub

    Private Sub Test2Ende(ByVal Zeit As Integer)
        Weiter(Phase.Test2Bereit, -1)
        Senden(59)
        Senden(Zeit)
    End Sub

    Private Sub Fehler(ByVal Code As Integer)
        Weiter(Phase.Ruhe, -1)
        Senden(Code)
    End Sub

End Module
