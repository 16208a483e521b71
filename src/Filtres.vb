Public Class Filtres

    Private Sub Filtres_Load(sender As Object, e As EventArgs) Handles Me.Load
        If ComboBoxPossession.SelectedIndex = -1 Then ComboBoxPossession.SelectedIndex = 0
        If ComboBoxVu.SelectedIndex = -1 Then ComboBoxVu.SelectedIndex = 0
    End Sub

    ' An empty criterion matches everything; a text matches the fields that contain it.
    Private Function Contient(t As TextBox) As String
        If Trim(t.Text) = "" Then Return "%"
        Return "%" & Trim(t.Text) & "%"
    End Function

    ' The criteria are kept in Accueil, in the order of FillByRequeteComplexe, so that
    ' "Réappliquer dernière recherche" replays them. A yes/no criterion is a pair of accepted
    ' values: "0"/"1" for Indifférent, "1"/"1" for Oui, "0"/"0" for Non.
    Private Sub ButtonRechercher_Click(sender As Object, e As EventArgs) Handles ButtonRechercher.Click
        With Accueil
            .SPAYS = Contient(TextBoxPays)
            .SPOSSESSION1 = If(ComboBoxPossession.Text = "Oui", "1", "0")
            .SPOSSESSION2 = If(ComboBoxPossession.Text = "Non", "0", "1")
            .SGENRE = Contient(TextBoxGenre)
            .SAPPRECIATION = Contient(TextBoxAppreciation)
            .SANNEE = Contient(TextBoxAnnee)
            .SVU1 = If(ComboBoxVu.Text = "Oui", "1", "0")
            .SVU2 = If(ComboBoxVu.Text = "Non", "0", "1")
            .SACTEURS = Contient(TextBoxActeurs)
            .SSUPPORT = Contient(TextBoxSupport)
            .SREALISATEUR = Contient(TextBoxRealisateur)
            .DERNIERE_RECHERCHE = "multi"
            .ReappliquerFiltreMulti()
        End With
    End Sub
End Class
