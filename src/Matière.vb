' The editor of the list Genres (table Matière).
Public Class Matière
    Inherits EditeurListe

    ''' <summary>
    ''' Entries may run to 200 characters; Matière also names the column the list shows and sorts
    ''' on.
    ''' </summary>
    Public Sub New()
        MyBase.New("Matière", "Genres", "Nouveau genre :", 200, New MonnaieDBDataSetTableAdapters.MatièreTableAdapter())
    End Sub

    Protected Overrides Function Supprimer(valeur As String) As Boolean
        ' A False result keeps the genre and makes the editor warn.
        Return Accueil.Supprimer_Genre_Non_Utilise(valeur)
    End Function

    Protected Overrides Sub Recharger()
        Accueil.RECHARGER_MATIERE = True
    End Sub
End Class
