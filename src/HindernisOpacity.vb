' Covers the movie area with a red layer whose opacity comes from Main, keeps the deer window
' shown above it, and passes key presses to Main.
Public Class HindernisOpacity
    Private Sub HindernisOpacity_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        HindernisReh.Show()
        HindernisReh.BringToFront()
    End Sub

    Private Sub HindernisOpacity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Main.Main_KeyDown(sender, e)
    End Sub

    Private Sub HindernisOpacity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = String.Empty
        Me.ControlBox = False
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        ' The division gives a fraction, so a setting of 40 yields an Opacity of 0.4.
        Me.Opacity = Main.HindernisTransparenz / 100
        Me.Location = New Point(Main.MovieLeft, Main.MovieTop)
        Me.Size = New Size(Main.MovieWidth, Main.MovieHeight)
    End Sub
End Class
