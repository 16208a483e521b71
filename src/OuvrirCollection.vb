Public Class OuvrirCollection

    ' Fills the list with the collections' names (table Sequence).
    Public Shared Sub Lister(liste As ListBox)
        Dim collections As New MonnaieDBDataSet.SequenceDataTable()
        Accueil.SequenceTableAdapter.Fill(collections)
        liste.Items.Clear()
        For Each ligne As DataRow In collections.Rows
            liste.Items.Add(ligne("COL_TYPE").ToString)
        Next
    End Sub

    ' Makes the collection current (in memory and in setting NCC) and shows its records and totals.
    ' The list is refilled before the shown name changes: that box is bound to the current record.
    Public Shared Sub Afficher(nom As String)
        Accueil.NOM_COLLEC_COURANTE = nom
        SaveSetting("Ulong", "ListItem", "NCC", nom)
        Accueil.AfficherTout(False)
        Accueil.TextBoxCollecCourante.Text = nom
        Accueil.maj_total()
    End Sub

    Private Sub OuvrirCollection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Lister(ListBox1)
        ListBox1.SelectedItem = Accueil.NOM_COLLEC_COURANTE
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ListBox1.SelectedItem Is Nothing Then
            MsgBox("Veuillez choisir une vidéothèque.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Afficher(ListBox1.SelectedItem)
        Me.Close()
    End Sub
End Class
