''' <summary>
''' Moves records from the current collection into another collection chosen from a list. Load fills
''' the list with every collection except the current one. The button saves through Accueil, gathers
''' the records from Fiches, and gives each one the target's next sequence number. It then resets
''' the source's sequence and refreshes the display and the total.
''' </summary>
Public Class CopierVersAutreBiblio

    Private Sub CopierVersAutreBiblio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OuvrirCollection.Lister(ListBox1)
        ' Removing the current collection means records can't be sent back to the collection they
        ' are already in.
        ListBox1.Items.Remove(Accueil.NOM_COLLEC_COURANTE)
    End Sub

    ' Each record moved takes the chosen collection's next number; both sequences follow.
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ListBox1.SelectedItem Is Nothing Then
            MsgBox("Veuillez choisir une vidéothèque.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim cible As String = ListBox1.SelectedItem
        Dim source As String = Accueil.NOM_COLLEC_COURANTE
        Accueil.SaveEnregistrement()
        For Each fiche As DataRow In Fiches()
            ' MaxSeq is read again on each pass, after the previous MettreAJourSequence call, so
            ' the numbers climb: with a maximum of 10, three records get 11, 12 and 13.
            Dim numero As Integer = Accueil.SequenceTableAdapter.MaxSeq(cible).Value + 1
            Accueil.MonnaieTableAdapter.METTRE_A_JOUR_SEQ(numero, cible, CInt(fiche("Seq")), fiche("Particularite").ToString, source)
            Accueil.SequenceTableAdapter.MettreAJourSequence(numero, cible)
        Next
        ' The source's sequence is reset to what ScalarQuery returns for the source once its
        ' records are gone.
        Accueil.SequenceTableAdapter.MettreAJourSequence(CInt(Accueil.MonnaieTableAdapter.ScalarQuery(source)), source)
        Accueil.AfficherTout(False)
        Accueil.maj_total()
        Me.Close()
    End Sub

    ' The current record; from the grid's context menu, the records of the rows holding a selected cell.
    Private Function Fiches() As List(Of DataRow)
        Dim grille As DataGridView = Accueil.MonnaieDataGridView
        Dim lignes As New List(Of DataRow)
        If Accueil.ORIGINE_MENU_CONTEXTUEL Then
            For Each cellule As DataGridViewCell In grille.SelectedCells
                Dim ligne As DataRow = CType(grille.Rows(cellule.RowIndex).DataBoundItem, DataRowView).Row
                ' A row with several selected cells is added only once.
                If Not lignes.Contains(ligne) Then lignes.Add(ligne)
            Next
        End If
        ' The current record is used when the call doesn't come from the context menu or no cell
        ' is selected. If there is no current record, the list stays empty and the loop does
        ' nothing.
        If lignes.Count = 0 AndAlso Accueil.MonnaieBindingSource.Current IsNot Nothing Then lignes.Add(CType(Accueil.MonnaieBindingSource.Current, DataRowView).Row)
        Return lignes
    End Function
End Class
