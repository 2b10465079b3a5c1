Imports System.IO
Imports System.Reflection

Public NotInheritable Class AboutBox1
    Private Sub AboutBox1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim AnwendungTitel As String
        Dim ClickOnceVersionText As String

        'Falls Sondertest ausgeführt wird Logo anpassen
        If Main.SondertestHeld = True Then
            ' Both branches assign the image, so the logo never depends on which image the
            ' designer loaded.
            LogoPictureBox.Image = My.Resources.LogobigblackHeld
        Else
            LogoPictureBox.Image = My.Resources.Kinder_StVO_1956_svg
        End If

        'ClickOnceversion auslesen
        Dim ClickOnceVersionInfo = ClickOnceVersion
        ' ClickOnceVersion yields "" when the application is not deployed through ClickOnce, so
        ' the suffix is left out.
        If ClickOnceVersionInfo = "" Then   'Falls ClickOnce nicht benutzt wird
            ClickOnceVersionText = ""
        Else
            ClickOnceVersionText = " - (VV:" & ClickOnceVersionInfo & ")"
        End If

        ' Überschrift des Fensters durch Titel der Anwendung festlegen
        If My.Application.Info.Title <> "" Then
            AnwendungTitel = My.Application.Info.Title
        Else    'Falls kein Titel verfügbar: Namen der Assembly verwenden
            ' Fallback for an empty Title attribute; the extension, if any, is stripped from the
            ' assembly name.
            AnwendungTitel = Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        ' A title of X gives the caption "X - Info".
        Me.Text = String.Format("{0} - Info", AnwendungTitel)

        ' Daten für Anwendungsinformationen auf diesem Tab einrichten
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = "Version: " & AssemblyVersion & ClickOnceVersionText
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        ' This check comes before the SondertestHeld branch, so an empty assembly description
        ' hides the special text as well.
        If My.Application.Info.Description = "" Then
            'Falls keine Beschreibung vorhanden ist, Textfeld ausblenden
            Me.TextBoxDescription.Visible = False
        Else
            Me.TextBoxDescription.Visible = True
            If Main.SondertestHeld = True Then   'Spezialtext zu Sondertest hinzufügen
                Dim SondertestText As String
                ' Any value of Sprache other than "de" selects the English sentence.
                If Main.Sprache = "de" Then
                    SondertestText = "Dieser Reaktionstest wurde für die Fa. Muster Motorradmode entwickelt."
                Else
                    SondertestText = "This reaction test was developed for the company Muster Motorradmode."
                End If
                ' Replaces the assembly description completely rather than appending to it.
                Me.TextBoxDescription.Text = SondertestText & vbNewLine & vbNewLine & _
                    "Muster GmbH" & vbNewLine & _
                    "Beispielstraße 1" & vbNewLine & _
                    "D-00000 Musterstadt" & vbNewLine & vbNewLine & _
                    "Telefon: +49 (000) 00 00-0" & vbNewLine & _
                    "Telefax: +49 (000) 00 00-00" & vbNewLine & vbNewLine & _
                    "info@muster.example" & vbNewLine & _
                    "www.muster.example"
            Else
                Me.TextBoxDescription.Text = My.Application.Info.Description
            End If
        End If
    End Sub

    Private Sub OKButton_Click(sender As Object, e As EventArgs) Handles OKButton.Click
        ' Closes the form on OK.
        Me.Close()
    End Sub

    Public Shared ReadOnly Property ClickOnceVersion() As String
        Get    'ClickOnce Version auslesen
            Dim EigeneClickOnceVersion As String = String.Empty
            Try
                ' CurrentDeployment throws InvalidDeploymentException when the application was not
                ' network deployed; the catch below then leaves the empty string.
                Dim ApplicationDeploymentVariable As Deployment.Application.ApplicationDeployment = Deployment.Application.ApplicationDeployment.CurrentDeployment
                If (Not (ApplicationDeploymentVariable) Is Nothing) Then
                    EigeneClickOnceVersion = ApplicationDeploymentVariable.CurrentVersion.ToString
                End If
            Catch InvalidDeploymentExceptionVariable As Deployment.Application.InvalidDeploymentException
                ' Zur Vorbereitung von Situationen, in denen die ClickOnce-Bereitstellungsinformationen
                ' möglicherweise nicht verfügbar sind
            End Try
            Return EigeneClickOnceVersion
        End Get
    End Property

    Public Shared ReadOnly Property AssemblyVersion() As String
        Get 'versucht Assembly Version auszulesen
            ' When no entry assembly is available, the property falls through and returns an empty
            ' string.
            Dim EntryAssembly As Assembly = System.Reflection.Assembly.GetEntryAssembly
            If Not (EntryAssembly Is Nothing) Then
                Dim EntryAssemblyName As AssemblyName = EntryAssembly.GetName(True)
                If Not (EntryAssemblyName Is Nothing) Then
                    Return EntryAssemblyName.Version.ToString()
                End If
            End If
            Return String.Empty
        End Get
    End Property

End Class
