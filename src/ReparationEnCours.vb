Public Class ReparationEnCours

    Private Sub ReparationEnCours_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = Accueil.LAB1
        Label2.Text = Accueil.LAB2
    End Sub

    'Les appelants ne laissent passer qu'un DoEvents avant un long travail : la fenêtre se dessine tout de suite.
    Private Sub ReparationEnCours_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.Refresh()
    End Sub

    'Mono : Close ne ferme pas cette fenêtre tant qu'une autre fenêtre modale est active (Secours) ; elle est libérée directement.
    Public Shadows Sub Close()
        Dispose()
    End Sub

End Class
