''' <summary>
''' Start-up picture: shows Splash.png from beside the exe and closes itself after two seconds
''' or on a click.
''' </summary>
Public Class splash

    Private Sub splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PictureBox1.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Application.StartupPath & "\Splash.png")))
        ClientSize = PictureBox1.Image.Size
        Timer1.Enabled = True
    End Sub

    Private Sub closeit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick, PictureBox1.Click
        Timer1.Enabled = False
        Me.Close()
    End Sub

End Class
