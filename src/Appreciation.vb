' The editor of the list Appréciations (table Couleur).
Public Class Appreciation
    Inherits EditeurListe

    ''' <summary>
    ''' Passes table Couleur, the title, the prompt, 50 and this list's own table adapter.
    ''' </summary>
    Public Sub New()
        MyBase.New("Couleur", "Appréciations", "Nouvelle appréciation :", 50, New MonnaieDBDataSetTableAdapters.CouleurTableAdapter())
    End Sub

    ''' <summary>
    ''' Returns the Boolean from Accueil's delete check unchanged.
    ''' </summary>
    Protected Overrides Function Supprimer(valeur As String) As Boolean
        Return Accueil.Supprimer_Appreciation_Non_Utilise(valeur)
    End Function

    ''' <summary>
    ''' Only raises Accueil's reload flag for the Couleur list.
    ''' </summary>
    Protected Overrides Sub Recharger()
        Accueil.RECHARGER_COULEUR = True
    End Sub
End Class
