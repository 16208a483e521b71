' Handles the main form's record operations. It filters keys typed into a numeric field and
' applies the saved column visibility, order and widths, read with GetSetting under
' "Ulong"/"ListItem", to the grid and to the matching edit controls. It copies and deletes records
' through MonnaieBindingSource and MonnaieTableAdapter, and reloads every record of the current
' collection. It also opens dialogs from menus and toolbars and builds a mailto link. copier_fiche
' and SupprimerFiche save in the same order: Validate, EndEdit, Update, maj_total. Both raise
' FLAG_SUP_ADD around their row changes and key the sequence table by NOM_COLLEC_COURANTE.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class Accueil
    Inherits Form

    ''' <summary>
    ''' Control characters below 32, such as Backspace (8), always pass. Otherwise only digits,
    ''' comma and period are accepted, and any other key is blocked with a message. A comma is then
    ''' turned into a period, so the box only ever gains "." as its decimal separator.
    ''' </summary>
    Private Sub ValeurFacialeTextBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) < 32 Then
            e.Handled = False
        Else
            ' Codes 48 to 57 are the digits 0 to 9. For example, '7' is 55 and passes, while 'a'
            ' is 97 and is refused.
            If (Asc(e.KeyChar) > 47 And Asc(e.KeyChar) < 58) Or Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 46 Then
                e.Handled = False
            Else
                e.Handled = True
                MsgBox("Seuls les caractères numériques sont acceptés dans ce champ.", vbInformation, "Ma Vidéothèque")
            End If
        End If
        '-------------------------------------------------
        If Asc(e.KeyChar) = 44 Then
            ' By the next test a typed comma has already become 46, so both separators are checked
            ' as a period.
            e.KeyChar = Chr(46)
        End If
        ' A separator is refused in an empty box, so a value cannot start with one. It is also
        ' refused when a period already sits past the first character: for "12.5", IndexOf gives
        ' 2, so a second separator is blocked.
        If (Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 46) And (CType(sender, TextBox).Text.IndexOf(".") > 0 Or (CType(sender, TextBox).Text = "")) Then
            e.Handled = True
        End If
        '-------------------------------------------------

    End Sub

    Private Sub ValeurFacialeTextBox_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Valeur_facialeTextBox_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Returns the data index, from 1 up, of the column shown at display position numColonne, or 0
    ''' when no column matches. Column 0 is never tested. For example, if column 4 is displayed at
    ''' position 2, OrdreChamp(2) returns 4.
    ''' </summary>
    Public Function OrdreChamp(numColonne As Integer) As Integer
        Dim I As Integer

        OrdreChamp = 0
        For i = 1 To MonnaieDataGridView.ColumnCount - 1
            If MonnaieDataGridView.Columns.Item(i).DisplayIndex = numColonne Then
                OrdreChamp = i
                Exit Function
            End If
        Next i
    End Function
    ''' <summary>
    ''' Works like OrdreChamp but compares against the saved "POS" settings instead of the live
    ''' grid. Str(i) puts a space before a positive number, so the key for column 3 is "POS 3". A
    ''' missing key reads as "0", so OrdreChamp3(0) returns the first column that has no saved
    ''' position.
    ''' </summary>
    Public Function OrdreChamp3(numColonne As Integer) As Integer
        Dim I As Integer
        OrdreChamp3 = 0

        For i = 1 To MonnaieDataGridView.ColumnCount - 1
            If Val(GetSetting("Ulong", "ListItem", "POS" + Str(i), "0")) = numColonne Then
                OrdreChamp3 = i
                Exit Function
            End If
        Next i
    End Function
    ''' <summary>
    ''' Applies the saved "HFR" visibility flags to the grid columns, the export list and the
    ''' matching edit controls, then restores the saved column order and widths. ColonneVisible holds indexes 0
    ''' to 31, so the grid may have at most 32 columns.
    ''' </summary>
    Public Sub initchamp()
        Dim P As Integer
        Dim ColonneVisible(31) As Boolean
        Dim i As Integer

        ' Column 0 is always exported, and the loops below start at 1, so its visibility is never
        ' read from settings.
        COLONNES_A_EXPORTER(0) = True

        For i = 1 To MonnaieDataGridView.ColumnCount - 1
            ' The saved string "True" or "False" is converted to Boolean. The default "True" shows
            ' any column that has no saved flag, and the key follows the same "HFR 5" spacing
            ' produced by Str.
            ColonneVisible(i) = GetSetting("Ulong", "ListItem", "HFR" + Str(i), "True")
            MonnaieDataGridView.Columns.Item(i).Visible = ColonneVisible(i)
            COLONNES_A_EXPORTER(i) = ColonneVisible(i)
        Next i
        '------------------
        TextBoxParticularite.Visible = ColonneVisible(1)
        ' Each edit control and its label follow the flag of one grid column index. Indexes 22 and
        ' 23 are not used here, and index 21 drives only Button4 and the hiding of LabelJoursPret.
        Label14.Visible = ColonneVisible(1)
        CheckBoxPercee.Visible = ColonneVisible(2)
        TxtboxDiametre.Visible = ColonneVisible(3)
        Label7.Visible = ColonneVisible(3)
        MatièreComboBox.Visible = ColonneVisible(4)
        MatièreLabel.Visible = ColonneVisible(4)
        Button12.Visible = ColonneVisible(4)
        txtBoxPosition.Visible = ColonneVisible(5)
        Label11.Visible = ColonneVisible(5)
        CouleurComboBox.Visible = ColonneVisible(6)
        EpoqueLabel.Visible = ColonneVisible(6)
        Button11.Visible = ColonneVisible(6)
        TextBoxEtat.Visible = ColonneVisible(7)
        Label15.Visible = ColonneVisible(7)
        txtboxNbTirages.Visible = ColonneVisible(8)
        Label6.Visible = ColonneVisible(8)
        txtboxRangee.Visible = ColonneVisible(9)
        Label10.Visible = ColonneVisible(9)
        TextBoxClasseur.Visible = ColonneVisible(10)
        Label20.Visible = ColonneVisible(10)
        TxtBoxPage.Visible = ColonneVisible(11)
        Label9.Visible = ColonneVisible(11)
        PaysComboBox.Visible = ColonneVisible(12)
        PaysLabel.Visible = ColonneVisible(12)
        Button6.Visible = ColonneVisible(12)
        TextBoxRecompense.Visible = ColonneVisible(13)
        Label4.Visible = ColonneVisible(13)
        TextBoxGraveur.Visible = ColonneVisible(14)
        Label16.Visible = ColonneVisible(14)
        ComboBoxCategorie.Visible = ColonneVisible(15)
        Label12.Visible = ColonneVisible(15)
        Button9.Visible = ColonneVisible(15)
        CheckBoxPossession.Visible = ColonneVisible(16)
        TxtBoxDateAcq.Visible = ColonneVisible(17)
        Label13.Visible = ColonneVisible(17)
        DateTimePicker1.Visible = ColonneVisible(17)
        ValeurEstimeeTextBox.Visible = ColonneVisible(18)
        Label21.Visible = ColonneVisible(18)
        QuantitéTextBox.Visible = ColonneVisible(19)
        Label22.Visible = ColonneVisible(19)
        CheckBoxAacheter.Visible = ColonneVisible(20)
        Button4.Visible = ColonneVisible(21)
        ' LabelJoursPret is only ever hidden here. IDTextBox_TextChanged is what shows it, and
        ' only when Button4 is visible.
        If ColonneVisible(21) = False Then
            LabelJoursPret.Visible = False
        End If
        TextBoxChemin.Visible = ColonneVisible(24)
        Label3.Visible = ColonneVisible(24)
        Button3.Visible = ColonneVisible(24)
        Button5.Visible = ColonneVisible(24)
        ' The column 25 flag is kept in LIEN_VISIBLE and also governs the txtboxPoid/txtLien pair
        ' below. At most one of that pair is visible at a time.
        LIEN_VISIBLE = ColonneVisible(25)
        '----------------------
        If LIEN_VISIBLE = False Then
            txtboxPoid.Visible = False
            txtLien.Visible = False
            ButtonEditer.Visible = False
        Else
            ButtonEditer.Visible = True

            ' An empty txtboxPoid shows the editable box with "-" on ButtonEditer. Any text in it
            ' shows txtLien instead, with "+".
            If txtboxPoid.Text = "" Then
                txtboxPoid.Visible = True
                txtLien.Visible = False
                ButtonEditer.Text = "-"

            Else
                txtboxPoid.Visible = False
                txtLien.Visible = True
                ButtonEditer.Text = "+"
            End If
        End If
        '---------
        TextBoxCommentaires.Visible = ColonneVisible(26)
        Label18.Visible = ColonneVisible(26)
        '------------------
        NotesTextBox.Visible = ColonneVisible(27)
        NotesLabel.Visible = ColonneVisible(27)

        ' After the first loop, i equals ColumnCount, because a For loop ends one past its limit.
        ' vPos therefore has room for indexes 1 to ColumnCount-1.
        Dim vPos(i) As Integer

        For i = 1 To MonnaieDataGridView.ColumnCount - 1
            ' The default Str(i) keeps a column with no saved position at its own index.
            vPos(i) = GetSetting("Ulong", "ListItem", "POS" + Str(i), Str(i))
        Next i

        '-------------------------------
        For p = 1 To MonnaieDataGridView.ColumnCount - 1
            For i = 1 To MonnaieDataGridView.ColumnCount - 1
                If p = vPos(i) And ColonneVisible(i) = True Then

                    MonnaieDataGridView.Columns.Item(i).DisplayIndex = vPos(i)
                End If
            Next i
        Next p
        Dim vLargeur As Integer
        Dim vKey As String
        ' Widths also cover column 0 and are keyed by column Name, for example "LAR-Num". A
        ' missing or zero width leaves the current width unchanged.
        For i = 0 To MonnaieDataGridView.ColumnCount - 1
            vKey = "LAR-" & MonnaieDataGridView.Columns.Item(i).Name
            vLargeur = Val(GetSetting("Ulong", "ListItem", vKey, "0"))
            If vLargeur > 0 Then
                MonnaieDataGridView.Columns.Item(i).Width = vLargeur
            End If
        Next i

        '-------------------------------
    End Sub

    Private Sub Button13_Click_1(sender As Object, e As EventArgs)

        ' Reapplies the saved layout on demand.
        initchamp()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click

    End Sub

    Private Sub PaysToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PaysToolStripMenuItem1.Click
        ' Several handlers here call SaveEnregistrement first, so the current record's edits are
        ' written before a modal dialog that edits a lookup list opens.
        SaveEnregistrement()
        Pays.ShowDialog()

    End Sub

    Private Sub DeviseToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DeviseToolStripMenuItem1.Click
        SaveEnregistrement()
        Devises.ShowDialog()
    End Sub

    Private Sub MatièreToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles MatièreToolStripMenuItem1.Click
        SaveEnregistrement()
        Matière.ShowDialog()
    End Sub

    Private Sub CouleurToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CouleurToolStripMenuItem1.Click
        SaveEnregistrement()
        Appreciation.ShowDialog()
    End Sub

    Private Sub CatégorieToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CatégorieToolStripMenuItem.Click
        SaveEnregistrement()
        FrmCategorie.ShowDialog()
    End Sub

    Private Sub FiltresCumulatifsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltresCumulatifsToolStripMenuItem.Click
        ' When ControlEvalTropdeFiches returns True, the handler returns before anything is saved
        ' or shown.
        If ControlEvalTropdeFiches() Then Exit Sub
        SaveEnregistrement()
        Filtres.ShowDialog()
    End Sub

    Private Sub ParChampsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ParChampsToolStripMenuItem.Click
        If ControlEvalTropdeFiches() Then Exit Sub
        SaveEnregistrement()
        FiltreSimples.ShowDialog()
    End Sub

    Private Sub PersonnaliserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PersonnaliserToolStripMenuItem.Click
        ' The Options dialog opens on tab 0 here, tab 1 for parameters, tab 2 for default values
        ' and tab 4 for default filters. ToolStripButton2 opens it on whichever tab was last
        ' selected.
        Options.TabControl1.SelectTab(0)
        Options.ShowDialog()
    End Sub

    Private Sub ParametresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ParametresToolStripMenuItem.Click
        Options.TabControl1.SelectTab(1)
        Options.ShowDialog()
    End Sub

    Private Sub ValeursParDéfautToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ValeursParDéfautToolStripMenuItem.Click
        Options.TabControl1.SelectTab(2)
        Options.ShowDialog()
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs)
        Dim reponse As String
        ' Nothing changes unless the answer is Yes. Only the picture box is cleared, and
        ' SAVE_IMAGE is left True for later saving code to read.
        reponse = MsgBox("  Voulez-vous effacer l'image?  ", vbYesNo, "Confirmation")
        If reponse = vbYes Then
            AversPictureBox.Image = Nothing
            SAVE_IMAGE = True
        End If

    End Sub

    Private Sub Button4_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button3_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button8_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button7_Click_1(sender As Object, e As EventArgs)


    End Sub

    Private Sub Button13_Click_2(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs)

        Filtres.ShowDialog()

    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs)
        FiltreSimples.ShowDialog()

    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs)
        SaveEnregistrement()
        ' Opens a fresh Recap instance modally, unlike ToolStripButton6, which shows the default
        ' instance modelessly.
        Dim frm As New Recap
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Duplicates the displayed record. It snapshots the form fields, checks the record limits and
    ''' adds a new row. The new row takes the next sequence number, its fields are blanked, the
    ''' snapshot is written back and the row is saved.
    ''' </summary>
    Private Sub copier_fiche()
        Dim vChampsTexte As String()
        Dim vImage As Image()
        Dim vCheckBox As Boolean()
        Dim vSeq As Integer


        ' When the category tag is "0" or STATUTLICENCE is 1, a table with more than 35 records
        ' stops the copy, with an offer to open Commander.
        If ComboBoxCategorie.Tag = "0" Or STATUTLICENCE = 1 Then
            If MonnaieTableAdapter.CountDeMonnaie().Value > 35 Then
                Dim reponse As String
                reponse = MsgBox("Cette version d'évaluation est limitée en nombre de fiches." & vbCrLf &
                             "Pour enlever cette limitation, vous devez acheter la version complète (nombre de fiches illimité)." & vbCrLf &
                             "Désirez vous acheter la version complète maintenant ?", vbYesNo, "Version d'évaluation")
                If reponse = vbYes Then
                    Commander.ShowDialog()
                End If
                Exit Sub
            End If
        End If
        If MonnaieDataGridView.RowCount < 1 Then
            MsgBox("Aucune fiche à copier")
            Exit Sub
        End If

        ' The array is sized from the column count plus 3. Indexes 3 and 4 stay empty, and index 0
        ' keeps the source ID only for the closing message. vCheckBox leaves index 0 unused.
        ReDim vChampsTexte(MonnaieDataGridView.Columns.Count + 3)
        ReDim vImage(3)
        ReDim vCheckBox(4)

        vChampsTexte(0) = Me.IDTextBox.Text
        vChampsTexte(1) = Me.PaysComboBox.Text
        vChampsTexte(2) = Me.DevisesComboBox.Text
        vChampsTexte(5) = Me.ValeurEstimeeTextBox.Text
        vChampsTexte(6) = Me.MatièreComboBox.Text
        vChampsTexte(7) = Me.CouleurComboBox.Text
        vChampsTexte(8) = Me.NotesTextBox.Text
        vChampsTexte(9) = Me.QuantitéTextBox.Text
        vChampsTexte(10) = Me.txtboxNbTirages.Text
        vChampsTexte(11) = Me.TxtboxDiametre.Text
        Dim bVisible As Boolean
        ' txtboxPoid is made visible just while its text is read, then put back to its earlier
        ' visibility.
        bVisible = txtboxPoid.Visible
        txtboxPoid.Visible = True
        vChampsTexte(12) = txtboxPoid.Text
        txtboxPoid.Visible = bVisible
        vChampsTexte(13) = Me.TextBoxClasseur.Text
        vChampsTexte(14) = Me.TxtBoxPage.Text
        vChampsTexte(15) = Me.txtboxRangee.Text
        vChampsTexte(16) = Me.txtBoxPosition.Text
        vChampsTexte(17) = Me.ComboBoxCategorie.Text
        vChampsTexte(18) = Me.TxtBoxDateAcq.Text
        vChampsTexte(19) = Me.TextBoxParticularite.Text
        vChampsTexte(20) = Me.TextBoxEtat.Text
        vChampsTexte(21) = Me.TextBoxGraveur.Text
        vChampsTexte(22) = Me.TextBoxCollecCourante.Text
        vChampsTexte(23) = Me.TextBoxCommentaires.Text
        vChampsTexte(24) = Me.TextBoxDatePret.Text
        vChampsTexte(25) = Me.TextBoxChemin.Text
        vChampsTexte(26) = Me.TextBoxRecompense.Text
        vChampsTexte(27) = Me.TextBoxEtat.Text
        vImage(0) = Me.AversPictureBox.Image

        vCheckBox(1) = Me.CheckBoxPossession.Checked
        vCheckBox(2) = Me.CheckBoxPercee.Checked
        vCheckBox(3) = Me.CheckBoxAacheter.Checked
        vCheckBox(4) = Me.CheckBoxPrété.Checked
        '-------------------------------------------
        Validate() ' the fields into the record first: under Mono the sort and AddNew end its edit without them
        ' The grid is sorted by Num before the new row is added.
        MonnaieDataGridView.Sort(Num, System.ComponentModel.ListSortDirection.Ascending)
        '-------------------------------------------

        If MonnaieTableAdapter.CountDeMonnaie().Value > 85 Or MonnaieDataGridView.RowCount > 85 Then
            If STATUTLICENCE > 1 Then
                If vval() = False Then
                    If VCOMP = False Then
                        Showmsgpi()
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' FLAG_SUP_ADD is True only while AddNew runs and is cleared right after.
        FLAG_SUP_ADD = True


        '---------------------
        MonnaieBindingSource.AddNew()
        FLAG_SUP_ADD = False
        ' The new number is one above MaxSeq for the current collection and is written to the
        ' sequence table before the ID box is set. For example, MaxSeq 41 gives ID 42 and stores
        ' 42 as the sequence.
        vSeq = SequenceTableAdapter.MaxSeq(NOM_COLLEC_COURANTE).Value
        SequenceTableAdapter.MettreAJourSequence(vSeq + 1, NOM_COLLEC_COURANTE)
        Me.IDTextBox.Text = vSeq + 1
        '---------------------------
        InitChampsABlanc()


        ' Restores the snapshot into the new row. Index 0, the source ID, is not written back, and
        ' index 9, the quantity, is restored further down.
        Me.PaysComboBox.Text = vChampsTexte(1)
        Me.DevisesComboBox.Text = vChampsTexte(2)
        Me.ValeurEstimeeTextBox.Text = vChampsTexte(5)
        Me.MatièreComboBox.Text = vChampsTexte(6)
        Me.CouleurComboBox.Text = vChampsTexte(7)
        Me.NotesTextBox.Text = vChampsTexte(8)
        Me.txtboxNbTirages.Text = vChampsTexte(10)
        Me.TxtboxDiametre.Text = vChampsTexte(11)
        Me.txtboxPoid.Text = vChampsTexte(12)
        Me.TextBoxClasseur.Text = vChampsTexte(13)
        Me.TxtBoxPage.Text = vChampsTexte(14)
        Me.txtboxRangee.Text = vChampsTexte(15)
        Me.txtBoxPosition.Text = vChampsTexte(16)
        Me.ComboBoxCategorie.Text = vChampsTexte(17)
        Me.TxtBoxDateAcq.Text = vChampsTexte(18)
        Me.TextBoxParticularite.Text = vChampsTexte(19)
        Me.TextBoxEtat.Text = vChampsTexte(20)
        Me.TextBoxGraveur.Text = vChampsTexte(21)
        Me.AversPictureBox.Image = vImage(0)
        Me.TextBoxCollecCourante.Text = vChampsTexte(22)
        Me.TextBoxCommentaires.Text = vChampsTexte(23)
        Me.TextBoxDatePret.Text = vChampsTexte(24)
        Me.TextBoxChemin.Text = vChampsTexte(25)
        Me.TextBoxRecompense.Text = vChampsTexte(26)
        Me.TextBoxEtat.Text = vChampsTexte(27)
        'traitement des checkbox
        If (vCheckBox(1)) = True Then
            Me.CheckBoxPossession.CheckState = CheckState.Checked
            Me.CheckBoxPossession.Checked = True
        Else
            Me.CheckBoxPossession.CheckState = CheckState.Unchecked
            Me.CheckBoxPossession.Checked = False
        End If
        '----------------------------
        If (vCheckBox(2)) = True Then
            Me.CheckBoxPercee.CheckState = CheckState.Checked
            Me.CheckBoxPercee.Checked = True
        Else
            Me.CheckBoxPercee.CheckState = CheckState.Unchecked
            Me.CheckBoxPercee.Checked = False
        End If
        '----------------------------
        If (vCheckBox(3)) = True Then
            Me.CheckBoxAacheter.CheckState = CheckState.Checked
            Me.CheckBoxAacheter.Checked = True
        Else
            Me.CheckBoxAacheter.CheckState = CheckState.Unchecked
            Me.CheckBoxAacheter.Checked = False
        End If
        '----------------------------
        If (vCheckBox(4)) = True Then
            Me.CheckBoxPrété.CheckState = CheckState.Checked
            Me.CheckBoxPrété.Checked = True
        Else
            Me.CheckBoxPrété.CheckState = CheckState.Unchecked
            Me.CheckBoxPrété.Checked = False
        End If
        ' After Possession, whose ticking puts the default quantity.
        Me.QuantitéTextBox.Text = vChampsTexte(9)

        ' A failure while saving is shown, and the confirmation below is not.
        Try
            ' The form's pending edits are validated and committed to the row before the table
            ' adapter writes the table, and the totals are recomputed only once that write
            ' succeeds.
            Me.Validate()
            Me.MonnaieBindingSource.EndEdit()
            Me.MonnaieTableAdapter.Update(Me.MonnaieDBDataSet.Monnaie)
            maj_total()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Erreur")
            Exit Sub
        End Try
        ' Str puts a leading space before the number. For example, copying record 12 to 42 reads
        ' "La fiche numéro 12 a été copiée sous le numéro  42".
        MsgBox("La fiche numéro " & vChampsTexte(0) & " a été copiée sous le numéro " & Str(vSeq + 1) & vbCrLf & vbCrLf & "Vous pouvez modifier les informations de la fiche " & Str(vSeq + 1), MsgBoxStyle.OKOnly, "Fiche copiée avec succès")

    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        copier_fiche()
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        If ControlEvalTropdeFiches() Then Exit Sub
        SaveEnregistrement()
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' Keeps the default Recap instance in FrmRecap and shows it modelessly. A minimized window
        ' is maximized; otherwise the window is brought to the front.
        FrmRecap = Recap
        FrmRecap.Show()



        If FrmRecap.WindowState = FormWindowState.Minimized Then
            FrmRecap.WindowState = FormWindowState.Maximized
        Else
            FrmRecap.BringToFront()
        End If


        '-------------------------
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        If ControlEvalTropdeFiches() Then Exit Sub
        SaveEnregistrement()
        FiltreSimples.ShowDialog()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        If ControlEvalTropdeFiches() Then Exit Sub
        SaveEnregistrement()
        Filtres.ShowDialog()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Options.ShowDialog()
    End Sub

    Private Sub ToolStripSplitButton1_ButtonClick(sender As Object, e As EventArgs)
        AfficherTout()
    End Sub

    Private Sub FiltresParDéfautToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltresParDéfautToolStripMenuItem.Click
        Options.TabControl1.SelectTab(4)
        Options.ShowDialog()
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        SupprimerFiche()
    End Sub

    Private Sub SupprimerFicheToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupprimerFicheToolStripMenuItem.Click, SupprimerTSMenu.Click
        SupprimerFiche()
    End Sub

    ''' <summary>
    ''' Removes either the current record or every selected record through the binding source, after
    ''' confirmation. It then saves the table, refreshes the totals and sets the collection's
    ''' sequence to ScalarQuery's value.
    ''' </summary>
    Private Sub SupprimerFiche()
        Dim reponse As String
        Dim vSeq As Integer
        Dim nbSelect As Integer
        Dim i As Single
        Dim j As Integer

        If MonnaieDataGridView.Rows.Count = 0 Then
            Exit Sub
        End If
        FLAG_SUP_ADD = True

        ' Any row with at least one selected cell becomes a selected row, so a cell selection
        ' counts in SelectedRows.
        For i = 0 To MonnaieDataGridView.RowCount - 1
            For j = 0 To MonnaieDataGridView.ColumnCount - 1
                If MonnaieDataGridView.Rows(i).Cells(j).Selected = True Then
                    MonnaieDataGridView.Rows(i).Selected = True
                    Exit For
                End If
            Next j
        Next i

        nbSelect = MonnaieDataGridView.SelectedRows.Count

        ' With zero or one selected row, the current record is the one deleted, rather than the
        ' selection.
        If nbSelect < 2 Then

            reponse = MsgBox("Voulez-vous supprimer la fiche courante ?", vbYesNo + vbCritical, "Confirmation de suppression")
            If reponse = vbYes Then
                ' A new, uncommitted row is not removed, but the save below still runs.
                ' The record goes through the binding source: Mono's grid drops only its row.
                ' Mono's grid has no current row until a row is clicked: the binding source's record goes.
                If MonnaieDataGridView.CurrentRow Is Nothing Then
                    MonnaieBindingSource.RemoveCurrent()
                ElseIf Not MonnaieDataGridView.CurrentRow.IsNewRow Then

                    MonnaieBindingSource.Remove(MonnaieDataGridView.CurrentRow.DataBoundItem)
                End If
                Try
                    Me.Validate()
                    Me.MonnaieBindingSource.EndEdit()
                    Me.MonnaieTableAdapter.Update(Me.MonnaieDBDataSet.Monnaie)
                    maj_total()
                    ' Resetting the sequence from ScalarQuery after the save means the next copy's
                    ' number comes from the records that remain, not from the old maximum.
                    vSeq = MonnaieTableAdapter.ScalarQuery(NOM_COLLEC_COURANTE)
                    SequenceTableAdapter.MettreAJourSequence(vSeq, NOM_COLLEC_COURANTE)

                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Information, "Erreur")
                End Try
            End If
        Else
            ' nbSelect is at least 2 on this path, and the message shows that count.
            reponse = MsgBox("Confimez-vous la suppression des " + nbSelect.ToString + " fiches sélectionnées ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "SUPPRESSIONS DE PLUSIEURS FICHES")
            If reponse = vbYes Then
                ' The records are read first: under Mono a row's record is read by its place in the list, which changes as each one goes.
                For Each LigneSelectionnee As Object In MonnaieDataGridView.SelectedRows.Cast(Of DataGridViewRow)().Select(Function(l) l.DataBoundItem).ToList()
                    MonnaieBindingSource.Remove(LigneSelectionnee)
                Next LigneSelectionnee
                Try
                    Me.Validate()
                    Me.MonnaieBindingSource.EndEdit()
                    Me.MonnaieTableAdapter.Update(Me.MonnaieDBDataSet.Monnaie)
                    maj_total()
                    vSeq = MonnaieTableAdapter.ScalarQuery(NOM_COLLEC_COURANTE)
                    SequenceTableAdapter.MettreAJourSequence(vSeq, NOM_COLLEC_COURANTE)

                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Information, "Erreur")
                End Try
            End If
        End If

        ' Reached on every path after the empty-grid test, including a No answer or a failed save,
        ' so the flag is always cleared and the selection dropped.
        FLAG_SUP_ADD = False
        MonnaieDataGridView.ClearSelection()
    End Sub

    Private Sub CopierToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopierToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Runs whenever the displayed ID changes, which recomputes the loan label for each record
    ''' shown. The label starts hidden. It is shown only when Prété is checked, the loan date
    ''' parses, at least one day has passed, CACHERLABELJOURSPRET is False and Button4 is visible.
    ''' </summary>
    Private Sub IDTextBox_TextChanged(sender As Object, e As EventArgs) Handles IDTextBox.TextChanged
        LabelJoursPret.Visible = False
        If Me.CheckBoxPrété.Checked Then
            If Me.TextBoxDatePret.Text <> "" Then
                Dim vdate As String
                vdate = Me.TextBoxDatePret.Text

                If IsDate(vdate) Then

                    Dim vnbjour As Integer
                    Dim vdatePret As Date
                    Dim vUnite As String

                    vdatePret = vdate
                    ' DateDiff counts calendar-day boundaries. A loan dated three days ago gives 3
                    ' and "Prété depuis 3 jours", while one day gives "1 jour".
                    vnbjour = DateDiff(DateInterval.Day, vdatePret, Now())
                    If vnbjour > 1 Then

                        vUnite = " jours"
                    Else
                        vUnite = " jour"
                    End If
                    ' At 0 days, which includes a loan dated today, the label text is left as it
                    ' was and the label stays hidden.
                    If vnbjour > 0 Then
                        If CACHERLABELJOURSPRET = False Then
                            If Button4.Visible Then
                                LabelJoursPret.Visible = True
                            End If
                        End If
                        Me.LabelJoursPret.Text = "Prété depuis " & vnbjour & vUnite
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs)
        Me.MonnaieBindingSource.ResumeBinding()

    End Sub

    Private Sub AdministrationDesDonnéesToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Reloads every record of the current collection and sorts it by Num. The "Num" of the current
    ''' row is remembered first, or -1 when there is no current row or it cannot be read. The method
    ''' then returns to that record unless naviguer is False. The outer Try ignores any failure
    ''' without a message.
    ''' </summary>
    Public Sub AfficherTout(Optional naviguer As Boolean = True)

        SaveEnregistrement()
        Try
            Dim vNumFiche As Integer
            Try
                vNumFiche = Val(MonnaieDataGridView.CurrentRow.Cells("Num").Value.ToString)
            Catch ex As Exception
                vNumFiche = -1
            End Try

            MonnaieTableAdapter.FillByCOLLECTYPE(Me.MonnaieDBDataSet.Monnaie, NOM_COLLEC_COURANTE)
            MonnaieDataGridView.Sort(Num, System.ComponentModel.ListSortDirection.Ascending)

            MonnaieTableAdapter.Dispose()
            ' Marks the recap filter as "Afficher tout" with no value.
            CHAMPS_FILTRE_RECAP = "Afficher tout"
            VALEUR_FILTRE_RECAP = ""
            If naviguer = True Then
                NaviguerVersFiche(vNumFiche)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub AfficherToutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AfficherToutToolStripMenuItem.Click
        AfficherTout()
    End Sub

    Private Sub RestaurerLaBaseDeDonnéeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RestaurerLaBaseDeDonnéeToolStripMenuItem.Click
        Sauvegarde.TabControl1.SelectTab(1)
        Sauvegarde.ShowDialog()
    End Sub

    Private Sub MiseÀJourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MiseÀJourToolStripMenuItem.Click

    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        Commander.ShowDialog()
    End Sub

    Private Sub DéverrouillageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DéverrouillageToolStripMenuItem.Click
        deve.ShowDialog()
    End Sub

    Private Sub SupportTechniqueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupportTechniqueToolStripMenuItem.Click
        ContacterAuteur()
    End Sub
    ''' <summary>
    ''' Builds a mailto URL from the address and any non-empty optional parts, then asks the shell
    ''' to open it with the default handler.
    ''' </summary>
    Public Sub SendMail(ByVal strAddress As String,
                    Optional ByVal strCC_V As Object = Nothing, Optional ByVal strBCC_V As Object = Nothing,
                    Optional ByVal strSubject_V As Object = Nothing, Optional ByVal strBodyText_V As Object = Nothing)
        ' CStr of Nothing gives an empty string, so an omitted part has length 0.
        Dim strCC As Object = CStr(strCC_V), strBCC As Object = CStr(strBCC_V)
        Dim strSubject As Object = CStr(strSubject_V), strBodyText As Object = CStr(strBodyText_V)

        Dim strParameters As String
        ' Trim(Len(x)) yields a numeric string that converts to False only when the length is 0.
        ' Each present part is appended as "&Name=value".
        If Trim(Len(strCC)) Then strParameters = "&CC=" & strCC
        If Trim(Len(strBCC)) Then strParameters = strParameters & "&BCC=" & strBCC
        If Trim(Len(strSubject)) Then strParameters = strParameters & "&Subject=" & strSubject
        If Trim(Len(strBodyText)) Then strParameters = strParameters & "&Body=" & strBodyText
        ' The Mid statement overwrites the first "&" in place with "?". For example, a subject
        ' "Hi" alone gives "mailto:" & strAddress & "?Subject=Hi".
        If Len(strParameters) Then Mid(strParameters, 1, 1) = "?"

        strParameters = "mailto:" & strAddress & strParameters

        ' The "open" verb with show command 1 opens the link in a normal window of the default
        ' mail program.
        ShellExecute(0, "open", strParameters, 0, 0, 1)
    End Sub

End Class
