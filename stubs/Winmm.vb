' Stand-in for the MCI string interface of winmm.dll (mciSendString), which is not to be had
' here. It shows no video: it keeps each opened film's state (file, mode, position, window) from
' the command strings and answers them as MCI does, with 0 or an MCI error code, writing replies
' into the caller's buffer. Every film counts as FILMLAENGE milliseconds long, since nothing here
' decodes video.
Friend Module Winmm

    Private Const MCIERR_UNRECOGNIZED_COMMAND As Integer = 261
    Private Const MCIERR_INVALID_DEVICE_NAME As Integer = 263
    Private Const MCIERR_FILE_NOT_FOUND As Integer = 275
    Private Const MCIERR_DUPLICATE_ALIAS As Integer = 289
    Private Const FILMLAENGE As Integer = 60000

    Private Class Film
        Public Datei As String
        Public Fenster As IntPtr
        Public Modus As String = "stopped"
        Public Wiederholen As Boolean
        Public Start As Integer
        Public ReadOnly Uhr As New Stopwatch
        Public Function Position() As Integer
            Dim p = Start + CInt(Uhr.ElapsedMilliseconds)
            If Wiederholen Then Return p Mod FILMLAENGE
            If p >= FILMLAENGE Then
                Uhr.Reset()
                Start = FILMLAENGE
                Modus = "stopped"
                Return FILMLAENGE
            End If
            Return p
        End Function
        Public Sub Anhalten(modus As String)
            Start = Position()
            Uhr.Reset()
            If Me.Modus <> "stopped" OrElse modus = "stopped" Then Me.Modus = modus
        End Sub
    End Class

    Private ReadOnly Filme As New Dictionary(Of String, Film)(StringComparer.OrdinalIgnoreCase)

    Friend Function mciSendString(ByVal lpstrCommand As String, ByRef lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer
        Dim antwort As String = ""
        Dim fehler = Ausfuehren(lpstrCommand, antwort)
        ' MCI writes the reply and a null character over the start of the caller's buffer.
        If uReturnLength > 0 Then
            Dim puffer = If(lpstrReturnString, "")
            antwort = Strings.Left(antwort & Chr(0), uReturnLength)
            lpstrReturnString = antwort & Mid(puffer, antwort.Length + 1)
        End If
        Return fehler
    End Function

    Private Function Ausfuehren(befehl As String, ByRef antwort As String) As Integer
        Dim datei As String = Nothing
        Dim q1 = befehl.IndexOf(Chr(34))
        If q1 >= 0 Then
            Dim q2 = befehl.IndexOf(Chr(34), q1 + 1)
            datei = befehl.Substring(q1 + 1, q2 - q1 - 1)
            befehl = befehl.Remove(q1, q2 - q1 + 1).Insert(q1, "datei")
        End If
        Dim w = befehl.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        If w.Length < 2 Then Return MCIERR_UNRECOGNIZED_COMMAND
        Dim verb = w(0).ToLowerInvariant()
        If verb = "open" Then
            If datei Is Nothing Then datei = w(1)
            If Not IO.File.Exists(datei) Then Return MCIERR_FILE_NOT_FOUND
            Dim f As New Film With {.Datei = datei}
            Dim aliasName = w(1)
            For i = 2 To w.Length - 2
                If w(i).ToLowerInvariant() = "alias" Then aliasName = w(i + 1)
                If w(i).ToLowerInvariant() = "parent" Then f.Fenster = New IntPtr(CLng(w(i + 1)))
            Next
            If Filme.ContainsKey(aliasName) Then Return MCIERR_DUPLICATE_ALIAS
            Filme(aliasName) = f
            Return 0
        End If
        If verb = "close" AndAlso w(1).ToLowerInvariant() = "all" Then
            Filme.Clear()
            Return 0
        End If
        Dim film As Film = Nothing
        If Not Filme.TryGetValue(w(1), film) Then Return MCIERR_INVALID_DEVICE_NAME
        Dim rest = String.Join(" ", w, 2, w.Length - 2).ToLowerInvariant()
        Select Case verb
            Case "close"
                Filme.Remove(w(1))
            ' set and put are accepted and do nothing here, whereas MCI applies them, for example
            ' the time format or the window rectangle.
            Case "set", "put"
            Case "play"
                Dim von = Array.IndexOf(w, "from")
                If von > 0 Then film.Start = CInt(w(von + 1)) Else film.Start = film.Position()
                If film.Start >= FILMLAENGE Then film.Start = 0
                film.Wiederholen = rest.Contains("repeat")
                film.Modus = "playing"
                film.Uhr.Restart()
            Case "resume"
                If film.Modus = "paused" Then
                    film.Modus = "playing"
                    film.Uhr.Restart()
                End If
            Case "pause"
                film.Anhalten("paused")
            Case "stop"
                film.Anhalten("stopped")
            Case "status"
                If rest = "length" Then
                    antwort = CStr(FILMLAENGE)
                ElseIf rest = "position" Then
                    antwort = CStr(film.Position())
                ElseIf rest = "mode" Then
                    film.Position()
                    antwort = film.Modus
                Else
                    ' Only length, position and mode are answered. MCI's status command knows many
                    ' more items.
                    Return MCIERR_UNRECOGNIZED_COMMAND
                End If
            Case "info"
                If rest <> "file" Then Return MCIERR_UNRECOGNIZED_COMMAND
                antwort = film.Datei
            Case "where"
                Dim fenster = Control.FromHandle(film.Fenster)
                If fenster Is Nothing Then Return MCIERR_UNRECOGNIZED_COMMAND
                ' The reply is always origin 0 0 with the parent window's client size, whatever
                ' rectangle is asked for. MCI tells the source and destination rectangles apart.
                antwort = "0 0 " & fenster.ClientSize.Width & " " & fenster.ClientSize.Height
            Case Else
                Return MCIERR_UNRECOGNIZED_COMMAND
        End Select
        Return 0
    End Function
End Module
