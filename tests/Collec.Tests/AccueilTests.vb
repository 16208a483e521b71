Imports System.Windows.Forms
Imports Collec

' The main window's record jobs, through Accueil as the start makes it.
Public Class AccueilTests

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
                         Assert.Contains("NouvelleCollection", Appli.Messages)
                     End Sub)
    End Sub
    ' Rows of the collection in the database, as the adapter reads them.
    Friend Shared Function Lignes(f As Accueil, Optional collec As String = Nothing) As DataTable
        Dim t As New Collec.MonnaieDBDataSet.MonnaieDataTable()
        Dim a As New Collec.MonnaieDBDataSetTableAdapters.MonnaieTableAdapter()
        a.Connection.ConnectionString = f.CNXSTRING
        a.FillByCOLLECTYPE(t, If(collec, f.NOM_COLLEC_COURANTE))
        Return t
    End Function

    ' A record typed by hand: menu Fiche > Nouvelle Fiche > Saisir manuellement, then saved.
    Friend Shared Sub Saisir(f As Accueil, titre As String, Optional genre As String = "Drame")
        f.SaisieManuelleToolStripMenuItem.PerformClick()
        f.TextBoxParticularite.Text = titre
        f.MatièreComboBox.Text = genre
        f.MonnaieBindingNavigatorSaveItem.PerformClick()
        Appli.Attendre(50)
    End Sub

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
                         f.BindingNavigatorAddNewItem.PerformButtonClick()
                         Assert.Equal("2", f.IDTextBox.Text)
                         f.TextBoxParticularite.Text = "Brazil"
                         f.EnregistrerToolStripMenuItem.PerformClick()
                         Dim t = Lignes(f)
                         Assert.Equal(2, t.Rows.Count)
                         Dim alien = t.Rows.Find(1)
                         Assert.Equal("Alien", alien("Particularite"))
                         Assert.Equal("Science-fiction", alien("Matière"))
                         Assert.Equal("Adultes", alien("Pays"))
                         Assert.Equal("Blu-ray", alien("Categorie"))
                         Assert.Equal("Culte", alien("Epoque"))
                         Assert.Equal("Ridley Scott", alien("Diametre"))
                         Assert.Equal(2, f.SequenceTableAdapter.MaxSeq(f.NOM_COLLEC_COURANTE).Value)
                         For Each liste In {"Matière", "Pays", "Categorie", "Couleur"}
                             Assert.Contains(f.MonnaieDBDataSet.Tables(liste).Rows.Cast(Of DataRow)(), Function(r) {"Science-fiction", "Adultes", "Blu-ray", "Culte"}.Contains(r(0).ToString()))
                         Next
                     End Sub)
    End Sub
    <Fact>
    Public Sub LesValeursParDefautRemplissentLaNouvelleFiche()
        Appli.Lancer(Sub(f)
                         f.SaisieManuelleToolStripMenuItem.PerformClick()
                         Assert.True(f.CheckBoxPossession.Checked)
                         Assert.Equal("1", f.QuantitéTextBox.Text)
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
        Appli.Lancer(Sub(f)
                         Saisir(f, "Alien")
                         Saisir(f, "Brazil")
                         f.MonnaieBindingSource.Position = 0
                         f.TextBoxParticularite.Text = "Alien 2"
                         f.MonnaieDataGridView.CurrentCell = f.MonnaieDataGridView.Rows(1).Cells(1)
                         Assert.Equal("Alien 2", Lignes(f).Rows.Find(1)("Particularite"))
                         f.TextBoxParticularite.Text = "Brazil 2"
                         f.QuitterToolStripMenuItem.PerformClick()
                         Assert.True(f.IsDisposed)
                         Assert.Equal("Brazil 2", Lignes(f).Rows.Find(2)("Particularite"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub SupprimerUneOuPlusieursFiches()
        Appli.Lancer(Sub(f)
                         For Each titre In {"A", "B", "C", "D"}
                             Saisir(f, titre)
                         Next
                         f.MonnaieDataGridView.CurrentCell = f.MonnaieDataGridView.Rows(0).Cells(1)
                         Appli.Reponses.Enqueue(Appli.Repondre(DialogResult.Yes))
                         f.BindingNavigatorDeleteItem.PerformClick()
                         Assert.Equal("B,C,D", String.Join(",", Lignes(f).Rows.Cast(Of DataRow).Select(Function(r) r("Particularite"))))
                         f.MonnaieDataGridView.ClearSelection()
                         f.MonnaieDataGridView.Rows(0).Selected = True
                         f.MonnaieDataGridView.Rows(2).Selected = True
                         Appli.Reponses.Enqueue(Appli.Repondre(DialogResult.Yes))
                         f.SupprimerFicheToolStripMenuItem.PerformClick()
                         Assert.Equal("C", String.Join(",", Lignes(f).Rows.Cast(Of DataRow).Select(Function(r) r("Particularite"))))
                         Assert.Equal("1", f.ToolStripNbTotal.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub CopierUneFicheLaNumeroteALaSuite()
        Appli.Lancer(Sub(f)
                         Saisir(f, "Alien", "SF")
                         f.ToolStripButton1.PerformClick()
                         f.EnregistrerToolStripMenuItem.PerformClick()
                         f.CopierDansLaBibliothèqueCouranteToolStripMenuItem.PerformClick()
                         f.EnregistrerToolStripMenuItem.PerformClick()
                         Dim t = Lignes(f)
                         Assert.Equal(3, t.Rows.Count)
                         Assert.All(t.Rows.Cast(Of DataRow), Sub(r) Assert.Equal("SF", r("Matière")))
                         Assert.Equal(3, f.SequenceTableAdapter.MaxSeq(f.NOM_COLLEC_COURANTE).Value)
                     End Sub)
    End Sub
End Class
