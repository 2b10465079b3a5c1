' Stand-in for the WMI moniker "winmgmts:" that GetSerialPortNames binds with GetObject; there is
' no COM here. It answers only the query the program makes, Win32_SerialPort, with the machine's
' serial ports (Mono's list). A port's Description is the USB product name from /sys/class/tty,
' as an Arduino reports it, or "Arduino" for the port that the environment variable
' REAKTIONSTEST_ARDUINO names (the stand-in device behind socat); else "Serieller Anschluss".
Friend Module Wmi

    Public Class Win32_SerialPort
        Public DeviceID As String
        Public Description As String
    End Class

    Public Class WmiDienst
        Public Function ExecQuery(ByVal Abfrage As String) As List(Of Win32_SerialPort)
            Dim Ports As New List(Of Win32_SerialPort)
            If InStr(Abfrage, "Win32_SerialPort", CompareMethod.Text) = 0 Then Return Ports
            For Each Name As String In IO.Ports.SerialPort.GetPortNames()
                Dim Produkt = "/sys/class/tty/" & IO.Path.GetFileName(Name) & "/device/../product"
                Dim Port As New Win32_SerialPort With {.DeviceID = Name, .Description = "Serieller Anschluss"}
                If Name = Environment.GetEnvironmentVariable("REAKTIONSTEST_ARDUINO") Then
                    Port.Description = "Arduino"
                ElseIf IO.File.Exists(Produkt) Then
                    Port.Description = IO.File.ReadAllText(Produkt).Trim()
                End If
                Ports.Add(Port)
            Next
            Return Ports
        End Function
    End Class

    Public Function GetObject(ByVal PathName As String) As Object
        If PathName.StartsWith("winmgmts:", StringComparison.OrdinalIgnoreCase) Then Return New WmiDienst
        Return Interaction.GetObject(PathName)
    End Function

End Module
