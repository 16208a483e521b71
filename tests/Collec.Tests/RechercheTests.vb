Imports System.Windows.Forms
Imports Collec

' Recherche simple and Recherche multicritère, through Accueil's menus.
Public Class RechercheTests

    ' Three films typed in the current collection (one with no appréciation), two with a poster,
    ' and one film of another collection.
    Friend Shared Sub Catalogue(f As Accueil)
        ' Each array holds, in order: title, public, genre, appréciation, whether to attach a
        ' poster, director, possession, support, vu and year. The search cases below confirm the
        ' mapping: Genre is MatièreComboBox, Réalisateur is TxtboxDiametre, Possession is
        ' CheckBoxPossession and Vu is CheckBoxPercee.
        For Each x In {({"Alien", "Adultes", "SF", "Culte", True, "Scott", True, "DVD", True, "1979"}),
                       ({"Brazil", "Tous publics", "Comédie", "Bon", False, "Gilliam", False, "VHS", False, "1985"}),
                       ({"Aliens/Le retour", "Adultes", "SF", "Bon", True, "Cameron", False, "Blu-ray", True, "1986"})}
            f.SaisieManuelleToolStripMenuItem.PerformClick()
            f.TextBoxParticularite.Text = x(0)
            f.PaysComboBox.Text = x(1)
            f.MatièreComboBox.Text = x(2)
            f.CouleurComboBox.Text = x(3)
            ' In a single-line If, every statement after Then is conditional, so SAVE_IMAGE is
            ' raised only for films given a poster.
            If x(4) Then f.AversPictureBox.Image = New Drawing.Bitmap(20, 30) : f.SAVE_IMAGE = True
            f.TxtboxDiametre.Text = x(5)
            f.CheckBoxPossession.Checked = x(6)
            f.ComboBoxCategorie.Text = x(7)
            f.CheckBoxPercee.Checked = x(8)
            f.txtBoxPosition.Text = x(9)
            ' The multi-criteria query matches a field with LIKE: a record has each of its fields.
            f.TextBoxEtat.Text = "USA"
            f.txtboxNbTirages.Text = "Weaver"
            f.MonnaieBindingNavigatorSaveItem.PerformClick()
            Appli.Attendre(50)
        Next
        ' Alien bis goes straight into the table through the adapter, under the collection
        ' "autre". It would match "ali", "SCOTT" and "sf", so its absence from every result shows
        ' that searches stay within the current collection.
        Dim a As New Collec.MonnaieDBDataSetTableAdapters.MonnaieTableAdapter()
        a.Connection.ConnectionString = f.CNXSTRING
        a.InsertDepuisExcel_2SansDate("4", "autre", "Alien bis", "Adultes", "DVD", "SF", "", "", "", "", "", "Scott", "", "1", "1", "", "1979", "", "", "", "")
    End Sub

    Friend Shared Function Titres(f As Accueil) As String
        ' Titles of the grid rows, excluding the new-row placeholder, sorted and comma-joined so
        ' results compare independently of grid order. An empty grid gives "".
        Return String.Join(",", From r As DataGridViewRow In f.MonnaieDataGridView.Rows Where Not r.IsNewRow Select t = CStr(r.Cells("Titre").Value) Order By t)
    End Function

    ' Rechercher > Recherche simple, a field and a value chosen in the dialog.
    Friend Shared Sub Simple(f As Accueil, champ As String, valeur As String)
        ' Fills field and value, then posts the click so it runs inside the modal FiltreSimples
        ' loop.
        Appli.Reponses.Enqueue(Sub(frm)
                                   Dim d = CType(frm, FiltreSimples)
                                   d.ComboBoxChamp.Text = champ
                                   d.ComboBoxValeur.Text = valeur
                                   frm.BeginInvoke(Sub() d.ButtonRechercher.PerformClick())
                               End Sub)
        f.ParChampsToolStripMenuItem.PerformClick()
        Appli.Attendre(100)
    End Sub

    <Fact>
    Public Sub ChaqueChampGardeSesFichesEtLaRechercheSeRejoue()
        Appli.Lancer(Sub(f)
                         Catalogue(f)
                         ' Each case is field, typed value and expected titles. Matching ignores
                         ' case and works on substrings: "SCOTT" finds Scott, and "198" matches
                         ' 1985 and 1986 but not 1979. Oui and Non test the checkboxes.
                         For Each cas In {({"Titre", "ali", "Alien,Aliens/Le retour"}), ({"Genre", "comé", "Brazil"}), ({"Réalisateur", "SCOTT", "Alien"}),
                                          ({"Public", "tous", "Brazil"}), ({"Support", "ray", "Aliens/Le retour"}), ({"Année", "198", "Aliens/Le retour,Brazil"}),
                                          ({"Possession", "Non", "Aliens/Le retour,Brazil"}), ({"Vu", "Oui", "Alien,Aliens/Le retour"})}
                             Simple(f, cas(0), cas(1))
                             Assert.Equal(cas(2), Titres(f))
                         Next
                         ' Afficher tout brings back the three films of the current collection,
                         ' never Alien bis.
                         f.AfficherToutToolStripMenuItem.PerformClick()
                         Assert.Equal("Alien,Aliens/Le retour,Brazil", Titres(f))
                         ' Réappliquer replays the last search, Vu = Oui, which gives two records.
                         ' ToolStripNbTotal counts the filtered rows and LabelAfficherTout is
                         ' shown again.
                         f.RéappliquerDerniereRechercheToolStripMenuItem.PerformClick()
                         Assert.Equal("Alien,Aliens/Le retour", Titres(f))
                         Assert.Equal("2", f.ToolStripNbTotal.Text)
                         Assert.True(f.LabelAfficherTout.Visible)
                     End Sub)
    End Sub

    ' An empty criterion matches every record, those with an empty field too.
    <Fact>
    Public Sub LaRechercheMulticritereCroiseSesCriteres()
        Appli.Lancer(Sub(f)
                         Catalogue(f)
                         ' Genre "sf" with Possession "Non" crosses both criteria. Alien is owned
                         ' and Brazil is not SF, so only Aliens/Le retour remains.
                         Appli.Reponses.Enqueue(Sub(frm)
                                                    Dim d = CType(frm, Filtres)
                                                    d.TextBoxGenre.Text = "sf"
                                                    d.ComboBoxPossession.Text = "Non"
                                                    frm.BeginInvoke(Sub() d.ButtonRechercher.PerformClick())
                                                End Sub)
                         f.FiltresCumulatifsToolStripMenuItem.PerformClick()
                         Assert.Equal("Aliens/Le retour", Titres(f))
                         f.AfficherToutToolStripMenuItem.PerformClick()
                         ' The replay also works for the multi-criteria search.
                         f.RéappliquerDerniereRechercheToolStripMenuItem.PerformClick()
                         Assert.Equal("Aliens/Le retour", Titres(f))
                     End Sub)
    End Sub

    <Fact>
    Public Sub LaVersionDEvaluationArreteLesRecherchesEtAffichesAuDelaDe35Fiches()
        Appli.Lancer(Sub(f)
                         Dim a As New Collec.MonnaieDBDataSetTableAdapters.MonnaieTableAdapter()
                         a.Connection.ConnectionString = f.CNXSTRING
                         ' Thirty-six records go straight into the current collection, one more
                         ' than the limit named by the test.
                         For i = 1 To 36
                             a.InsertDepuisExcel_2SansDate(i.ToString(), f.NOM_COLLEC_COURANTE, "Film " & i, "", "", "", "", "", "", "", "", "", "", "1", "0", "", "", "", "", "", "")
                         Next
                         f.AfficherToutToolStripMenuItem.PerformClick()
                         Appli.Messages.Clear()
                         ' Each of the four menus stops with a single "Version d'évaluation"
                         ' message. The mosaic menu never makes FrmRecap visible.
                         For Each menu In {f.ParChampsToolStripMenuItem, f.FiltresCumulatifsToolStripMenuItem, f.AffichesEnMosaïqueToolStripMenuItem, f.GénérerFichierImageToolStripMenuItem}
                             menu.PerformClick()
                         Next
                         Assert.Equal(4, Appli.Messages.Count)
                         Assert.All(Appli.Messages, Sub(m) Assert.StartsWith("Version d'évaluation|", m))
                         Assert.False(f.FrmRecap.Visible)
                     End Sub)
    End Sub
    ' A search that finds nothing leaves no current record: the fields show none.
    <Fact>
    Public Sub UneRechercheSansResultatVideLesChamps()
        Appli.Lancer(Sub(f)
                         Catalogue(f)
                         ' "zzz" matches no title. The bound controls then show empty text,
                         ' unchecked boxes and no poster.
                         Simple(f, "Titre", "zzz")
                         Assert.Equal("", Titres(f))
                         Assert.Equal("", f.TextBoxParticularite.Text)
                         Assert.Equal("", f.TxtboxDiametre.Text)
                         Assert.Equal("", f.MatièreComboBox.Text)
                         Assert.False(f.CheckBoxPercee.Checked)
                         Assert.Null(f.AversPictureBox.Image)
                     End Sub)
    End Sub
End Class
