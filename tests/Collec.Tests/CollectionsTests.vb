Imports System.Reflection
Imports System.Windows.Forms
Imports Collec

' Collections (vidéothèques) and record numbers: their dialogs as the menus open them, and the grid's context menu.
Public Class CollectionsTests

    ' Answers the next dialog, a T: fills its fields, presses its first button, and closes it when
    ' it stays open (a refusal). The wait lets the harness see a dialog just closed, to answer it again.
    Private Shared Sub Valider(Of T As Form)(Optional remplir As Action(Of T) = Nothing)
        Appli.Attendre(100)
        Appli.Reponses.Enqueue(Sub(frm)
                                   remplir?.Invoke(CType(frm, T))
                                   ' Posting the click lets it run in the dialog's own loop; if
                                   ' Button1 accepted, the dialog is already hidden and is not
                                   ' closed again.
                                   frm.BeginInvoke(Sub()
                                                       CType(frm.Controls("Button1"), Button).PerformClick()
                                                       If frm.Visible Then frm.Close()
                                                   End Sub)
                               End Sub)
    End Sub

    ' The collection's records in the database, "number title", by number.
    Private Shared Function Titres(f As Accueil, Optional collec As String = Nothing) As String
        ' Rows are sorted by Seq before joining, e.g. "1 Alien,2 Brazil"; a collection with no
        ' records gives "".
        Return String.Join(",", AccueilTests.Lignes(f, collec).Rows.Cast(Of DataRow)().OrderBy(Function(r) r("Seq")).Select(Function(r) r("Seq") & " " & r("Particularite").ToString()))
    End Function

    <Fact>
    Public Sub UneVideothequeCreeeDevientCouranteEtLOnRouvreLAutre()
        Appli.Lancer(Sub(f)
                         AccueilTests.Saisir(f, "Alien")
                         ' The name is typed with surrounding spaces, and the asserts below expect
                         ' it stored trimmed.
                         Valider(Of NouvelleCollection)(Sub(d) d.TextBox1.Text = " Séries ")
                         f.NouvelleCollectionToolStripMenuItem.PerformClick()
                         Assert.Equal("Séries", f.NOM_COLLEC_COURANTE)
                         ' The Ulong/ListItem/NCC setting keeps the current collection's name.
                         Assert.Equal("Séries", GetSetting("Ulong", "ListItem", "NCC", ""))
                         Assert.Equal("Séries", f.TextBoxCollecCourante.Text)
                         Assert.Equal(0, f.MonnaieDataGridView.RowCount)
                         AccueilTests.Saisir(f, "Dark")
                         ' Numbering starts again at 1 in the new collection.
                         Assert.Equal("1 Dark", Titres(f))
                         Valider(Of OuvrirCollection)(Sub(d) d.ListBox1.SelectedItem = "films demo")
                         f.OuvrirUneCollectionToolStripMenuItem.PerformClick()
                         Assert.Equal("films demo", f.NOM_COLLEC_COURANTE)
                         Assert.Equal("films demo", GetSetting("Ulong", "ListItem", "NCC", ""))
                         Assert.Equal("Alien", f.TextBoxParticularite.Text)
                         ' The counter shows the reopened collection's total, its one record.
                         Assert.Equal("1", f.ToolStripNbTotal.Text)
                         Assert.Equal("1 Alien", Titres(f))
                     End Sub)
    End Sub

    <Fact>
    Public Sub UneVideothequeSansNomOuDejaExistanteEstRefusee()
        Appli.Lancer(Sub(f)
                         Valider(Of NouvelleCollection)(Sub(d) d.TextBox1.Text = "  ")
                         f.NouvelleCollectionToolStripMenuItem.PerformClick()
                         ' The duplicate check ignores case: "FILMS DEMO" is refused against
                         ' "films demo".
                         Valider(Of NouvelleCollection)(Sub(d) d.TextBox1.Text = "FILMS DEMO")
                         f.NouvelleCollectionToolStripMenuItem.PerformClick()
                         Assert.Contains("Nouvelle vidéothèque|Veuillez saisir le nom de la nouvelle vidéothèque.", Appli.Messages)
                         Assert.Contains("Nouvelle vidéothèque|La vidéothèque ""FILMS DEMO"" existe déjà.", Appli.Messages)
                         Assert.Equal("films demo", f.NOM_COLLEC_COURANTE)
                         Dim t As New Collec.MonnaieDBDataSet.SequenceDataTable()
                         f.SequenceTableAdapter.Fill(t)
                         ' Neither refused name added a row to the Sequence table.
                         Assert.Equal(1, t.Rows.Count)
                     End Sub)
    End Sub

    <Fact>
    Public Sub RenommerLaVideothequeCouranteSaufVersUnNomPris()
        Appli.Lancer(Sub(f)
                         AccueilTests.Saisir(f, "Alien")
                         ' The collection is added directly through the adapter, skipping the
                         ' dialog.
                         f.SequenceTableAdapter.CreerNewCollection(0, "Séries", "")
                         ' "séries" differs from the existing "Séries" only by case and is
                         ' refused.
                         Valider(Of RenommerCollection)(Sub(d) d.TextBox1.Text = "séries")
                         f.RenommerUneVidéothèqueToolStripMenuItem.PerformClick()
                         Assert.Contains("Renommer une vidéothèque|La vidéothèque ""séries"" existe déjà.", Appli.Messages)
                         Assert.Equal("1 Alien", Titres(f, "films demo"))
                         Valider(Of RenommerCollection)(Sub(d) d.TextBox1.Text = "Classiques")
                         f.RenommerUneVidéothèqueToolStripMenuItem.PerformClick()
                         Assert.Equal("Classiques", f.NOM_COLLEC_COURANTE)
                         Assert.Equal("Classiques", GetSetting("Ulong", "ListItem", "NCC", ""))
                         Assert.Equal("Classiques", f.TextBoxCollecCourante.Text)
                         Assert.Equal("1 Alien", Titres(f, "Classiques"))
                         ' The renamed collection keeps the record and its counter, and the old
                         ' name has no sequence row left.
                         Assert.Equal(1, f.SequenceTableAdapter.MaxSeq("Classiques").Value)
                         Assert.False(f.SequenceTableAdapter.MaxSeq("films demo").HasValue)
                     End Sub)
    End Sub

    <Fact>
    Public Sub SupprimerLaVideothequeCouranteOuvreUneAutre()
        Appli.Lancer(Sub(f)
                         AccueilTests.Saisir(f, "Alien")
                         f.SequenceTableAdapter.CreerNewCollection(0, "Séries", "")
                         Valider(Of SupprimerCollection)(Sub(d) d.ListBox1.SelectedItem = "films demo")
                         ' The answers are consumed in order: the list dialog first, then Yes for
                         ' the confirmation.
                         Appli.Reponses.Enqueue(Appli.Repondre(DialogResult.Yes))
                         f.SupprimerUneCollectionToolStripMenuItem.PerformClick()
                         Assert.Contains(Appli.Messages, Function(m) m.EndsWith("|Vidéothèque ""films demo"" supprimée avec succès"))
                         ' No record is left after the only collection that had records is
                         ' deleted.
                         Assert.Equal(0, f.MonnaieTableAdapter.CountDeMonnaie().Value)
                         Assert.False(f.SequenceTableAdapter.MaxSeq("films demo").HasValue)
                         ' The remaining collection becomes current.
                         Assert.Equal("Séries", f.NOM_COLLEC_COURANTE)
                         Assert.Equal(0, f.MonnaieDataGridView.RowCount)
                     End Sub)
    End Sub

    <Fact>
    Public Sub DeplacerLaFicheOuLaSelectionDansUneAutreVideotheque()
        Appli.Lancer(Sub(f)
                         For Each titre In {"Alien", "Brazil", "Casablanca"}
                             AccueilTests.Saisir(f, titre)
                         Next
                         ' Séries starts with 4, so a record moved into it takes 5.
                         f.SequenceTableAdapter.CreerNewCollection(4, "Séries", "")
                         Valider(Of CopierVersAutreBiblio)(Sub(d)
                                                               ' The list offered excludes the current collection.
                                                               Assert.DoesNotContain("films demo", d.ListBox1.Items.Cast(Of String))
                                                               d.ListBox1.SelectedItem = "Séries"
                                                           End Sub)
                         ' Only the current record moves: Casablanca, the last one entered,
                         ' becomes 5 in Séries.
                         f.DéplacerDansUneAutreVidéothèqueToolStripMenuItem.PerformClick()
                         Assert.Equal("1 Alien,2 Brazil", Titres(f))
                         Assert.Equal("5 Casablanca", Titres(f, "Séries"))
                         ' films demo's counter drops from 3 to 2 after the move.
                         Assert.Equal(2, f.SequenceTableAdapter.MaxSeq("films demo").Value)
                         Assert.Equal(2, f.MonnaieDataGridView.RowCount)
                         ' Two selected rows, then a right click on one of them, as the mouse gives it to the grid.
                         Dim g = f.MonnaieDataGridView
                         g.Rows(0).Cells(1).Selected = True
                         g.Rows(1).Cells(1).Selected = True
                         Dim cellule = g.GetCellDisplayRectangle(1, 1, False)
                         ' OnMouseDown is protected, so reflection delivers the right button press
                         ' on row 1's cell.
                         GetType(DataGridView).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New MouseEventArgs(MouseButtons.Right, 1, cellule.X + 5, cellule.Y + 5, 0)})
                         f.ContextMenuStrip2.Show(g, cellule.Location)
                         Valider(Of CopierVersAutreBiblio)(Sub(d) d.ListBox1.SelectedItem = "Séries")
                         ' With two rows selected, the menu item moves both, and they take 6 and 7
                         ' after Séries' 5.
                         f.TransfererTSMenu.PerformClick()
                         f.ContextMenuStrip2.Close()
                         Assert.Equal("", Titres(f))
                         Assert.Equal("5 Casablanca,6 Alien,7 Brazil", Titres(f, "Séries"))
                         Assert.Equal(7, f.SequenceTableAdapter.MaxSeq("Séries").Value)
                         Assert.Equal(0, f.SequenceTableAdapter.MaxSeq("films demo").Value)
                         ' The context-menu flag is back to False once the action ends.
                         Assert.False(f.ORIGINE_MENU_CONTEXTUEL)
                     End Sub)
    End Sub

    <Fact>
    Public Sub UneFichePrendUnNumeroLibreMaisPasUnNumeroPris()
        Appli.Lancer(Sub(f)
                         For Each titre In {"Alien", "Brazil", "Casablanca"}
                             AccueilTests.Saisir(f, titre)
                         Next
                         ' Record 1, Alien, becomes the current record to renumber.
                         f.NaviguerVersFiche(1)
                         Valider(Of RenumFiche)(Sub(d) d.TextBox1.Text = "3")
                         f.RenuméroterLaFicheToolStripMenuItem.PerformClick()
                         Assert.Contains("Déplacer la fiche|Le numéro 3 est déjà attribué à une autre fiche.", Appli.Messages)
                         ' A free number is accepted even with a gap, and it raises the
                         ' collection's counter to 7.
                         Valider(Of RenumFiche)(Sub(d) d.TextBox1.Text = "7")
                         f.RenuméroterLaFicheToolStripMenuItem.PerformClick()
                         Assert.Equal("2 Brazil,3 Casablanca,7 Alien", Titres(f))
                         Assert.Equal(7, f.SequenceTableAdapter.MaxSeq("films demo").Value)
                         Assert.Equal("7", f.IDTextBox.Text)
                         Assert.Equal("Alien", f.TextBoxParticularite.Text)
                         ' The save before the reload meets the row its own query changed: no error is shown.
                         Assert.DoesNotContain(Appli.Messages, Function(m) m.StartsWith("Erreur|"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub ToutRenumeroterClasseParTitre()
        Appli.Lancer(Sub(f)
                         ' The titles mix case and an accented capital, to check the sort order
                         ' asserted below.
                         For Each titre In {"Zorro", "alien", "Metropolis", "Éléphant man"}
                             AccueilTests.Saisir(f, titre)
                         Next
                         ' With no fields to fill, the dialog's first button is simply pressed.
                         Valider(Of Renumerotation)()
                         f.ToutRenuméroterToolStripMenuItem.PerformClick()
                         ' Jet's order: case ignored, accented letters among the others.
                         Assert.Equal("1 alien,2 Éléphant man,3 Metropolis,4 Zorro", Titres(f))
                         ' The Num1 flags are reset: a second renumbering moves the records again.
                         AccueilTests.Saisir(f, "Brazil")
                         Valider(Of Renumerotation)()
                         f.ToutRenuméroterToolStripMenuItem.PerformClick()
                         ' Brazil, entered as 5, is moved to 2 by the second renumbering.
                         Assert.Equal("1 alien,2 Brazil,3 Éléphant man,4 Metropolis,5 Zorro", Titres(f))
                         Assert.Equal(5, f.SequenceTableAdapter.MaxSeq("films demo").Value)
                         Assert.Equal(5, f.MonnaieDataGridView.RowCount)
                     End Sub)
    End Sub

    ' The context menu of the grid: a right click makes the row current; its items act on it.
    <Fact>
    Public Sub LeMenuContextuelDeLaGrilleAgitSurLaLigneCliquee()
        Appli.Lancer(Sub(f)
                         AccueilTests.Saisir(f, "Alien")
                         AccueilTests.Saisir(f, "Brazil")
                         Dim g = f.MonnaieDataGridView
                         Assert.Same(f.ContextMenuStrip2, g.ContextMenuStrip)
                         ' OnCellMouseDown is protected, so reflection sends a right click at
                         ' column 1 of the given row.
                         Dim clicDroit = Sub(ligne As Integer) GetType(DataGridView).GetMethod("OnCellMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New DataGridViewCellMouseEventArgs(1, ligne, 5, 5, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))})
                         clicDroit(0)
                         Assert.Equal("Alien", f.TextBoxParticularite.Text)
                         ' The duplicate takes the next free number, 3.
                         f.DupliquerTSMenu.PerformClick()
                         Assert.Equal("1 Alien,2 Brazil,3 Alien", Titres(f))
                         f.DeplacerTSMenu.PerformClick()
                         ' No answer is queued for the RenumFiche dialog, so the harness cancels
                         ' it, and only its name is recorded.
                         Assert.Equal("RenumFiche", Appli.Messages.Last())
                         clicDroit(1)
                         Assert.Equal("Brazil", f.TextBoxParticularite.Text)
                         Appli.Reponses.Enqueue(Appli.Repondre(DialogResult.Yes))
                         f.SupprimerTSMenu.PerformClick()
                         ' Deleting record 2 leaves a gap, and the remaining numbers are not
                         ' compacted.
                         Assert.Equal("1 Alien,3 Alien", Titres(f))
                         g.SelectAll()
                         Appli.Reponses.Enqueue(Appli.Repondre(DialogResult.Yes))
                         ' With every row selected, one Yes deletes them all.
                         f.SupprimerTSMenu.PerformClick()
                         Assert.Equal("", Titres(f))
                         Assert.Equal(0, g.RowCount)
                     End Sub)
    End Sub
End Class
