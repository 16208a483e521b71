' The editor of the list Emprunteurs (table Devises).
Public Class Devises
    Inherits EditeurListe

    ''' <summary>
    ''' New entries are capped at 50 characters; the table name also serves as the list's display
    ''' and sort column.
    ''' </summary>
    Public Sub New()
        MyBase.New("Devises", "Emprunteurs", "Nouvel emprunteur :", 50, New MonnaieDBDataSetTableAdapters.DevisesTableAdapter())
    End Sub

    Protected Overrides Function Supprimer(valeur As String) As Boolean
        ' A False result makes the editor keep the value and warn.
        Return Accueil.Supprimer_Emprunteur_Non_Utilise(valeur)
    End Function

    Protected Overrides Sub Recharger()
        Accueil.RECHARGER_DEVISE = True
    End Sub
End Class
