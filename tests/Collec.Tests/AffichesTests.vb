Imports System.Reflection
Imports System.Windows.Forms
Imports Collec

' The poster views (Recap) and Générer fichier image, on the records a search leaves in the grid.
Public Class AffichesTests

    ' Number and title under each poster, in the grid's order: the grid's records.
    Private Shared Function Vignettes(r As Recap) As String()
        ' Each tile holds the poster as control 0 and a caption as control 1, and the caption's
        ' first line (up to the first carriage return) is "Num - Titre", the same format built
        ' from the grid in the test below, so the two arrays can be compared in order.
        Return r.FlowLayoutPanel1.Controls.Cast(Of Control)().Select(Function(c) c.Controls(1).Text.Split(CChar(vbCr))(0)).ToArray()
    End Function

    <Fact>
    Public Sub LesAffichesMontrentLesFichesDuTableauEtMenentALaFicheCliquee()
        Appli.Lancer(Sub(f)
                         RechercheTests.Catalogue(f)
                         RechercheTests.Simple(f, "Possession", "Non")
                         ' The expected list is read from the grid after the search, in the grid's
                         ' row order, so the tiles must follow that order and not the database's.
                         Dim grille = (From l As DataGridViewRow In f.MonnaieDataGridView.Rows Select l.Cells("Num").Value & " - " & l.Cells("Titre").Value).ToArray()
                         f.AffichesEnMosaïqueToolStripMenuItem.PerformClick()
                         Dim r = f.FrmRecap
                         Assert.Equal(grille, Vignettes(r))
                         Dim posters = r.FlowLayoutPanel1.Controls.Cast(Of Control)().Select(Function(c) CType(c.Controls(0), PictureBox)).ToArray()
                         ' Of the two records the search leaves, only the second has a poster
                         ' image loaded.
                         Assert.Equal({False, True}, posters.Select(Function(p) p.Image IsNot Nothing))
                         Dim largeur = posters(0).Width
                         ' ButtonPlus enlarges the posters, so the first picture must be wider
                         ' than the width read just before.
                         r.ButtonPlus.PerformClick()
                         Assert.True(r.FlowLayoutPanel1.Controls(0).Controls(0).Width > largeur)

                         f.TableauRécapitulatifToolStripMenuItem.PerformClick()
                         ' Switching to the table view reuses the same Recap form instance rather
                         ' than opening a second one.
                         Assert.Same(r, f.FrmRecap)
                         Assert.Equal(grille, Vignettes(r))
                         Assert.Contains("Réalisateur(s) : Cameron", r.FlowLayoutPanel1.Controls(1).Controls(1).Text)
                         Assert.False(r.ButtonPlus.Visible)
                         Assert.Equal(0, f.MonnaieDataGridView.CurrentRow.Index)
                         ' OnClick is protected, so reflection raises the click on the second
                         ' tile's picture; it must make grid row 1 current.
                         GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(r.FlowLayoutPanel1.Controls(1).Controls(0), {EventArgs.Empty})
                         Assert.Equal(1, f.MonnaieDataGridView.CurrentRow.Index)
                     End Sub)
    End Sub

    <Fact>
    Public Sub GenererFichierImageEcritLesAffichesDesFichesAffichees()
        Dim dossier = Path.Combine(Appli.Racine, "images")
        Appli.Lancer(Sub(f)
                         RechercheTests.Catalogue(f)
                         RechercheTests.Simple(f, "Possession", "Non")
                         ' The folder is emptied and recreated so that Assert.Single counts only
                         ' the files this run writes.
                         If Directory.Exists(dossier) Then Directory.Delete(dossier, True)
                         Directory.CreateDirectory(dossier)
                         f.FolderBrowserDialog1.SelectedPath = dossier
                         ' The GenererImages dialog is answered first; BeginInvoke posts the click
                         ' so it runs inside the dialog's own message loop after the answer
                         ' returns, and the next dialog gets OK.
                         Appli.Reponses.Enqueue(Sub(frm) frm.BeginInvoke(Sub() CType(frm, GenererImages).ButtonGenerer.PerformClick()))
                         Appli.Reponses.Enqueue(Appli.Repondre(DialogResult.OK))
                         f.GénérerFichierImageToolStripMenuItem.PerformClick()
                         Assert.Contains("Générer fichier image|1 fichier(s) image créé(s) dans " & dossier, Appli.Messages)
                         ' One file, because only the second record of the search has a poster.
                         Dim fichier = Assert.Single(Directory.GetFiles(dossier))
                         Assert.Equal("3 - Aliens_Le retour.jpg", Path.GetFileName(fichier))
                         Using img = Drawing.Image.FromFile(fichier)
                             ' The file's actual encoding is checked through RawFormat, not only
                             ' its extension.
                             Assert.Equal(Drawing.Imaging.ImageFormat.Jpeg.Guid, img.RawFormat.Guid)
                         End Using
                     End Sub)
    End Sub
End Class
