Public Class SupprimerCollection

    Private Sub SupprimerCollection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OuvrirCollection.Lister(ListBox1)
    End Sub

    ' Deletes the chosen collection's sequence and records, as Accueil.Proposition_Suppression_CollecDemo
    ' does. When it was the current one, the first other one is opened (none left: the list empties).
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ListBox1.SelectedItem Is Nothing Then
            MsgBox("Veuillez choisir une vidéothèque.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim nom As String = ListBox1.SelectedItem
        If MsgBox("Voulez-vous supprimer la vidéothèque """ & nom & """ et toutes ses fiches ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Confirmation de suppression") <> MsgBoxResult.Yes Then Exit Sub
        Accueil.SaveEnregistrement()
        Accueil.SequenceTableAdapter.DeleteCollec(nom)
        Accueil.MonnaieTableAdapter.DeleteCollection(nom)
        ListBox1.Items.Remove(nom)
        If nom = Accueil.NOM_COLLEC_COURANTE Then OuvrirCollection.Afficher(If(ListBox1.Items.Count > 0, ListBox1.Items(0), nom))
        MsgBox("Vidéothèque """ & nom & """ supprimée avec succès")
        Me.Close()
    End Sub
End Class
