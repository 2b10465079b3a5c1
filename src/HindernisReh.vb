' Shows the deer image over the red layer's lower right corner and passes key presses to Main.
Public Class HindernisReh
    Private Sub HindernisReh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Main.Main_KeyDown(sender, e)
    End Sub

    Private Sub HindernisReh_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = String.Empty
        Me.ControlBox = False
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Me.BackColor = Color.Red
        ' Red areas turn see-through, leaving only the image visible.
        Me.TransparencyKey = Me.BackColor
        ' Depends on the red layer's Load having already set its bounds.
        Me.Location = New Point(HindernisOpacity.Left + HindernisOpacity.Width - Me.Width, HindernisOpacity.Top + HindernisOpacity.Height - Me.Height)
    End Sub

End Class
