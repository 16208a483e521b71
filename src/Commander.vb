''' <summary>
''' Opens the order page through Accueil.LancerPageWeb3, or calls Accueil.ContacterAuteur when the
''' user asks for information.
''' </summary>
Public Class Commander

    Private Sub ButtonCommander_Click(sender As Object, e As EventArgs) Handles ButtonCommander.Click
        Accueil.LancerPageWeb3("https://www.videotheque-logiciel.example/commander.html")
    End Sub

    Private Sub ButtonInformations_Click(sender As Object, e As EventArgs) Handles ButtonInformations.Click
        Accueil.ContacterAuteur()
    End Sub
End Class
