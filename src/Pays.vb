' The editor of the list Classifications (table Pays).
Public Class Pays
    Inherits EditeurListe

    ''' <summary>
    ''' Entries may run to 200 characters; Pays also names the column the list shows and sorts on.
    ''' </summary>
    Public Sub New()
        MyBase.New("Pays", "Classifications", "Nouvelle classification :", 200, New MonnaieDBDataSetTableAdapters.PaysTableAdapter())
    End Sub

    Protected Overrides Function Supprimer(valeur As String) As Boolean
        ' A False result keeps the classification and makes the editor warn.
        Return Accueil.Supprimer_Public_Non_Utilise(valeur)
    End Function

    Protected Overrides Sub Recharger()
        Accueil.RECHARGER_PAYS = True
    End Sub
End Class
