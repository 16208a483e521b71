''' <summary>
''' Copies the main Accueil form's title and current version into the about box labels on load.
''' </summary>
Public Class AboutBox

    Private Sub AboutBox_Load(sender As Object, e As EventArgs) Handles Me.Load
        LabelTitre.Text = Accueil.Text
        LabelVersion.Text = "Version " & Accueil.VERSION_COURANTE
    End Sub
End Class
