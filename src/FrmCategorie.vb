' The editor of the list Types Support (table Categorie).
Public Class FrmCategorie
    Inherits EditeurListe

    ''' <summary>
    ''' Entries may run to 200 characters; Categorie is also the column the list shows and sorts on.
    ''' </summary>
    Public Sub New()
        MyBase.New("Categorie", "Types Support", "Nouveau type de support :", 200, New MonnaieDBDataSetTableAdapters.CategorieTableAdapter())
    End Sub

    Protected Overrides Function Supprimer(valeur As String) As Boolean
        ' A False result keeps the type and triggers the editor's warning.
        Return Accueil.Supprimer_Support_Non_Utilise(valeur)
    End Function

    Protected Overrides Sub Recharger()
        Accueil.RECHARGER_CATEGORIE = True
    End Sub
End Class
