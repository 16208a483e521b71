Imports System.Reflection
Imports System.Windows.Forms
Imports Collec

' The editors of the lists behind the combo boxes, each opened from its menu item or its button.
Public Class ListesTests

    ' A control or menu item of a form, by its name.
    Private Shared Function Membre(o As Object, nom As String) As Object
        ' The designer exposes controls as properties, so GetProperty finds them, non-public ones
        ' included. Calls such as Text or PerformClick on the returned Object are late-bound.
        Return o.GetType().GetProperty(nom, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(o)
    End Function

    ''' <summary>
    ''' Each row gives: what opens the editor, the column holding the list values, the main window's
    ''' combo box, and the name the editor's opening is recorded under.
    ''' </summary>
    <Theory>
    <InlineData("PaysToolStripMenuItem1", "Pays", "PaysComboBox", "Pays")>
    <InlineData("Button12", "Matière", "MatièreComboBox", "Matière")>
    <InlineData("CouleurToolStripMenuItem1", "Couleur", "CouleurComboBox", "Appreciation")>
    <InlineData("Button9", "Categorie", "ComboBoxCategorie", "FrmCategorie")>
    <InlineData("DeviseToolStripMenuItem1", "Devises", "DevisesComboBox", "Devises")>
    Public Sub UnEditeurAjouteRefuseEtNeSupprimeQueLesValeursInutilisees(ouvrir As String, table As String, champ As String, editeur As String)
        Appli.Lancer(Sub(f)
                         Dim liste As ComboBox = Membre(f, champ)
                         f.SaisieManuelleToolStripMenuItem.PerformClick()
                         f.TextBoxParticularite.Text = "Alien"
                         ' Saving a record with "Gardée" puts that value in use, so the editor
                         ' must refuse to delete it.
                         liste.Text = "Gardée"
                         f.MonnaieBindingNavigatorSaveItem.PerformClick()
                         Dim restees As String() = Nothing, ajoutees As String() = Nothing
                         Appli.Reponses.Enqueue(Sub(frm) frm.BeginInvoke(
                             Sub()
                                 ' Of these five values, the blank one is refused as empty and
                                 ' "a[b" for its forbidden characters. "Nouvelle", "Jetée" and
                                 ' "Gardé_" are added.
                                 For Each valeur In {"Nouvelle", " ", "a[b", "Jetée", "Gardé_"}
                                     Membre(frm, "TextBox1").Text = valeur
                                     Membre(frm, "ButtonAjouter").PerformClick()
                                 Next
                                 Dim valeurs As ListBox = Membre(frm, "ListBox1")
                                 Dim textes = Function() valeurs.Items.Cast(Of Object)().Select(Function(v) valeurs.GetItemText(v)).ToArray()
                                 ajoutees = textes()
                                 ' "Jetée" and "Gardé_" are unused and go. "Gardée" is in use and
                                 ' stays, with a message.
                                 For Each valeur In {"Jetée", "Gardé_", "Gardée"}
                                     valeurs.SelectedIndex = valeurs.FindStringExact(valeur)
                                     Membre(frm, "ButtonSupprimer").PerformClick()
                                 Next
                                 restees = textes()
                                 frm.Close()
                             End Sub))
                         ' Clearing first leaves only the editor's own messages to count.
                         Appli.Messages.Clear()
                         Membre(f, ouvrir).PerformClick()
                         ' A value is told from another by all its characters: _ stands for no other one.
                         Assert.Contains("Gardé_", ajoutees)
                         Assert.Equal({"Gardée", "Nouvelle"}, restees)
                         ' Four messages: the editor opening, the empty-field refusal, the
                         ' forbidden-characters refusal and the in-use refusal.
                         Assert.Equal(4, Appli.Messages.Count)
                         Assert.Equal(editeur, Appli.Messages(0))
                         Assert.EndsWith("|Le champ ne doit pas être vide", Appli.Messages(1))
                         Assert.EndsWith("|Le champ ne doit pas contenir les caractères [  ] ^", Appli.Messages(2))
                         Assert.Contains("« Gardée » est utilisé", Appli.Messages(3))
                         ' Gives the main window time to reload the list after the editor closes.
                         Appli.Attendre()
                         Assert.Equal(1, f.MonnaieBindingSource.Count)
                         ' The combo box items are DataRowView rows, read through the list's
                         ' column name.
                         Assert.Equal({"Gardée", "Nouvelle"}, liste.Items.Cast(Of DataRowView)().Select(Function(r) r(table).ToString()).OrderBy(Function(s) s))
                         Assert.Equal("Gardée", liste.Text)
                     End Sub)
    End Sub
End Class
