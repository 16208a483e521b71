''' <summary>
''' Lets the user pick one of the collections that OuvrirCollection lists and give it a new name.
''' The typed name is checked against the sequences that already exist, and the open record is
''' saved. The sequence and the records are then renamed, and the collection is reopened under its
''' new name when it is the one Accueil shows.
''' </summary>
Public Class RenommerCollection

    Private Sub RenommerCollection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OuvrirCollection.Lister(ListBox1)
        ListBox1.SelectedItem = Accueil.NOM_COLLEC_COURANTE
        TextBox1.Text = ""
    End Sub

    ' The steps of Accueil.Renommer_Collec_Demo for the chosen collection and the name typed.
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim nouveau_nom As String = Trim(TextBox1.Text)
        ' The name is trimmed, so a name made only of spaces counts as empty and is refused.
        If ListBox1.SelectedItem Is Nothing Or nouveau_nom = "" Then
            MsgBox("Veuillez choisir une vidéothèque et saisir son nouveau nom.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' When MaxSeq finds a value for the typed name, the rename stops before anything is saved
        ' or changed.
        If Accueil.SequenceTableAdapter.MaxSeq(nouveau_nom).HasValue Then
            MsgBox("La vidéothèque """ & nouveau_nom & """ existe déjà.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim ancien_nom As String = ListBox1.SelectedItem
        ' The open record is saved first, so its pending edits are in the database before the rows
        ' are renamed.
        Accueil.SaveEnregistrement()
        Accueil.SequenceTableAdapter.RenommerSequence(nouveau_nom, "", ancien_nom)
        Accueil.MonnaieTableAdapter.RenommerCollection(nouveau_nom, ancien_nom)
        ' Only the collection shown in Accueil needs reopening; any other is renamed in the
        ' database alone.
        If ancien_nom = Accueil.NOM_COLLEC_COURANTE Then OuvrirCollection.Afficher(nouveau_nom)
        Me.Close()
    End Sub
End Class
