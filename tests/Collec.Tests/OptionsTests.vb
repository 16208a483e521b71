Imports System.Drawing
Imports System.Windows.Forms
Imports Collec

' The Options dialog as the menus open it: each tab saves its keys and the window shows them at once.
Public Class OptionsTests

    ' Opens Options through the menu item, changes it as a user would, then presses OK (or Annuler);
    ' returns the tab it opened on.
    Private Shared Function Regler(f As Accueil, menu As ToolStripItem, changer As Action(Of Options), Optional valider As Boolean = True) As Integer
        ' Stays -1 if no Options dialog reaches the handler.
        Dim onglet As Integer = -1
        ' The tab is read as soon as the form is handed over, before any change. The changes and
        ' the closing click go through BeginInvoke, so they run inside the dialog's own loop.
        Appli.Reponses.Enqueue(Sub(frm)
                                   Dim o = CType(frm, Options)
                                   onglet = o.TabControl1.SelectedIndex
                                   frm.BeginInvoke(Sub()
                                                       changer(o)
                                                       If valider Then o.ButtonOK.PerformClick() Else o.ButtonAnnuler.PerformClick()
                                                   End Sub)
                               End Sub)
        menu.PerformClick()
        ' Time for the harness to see the form closed, so that it answers it when shown again.
        Appli.Attendre(200)
        Return onglet
    End Function

    Private Shared Function Reglage(cle As String) As String
        ' Every option is read from the "Ulong" / "ListItem" section. A key never written gives
        ' "".
        Return GetSetting("Ulong", "ListItem", cle, "")
    End Function

    <Fact>
    Public Sub PersonnaliserCacheUneColonneEtSonChamp()
        Appli.Lancer(Sub(f)
                         ' Options opens on tab 0. Unchecking item 3 writes "False" under HFR 4,
                         ' so the keys are numbered from 1: item 2 maps to HFR 3, which stays
                         ' "True".
                         Assert.Equal(0, Regler(f, f.PersonnaliserToolStripMenuItem, Sub(o) o.CheckedListBox1.SetItemChecked(3, False)))
                         Assert.Equal("False", Reglage("HFR 4"))
                         Assert.Equal("True", Reglage("HFR 3"))
                         Assert.False(f.MonnaieDataGridView.Columns("Genre").Visible)
                         Assert.False(f.MatièreComboBox.Visible)
                         Assert.True(f.MonnaieDataGridView.Columns("Realisateur").Visible)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ParametresChangentLAfficheEtLaDevise()
        Appli.Lancer(Sub(f)
                         ' Kept to check that an empty height later brings back this computed
                         ' size.
                         Dim hauteur = f.AversPictureBox.Height
                         Assert.Equal(1, Regler(f, f.ParametresToolStripMenuItem, Sub(o)
                                                                                      o.ComboBoxFond.SelectedItem = "Gris"
                                                                                      o.CheckBoxBordure.Checked = True
                                                                                      o.RadioButtonZoom.Checked = True
                                                                                      o.TextBoxHauteur.Text = "123"
                                                                                      o.ComboBoxDevise.Text = "$"
                                                                                  End Sub))
                         ' Each key is mapped to its stored text and compared in order. The zoom
                         ' choice is stored as "1", the border as "True".
                         Assert.Equal({"Gris", "True", "1", "123", "$"}, {"CFI", "ABI", "MAI", "HI", "SDEV"}.Select(AddressOf Reglage))
                         ' "Gris" becomes a silver background, and the border paints PictureBox2
                         ' black.
                         Assert.Equal(Color.Silver, f.AversPictureBox.BackColor)
                         Assert.Equal(Color.Black, f.PictureBox2.BackColor)
                         Assert.Equal(123, f.AversPictureBox.Height)
                         ' The total shown in the toolbar now ends with the chosen currency sign.
                         Assert.EndsWith(" $", f.ToolStripTbTotalCollection.Text)
                         ' An empty height is computed again.
                         Regler(f, f.ParametresToolStripMenuItem, Sub(o) o.TextBoxHauteur.Text = "")
                         Assert.Equal("", Reglage("HI"))
                         Assert.Equal(hauteur, f.AversPictureBox.Height)
                     End Sub)
    End Sub

    <Fact>
    Public Sub LesValeursParDefautRemplissentLaNouvelleFiche()
        Appli.Lancer(Sub(f)
                         ' Tab 2 holds the defaults. Its checkboxes are stored as "Oui", "Non" or
                         ' "N", and an empty copy count as "None".
                         Assert.Equal(2, Regler(f, f.ValeursParDéfautToolStripMenuItem, Sub(o)
                                                                                            o.CheckBoxPossession.Checked = False
                                                                                            o.CheckBoxAVoir.Checked = True
                                                                                            o.CheckBoxDateDuJour.Checked = False
                                                                                            o.TextBoxExemplaires.Text = ""
                                                                                            o.TextBoxParticularite.Text = "Collector"
                                                                                            o.ComboBoxSupport.Text = "Blu-ray"
                                                                                        End Sub))
                         Assert.Equal({"Non", "Oui", "N", "None", "Collector", "Blu-ray"}, {"PoD", "CD", "DaD", "PD", "DD", "ED"}.Select(AddressOf Reglage))
                         ' A new record takes each stored default: no possession, to buy, no
                         ' acquisition date, no count, and the given text and medium.
                         f.SaisieManuelleToolStripMenuItem.PerformClick()
                         Assert.False(f.CheckBoxPossession.Checked)
                         Assert.True(f.CheckBoxAacheter.Checked)
                         Assert.Equal("", f.TxtBoxDateAcq.Text)
                         Assert.Equal("", f.QuantitéTextBox.Text)
                         Assert.Equal("Collector", f.TextBoxGraveur.Text)
                         Assert.Equal("Blu-ray", f.ComboBoxCategorie.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub UnLibellePersonnaliseRenommeLeChampEtLaColonne()
        Appli.Lancer(Sub(f)
                         ' Tab 3 holds the labels. LIB1 renames both Label15 and the Nationalite
                         ' column header.
                         Assert.Equal(3, Regler(f, f.LibéllésPersonnalisésToolStripMenuItem, Sub(o) o.TextBoxLib1.Text = "Origine"))
                         Assert.Equal("Origine", Reglage("LIB1"))
                         Assert.Equal("Origine", f.Label15.Text)
                         Assert.Equal("Origine", f.MonnaieDataGridView.Columns("Nationalite").HeaderText)
                         ' The toolbar shows it again on the same tab, with the values now in force;
                         ' an empty label brings back the standard one.
                         Dim relu As String = Nothing
                         ' The toolbar button opens the same tab 3 and shows "Origine", the label
                         ' then in force.
                         Assert.Equal(3, Regler(f, f.ToolStripButton2, Sub(o)
                                                                          relu = o.TextBoxLib1.Text
                                                                          o.TextBoxLib1.Text = ""
                                                                      End Sub))
                         Assert.Equal("Origine", relu)
                         Assert.Equal("Pays", f.Label15.Text)
                         Assert.Equal("Pays", f.MonnaieDataGridView.Columns("Nationalite").HeaderText)
                     End Sub)
    End Sub

    <Fact>
    Public Sub UnThemeEtUneCouleurRecolorentLaFenetre()
        Appli.Lancer(Sub(f)
                         ' The colour dialog's answer is queued before ButtonCouleur9 opens it, so
                         ' that dialog is answered as well. It sets the colour and returns OK.
                         Assert.Equal(4, Regler(f, f.FiltresParDéfautToolStripMenuItem, Sub(o)
                                                                                            o.ComboBoxTheme.SelectedIndex = 5
                                                                                            Appli.Reponses.Enqueue(Sub(d)
                                                                                                                       o.ColorDialog1.Color = Color.Navy
                                                                                                                       d.DialogResult = DialogResult.OK
                                                                                                                   End Sub)
                                                                                            o.ButtonCouleur9.PerformClick()
                                                                                        End Sub))
                         ' Colour 9 is stored as its ARGB integer, and CCO9 "1" marks it as
                         ' chosen, while CCO1 stays "0". Theme index 5 is stored as "5".
                         Assert.Equal({"5", CStr(Color.Navy.ToArgb()), "1", "0"}, {"NTH", "CO9", "CCO9", "CCO1"}.Select(AddressOf Reglage))
                         ' Theme 5 gives the window a background of 54, 54, 54.
                         Assert.Equal(Color.FromArgb(54, 54, 54), f.BackColor)
                         ' Both sides are compared through ToArgb, because Color equality also
                         ' compares whether a colour is a named one.
                         Assert.Equal(Color.Navy.ToArgb(), f.MonnaieDataGridView.GridColor.ToArgb())
                     End Sub)
    End Sub

    <Fact>
    Public Sub AnnulerNeChangeRien()
        Appli.Lancer(Sub(f)
                         Dim fond = f.BackColor, pages As Integer() = Nothing
                         ' Annuler after unchecking item 3 must save nothing and leave the Genre
                         ' column visible.
                         Regler(f, f.PersonnaliserToolStripMenuItem, Sub(o) o.CheckedListBox1.SetItemChecked(3, False), valider:=False)
                         ' Shown again on another tab, it shows that tab's page alone.
                         Regler(f, f.FiltresParDéfautToolStripMenuItem, Sub(o)
                                                                            ' Only the page of tab 4 is visible when the dialog
                                                                            ' is opened from that menu.
                                                                            pages = Enumerable.Range(0, 5).Where(Function(i) o.TabControl1.TabPages(i).Visible).ToArray()
                                                                            o.ComboBoxTheme.SelectedIndex = 5
                                                                            o.TextBoxLib1.Text = "Origine"
                                                                        End Sub, valider:=False)
                         Assert.Equal({4}, pages)
                         ' None of the keys changed before Annuler was ever written, so each reads
                         ' as "".
                         Assert.Equal({"", "", ""}, {"NTH", "LIB1", "HFR 4"}.Select(AddressOf Reglage))
                         Assert.Equal(fond, f.BackColor)
                         Assert.Equal("Pays", f.Label15.Text)
                         Assert.True(f.MonnaieDataGridView.Columns("Genre").Visible)
                     End Sub)
    End Sub
End Class
