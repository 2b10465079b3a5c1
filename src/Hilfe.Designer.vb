<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Hilfe
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBoxHilfe = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TextBoxHilfe
        '
        Me.TextBoxHilfe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxHilfe.Multiline = True
        Me.TextBoxHilfe.Name = "TextBoxHilfe"
        Me.TextBoxHilfe.ReadOnly = True
        Me.TextBoxHilfe.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxHilfe.Text = "Reaktionstest" & vbCrLf & vbCrLf & _
            "1. Das Reaktionstestgerät anschließen; es wird beim Start selbst gesucht." & vbCrLf & _
            "2. Start drücken und das Gaspedal treten." & vbCrLf & _
            "3. Sobald das Hindernis oder die rote Ampel erscheint, so schnell wie möglich vom Gas auf die Bremse wechseln." & vbCrLf & _
            "4. Reaktionszeit und Umsetzzeit werden angezeigt; Auswertung zeigt den Anhalteweg." & vbCrLf & vbCrLf & _
            "Einstellungen: Startbildschirm, Transparenz des Hindernisses und Sprache."
        '
        'Hilfe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 300)
        Me.Controls.Add(Me.TextBoxHilfe)
        Me.Name = "Hilfe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Hilfe"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBoxHilfe As System.Windows.Forms.TextBox
End Class
