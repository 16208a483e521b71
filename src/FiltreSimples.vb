Public Class FiltreSimples

    Private Sub FiltreSimples_Load(sender As Object, e As EventArgs) Handles Me.Load
        If ComboBoxChamp.SelectedIndex = -1 Then ComboBoxChamp.SelectedIndex = 0
    End Sub

    ' Possession and Vu take Oui or Non; the other fields a text that they contain.
    Private Function OuiNon() As Boolean
        Return ComboBoxChamp.Text = "Possession" Or ComboBoxChamp.Text = "Vu"
    End Function

    Private Sub ComboBoxChamp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxChamp.SelectedIndexChanged
        ComboBoxValeur.Items.Clear()
        If OuiNon() Then
            ComboBoxValeur.DropDownStyle = ComboBoxStyle.DropDownList
            ComboBoxValeur.Items.AddRange({"Oui", "Non"})
            ComboBoxValeur.SelectedIndex = 0
        Else
            ComboBoxValeur.DropDownStyle = ComboBoxStyle.DropDown
            ComboBoxValeur.Text = ""
        End If
    End Sub

    ' The search is kept in Accueil, so that "Réappliquer dernière recherche" replays it.
    Private Sub ButtonRechercher_Click(sender As Object, e As EventArgs) Handles ButtonRechercher.Click
        Accueil.CHAMPS_FILTRE = ComboBoxChamp.Text
        Accueil.VALEUR_FILTRE = If(OuiNon(), ComboBoxValeur.Text, "%" & Trim(ComboBoxValeur.Text) & "%")
        Accueil.DERNIERE_RECHERCHE = "simple"
        Accueil.ReappliquerFiltreSimple()
    End Sub
End Class
