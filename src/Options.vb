''' <summary>
''' Edits the program's settings: column visibility, image display, defaults for new records, custom
''' labels and the colour theme. Each time the window becomes visible, it reloads every control from
''' Accueil's fields or the Ulong/ListItem settings store. OK writes each value back through Garder,
''' which saves it and returns it for Accueil's field, then calls Accueil's refresh methods. The
''' nine colour buttons and nine check boxes are paired by index through BoutonsCouleur and
''' CasesCouleur.
''' </summary>
Public Class Options

    ''' <summary>
    ''' Index k here matches index k of BoutonsCouleur; ButtonCouleur_Click relies on this pairing.
    ''' </summary>
    Private Function CasesCouleur() As CheckBox()
        Return {CheckBoxCouleur1, CheckBoxCouleur2, CheckBoxCouleur3, CheckBoxCouleur4, CheckBoxCouleur5, CheckBoxCouleur6, CheckBoxCouleur7, CheckBoxCouleur8, CheckBoxCouleur9}
    End Function

    ' Chaque bouton montre sa couleur ; son Tag la garde telle que Change_Theme la lit (ARGB en texte, "" : aucune).
    Private Function BoutonsCouleur() As Button()
        Return {ButtonCouleur1, ButtonCouleur2, ButtonCouleur3, ButtonCouleur4, ButtonCouleur5, ButtonCouleur6, ButtonCouleur7, ButtonCouleur8, ButtonCouleur9}
    End Function

    ' Relit les réglages à chaque affichage ; l'onglet reste celui que l'appelant a choisi.
    Private Sub Options_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' Hiding also raises VisibleChanged; nothing is reloaded then.
        If Not Visible Then Exit Sub
        ' Sous Mono, la fenêtre refaite à chaque affichage montre l'onglet choisi sans cacher le
        ' précédent, et TabPage.Visible n'y fait rien : Control.Visible règle les pages.
        For Each page As Control In TabControl1.TabPages
            page.Visible = page Is TabControl1.SelectedTab
        Next
        Dim i As Integer
        ' Items 0 to 26 mirror grid columns 1 to 27; column 0 is not offered. Str gives a leading
        ' space, so column 5's key is "HFR 5". A missing key defaults to "True", so a column
        ' without a saved setting starts ticked.
        CheckedListBox1.Items.Clear()
        For i = 1 To 27
            CheckedListBox1.Items.Add(Accueil.MonnaieDataGridView.Columns(i).HeaderText, CBool(GetSetting("Ulong", "ListItem", "HFR" & Str(i), "True")))
        Next

        ' MAI "0" means real size; any other value selects zoom.
        RadioButtonTailleReelle.Checked = Accueil.MODE_AFFICHAGE_IMAGE = "0"
        RadioButtonZoom.Checked = Not RadioButtonTailleReelle.Checked
        CheckBoxBordure.Checked = Accueil.AFFICHAGE_BORDURE_IMAGE
        ComboBoxFond.SelectedItem = Accueil.BACK_COULEUR_IMAGE
        ' Empty when no size was saved; Taille deletes the key for an empty or non-positive entry.
        TextBoxHauteur.Text = GetSetting("Ulong", "ListItem", "HI", "")
        TextBoxLargeur.Text = GetSetting("Ulong", "ListItem", "LI", "")
        ComboBoxDevise.Text = Accueil.SYMBOLE_DEVISE

        CheckBoxPossession.Checked = Accueil.POSSESSION_DEFAUT = "Oui"
        CheckBoxAVoir.Checked = Accueil.AACHETER_DEFAUT = "Oui"
        CheckBoxDateDuJour.Checked = Accueil.DATE_DEFAUT = "O"
        ' SansDefaut turns the stored marker "None" back into an empty box.
        TextBoxExemplaires.Text = SansDefaut(Accueil.NBEXEMPLAIRES_DEFAUT)
        TextBoxParticularite.Text = SansDefaut(Accueil.PARTICULARITE_DEFAUT)
        ComboBoxSupport.Items.Clear()
        ' Support choices are read from the Categorie rows already loaded in Accueil's data set.
        For Each ligne As DataRow In Accueil.MonnaieDBDataSet.Categorie.Rows
            ComboBoxSupport.Items.Add(ligne("Categorie").ToString())
        Next
        ComboBoxSupport.Text = SansDefaut(Accueil.SUPPORT_DEFAUT)

        TextBoxLib1.Text = Accueil.LIBELLE_PAYS
        TextBoxLib2.Text = Accueil.LIBELLE_APPRECIATION
        TextBoxLib3.Text = Accueil.LIBELLE_DATEACQUISITION
        TextBoxLib4.Text = Accueil.LIBELLE_NOTESPERSO
        TextBoxLib5.Text = Accueil.LIBELLE_RECOMPENSE
        TextBoxLib6.Text = Accueil.LIBELLE_AACQUERIR
        TextBoxLib7.Text = Accueil.LIBELLE_PARTICULARITE
        TextBoxLib8.Text = Accueil.LIBELLE_SCENARISTE

        ' Change_Theme ne connaît que les thèmes 0 à 8.
        ComboBoxTheme.SelectedIndex = If(Accueil.NUMERO_THEME >= 0 And Accueil.NUMERO_THEME <= 8, Accueil.NUMERO_THEME, 0)
        ' An empty colour string means none, and the button shows the system control colour.
        ' Otherwise the string is an ARGB integer; for example, "-16776961" gives opaque blue.
        For i = 1 To 9
            CasesCouleur()(i - 1).Checked = Accueil.CHECK_COULEUR(i)
            BoutonsCouleur()(i - 1).Tag = Accueil.COULEUR(i)
            BoutonsCouleur()(i - 1).BackColor = If(Accueil.COULEUR(i) = "", SystemColors.Control, Color.FromArgb(CInt(Accueil.COULEUR(i))))
        Next
    End Sub

    Private Sub ButtonCouleur_Click(sender As Object, e As EventArgs) Handles ButtonCouleur1.Click, ButtonCouleur2.Click, ButtonCouleur3.Click, ButtonCouleur4.Click, ButtonCouleur5.Click, ButtonCouleur6.Click, ButtonCouleur7.Click, ButtonCouleur8.Click, ButtonCouleur9.Click
        Dim bouton As Button = sender
        ColorDialog1.Color = bouton.BackColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            bouton.BackColor = ColorDialog1.Color
            ' The Tag keeps the ARGB text that ButtonOK_Click saves; BackColor is only for
            ' display.
            bouton.Tag = CStr(ColorDialog1.Color.ToArgb())
            ' Choosing a colour ticks the matching check box, found by the button's index in
            ' BoutonsCouleur.
            CasesCouleur()(Array.IndexOf(BoutonsCouleur(), bouton)).Checked = True
        End If
    End Sub

    ' Enregistre la valeur sous sa clé et la rend pour le champ d'Accueil qui la lit.
    Private Function Garder(cle As String, valeur As String) As String
        SaveSetting("Ulong", "ListItem", cle, valeur)
        Return valeur
    End Function

    ' Une taille en pixels est gardée ; vide, centrer_image la calcule.
    Private Sub Taille(cle As String, texte As String)
        ' Val reads the leading number, so "120px" saves "120", and "12.6" saves "13" after CInt's
        ' rounding. Zero, a negative number or plain text removes any saved key instead.
        If Val(texte) > 0 Then
            SaveSetting("Ulong", "ListItem", cle, CStr(CInt(Val(texte))))
        ElseIf GetSetting("Ulong", "ListItem", cle, "") <> "" Then
            DeleteSetting("Ulong", "ListItem", cle)
        End If
    End Sub

    ' Un champ vide vaut "None" : pas de valeur par défaut pour NouvelEnregistrement.
    Private Function Defaut(texte As String) As String
        Return If(Trim(texte) = "", "None", Trim(texte))
    End Function

    Private Function SansDefaut(valeur As String) As String
        Return If(valeur = "None", "", valeur)
    End Function

    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        Dim i As Integer
        ' Index i - 1 of the list holds column i, matching the loading loop, so the keys are again
        ' "HFR 1" to "HFR 27".
        For i = 1 To 27
            Garder("HFR" & Str(i), CStr(CheckedListBox1.GetItemChecked(i - 1)))
        Next

        Accueil.MODE_AFFICHAGE_IMAGE = Garder("MAI", If(RadioButtonTailleReelle.Checked, "0", "1"))
        Accueil.AFFICHAGE_BORDURE_IMAGE = Garder("ABI", CStr(CheckBoxBordure.Checked))
        Accueil.BACK_COULEUR_IMAGE = Garder("CFI", ComboBoxFond.Text)
        Taille("HI", TextBoxHauteur.Text)
        Taille("LI", TextBoxLargeur.Text)
        Accueil.SYMBOLE_DEVISE = Garder("SDEV", Trim(ComboBoxDevise.Text))

        Accueil.POSSESSION_DEFAUT = Garder("PoD", If(CheckBoxPossession.Checked, "Oui", "Non"))
        Accueil.NBEXEMPLAIRES_DEFAUT = Garder("PD", Defaut(TextBoxExemplaires.Text))
        Accueil.PARTICULARITE_DEFAUT = Garder("DD", Defaut(TextBoxParticularite.Text))
        Accueil.AACHETER_DEFAUT = Garder("CD", If(CheckBoxAVoir.Checked, "Oui", "Non"))
        Accueil.SUPPORT_DEFAUT = Garder("ED", Defaut(ComboBoxSupport.Text))
        Accueil.DATE_DEFAUT = Garder("DaD", If(CheckBoxDateDuJour.Checked, "O", "N"))

        Accueil.LIBELLE_PAYS = Garder("LIB1", Trim(TextBoxLib1.Text))
        Accueil.LIBELLE_APPRECIATION = Garder("LIB2", Trim(TextBoxLib2.Text))
        Accueil.LIBELLE_DATEACQUISITION = Garder("LIB3", Trim(TextBoxLib3.Text))
        Accueil.LIBELLE_NOTESPERSO = Garder("LIB4", Trim(TextBoxLib4.Text))
        Accueil.LIBELLE_RECOMPENSE = Garder("LIB5", Trim(TextBoxLib5.Text))
        Accueil.LIBELLE_AACQUERIR = Garder("LIB6", Trim(TextBoxLib6.Text))
        Accueil.LIBELLE_PARTICULARITE = Garder("LIB7", Trim(TextBoxLib7.Text))
        Accueil.LIBELLE_SCENARISTE = Garder("LIB8", Trim(TextBoxLib8.Text))

        Accueil.NUMERO_THEME = Garder("NTH", CStr(ComboBoxTheme.SelectedIndex))
        For i = 1 To 9
            ' Tag holds a String; an empty Tag saves "" and leaves that colour unset for
            ' Change_Theme.
            Accueil.COULEUR(i) = Garder("CO" & i, BoutonsCouleur()(i - 1).Tag)
            ' Saved as "1" or "0"; comparing the returned text with "1" gives the Boolean stored
            ' in CHECK_COULEUR.
            Accueil.CHECK_COULEUR(i) = Garder("CCO" & i, If(CasesCouleur()(i - 1).Checked, "1", "0")) = "1"
        Next

        ' The refresh calls come only after every value has been saved and assigned to Accueil's
        ' fields.
        Accueil.initchamp()
        Accueil.LibellePersonnalise()
        Accueil.Change_Theme(Accueil.NUMERO_THEME, Accueil.COULEUR(1), Accueil.COULEUR(2), Accueil.COULEUR(3), Accueil.COULEUR(4), Accueil.COULEUR(5), Accueil.COULEUR(6), Accueil.COULEUR(7), Accueil.COULEUR(8), Accueil.COULEUR(9))
        Accueil.centrer_image()
        Accueil.affichage_images()
        Accueil.definir_size_mode_image()
        Accueil.maj_total()
        ' Setting DialogResult closes the window when it is shown modally; Options_VisibleChanged
        ' reloads everything on the next showing.
        DialogResult = DialogResult.OK
    End Sub

End Class
