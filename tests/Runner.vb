' Kleiner Testläufer: ruft jede öffentliche Sub der Test-Module auf, deren Name mit "Test" beginnt,
' und schließt mit der Zeile "N passed, N failed".
Module Runner

    <STAThread>
    Function Main(ByVal args As String()) As Integer
        Dim Bestanden = 0, Fehlgeschlagen = 0
        For Each Typ In GetType(Runner).Assembly.GetTypes().OrderBy(Function(t) t.Name)
            For Each Methode In Typ.GetMethods(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static)
                If Not Methode.Name.StartsWith("Test") Then Continue For
                If args.Length > 0 AndAlso Not (Typ.Name & "." & Methode.Name).Contains(args(0)) Then Continue For
                Try
                    Methode.Invoke(Nothing, Nothing)
                    Bestanden += 1
                    Console.WriteLine("PASS " & Typ.Name & "." & Methode.Name)
                Catch ex As Exception
                    Fehlgeschlagen += 1
                    Console.WriteLine("FAIL " & Typ.Name & "." & Methode.Name & ": " & If(ex.InnerException, ex).ToString())
                End Try
            Next
        Next
        Console.WriteLine(Bestanden & " passed, " & Fehlgeschlagen & " failed")
        Return If(Fehlgeschlagen = 0, 0, 1)
    End Function

    Sub Pruefe(ByVal Bedingung As Boolean, ByVal Meldung As String)
        If Not Bedingung Then Throw New Exception(Meldung)
    End Sub

    Sub Gleich(ByVal Erwartet As Object, ByVal Ist As Object, ByVal Meldung As String)
        If Not Object.Equals(Erwartet, Ist) Then Throw New Exception(Meldung & ": erwartet <" & CStr(Erwartet) & ">, ist <" & CStr(Ist) & ">")
    End Sub

    ' Lässt die Nachrichtenschleife laufen, bis die Bedingung gilt oder die Zeit um ist.
    Function Warte(ByVal Bedingung As Func(Of Boolean), Optional ByVal Millisekunden As Integer = 10000) As Boolean
        Dim Ende = Now.AddMilliseconds(Millisekunden)
        Do Until Bedingung()
            If Now > Ende Then Return False
            ' Nur der Oberflächen-Thread (STA) pumpt Nachrichten; ein Arbeiter-Thread wartet nur.
            If Threading.Thread.CurrentThread.GetApartmentState() = Threading.ApartmentState.STA Then Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    ' Öffnet einen modalen Dialog auf dem Oberflächen-Thread; der Ablauf läuft derweil auf einem
    ' Arbeiter-Thread, sobald der Dialog zu sehen ist, und der Dialog wird am Ende geschlossen.
    Sub ImDialog(ByVal Dialog As Form, ByVal Oeffnen As Action, ByVal Ablauf As Action)
        Dim Fehler As Exception = Nothing
        Dim Arbeiter As New Threading.Thread(Sub()
                                                 Try
                                                     Pruefe(Warte(Function() Dialog.IsHandleCreated AndAlso Dialog.Visible, 5000), Dialog.Name & " nicht offen")
                                                     Ablauf()
                                                 Catch ex As Exception
                                                     Fehler = ex
                                                 Finally
                                                     If Dialog.IsHandleCreated AndAlso Dialog.Visible Then Dialog.BeginInvoke(New Action(AddressOf Dialog.Close))
                                                 End Try
                                             End Sub)
        Arbeiter.Start()
        Oeffnen()
        Arbeiter.Join()
        If Fehler IsNot Nothing Then Throw Fehler
    End Sub

End Module
