Public Class NouvelleCollection

    Private Sub NouvelleCollection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Text = ""
    End Sub

    ' Refuses an empty name and the name of an existing collection, else creates the collection
    ' as init_accueil_load does and opens it (empty).
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim nom As String = Trim(TextBox1.Text)
        If nom = "" Then
            MsgBox("Veuillez saisir le nom de la nouvelle vidéothèque.", MsgBoxStyle.Exclamation, "Nouvelle vidéothèque")
            Exit Sub
        End If
        If Accueil.SequenceTableAdapter.MaxSeq(nom).HasValue Then
            MsgBox("La vidéothèque """ & nom & """ existe déjà.", MsgBoxStyle.Exclamation, "Nouvelle vidéothèque")
            Exit Sub
        End If
        Accueil.SequenceTableAdapter.CreerNewCollection(0, nom, "")
        OuvrirCollection.Afficher(nom)
        Me.Close()
    End Sub
End Class
