' Holds the state of the last search and re-runs it against MonnaieTableAdapter, which reloads the
' Monnaie table of MonnaieDBDataSet. It also filters keystrokes in the numeric entry boxes. A
' simple search is described by CHAMPS_FILTRE and VALEUR_FILTRE, and ReappliquerFiltreSimple sends
' it to one Fill method per field label. A multi-criteria search is carried by the S-prefixed
' fields, and ReappliquerFiltreMulti passes them all to FillByRequeteComplexe.
' reappliquerDerniereRecherche chooses between the two from DERNIERE_RECHERCHE, and the refresh
' handlers read the Num cell of the current row before the reload and hand it to NaviguerVersFiche
' afterwards. The other handlers open help and dialogs, or reset the database by copying a
' template file over it and restarting the executable.
Partial Public Class Accueil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field label of the last simple search, used as the Select Case key in
    ''' ReappliquerFiltreSimple. Any label not listed there, including Nothing, falls through to the
    ''' unfiltered FillByCOLLECTYPE load of the current collection.
    ''' </summary>
    Public CHAMPS_FILTRE As String
    ''' <summary>
    ''' Value paired with CHAMPS_FILTRE. For Possession and Vu, only the exact texts Oui and Non are
    ''' translated, to 1 and 0.
    ''' </summary>
    Public VALEUR_FILTRE As String
    ''' <summary>
    ''' Copy of the last simple filter, updated only when the field is Genre, Réalisateur,
    ''' Possession, Vu or Année. Both reapply methods update it after their Try block, so it changes
    ''' even when the reload failed.
    ''' </summary>
    Public CHAMPS_FILTRE_RECAP As String
    Public VALEUR_FILTRE_RECAP As String
    ''' <summary>
    ''' Holds either simple or multi, which selects the reapply method run by
    ''' reappliquerDerniereRecherche. Any other value, including Nothing, makes it do nothing.
    ''' </summary>
    Public DERNIERE_RECHERCHE As String
    ''' <summary>
    ''' SPAYS through SREALISATEUR are the multi-criteria inputs, passed in declaration order,
    ''' followed by NOM_COLLEC_COURANTE, to FillByRequeteComplexe. Fields never assigned are passed
    ''' as Nothing.
    ''' </summary>
    Public SPAYS As String
    Public SPOSSESSION1 As String
    Public SPOSSESSION2 As String
    Public SGENRE As String
    Public SAPPRECIATION As String
    Public SANNEE As String
    Public SVU1 As String
    Public SVU2 As String
    Public SACTEURS As String
    Public SSUPPORT As String
    Public SREALISATEUR As String

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below attach the KeyPress and TextChanged
    ''' handlers to this box.
    ''' </summary>
    Friend WithEvents txtBoxPosition As System.Windows.Forms.TextBox
    Friend WithEvents ValeurEstimeeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Titre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Genre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Année As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Possession As System.Windows.Forms.DataGridViewCheckBoxColumn

    Private Sub Button1_Click_2(sender As Object, e As EventArgs)
        MsgBox(MonnaieTableAdapter.CountDeMonnaie().Value)
    End Sub

    Private Sub AnnéeTextBox_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub TxtBoxPage_KeyPress(sender As Object, e As KeyPressEventArgs)

    End Sub

    Private Sub TxtBoxPage_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtboxRangee_KeyPress(sender As Object, e As KeyPressEventArgs)

    End Sub

    Private Sub txtboxRangee_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Accepts control characters with a code below 32, such as Backspace, and the digits whose
    ''' codes 48 to 57 lie strictly between those of / and :. Every other key is swallowed and a
    ''' message is shown. For example, 7 (code 55) passes, while a minus sign (code 45) is refused.
    ''' </summary>
    Private Sub txtBoxPosition_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBoxPosition.KeyPress

        If Asc(e.KeyChar) < Asc(" ") Then

            e.Handled = False

        ElseIf Asc(e.KeyChar) > Asc("/") And Asc(e.KeyChar) < Asc(":") Then
            e.Handled = False
        Else
            e.Handled = True
            MsgBox("Seuls les caractères numériques sont acceptés dans ce champ.", MsgBoxStyle.Information, "Ma Vidéothèque")

        End If
    End Sub
    Private Sub txtBoxPosition_TextChanged(sender As Object, e As EventArgs) Handles txtBoxPosition.TextChanged

        ' Reduces text made only of spaces to an empty string. KeyPress only filters typed keys,
        ' so this is the only check that runs on the text itself. Setting Text to the same empty
        ' value raises no further change, so the handler does not loop.
        If Trim(txtBoxPosition.Text) = "" Then
            txtBoxPosition.Text = ""

        End If
    End Sub
    Private Sub SommaireToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SommaireToolStripMenuItem.Click
        ' Opens the compiled help file at its table of contents. The other help handlers open the
        ' same file at the keyword index or at a given topic page.
        Help.ShowHelp(Me, "Aide-Ma-Videotheque.chm", HelpNavigator.TableOfContents)
    End Sub

    Private Sub QuestionsFréquentesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuestionsFréquentesToolStripMenuItem.Click
        Help.ShowHelp(Me, "Aide-Ma-Videotheque.chm", HelpNavigator.KeywordIndex, "Questions fréquentes")
    End Sub

    Private Sub Button1_Click_3(sender As Object, e As EventArgs)
        ' Adds a pending row, reloads the whole table with FillByAll, then moves to the last row
        ' and removes it from the binding source, in that order.
        MonnaieBindingSource.AddNew()
        MonnaieTableAdapter.FillByAll(MonnaieDBDataSet.Monnaie)
        MonnaieBindingSource.MoveLast()
        MonnaieBindingSource.RemoveCurrent()

    End Sub


    Private Sub BindingNavigatorMoveLastItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorMoveLastItem.Click

    End Sub

    Private Sub Button1_Click_4(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Reloads the Monnaie table through the Fill method chosen by CHAMPS_FILTRE, each restricted
    ''' to NOM_COLLEC_COURANTE, then calls maj_total. The mapping from labels to methods is fixed
    ''' here, and the method names differ from the labels: Public uses FillByPays, Genre
    ''' FillByTheme, Réalisateur FillByDiametre, Support FillByCategorie, Titre FillByParticularite
    ''' and Vu FillByDouble. Any caller that sets CHAMPS_FILTRE must use these exact labels.
    ''' </summary>
    Public Sub ReappliquerFiltreSimple()

        ' Assigned only for Oui or Non. With any other VALEUR_FILTRE, FillByPossession receives
        ' the variable unassigned (Nothing). The Vu branch instead checks its own variable before
        ' querying.
        Dim resultatFiltreBoolen As String

        ' An exception from any Fill skips maj_total and is swallowed without a message.
        Try

            Select Case CHAMPS_FILTRE
                Case "Public"
                    Me.MonnaieTableAdapter.FillByPays(Me.MonnaieDBDataSet.Monnaie, VALEUR_FILTRE, NOM_COLLEC_COURANTE)
                    ' Dispose follows every Fill, here and in the other reload paths, and the same
                    ' adapter instance is used again by later calls.
                    Me.MonnaieTableAdapter.Dispose()
                Case "Genre"
                    Me.MonnaieTableAdapter.FillByTheme(Me.MonnaieDBDataSet.Monnaie, VALEUR_FILTRE, NOM_COLLEC_COURANTE)
                    Me.MonnaieTableAdapter.Dispose()
                Case "Réalisateur"
                    Me.MonnaieTableAdapter.FillByDiametre(Me.MonnaieDBDataSet.Monnaie, VALEUR_FILTRE, NOM_COLLEC_COURANTE)
                    Me.MonnaieTableAdapter.Dispose()
                Case "Possession"

                    ' Translates the displayed Oui and Non into the 1 and 0 passed to the query.
                    ' For example, Oui sends 1 to FillByPossession.
                    Select Case VALEUR_FILTRE
                        Case "Oui"
                            resultatFiltreBoolen = "1"
                        Case "Non"
                            resultatFiltreBoolen = "0"
                    End Select

                    Me.MonnaieTableAdapter.FillByPossession(Me.MonnaieDBDataSet.Monnaie, resultatFiltreBoolen, NOM_COLLEC_COURANTE)
                    Me.MonnaieTableAdapter.Dispose()
                Case "Support"
                    Me.MonnaieTableAdapter.FillByCategorie(Me.MonnaieDBDataSet.Monnaie, VALEUR_FILTRE, NOM_COLLEC_COURANTE)
                    Me.MonnaieTableAdapter.Dispose()
                Case "Titre"
                    Me.MonnaieTableAdapter.FillByParticularite(Me.MonnaieDBDataSet.Monnaie, VALEUR_FILTRE, NOM_COLLEC_COURANTE)
                    Me.MonnaieTableAdapter.Dispose()
                Case "Vu"

                    ' Initialized to an empty string so the guard below can spot an unrecognized
                    ' value. With any text other than Oui or Non, no query runs and the table
                    ' keeps its current rows.
                    Dim resultatFiltreBoolen2 As String = ""

                    Select Case VALEUR_FILTRE
                        Case "Oui"
                            resultatFiltreBoolen2 = "1"
                        Case "Non"
                            resultatFiltreBoolen2 = "0"
                    End Select

                    If resultatFiltreBoolen2 = "1" Or resultatFiltreBoolen2 = "0" Then

                        Me.MonnaieTableAdapter.FillByDouble(Me.MonnaieDBDataSet.Monnaie, resultatFiltreBoolen2, NOM_COLLEC_COURANTE)
                        Me.MonnaieTableAdapter.Dispose()
                    End If


                Case "Année"
                    Me.MonnaieTableAdapter.FillByAnnee(Me.MonnaieDBDataSet.Monnaie, VALEUR_FILTRE, NOM_COLLEC_COURANTE)
                    Me.MonnaieTableAdapter.Dispose()

                ' Handles an unknown or empty label by loading the whole current collection. The
                ' inner Try lets a failure here still reach Dispose and maj_total instead of
                ' skipping them.
                Case Else

                    Try
                        Me.MonnaieTableAdapter.FillByCOLLECTYPE(Me.MonnaieDBDataSet.Monnaie, NOM_COLLEC_COURANTE)
                    Catch ex As Exception

                    End Try

                    Me.MonnaieTableAdapter.Dispose()

            End Select

            maj_total()

        Catch ex As Exception

        End Try

        ' Public, Support and Titre searches leave the previous recap values unchanged.
        If (CHAMPS_FILTRE = "Genre" Or CHAMPS_FILTRE = "Réalisateur" Or CHAMPS_FILTRE = "Possession" Or CHAMPS_FILTRE = "Vu" Or CHAMPS_FILTRE = "Année") Then
            CHAMPS_FILTRE_RECAP = CHAMPS_FILTRE
            VALEUR_FILTRE_RECAP = VALEUR_FILTRE
        End If


    End Sub

    ''' <summary>
    ''' Sends all eleven criteria fields plus the collection name in one query. As in the simple
    ''' version, exceptions are swallowed, and maj_total is skipped when the Fill throws.
    ''' </summary>
    Public Sub ReappliquerFiltreMulti()

        Try

            Me.MonnaieTableAdapter.FillByRequeteComplexe(Me.MonnaieDBDataSet.Monnaie, SPAYS, SPOSSESSION1, SPOSSESSION2, SGENRE, SAPPRECIATION, SANNEE, SVU1, SVU2, SACTEURS, SSUPPORT, SREALISATEUR, NOM_COLLEC_COURANTE)
            Me.MonnaieTableAdapter.Dispose()
            maj_total()


        Catch ex As Exception

        End Try

        ' Copies the simple-search fields, not the multi criteria. After a multi search, the recap
        ' therefore reflects whatever CHAMPS_FILTRE last held.
        If (CHAMPS_FILTRE = "Genre" Or CHAMPS_FILTRE = "Réalisateur" Or CHAMPS_FILTRE = "Possession" Or CHAMPS_FILTRE = "Vu" Or CHAMPS_FILTRE = "Année") Then
            CHAMPS_FILTRE_RECAP = CHAMPS_FILTRE
            VALEUR_FILTRE_RECAP = VALEUR_FILTRE
        End If

    End Sub

    Private Sub ToolStripSplitButton2_MouseHover(sender As Object, e As EventArgs)


    End Sub



    Private Sub RéappliquerDerniereRechercheToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RéappliquerDerniereRechercheToolStripMenuItem.Click
        Dim position As Integer

        'Enregistrement courant
        Try
            ' Val reads the leading number of the cell text, so 12 stays 12 and non-numeric text
            ' gives 0. An empty DBNull cell also gives 0. A missing current row, or a Nothing
            ' value, throws, and position becomes -1 instead.
            position = Val(MonnaieDataGridView.CurrentRow.Cells("Num").Value.ToString)
        Catch ex As Exception
            position = -1
        End Try


        'sauvegarde le dernier enregistrement en cours 
        SaveEnregistrement()

        ' reappliquerDerniereRecherche calls SaveEnregistrement again for either search kind, so
        ' the record is saved twice before the reload.
        reappliquerDerniereRecherche()


        'reaffiche l'enregistrement precedemment affiché
        NaviguerVersFiche(position)

    End Sub

    Private Sub Button1_Click_5(sender As Object, e As EventArgs)

    End Sub

    Private Sub LibéllésPersonnalisésToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LibéllésPersonnalisésToolStripMenuItem.Click
        ' Index 3 is the fourth tab. It is selected before ShowDialog so that the modal dialog
        ' opens on it.
        Options.TabControl1.SelectTab(3)
        Options.ShowDialog()
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        Help.ShowHelp(Me, "Aide-Ma-Videotheque.chm", HelpNavigator.Topic, "html/Presentation.htm")
    End Sub

    Private Sub ValeurEstimeeTextBox_Validated(sender As Object, e As EventArgs) Handles ValeurEstimeeTextBox.Validated

        ' Replaces the decimal comma after validation so the stored text uses a dot. For example,
        ' 12,50 becomes 12.50.
        ValeurEstimeeTextBox.Text = ValeurEstimeeTextBox.Text.Replace(",", ".")
    End Sub

    ''' <summary>
    ''' Allows control keys, digits, comma and dot, and shows the message only for other keys. The
    ''' separator checks that follow show no message.
    ''' </summary>
    Private Sub PrixAchatTextBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) < Asc(" ") Then

            e.Handled = False

        ElseIf (Asc(e.KeyChar) > Asc("/") And Asc(e.KeyChar) < Asc(":")) Or Asc(e.KeyChar) = Asc(",") Or Asc(e.KeyChar) = Asc(".") Then
            e.Handled = False
        Else
            e.Handled = True
            MsgBox("Seuls les caractères numériques sont acceptés dans ce champ.", MsgBoxStyle.Information, "Ma Vidéothèque")
        End If
        ' Changing KeyChar makes the box insert a dot in place of the typed comma, so both
        ' separators are handled alike below.
        If Asc(e.KeyChar) = Asc(",") Then
            e.KeyChar = "."c
        End If
        ' Refuses a separator when the box is empty or already holds a dot after its first
        ' character. For example, with 12.5 the dot is at index 2, so a second dot is blocked, and
        ' in an empty box a leading dot is blocked.
        If (Asc(e.KeyChar) = Asc(",") Or Asc(e.KeyChar) = Asc(".")) And (CType(sender, TextBox).Text.IndexOf(".") > 0 Or CType(sender, TextBox).Text = "") Then
            e.Handled = True
        End If
    End Sub

    Private Sub PrixAchatTextBox_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click_7(sender As Object, e As EventArgs)
        ' Toggles between Zoom and CenterImage on each click, and ignores the image size.
        If AversPictureBox.SizeMode = PictureBoxSizeMode.Zoom Then
            AversPictureBox.SizeMode = PictureBoxSizeMode.CenterImage
        Else
            AversPictureBox.SizeMode = PictureBoxSizeMode.Zoom
        End If
    End Sub


    ''' <summary>
    ''' Forces Zoom whenever the image is wider or taller than the box, so that it fits. Otherwise,
    ''' MODE_AFFICHAGE_IMAGE set to 0 shows the image at natural size, centered, and any other value
    ''' zooms. For example, an 800×600 image in a 400×300 box zooms whatever the setting, while a
    ''' 200×150 image is centered when the setting is 0. With no image, the exception is swallowed
    ''' and the size mode stays as it was.
    ''' </summary>
    Public Sub definir_size_mode_image()

        Try
            If AversPictureBox.Image.Width > AversPictureBox.Width Or AversPictureBox.Image.Height > AversPictureBox.Height Then
                AversPictureBox.SizeMode = PictureBoxSizeMode.Zoom
            Else

                If MODE_AFFICHAGE_IMAGE = "0" Then
                    AversPictureBox.SizeMode = PictureBoxSizeMode.CenterImage
                Else
                    AversPictureBox.SizeMode = PictureBoxSizeMode.Zoom
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub AversPictureBox_Disposed(sender As Object, e As EventArgs)

    End Sub

    Private Sub AversPictureBox_GotFocus(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click_8(sender As Object, e As EventArgs)
        ' Runs the multi-criteria query with fixed arguments, in the same order as
        ' ReappliquerFiltreMulti, without Dispose or maj_total.
        Me.MonnaieTableAdapter.FillByRequeteComplexe(Me.MonnaieDBDataSet.Monnaie, "%", "0", "1", "%", "%", "%", "0", "1", "bb", "aa", "ee", NOM_COLLEC_COURANTE)

    End Sub

    Private Sub MatièreComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MatièreComboBox.SelectedIndexChanged

    End Sub

    Private Sub txtboxNbTirages_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click_9(sender As Object, e As EventArgs)

        ' Stretches the grid toward the bottom and right of the form, keeping 60 and 20 pixels of
        ' margin measured against the outer form size. For example, with a form 900 pixels high
        ' and the grid top at 300, the grid becomes 540 pixels high.
        MonnaieDataGridView.Height = Me.Height - MonnaieDataGridView.Top - 60
        MonnaieDataGridView.Width = Me.Width - MonnaieDataGridView.Left - 20

    End Sub

    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        AfficherTout(True)

    End Sub

    ''' <summary>
    ''' Each branch saves the current record before reloading. An unknown or unset
    ''' DERNIERE_RECHERCHE leaves both the data and the record untouched.
    ''' </summary>
    Private Sub reappliquerDerniereRecherche()
        Select Case DERNIERE_RECHERCHE
            Case "simple"
                SaveEnregistrement()
                ReappliquerFiltreSimple()
            Case "multi"
                SaveEnregistrement()
                ReappliquerFiltreMulti()
        End Select
    End Sub

    ''' <summary>
    ''' Follows the same sequence as RéappliquerDerniereRechercheToolStripMenuItem_Click: remember
    ''' the Num value, save, rerun the last search, then return to that record, or pass -1 when no
    ''' row was current.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        Dim position As Integer

        'Enregistrement courant
        Try
            position = Val(MonnaieDataGridView.CurrentRow.Cells("Num").Value.ToString)
        Catch ex As Exception
            position = -1
        End Try

        'sauvegarde le dernier enregistrement en cours  
        SaveEnregistrement()
        reappliquerDerniereRecherche()

        'reaffiche l'enregistrement precedemment affiché
        NaviguerVersFiche(position)
    End Sub

    Private Sub ToolStripTbTotalCollection_Click(sender As Object, e As EventArgs) Handles ToolStripTbTotalCollection.Click

    End Sub

    Private Sub Button1_Click_10(sender As Object, e As EventArgs)

    End Sub


    Private Sub QuitterToolStripMenuItem1_Click_1(sender As Object, e As EventArgs)
        ' Close raises this form's closing events first. Application.Exit then ends the message
        ' loop for any other open forms.
        Me.Close()
        Application.Exit()

    End Sub


    Private Sub OuvrirUneCollectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OuvrirUneCollectionToolStripMenuItem.Click
        OuvrirCollection.ShowDialog()
    End Sub

    Private Sub NouvelleCollectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NouvelleCollectionToolStripMenuItem.Click
        NouvelleCollection.ShowDialog()
    End Sub

    Private Sub SupprimerUneCollectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupprimerUneCollectionToolStripMenuItem.Click
        SupprimerCollection.ShowDialog()
    End Sub

    Private Sub RéinitialiserLaBaseDeDonnéeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RéinitialiserLaBaseDeDonnéeToolStripMenuItem.Click
        ' The DialogResult is stored as text and compared with vbYes through implicit conversion.
        ' Both carry the value 6 for Yes.
        Dim reponseMsg As String
        reponseMsg = MessageBox.Show("Attention cette opération va effacer la base de données actuelle.
Cela entrainera la suppression définitive de toutes les vidéothèques et des fiches qu'elles contiennent.

êtes-vous certain de vouloir supprimer toutes les vidéothèques ?
(Cette opération entraînera le redemarrage du logiciel)", "Confirmation de suppression", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)


        If reponseMsg = vbYes Then
            Try
                ' Overwrites the working database with the template file found beside the
                ' executable. The True argument allows replacing the existing file.
                My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\" + "TemplateDataMoviesDB.mdb", Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\Films\Data\" + "\" + "DataMoviesDB.mdb", True)
                ' Reloads the table from the freshly copied file, then stores a default collection
                ' name with SaveSetting, which writes to the registry area used by Visual Basic
                ' program settings.
                MonnaieTableAdapter.FillByAll(MonnaieDBDataSet.Monnaie)
                MonnaieTableAdapter.Dispose()
                SaveSetting("Ulong", "ListItem", "NCC", "Mes Films")
                MsgBox("La base de données a été réinitialisée avec succès, l'application va redémarrer.")
                ' Starts a new instance of the same executable before closing this one.
                ' RESTAURE_EXIT is set before Close, so it already holds True while the closing
                ' events run.
                Process.Start(IO.Path.Combine(My.Application.Info.DirectoryPath, My.Application.Info.AssemblyName + ".exe"))
                RESTAURE_EXIT = True
                Me.Close()

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub Accueil_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shows the current collection name once the form is first displayed.
        TextBoxCollecCourante.Text = NOM_COLLEC_COURANTE

    End Sub

    Private Sub ValeurEstimeeNCTextBox_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub QuantitéNCTextBox_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub PrixAchatNCTextBox_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Uses the same rules as PrixAchatTextBox_KeyPress: digits, one dot, and a comma rewritten to
    ''' a dot, never as the first character of an empty box.
    ''' </summary>
    Private Sub CoteNCTextBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) < Asc(" ") Then

            e.Handled = False

        ElseIf (Asc(e.KeyChar) > Asc("/") And Asc(e.KeyChar) < Asc(":")) Or Asc(e.KeyChar) = Asc(",") Or Asc(e.KeyChar) = Asc(".") Then
            e.Handled = False
        Else
            e.Handled = True
            MsgBox("Seuls les caractères numériques sont acceptés dans ce champ.", MsgBoxStyle.Information, "Ma Vidéothèque")
        End If
        If Asc(e.KeyChar) = Asc(",") Then
            e.KeyChar = "."c
        End If
        If (Asc(e.KeyChar) = Asc(",") Or Asc(e.KeyChar) = Asc(".")) And (CType(sender, TextBox).Text.IndexOf(".") > 0 Or CType(sender, TextBox).Text = "") Then
            e.Handled = True
        End If
    End Sub

    Private Sub CoteNC_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Uses the same decimal filter as the other price and rating boxes. It reads the text from
    ''' sender, so one handler could serve several boxes.
    ''' </summary>
    Private Sub CoteOtextBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) < Asc(" ") Then

            e.Handled = False

        ElseIf (Asc(e.KeyChar) > Asc("/") And Asc(e.KeyChar) < Asc(":")) Or Asc(e.KeyChar) = Asc(",") Or Asc(e.KeyChar) = Asc(".") Then
            e.Handled = False
        Else
            e.Handled = True
            MsgBox("Seuls les caractères numériques sont acceptés dans ce champ.", MsgBoxStyle.Information, "Ma Vidéothèque")
        End If
        If Asc(e.KeyChar) = Asc(",") Then
            e.KeyChar = "."c
        End If
        If (Asc(e.KeyChar) = Asc(",") Or Asc(e.KeyChar) = Asc(".")) And (CType(sender, TextBox).Text.IndexOf(".") > 0 Or CType(sender, TextBox).Text = "") Then
            e.Handled = True
        End If
    End Sub

    Private Sub CoteOtextBox_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub TextBox1_TextChanged_1(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Uses the same decimal filter. Because IndexOf(".") must be greater than 0, a dot already at
    ''' index 0 does not block a second one.
    ''' </summary>
    Private Sub PrixNCTextBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) < Asc(" ") Then

            e.Handled = False

        ElseIf (Asc(e.KeyChar) > Asc("/") And Asc(e.KeyChar) < Asc(":")) Or Asc(e.KeyChar) = Asc(",") Or Asc(e.KeyChar) = Asc(".") Then
            e.Handled = False
        Else
            e.Handled = True
            MsgBox("Seuls les caractères numériques sont acceptés dans ce champ.", MsgBoxStyle.Information, "Ma Vidéothèque")
        End If
        If Asc(e.KeyChar) = Asc(",") Then
            e.KeyChar = "."c
        End If
        If (Asc(e.KeyChar) = Asc(",") Or Asc(e.KeyChar) = Asc(".")) And (CType(sender, TextBox).Text.IndexOf(".") > 0 Or CType(sender, TextBox).Text = "") Then
            e.Handled = True
        End If
    End Sub

    Private Sub PrixNCTextBox_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Uses the same decimal filter as PrixNCTextBox_KeyPress, applied to the box passed as sender.
    ''' </summary>
    Private Sub PrixOTextBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) < Asc(" ") Then

            e.Handled = False

        ElseIf (Asc(e.KeyChar) > Asc("/") And Asc(e.KeyChar) < Asc(":")) Or Asc(e.KeyChar) = Asc(",") Or Asc(e.KeyChar) = Asc(".") Then
            e.Handled = False
        Else
            e.Handled = True
            MsgBox("Seuls les caractères numériques sont acceptés dans ce champ.", MsgBoxStyle.Information, "Ma Vidéothèque")
        End If
        If Asc(e.KeyChar) = Asc(",") Then
            e.KeyChar = "."c
        End If
        If (Asc(e.KeyChar) = Asc(",") Or Asc(e.KeyChar) = Asc(".")) And (CType(sender, TextBox).Text.IndexOf(".") > 0 Or CType(sender, TextBox).Text = "") Then
            e.Handled = True
        End If
    End Sub

    Private Sub PrixOTextBox_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Allows only digits and control keys, and, unlike txtBoxPosition, refuses other keys without
    ''' showing a message.
    ''' </summary>
    Private Sub QuantitéNCTextBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) < Asc(" ") Then
            e.Handled = False
        ElseIf (Asc(e.KeyChar) > Asc("/") And Asc(e.KeyChar) < Asc(":")) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub QuantitéNCTextBox_TextChanged_1(sender As Object, e As EventArgs)
        Try
            If Val(QuantitéTextBox.Text) > 0 Then
            Else

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Applies the same whole-number filter as QuantitéNCTextBox_KeyPress: no separators and no
    ''' message on refusal.
    ''' </summary>
    Private Sub QuantitéOTextBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) < Asc(" ") Then
            e.Handled = False
        ElseIf (Asc(e.KeyChar) > Asc("/") And Asc(e.KeyChar) < Asc(":")) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub QuantitéOTextBox_TextChanged(sender As Object, e As EventArgs)
        Try
            If Val(QuantitéTextBox.Text) > 0 Then
            Else

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any key except Enter (code 13) shows the read-only notice. The key is not marked handled
    ''' here, so the grid still receives it.
    ''' </summary>
    Private Sub MonnaieDataGridView_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MonnaieDataGridView.KeyPress
        If Asc(e.KeyChar) <> 13 Then
            MsgBox("Le tableau est en lecture seule." & vbCrLf & "La saisie doit être effectuée dans la partie haute de l'écran", MsgBoxStyle.Information, "Tableau en lecture seule")
        End If
    End Sub

    Private Sub txtboxPoid_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtboxPoid_DoubleClick(sender As Object, e As EventArgs)


    End Sub

    Private Sub txtboxPoid_MouseHover(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtboxPoid_MouseLeave(sender As Object, e As EventArgs)

    End Sub

End Class
