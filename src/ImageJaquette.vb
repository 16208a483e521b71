''' <summary>
''' Shows, in its own window, the image Accueil's AversPictureBox currently holds.
''' </summary>
Public Class ImageJaquette

    Private Sub ImageJaquette_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PictureBox1.Image = Accueil.AversPictureBox.Image
    End Sub
End Class
