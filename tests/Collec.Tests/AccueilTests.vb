Imports System.Windows.Forms
Imports Collec

' The main window's record jobs, through Accueil as the start makes it.
Public Class AccueilTests

    ''' <summary>
    ''' With an empty data folder, the start must create the database file, the four folders under
    ''' Films, and the "films demo" collection whose sequence is still 0. The title test looks for
    ''' "valuation" so that either "Évaluation" or "évaluation" passes.
    ''' </summary>
    <Fact>
    Public Sub LePremierDemarrageInstalleLaBaseEtLaCollection()
        Appli.Lancer(Sub(f)
                         Assert.True(File.Exists(Appli.CheminBase))
                         For Each dossier In {"Visu", "Affiches", "Config", "Sauvegardes"}
                             Assert.True(Directory.Exists(Path.Combine(Appli.Donnees, "Films", dossier)), dossier)
                         Next
                         Assert.Equal("films demo", f.NOM_COLLEC_COURANTE)
                         Assert.Equal(0, f.SequenceTableAdapter.MaxSeq("films demo").Value)
                         Assert.Contains("valuation", f.Text)
                         ' Messages is a collection of texts, so this passes only when one of them
                         ' equals "NouvelleCollection" exactly, not when it merely contains it.
                         Assert.Contains("NouvelleCollection", Appli.Messages)
                     End Sub)
    End Sub
    ' Rows of the collection in the database, as the adapter reads them.
    Friend Shared Function Lignes(f As Accueil, Optional collec As String = Nothing) As DataTable
        ' A fresh table and adapter on the form's connection string read the database file itself,
        ' not the form's in-memory DataSet, so an edit shows here only once it has been written.
        ' With no collection given, the form's current one is read.
        Dim t As New Collec.MonnaieDBDataSet.MonnaieDataTable()
        Dim a As New Collec.MonnaieDBDataSetTableAdapters.MonnaieTableAdapter()
        a.Connection.ConnectionString = f.CNXSTRING
        a.FillByCOLLECTYPE(t, If(collec, f.NOM_COLLEC_COURANTE))
        Return t
    End Function

    ' A statement run on the database beside the program (a trigger makes it refuse a write, as a constraint would).
    Friend Shared Sub Base(f As Accueil, sql As String)
        ' The statement runs on the form's own adapter connection, so it reaches the same file the
        ' form writes. The connection is opened just for this one statement and closed again,
        ' leaving it as the adapter expects.
        Dim c = f.MonnaieTableAdapter.Connection
        Dim cmd = c.CreateCommand()
        cmd.CommandText = sql
        c.Open()
        cmd.ExecuteNonQuery()
        c.Close()
    End Sub

    ' A record typed by hand: menu Fiche > Nouvelle Fiche > Saisir manuellement, then saved.
    Friend Shared Sub Saisir(f As Accueil, titre As String, Optional genre As String = "Drame")
        ' Each call types one record and saves it through the navigator's save item, so after n
        ' calls the records carry the numbers 1 to n in a new collection.
        f.SaisieManuelleToolStripMenuItem.PerformClick()
        f.TextBoxParticularite.Text = titre
        f.MatièreComboBox.Text = genre
        f.MonnaieBindingNavigatorSaveItem.PerformClick()
        Appli.Attendre(50)
    End Sub

    ''' <summary>
    ''' Two records are entered, one saved by the navigator and one by the menu. Each combo's text
    ''' must land in its own column: the Couleur combo lands in Epoque and the Diametre box in
    ''' Diametre. The sequence must end at 2.
    ''' </summary>
    <Fact>
    Public Sub UneFicheSaisieEstNumeroteeAvecSesValeursParDefautEtSesListes()
        Appli.Lancer(Sub(f)
                         f.SaisieManuelleToolStripMenuItem.PerformClick()
                         Assert.Equal("1", f.IDTextBox.Text)
                         f.TextBoxParticularite.Text = "Alien"
                         f.MatièreComboBox.Text = "Science-fiction"
                         f.PaysComboBox.Text = "Adultes"
                         f.ComboBoxCategorie.Text = "Blu-ray"
                         f.CouleurComboBox.Text = "Culte"
                         f.TxtboxDiametre.Text = "Ridley Scott"
                         f.MonnaieBindingNavigatorSaveItem.PerformClick()
                         ' The add item is a split button; PerformButtonClick fires its main part,
                         ' which must save the first record and number the next one 2.
                         f.BindingNavigatorAddNewItem.PerformButtonClick()
                         Assert.Equal("2", f.IDTextBox.Text)
                         f.TextBoxParticularite.Text = "Brazil"
                         f.EnregistrerToolStripMenuItem.PerformClick()
                         Dim t = Lignes(f)
                         Assert.Equal(2, t.Rows.Count)
                         ' Find looks up the key value, here the number 1 that the first record
                         ' was given.
                         Dim alien = t.Rows.Find(1)
                         Assert.Equal("Alien", alien("Particularite"))
                         Assert.Equal("Science-fiction", alien("Matière"))
                         Assert.Equal("Adultes", alien("Pays"))
                         Assert.Equal("Blu-ray", alien("Categorie"))
                         Assert.Equal("Culte", alien("Epoque"))
                         Assert.Equal("Ridley Scott", alien("Diametre"))
                         Assert.Equal(2, f.SequenceTableAdapter.MaxSeq(f.NOM_COLLEC_COURANTE).Value)
                         ' Each of the four list tables passes when any of its rows holds any of
                         ' the four typed values, so every list must have taken in at least one
                         ' new entry.
                         For Each liste In {"Matière", "Pays", "Categorie", "Couleur"}
                             Assert.Contains(f.MonnaieDBDataSet.Tables(liste).Rows.Cast(Of DataRow)(), Function(r) {"Science-fiction", "Adultes", "Blu-ray", "Culte"}.Contains(r(0).ToString()))
                         Next
                     End Sub)
    End Sub
    <Fact>
    Public Sub LesValeursParDefautRemplissentLaNouvelleFiche()
        ' The second action runs before the start and stores the ListItem setting PD as "1"; the
        ' new record must then show possession ticked, quantity 1 and today's date, and keep them
        ' once saved.
        Appli.Lancer(Sub(f)
                         f.SaisieManuelleToolStripMenuItem.PerformClick()
                         Assert.True(f.CheckBoxPossession.Checked)
                         Assert.Equal("1", f.QuantitéTextBox.Text)
                         ' The text is parsed in the current culture, and .Date drops any time of
                         ' day, so only the day is compared.
                         Assert.Equal(Today, CDate(f.TxtBoxDateAcq.Text).Date)
                         f.TextBoxParticularite.Text = "Alien"
                         f.EnregistrerToolStripMenuItem.PerformClick()
                         Dim r = Lignes(f).Rows(0)
                         Assert.Equal(1, r("Possession"))
                         Assert.Equal(1, r("Qtite"))
                         Assert.Equal(Today, CDate(r("DateAcquisition")).Date)
                     End Sub, Sub()
                                  SaveSetting("Ulong", "ListItem", "PD", "1")
                              End Sub)
    End Sub

    <Fact>
    Public Sub LaFicheEstEnregistreeEnQuittantLaLigneEtEnFermant()
        ' Two saved records; the first is edited, then the grid moves to row 1, which must write
        ' "Alien 2" before the database is read.
        Appli.Lancer(Sub(f)
                         Saisir(f, "Alien")
                         Saisir(f, "Brazil")
                         f.MonnaieBindingSource.Position = 0
                         f.TextBoxParticularite.Text = "Alien 2"
                         f.MonnaieDataGridView.CurrentCell = f.MonnaieDataGridView.Rows(1).Cells(1)
                         Assert.Equal("Alien 2", Lignes(f).Rows.Find(1)("Particularite"))
                         ' A save that the database refuses says so, and the change stays for the next save.
                         Base(f, "CREATE TRIGGER refus BEFORE UPDATE ON Monnaie BEGIN SELECT RAISE(ABORT, 'refusé'); END")
                         ' The binding now stands on row 1, so this edit goes to record 2, the one
                         ' the trigger will refuse to update.
                         f.TextBoxParticularite.Text = "Brazil 2"
                         f.EnregistrerToolStripMenuItem.PerformClick()
                         ' (?s) lets the dot match line breaks, so a message titled "Erreur"
                         ' passes whatever lines it holds, as long as it ends with the trigger's
                         ' text.
                         Assert.Matches("^Erreur\|(?s).*refusé$", Appli.Messages.Last())
                         Base(f, "DROP TRIGGER refus")
                         ' Quitting must save the change that was refused earlier and dispose the
                         ' form. Lignes needs only the form's connection string and collection
                         ' name, so it still reads after the dispose.
                         f.QuitterToolStripMenuItem.PerformClick()
                         Assert.True(f.IsDisposed)
                         Assert.Equal("Brazil 2", Lignes(f).Rows.Find(2)("Particularite"))
                     End Sub)
    End Sub

    ' A click on a row of the grid, as the mouse gives it.
    Friend Shared Sub Cliquer(g As DataGridView, ligne As Integer, Optional colonne As Integer = 1)
        ' The rectangle is in the grid's client coordinates and covers the whole cell, not just
        ' its visible part; the click lands at its centre. For a cell that is not displayed the
        ' rectangle is empty, and the click falls at the grid's top-left corner.
        Dim r = g.GetCellDisplayRectangle(colonne, ligne, False)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        ' The protected handlers are called through reflection, down then up, so the grid runs its
        ' own hit test and row change as for a real click; setting CurrentCell would skip that
        ' path.
        For Each nom In {"OnMouseDown", "OnMouseUp"}
            GetType(DataGridView).GetMethod(nom, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {e})
        Next
        Appli.Attendre(100)
    End Sub

    ' A record being added is saved when it is left: by a click on another row, by the navigator,
    ' by another new record.
    <Fact>
    Public Sub UneNouvelleFicheEstEnregistreeQuandOnLaQuitte()
        ' Brazil, typed as a new record, is left by a click on row 0. It must be saved as record
        ' 2, without closing the window or adding a grid row, and the fields must show Alien
        ' again.
        Appli.Lancer(Sub(f)
                         Saisir(f, "Alien")
                         f.SaisieManuelleToolStripMenuItem.PerformClick()
                         f.TextBoxParticularite.Text = "Brazil"
                         Cliquer(f.MonnaieDataGridView, 0)
                         Assert.False(f.IsDisposed)
                         Assert.Equal("Brazil", Lignes(f).Rows.Find(2)("Particularite"))
                         Assert.Equal(2, f.MonnaieDataGridView.RowCount)
                         Assert.Equal(0, f.MonnaieDataGridView.CurrentCell.RowIndex)
                         Assert.Equal("Alien", f.TextBoxParticularite.Text)
                         ' The grid's Titre column shows the Particularite field, the same one the
                         ' title box edits.
                         Assert.Equal("Brazil", f.MonnaieDataGridView.Rows(1).Cells("Titre").Value)
                         f.SaisieManuelleToolStripMenuItem.PerformClick()
                         f.TextBoxParticularite.Text = "Casablanca"
                         ' A new record left through the navigator's first item must be saved too;
                         ' Casablanca then becomes record 3.
                         f.BindingNavigatorMoveFirstItem.PerformClick()
                         Appli.Attendre(100)
                         Assert.Equal("Alien", f.TextBoxParticularite.Text)
                         f.SaisieManuelleToolStripMenuItem.PerformClick()
                         f.TextBoxParticularite.Text = "Dune"
                         ' Starting one more new record leaves Dune, which must be saved as record
                         ' 4 before Eraserhead is typed.
                         f.SaisieManuelleToolStripMenuItem.PerformClick()
                         f.TextBoxParticularite.Text = "Eraserhead"
                         f.EnregistrerToolStripMenuItem.PerformClick()
                         ' All five titles must come back in the order they were entered, each
                         ' once, and the grid and the total label must both count 5.
                         Assert.Equal("Alien,Brazil,Casablanca,Dune,Eraserhead", String.Join(",", Lignes(f).Rows.Cast(Of DataRow).Select(Function(r) r("Particularite"))))
                         Assert.Equal(5, f.MonnaieDataGridView.RowCount)
                         Assert.Equal("5", f.ToolStripNbTotal.Text)
                     End Sub)
    End Sub

    ' A record whose genre is missing from the list of genres keeps it when it is only shown, then left.
    <Fact>
    Public Sub UneVisiteNeChangeAucunChamp()
        ' Fiches(2) writes both records with the genre "Drame". Showing record 2 and quitting must
        ' save nothing that empties or changes that genre.
        Appli.Lancer(Sub(f)
                         Cliquer(f.MonnaieDataGridView, 1)
                         f.QuitterToolStripMenuItem.PerformClick()
                         Assert.Equal("Drame,Drame", String.Join(",", Lignes(f).Rows.Cast(Of DataRow).Select(Function(r) r("Matière"))))
                     End Sub, Sub() Fiches(2))
    End Sub

    <Fact>
    Public Sub SupprimerUneOuPlusieursFiches()
        Appli.Lancer(Sub(f)
                         ' The first record of an empty collection, deleted before any row is clicked.
                         Saisir(f, "A")
                         ' One Yes answer is queued for each confirmation that the click is
                         ' expected to raise; the record is deleted before any grid row has been
                         ' clicked.
                         Appli.Reponses.Enqueue(Appli.Repondre(DialogResult.Yes))
                         f.SupprimerFicheToolStripMenuItem.PerformClick()
                         Assert.Equal(0, Lignes(f).Rows.Count)
                         For Each titre In {"A", "B", "C", "D"}
                             Saisir(f, titre)
                         Next
                         ' Row 0 holds A, so the navigator's delete item must remove A and leave
                         ' B, C, D.
                         f.MonnaieDataGridView.CurrentCell = f.MonnaieDataGridView.Rows(0).Cells(1)
                         Appli.Reponses.Enqueue(Appli.Repondre(DialogResult.Yes))
                         f.BindingNavigatorDeleteItem.PerformClick()
                         Assert.Equal("B,C,D", String.Join(",", Lignes(f).Rows.Cast(Of DataRow).Select(Function(r) r("Particularite"))))
                         ' The selection is cleared first so that only the two chosen rows, B and
                         ' C, are selected; the menu delete must remove both and leave D, with the
                         ' total label at 1.
                         f.MonnaieDataGridView.ClearSelection()
                         f.MonnaieDataGridView.Rows(0).Selected = True
                         f.MonnaieDataGridView.Rows(1).Selected = True
                         Appli.Reponses.Enqueue(Appli.Repondre(DialogResult.Yes))
                         f.SupprimerFicheToolStripMenuItem.PerformClick()
                         Assert.Equal("D", String.Join(",", Lignes(f).Rows.Cast(Of DataRow).Select(Function(r) r("Particularite"))))
                         Assert.Equal("1", f.ToolStripNbTotal.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub CopierUneFicheLaNumeroteALaSuite()
        Appli.Lancer(Sub(f)
                         ' The record is saved with genre SF; its quantity is then set to 2 before
                         ' it is copied twice, once by the toolbar button and once by the menu
                         ' item.
                         Saisir(f, "Alien", "SF")
                         f.QuantitéTextBox.Text = "2"
                         f.ToolStripButton1.PerformClick()
                         f.EnregistrerToolStripMenuItem.PerformClick()
                         f.CopierDansLaBibliothèqueCouranteToolStripMenuItem.PerformClick()
                         f.EnregistrerToolStripMenuItem.PerformClick()
                         Dim t = Lignes(f)
                         ' The original and both copies must share the genre and the quantity 2,
                         ' and each copy must take the next number, so the sequence reaches 3.
                         Assert.Equal(3, t.Rows.Count)
                         Assert.All(t.Rows.Cast(Of DataRow), Sub(r) Assert.Equal("SF", r("Matière")))
                         Assert.All(t.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(2, r("Qtite")))
                         Assert.Equal(3, f.SequenceTableAdapter.MaxSeq(f.NOM_COLLEC_COURANTE).Value)
                         ' A copy that the database refuses is not announced as copied.
                         Base(f, "CREATE TRIGGER refus BEFORE INSERT ON Monnaie BEGIN SELECT RAISE(ABORT, 'refusé'); END")
                         ' Messages is cleared so that Single sees only what this refused copy
                         ' shows: exactly one error message ending with the trigger's text, and no
                         ' message that the copy was made.
                         Appli.Messages.Clear()
                         f.ToolStripButton1.PerformClick()
                         Assert.Matches("^Erreur\|(?s).*refusé$", Assert.Single(Appli.Messages))
                     End Sub)
    End Sub
    ' Records written straight into the database before the start.
    Friend Shared Sub Fiches(n As Integer, Optional collec As String = "films demo")
        Dim b As New Collec.MonnaieDBDataSetTableAdapters.MonnaieTableAdapter()
        Directory.CreateDirectory(Path.GetDirectoryName(Appli.CheminBase))
        ' The empty database is copied from the test's output folder only when no file exists yet,
        ' so records already written stay. Both adapters are then pointed at that file through
        ' Jet.
        If Not File.Exists(Appli.CheminBase) Then File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DataMoviesDB.mdb"), Appli.CheminBase)
        b.Connection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Appli.CheminBase
        Dim s As New Collec.MonnaieDBDataSetTableAdapters.SequenceTableAdapter()
        s.Connection.ConnectionString = b.Connection.ConnectionString
        ' MaxSeq gives Nothing for a collection that has no sequence row, so the row is created at
        ' 0 before any record is added.
        If s.MaxSeq(collec) Is Nothing Then s.CreerNewCollection(0, collec, "")
        ' Record k gets the number k, the title "Film k" and the genre Drame, and its other fields
        ' are the same for every k. No record written here has the year 1999, so filtering on that
        ' year gives an empty grid.
        For k = 1 To n
            b.InsertDepuisExcel_2SansDate(CStr(k), collec, "Film " & k, "", "", "Drame", "", "", "", "", "", "", "", "2", "1", "10", "2000", "", "", "", "")
        Next
        ' The sequence is set to n so that the next new record is numbered n + 1; with Fiches(35),
        ' the first record typed is 36.
        s.MettreAJourSequence(n, collec)
    End Sub

    <Fact>
    Public Sub LeNavigateurLesTotauxEtAfficherTout()
        Appli.Lancer(Sub(f)
                         Assert.Equal("3", f.ToolStripNbTotal.Text)
                         Assert.Equal("6", f.ToolStripNbPossede.Text)
                         ' The comma is replaced by a point so that the amount matches in any
                         ' culture; StartsWith leaves room for a currency sign after it.
                         Assert.StartsWith("60.00", f.ToolStripTbTotalCollection.Text.Replace(",", "."))
                         f.BindingNavigatorMoveLastItem.PerformClick()
                         Assert.Equal("3", f.IDTextBox.Text)
                         f.BindingNavigatorMovePreviousItem.PerformClick()
                         Assert.Equal("Film 2", f.TextBoxParticularite.Text)
                         f.BindingNavigatorMoveFirstItem.PerformClick()
                         Assert.Equal("1", f.IDTextBox.Text)
                         ' Three ways to show everything: the menu item, a toolbar button, and a
                         ' click on the label, whose protected OnClick is reached through
                         ' reflection and raises its Click event. Before each one the grid is
                         ' emptied by the 1999 filter, the totals are recounted to 0, and the
                         ' label must be visible; afterwards all 3 rows must be back.
                         For Each afficher As Action In {Sub() f.AfficherToutToolStripMenuItem.PerformClick(),
                                                         Sub() f.ToolStripButton8.PerformClick(),
                                                         Sub() f.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.LabelAfficherTout, {EventArgs.Empty})}
                             f.MonnaieTableAdapter.FillByAnnee(f.MonnaieDBDataSet.Monnaie, "1999", f.NOM_COLLEC_COURANTE)
                             f.maj_total()
                             Assert.Equal("0", f.ToolStripNbTotal.Text)
                             Assert.True(f.LabelAfficherTout.Visible)
                             afficher()
                             Assert.Equal(3, f.MonnaieDataGridView.RowCount)
                         Next
                     End Sub, Sub() Fiches(3))
    End Sub

    <Fact>
    Public Sub LaVersionDEvaluationSArreteA35Fiches()
        ' With 35 records the limit is not reached yet; record 36 can still be entered, and then
        ' the check turns true. A further new record is refused, so the count stays 36 and two
        ' limit messages have been shown in all.
        Appli.Lancer(Sub(f)
                         Assert.False(f.ControlEvalTropdeFiches())
                         f.SaisieManuelleToolStripMenuItem.PerformClick()
                         Assert.Equal("36", f.IDTextBox.Text)
                         f.TextBoxParticularite.Text = "La 36e"
                         f.EnregistrerToolStripMenuItem.PerformClick()
                         Assert.True(f.ControlEvalTropdeFiches())
                         f.SaisieManuelleToolStripMenuItem.PerformClick()
                         Assert.Equal(36, f.MonnaieTableAdapter.CountDeMonnaie().Value)
                         Assert.Equal(2, Appli.Messages.Where(Function(m) m.StartsWith("Version d'évaluation|La version d'évaluation est limitée")).Count())
                     End Sub, Sub() Fiches(35))
    End Sub

    <Fact>
    Public Sub LesLargeursDesColonnesSontRetenues()
        ' The second start passes nettoyer:=False, so what the first run left is kept; the width
        ' set to 333 must have been stored when the window closed and restored when it opened
        ' again.
        Appli.Lancer(Sub(f) f.MonnaieDataGridView.Columns("Titre").Width = 333)
        Appli.Lancer(Sub(f) Assert.Equal(333, f.MonnaieDataGridView.Columns("Titre").Width), nettoyer:=False)
    End Sub

    ' A click on a column header, Ctrl held (through the X server, as a user's key) or not.
    Private Shared Sub ClicEntete(f As Accueil, nom As String, ctrl As Boolean)
        ' The header click is sent straight to the form's private handler, with row -1 standing
        ' for the header. That handler reads the live Ctrl state, which event arguments cannot
        ' carry, so the key is pressed for real around the call.
        If ctrl Then Touche(f, True)
        Dim e As New DataGridViewCellMouseEventArgs(f.MonnaieDataGridView.Columns(nom).Index, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        f.GetType().GetMethod("MonnaieDataGridView_ColumnHeaderMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.MonnaieDataGridView, e})
        If ctrl Then Touche(f, False)
    End Sub

    ' Presses or releases Ctrl on the main window, then waits until the program sees it.
    Private Shared Sub Touche(f As Accueil, enfoncee As Boolean)
        ' xdotool sends the key to the window's handle. The loop then polls up to 50 times at 100
        ' ms, about 5 seconds, until Control.ModifierKeys agrees, and goes on either way.
        Process.Start("xdotool", $"{If(enfoncee, "keydown", "keyup")} --window {f.Handle} Control_L").WaitForExit()
        For i = 1 To 50
            Appli.Attendre(100)
            If (Control.ModifierKeys = Keys.Control) = enfoncee Then Exit For
        Next
    End Sub

    <Fact>
    Public Sub LeTriMulticolonneSeConstruitEtSeReprend()
        ' Ctrl-clicks add columns to the sort in the order clicked. A second Ctrl-click on Titre
        ' turns its part to DESC in place, which puts Film 3 first. After a click without Ctrl on
        ' Titre, a Ctrl-click on Genre leaves Matière as the whole sort.
        Appli.Lancer(Sub(f)
                         ClicEntete(f, "Titre", True)
                         Assert.Equal("Particularite", f.STRINGSORT)
                         ClicEntete(f, "Genre", True)
                         Assert.Equal("Particularite, Matière", f.STRINGSORT)
                         ClicEntete(f, "Titre", True)
                         Assert.Equal("Particularite DESC, Matière", f.STRINGSORT)
                         Assert.Equal("Film 3", f.MonnaieDataGridView.Rows(0).Cells("Titre").Value)
                         ClicEntete(f, "Titre", False)
                         ClicEntete(f, "Genre", True)
                         Assert.Equal("Matière", f.STRINGSORT)
                     End Sub, Sub() Fiches(3))
        ' A new start must keep the sort last built; the toolbar button must apply it, unchanged,
        ' to the binding source.
        Appli.Lancer(Sub(f)
                         f.ToolStripButton4.PerformClick()
                         Assert.Equal("Matière", f.MonnaieBindingSource.Sort)
                     End Sub, nettoyer:=False)
    End Sub
    ' Answers the next file dialog with this file, as a user who types its name and presses Open.
    Friend Shared Sub Choisir(dialogue As FileDialog, fichier As String)
        ' The answer must be queued before the click that opens the dialog. It reaches the
        ' dialog's name box and Open button through private fields of FileDialog.
        Appli.Reponses.Enqueue(Sub(frm)
                                   Dim champ = Function(nom As String) GetType(FileDialog).GetField(nom, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialogue)
                                   CType(champ("fileNameComboBox"), ComboBox).Text = fichier
                                   ' The Open click is posted with BeginInvoke, so it runs from
                                   ' the dialog's message loop after this answer has returned
                                   ' rather than inside it.
                                   frm.BeginInvoke(Sub() CType(champ("openSaveButton"), Button).PerformClick())
                               End Sub)
    End Sub

    <Fact>
    Public Sub LAfficheSeChoisitSurLeDisqueEtSEfface()
        Dim image = Path.Combine(Appli.Racine, "affiche.png")
        Appli.Lancer(Sub(f)
                         ' A blank 400 by 600 PNG is chosen for the record's front image. The
                         ' stored bytes must decode to an image at most 250 pixels high, so the
                         ' saved image has been reduced in size.
                         Using bmp As New Drawing.Bitmap(400, 600)
                             bmp.Save(image, Drawing.Imaging.ImageFormat.Png)
                         End Using
                         Saisir(f, "Alien")
                         Choisir(f.OpenFileDialog1, image)
                         f.BtAvers.PerformClick()
                         Dim avers = CType(Lignes(f).Rows(0)("Avers"), Byte())
                         Using img = Drawing.Image.FromStream(New MemoryStream(avers))
                             Assert.True(img.Height <= 250)
                         End Using
                         ' After a Yes to the confirmation, the image column must be left as
                         ' DBNull, not as an empty array.
                         Appli.Reponses.Enqueue(Appli.Repondre(DialogResult.Yes))
                         f.SupprimerLimageToolStripMenuItem.PerformClick()
                         Assert.Equal(DBNull.Value, Lignes(f).Rows(0)("Avers"))
                     End Sub)
    End Sub

    ' Button5 opens the video file, a click on the link the address or file it shows: Mono's
    ' Process.Start fails, and xdg-open hands them to BROWSER, as with no desktop (README).
    <Fact>
    Public Sub LeFichierVideoEtLeLienSOuvrent()
        Dim video = Path.Combine(Appli.Racine, "film.mkv")
        Dim ouverts = Path.Combine(Appli.Racine, "ouverts.txt")
        Appli.Lancer(Sub(f)
                         File.WriteAllText(video, "")
                         Dim navigateur = Path.Combine(Appli.Racine, "navigateur")
                         ' The script appends its arguments as one line to ouverts.txt each time
                         ' it runs; chmod makes it executable, and BROWSER points the opener at
                         ' it.
                         File.WriteAllText(navigateur, "#!/bin/sh" & vbLf & "echo ""$@"" >> " & ouverts & vbLf)
                         Process.Start("chmod", "+x " & navigateur).WaitForExit()
                         Environment.SetEnvironmentVariable("BROWSER", navigateur)
                         Choisir(f.OpenFileDialog1, video)
                         f.Button3.PerformClick()
                         Assert.Equal(video, f.TextBoxChemin.Text)
                         f.Button5.PerformClick()
                         ' The link typed, then left: the label shows it at once.
                         f.txtboxPoid.Focus()
                         ' The address is typed into the link box while it has focus. Moving focus
                         ' away must copy it at once into the txtLien label, which the click
                         ' handler below reads.
                         f.txtboxPoid.Text = "https://www.example.org/alien"
                         f.TextBoxEtat.Focus()
                         Assert.Equal("https://www.example.org/alien", f.txtLien.Text)
                         f.EnregistrerToolStripMenuItem.PerformClick()
                         Assert.Equal("https://www.example.org/alien", Lignes(f).Rows(0)("Poid"))
                         Assert.Equal(video, Lignes(f).Rows(0)("Chemin"))
                         ' The private click handler is called twice, first with the address, then
                         ' with the video path, so the script is run once for each.
                         Dim clic = Sub() f.GetType().GetMethod("txtLien_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.txtLien, EventArgs.Empty})
                         clic()
                         f.txtLien.Text = video
                         clic()
                         ' A path that does not exist must be refused with the "non valide"
                         ' message and open nothing, so the opener runs three times in all.
                         f.TextBoxChemin.Text = video & ".absent"
                         f.Button5.PerformClick()
                         Assert.Equal("Collec|Fichier ou dossier non valide", Appli.Messages.Last())
                         ' The opener runs apart from the test, so ouverts.txt is polled up to 50
                         ' times at 100 ms until it holds three lines.
                         For i = 1 To 50
                             If File.Exists(ouverts) AndAlso File.ReadAllLines(ouverts).Length >= 3 Then Exit For
                             Appli.Attendre(100)
                         Next
                         ' OrderBy is stable and sorts False before True, so the two lines for the
                         ' video file come first, whatever order the three runs ended in.
                         Assert.Equal({video, video, "https://www.example.org/alien"}, File.ReadAllLines(ouverts).OrderBy(Function(l) l.StartsWith("http")))
                     End Sub, Sub() Fiches(1))
    End Sub

    <Fact>
    Public Sub LesChampsNumeriquesRefusentLesLettres()
        Appli.Lancer(Sub(f)
                         ' Each handler is called directly with a Nothing sender. e.Handled tells
                         ' whether the key was blocked: a digit and backspace, ChrW(8), pass; a
                         ' letter is blocked and shows one message, so two fields give two
                         ' messages.
                         Dim frappe = Function(nom As String, c As Char)
                                          Dim e As New KeyPressEventArgs(c)
                                          f.GetType().GetMethod(nom, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {Nothing, e})
                                          Return e.Handled
                                      End Function
                         For Each champ In {"QuantitéTextBox_KeyPress", "txtBoxPosition_KeyPress"}
                             Assert.False(frappe(champ, "7"c))
                             Assert.False(frappe(champ, ChrW(8)))
                             Assert.True(frappe(champ, "a"c))
                         Next
                         Assert.Equal(2, Appli.Messages.Where(Function(m) m.Contains("Seuls les caractères numériques")).Count())
                     End Sub)
    End Sub

    <Fact>
    Public Sub LeCompactageGardeLesFiches()
        Appli.Lancer(Sub(f)
                         ' Compacting must report success, keep the 3 records, and leave no
                         ' DataMoviesDB_COMPACTEE.mdb file beside the database.
                         f.CompacterLaBaseDeDonnéesToolStripMenuItem.PerformClick()
                         Assert.Contains("Collec|Base de données compactée avec succès", Appli.Messages)
                         Assert.Equal(3, Lignes(f).Rows.Count)
                         Assert.False(File.Exists(Path.Combine(Path.GetDirectoryName(Appli.CheminBase), "DataMoviesDB_COMPACTEE.mdb")))
                     End Sub, Sub() Fiches(3))
    End Sub

    <Fact>
    Public Sub LaReparationOteLesDoublonsEtLesLignesVides()
        Appli.Lancer(Sub(f)
                         ' The records are inserted through the adapter, without the form. Number
                         ' 2 in "films demo" repeats Film 2's number; the same number in "autre"
                         ' must not count as a repeat; a record with no number counts as an empty
                         ' line.
                         Dim ajouter = Sub(seq As Integer?, collec As String, titre As String) f.MonnaieTableAdapter.Insert(seq, collec, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, 0, Nothing, Nothing, titre, Nothing, 0, Nothing, Nothing, Nothing, Nothing, 0, 0, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                         ajouter(2, "films demo", "Doublon")
                         ajouter(2, "autre", "Même numéro ailleurs")
                         ajouter(Nothing, "films demo", "Sans numéro")
                         Assert.True(f.Presence_Doublons())
                         Assert.True(f.Presence_Lignes_Vides())
                         f.Suppression_Doublons()
                         f.Suppression_Lignes_vides()
                         Assert.False(f.Presence_Doublons())
                         Assert.False(f.Presence_Lignes_Vides())
                         ' After both repairs, "films demo" must hold only Film 1 to 3, and the
                         ' record in "autre" must still be there.
                         Assert.Equal("Film 1,Film 2,Film 3", String.Join(",", Lignes(f).Rows.Cast(Of DataRow).Select(Function(r) r("Particularite"))))
                         Assert.Equal(1, Lignes(f, "autre").Rows.Count)
                     End Sub, Sub() Fiches(3))
    End Sub
    <Fact>
    Public Sub ReinitialiserLaBaseRemetLaBaseVide()
        Appli.Lancer(Sub(f)
                         ' A Yes to the confirmation must empty the database, set the NCC setting
                         ' back to "Mes Films", and start the program again.
                         Appli.Reponses.Enqueue(Appli.Repondre(DialogResult.Yes))
                         f.RéinitialiserLaBaseDeDonnéeToolStripMenuItem.PerformClick()
                         Assert.Contains("Collec|La base de données a été réinitialisée avec succès, l'application va redémarrer.", Appli.Messages)
                         Assert.Equal(0, f.MonnaieTableAdapter.CountDeMonnaie().Value)
                         Assert.Equal("Mes Films", GetSetting("Ulong", "ListItem", "NCC"))
                         ' The program started again (Mono runs Collec.exe itself) from a path that stands as written.
                         Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Collec.exe")
                         ' Each process's /proc cmdline is read; a process that has ended or
                         ' cannot be read gives False through the Catch. Single then requires
                         ' exactly one process started from the output folder with Collec.exe.
                         Dim relance = Process.GetProcesses().Single(Function(p)
                                                                         Try
                                                                             Dim ligne = File.ReadAllText("/proc/" & p.Id & "/cmdline")
                                                                             Return ligne.Contains(AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)) AndAlso ligne.Contains("Collec.exe")
                                                                         Catch
                                                                             Return False
                                                                         End Try
                                                                     End Function)
                         ' cmdline arguments are separated by NUL characters, so the last
                         ' non-empty piece is the program's path, which must equal the joined path
                         ' exactly. The process is then killed so that it does not outlive the
                         ' test.
                         Assert.Equal(exe, File.ReadAllText("/proc/" & relance.Id & "/cmdline").Split(ChrW(0)).Last(Function(a) a <> ""))
                         relance.Kill()
                     End Sub, Sub() Fiches(3))
    End Sub
    ' The grid's check-box columns tick what the record holds (1), as the record's own check box does.
    <Fact>
    Public Sub LaColonneVuCocheLesFilmsVus()
        Appli.Lancer(Sub(f)
                         RechercheTests.Catalogue(f)
                         Dim g = f.MonnaieDataGridView
                         ' The selection is cleared so that a highlighted row does not darken the
                         ' cells being measured.
                         g.ClearSelection()
                         ' The grid is drawn into a bitmap. For each row, the dark pixels of the
                         ' Lu cell are counted, 2 pixels in from each edge so that grid lines are
                         ' left out: a 50 by 20 cell gives 46 by 16, or 736 pixels tested. Alien
                         ' must have more dark pixels than Brazil.
                         Dim image As New Drawing.Bitmap(g.Width, g.Height)
                         g.DrawToBitmap(image, New Drawing.Rectangle(0, 0, g.Width, g.Height))
                         ' The dark pixels of the Vu cell: its tick.
                         Dim traits = (From r As DataGridViewRow In g.Rows Where Not r.IsNewRow
                                       Let c = g.GetCellDisplayRectangle(g.Columns("Lu").Index, r.Index, False)
                                       Select Titre = CStr(r.Cells("Titre").Value), Noirs = (From x In Enumerable.Range(c.Left + 2, c.Width - 4) From y In Enumerable.Range(c.Top + 2, c.Height - 4) Where image.GetPixel(x, y).GetBrightness() < 0.3).Count()).ToDictionary(Function(t) t.Titre, Function(t) t.Noirs)
                         ' Alien is seen, Brazil is not.
                         Assert.True(traits("Alien") > traits("Brazil"), String.Join(" ", traits))
                     End Sub)
    End Sub
End Class
