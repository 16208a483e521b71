' Part of the main form that manages its lookup tables, links and loan controls. Five functions
' add a name to the Pays, Categorie, Devises, Matière or Couleur table only when it is absent,
' then refill that table in MonnaieDBDataSet. PresenceNumSequence checks whether a sequence number
' is already used within a collection type. Menu and button handlers open sites in the shared
' FrmNAV browser unless CHAINE_CONNECTEUR lists them, and launch the record's link or file path.
' Button4's text, kept in step by CheckBoxPrété, selects the loan action, and ButtonEditer's
' "+"/"-" text tracks whether the link label or txtboxPoid is shown.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Net

Partial Public Class Accueil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gate for the link label and txtboxPoid: when False, the swap handlers never make either of
    ''' them visible.
    ''' </summary>
    Public LIEN_VISIBLE As Boolean
    ''' <summary>
    ''' Browser form shared by the site menu handlers. Each handler disposes it before creating a
    ''' new one, so it must already hold a form when those handlers run.
    ''' </summary>
    Public FrmNAV As frm_Navigateur
    ''' <summary>
    ''' Holds the names of suspended connectors. Each site handler blocks its site when this text
    ''' contains that site's fragment, using a case-sensitive substring test.
    ''' </summary>
    Public CHAINE_CONNECTEUR As String

    ''' <summary>
    ''' Its text is shown in upper case as the film title in the loan return confirmation.
    ''' </summary>
    Friend WithEvents TextBoxParticularite As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The button's caption doubles as the loan state that Button4_Click_3 dispatches on.
    ''' </summary>
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Chemin As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Adds a country to Pays unless it is already there. Returns True only after an insert, and
    ''' False when the name exists or the insert fails. If the outer handler catches an exception,
    ''' the function returns its default, False.
    ''' </summary>
    Public Function MettreAjourTablePays(valeur As String) As Boolean

        Try


            Dim myCnx As New OleDbConnection()
            Dim myCmd As New OleDbCommand()
            Dim myDa As New OleDbDataAdapter()
            Dim myDs As New DataSet
            Dim maTable As New DataTable("Pays")
            myDs.Tables.Clear()
            myDs.Tables.Add(maTable)
            'Ouverture de la connexion
            myCnx = New OleDbConnection(CNXSTRING)
            myCnx.Open()
            'Préparation de la commande
            myCmd.Connection = myCnx

            'Vérifier si le nom de pays existe déjà
            myCmd.CommandText = "SELECT * FROM Pays where Pays = ?;"
            ' OleDb binds parameters by position, not by name, so this value fills the single "?".
            ' The parameter stays in the collection and later fills the INSERT's "?", so the row
            ' written is exactly the name that was checked.
            myCmd.Parameters.AddWithValue("@valeur", valeur)
            Dim DATAREADER As OleDbDataReader = myCmd.ExecuteReader()

            ' HasRows is True as soon as one row matches. For example, when the name already
            ' exists, the Else branch closes everything and returns False without writing.
            If (Not DATAREADER.HasRows) Then
                'Remplissage de la table

                myCnx.Close()

                ' The insert runs on a fresh connection attached to the same command object, which
                ' keeps the parameter set up for the check.
                myCnx = New OleDbConnection(CNXSTRING)
                myCnx.Open()
                myCmd.Connection = myCnx

                myCmd.CommandText = "INSERT INTO Pays (Pays) VALUES (?)"
                Try
                    ' The adapter only holds the command here. ExecuteNonQuery runs the INSERT
                    ' directly, and no DataSet row is involved.
                    myDa.UpdateCommand = myCmd
                    myDa.UpdateCommand.ExecuteNonQuery()

                Catch myerror As Exception

                    DATAREADER.Close()


                    'Fermeture de la connexion
                    myCnx.Close()
                    ' A failed insert returns False before the flag is cleared or the table
                    ' refilled.
                    Return False

                End Try
                DATAREADER.Close()


                'Fermeture de la connexion
                myCnx.Close()
                RECHARGER_PAYS = False

                ' Refills MonnaieDBDataSet.Pays from the database so that bound controls see the
                ' new name. A failure here is swallowed, and True is still returned because the
                ' row is already written.
                Try
                    PaysTableAdapter.Fill(Me.MonnaieDBDataSet.Pays)
                    PaysTableAdapter.Dispose()
                Catch ex As Exception

                End Try

                Return True
            Else
                DATAREADER.Close()
                myCnx.Close()
                Return False
            End If

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Same steps as MettreAjourTablePays, applied to the Categorie table. It returns True only
    ''' after an insert, False when the name exists or the insert fails, and False by default when
    ''' the outer Catch fires. On success it clears RECHARGER_CATEGORIE and refills
    ''' MonnaieDBDataSet.Categorie.
    ''' </summary>
    Public Function MettreAjourTableCategorie(valeur As String) As Boolean

        Try


            Dim myCnx As New OleDbConnection()
            Dim myCmd As New OleDbCommand()
            Dim myDa As New OleDbDataAdapter()
            Dim myDs As New DataSet
            Dim maTable As New DataTable("Categorie")
            myDs.Tables.Clear()
            myDs.Tables.Add(maTable)
            'Ouverture de la connexion
            myCnx = New OleDbConnection(CNXSTRING)
            myCnx.Open()
            'Préparation de la commande
            myCmd.Connection = myCnx

            'Vérifier si la catégorie existe déjà
            myCmd.CommandText = "SELECT * FROM Categorie where Categorie = ?;"
            ' Positional parameter: it fills the "?" of the check here and stays on the command to
            ' fill the INSERT's "?".
            myCmd.Parameters.AddWithValue("@valeur", valeur)
            Dim DATAREADER As OleDbDataReader = myCmd.ExecuteReader()

            If (Not DATAREADER.HasRows) Then
                'Remplissage de la table

                myCnx.Close()

                myCnx = New OleDbConnection(CNXSTRING)
                myCnx.Open()
                myCmd.Connection = myCnx

                myCmd.CommandText = "INSERT INTO Categorie (Categorie) VALUES (?)"
                Try
                    myDa.UpdateCommand = myCmd
                    myDa.UpdateCommand.ExecuteNonQuery()

                Catch myerror As Exception

                    DATAREADER.Close()


                    'Fermeture de la connexion
                    myCnx.Close()
                    Return False

                End Try
                DATAREADER.Close()


                'Fermeture de la connexion
                myCnx.Close()
                RECHARGER_CATEGORIE = False

                Try
                    CategorieTableAdapter.Fill(Me.MonnaieDBDataSet.Categorie)
                    CategorieTableAdapter.Dispose()
                Catch ex As Exception

                End Try

                Return True
            Else
                DATAREADER.Close()
                myCnx.Close()
                Return False
            End If

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Same steps as MettreAjourTablePays, applied to the Devises table. On success it clears
    ''' RECHARGER_DEVISE and refills MonnaieDBDataSet.Devises. An existing name, a failed insert or
    ''' any outer exception gives False.
    ''' </summary>
    Public Function MettreAjourTableDevise(valeur As String) As Boolean

        Try


            Dim myCnx As New OleDbConnection()
            Dim myCmd As New OleDbCommand()
            Dim myDa As New OleDbDataAdapter()
            Dim myDs As New DataSet
            Dim maTable As New DataTable("Devises")
            myDs.Tables.Clear()
            myDs.Tables.Add(maTable)
            'Ouverture de la connexion
            myCnx = New OleDbConnection(CNXSTRING)
            myCnx.Open()
            'Préparation de la commande
            myCmd.Connection = myCnx

            'Vérifier si la devise existe déjà
            myCmd.CommandText = "SELECT * FROM Devises where Devises = ?;"
            myCmd.Parameters.AddWithValue("@valeur", valeur)
            Dim DATAREADER As OleDbDataReader = myCmd.ExecuteReader()

            If (Not DATAREADER.HasRows) Then
                'Remplissage de la table

                myCnx.Close()

                myCnx = New OleDbConnection(CNXSTRING)
                myCnx.Open()
                myCmd.Connection = myCnx

                myCmd.CommandText = "INSERT INTO Devises (Devises) VALUES (?)"
                Try
                    myDa.UpdateCommand = myCmd
                    myDa.UpdateCommand.ExecuteNonQuery()

                Catch myerror As Exception

                    DATAREADER.Close()


                    'Fermeture de la connexion
                    myCnx.Close()
                    Return False

                End Try
                DATAREADER.Close()


                'Fermeture de la connexion
                myCnx.Close()
                RECHARGER_DEVISE = False

                Try
                    DevisesTableAdapter.Fill(Me.MonnaieDBDataSet.Devises)
                    DevisesTableAdapter.Dispose()
                Catch ex As Exception

                End Try

                Return True
            Else
                DATAREADER.Close()
                myCnx.Close()
                Return False
            End If

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Same steps as MettreAjourTablePays, applied to the Matière table, whose name contains an
    ''' accented letter in both the queries and the DataSet. On success it clears RECHARGER_MATIERE
    ''' and refills MonnaieDBDataSet.Matière.
    ''' </summary>
    Public Function MettreAjourTableMatiere(valeur As String) As Boolean

        Try


            Dim myCnx As New OleDbConnection()
            Dim myCmd As New OleDbCommand()
            Dim myDa As New OleDbDataAdapter()
            Dim myDs As New DataSet
            Dim maTable As New DataTable("Matière")
            myDs.Tables.Clear()
            myDs.Tables.Add(maTable)
            'Ouverture de la connexion
            myCnx = New OleDbConnection(CNXSTRING)
            myCnx.Open()
            'Préparation de la commande
            myCmd.Connection = myCnx

            'Vérifier si la matière existe déjà
            myCmd.CommandText = "SELECT * FROM Matière where Matière = ?;"
            myCmd.Parameters.AddWithValue("@valeur", valeur)
            Dim DATAREADER As OleDbDataReader = myCmd.ExecuteReader()

            If (Not DATAREADER.HasRows) Then
                'Remplissage de la table

                myCnx.Close()

                myCnx = New OleDbConnection(CNXSTRING)
                myCnx.Open()
                myCmd.Connection = myCnx

                myCmd.CommandText = "INSERT INTO Matière (Matière) VALUES (?)"
                Try
                    myDa.UpdateCommand = myCmd
                    myDa.UpdateCommand.ExecuteNonQuery()

                Catch myerror As Exception

                    DATAREADER.Close()


                    'Fermeture de la connexion
                    myCnx.Close()
                    Return False

                End Try
                DATAREADER.Close()


                'Fermeture de la connexion
                myCnx.Close()
                RECHARGER_MATIERE = False

                Try
                    MatièreTableAdapter.Fill(Me.MonnaieDBDataSet.Matière)
                    MatièreTableAdapter.Dispose()
                Catch ex As Exception

                End Try

                Return True
            Else
                DATAREADER.Close()
                myCnx.Close()
                Return False
            End If

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Same steps as MettreAjourTablePays, applied to the Couleur table. On success it clears
    ''' RECHARGER_COULEUR and refills MonnaieDBDataSet.Couleur. An existing name, a failed insert or
    ''' any outer exception gives False.
    ''' </summary>
    Public Function MettreAjourTableAppreciation(valeur As String) As Boolean

        Try


            Dim myCnx As New OleDbConnection()
            Dim myCmd As New OleDbCommand()
            Dim myDa As New OleDbDataAdapter()
            Dim myDs As New DataSet
            Dim maTable As New DataTable("Couleur")
            myDs.Tables.Clear()
            myDs.Tables.Add(maTable)
            'Ouverture de la connexion
            myCnx = New OleDbConnection(CNXSTRING)
            myCnx.Open()
            'Préparation de la commande
            myCmd.Connection = myCnx

            'Vérifier si l'appreciation existe déjà
            myCmd.CommandText = "SELECT * FROM Couleur where Couleur = ?;"
            myCmd.Parameters.AddWithValue("@valeur", valeur)
            Dim DATAREADER As OleDbDataReader = myCmd.ExecuteReader()

            If (Not DATAREADER.HasRows) Then
                'Remplissage de la table

                myCnx.Close()

                myCnx = New OleDbConnection(CNXSTRING)
                myCnx.Open()
                myCmd.Connection = myCnx

                myCmd.CommandText = "INSERT INTO Couleur (Couleur) VALUES (?)"
                Try
                    myDa.UpdateCommand = myCmd
                    myDa.UpdateCommand.ExecuteNonQuery()

                Catch myerror As Exception

                    DATAREADER.Close()


                    'Fermeture de la connexion
                    myCnx.Close()
                    Return False

                End Try
                DATAREADER.Close()


                'Fermeture de la connexion
                myCnx.Close()
                RECHARGER_COULEUR = False

                Try
                    CouleurTableAdapter.Fill(Me.MonnaieDBDataSet.Couleur)
                    CouleurTableAdapter.Dispose()
                Catch ex As Exception

                End Try

                Return True
            Else
                DATAREADER.Close()
                myCnx.Close()
                Return False
            End If

        Catch ex As Exception

        End Try

    End Function
    Private Sub BindingNavigatorAddNewItem_ButtonClick(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.ButtonClick

        ' Shares NouvelEnregistrement with SaisieManuelleToolStripMenuItem, so both entry points
        ' create records the same way.
        NouvelEnregistrement()

    End Sub


    Private Sub ALAPAGECOMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ALAPAGECOMToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A case-sensitive substring match on this site's fragment blocks the site. Every site
        ' handler below follows the same test with its own fragment.
        If CHAINE_CONNECTEUR.Contains("yovideo") Then
            MsgBox("connecteur suspendu")
            Exit Sub
        End If
        ' The previous browser form is disposed before it is replaced. Dispose is called without a
        ' check, so FrmNAV must not be Nothing here.
        FrmNAV.Dispose()

        FrmNAV = New frm_Navigateur

        FrmNAV.ADRESSE_A_LANCER = "https://www.yo-video.net/fr/sorties/"

        ' ShowDialog blocks until the browser form closes, so ADRESSE_A_LANCER has to be set
        ' before this call.
        FrmNAV.ShowDialog()

    End Sub

    Private Sub CHAPITRECOMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHAPITRECOMToolStripMenuItem.Click

        ' Same pattern as the handler above: block on a matching fragment, otherwise replace
        ' FrmNAV and show it modally.
        If CHAINE_CONNECTEUR.Contains("cinefil") Then
            MsgBox("connecteur suspendu")
            Exit Sub
        End If

        FrmNAV.Dispose()

        FrmNAV = New frm_Navigateur

        FrmNAV.ADRESSE_A_LANCER = "https://www.cinefil.com/sorties-cinema-de-la-semaine"

        FrmNAV.ShowDialog()

    End Sub

    Private Sub FRANCELOISIRSCOMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FRANCELOISIRSCOMToolStripMenuItem.Click

        ' Blocked when CHAINE_CONNECTEUR contains this handler's fragment. Otherwise FrmNAV is
        ' replaced and shown modally.
        If CHAINE_CONNECTEUR.Contains("allocine") Then
            MsgBox("connecteur suspendu")
            Exit Sub
        End If
        FrmNAV.Dispose()

        FrmNAV = New frm_Navigateur

        FrmNAV.ADRESSE_A_LANCER = "https://www.allocine.fr"

        FrmNAV.ShowDialog()


    End Sub

    Private Sub AmazoncomToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AmazoncomToolStripMenuItem.Click

        ' Same check-dispose-recreate-show sequence as the other site handlers.
        If CHAINE_CONNECTEUR.Contains("movie") Then
            MsgBox("connecteur suspendu")
            Exit Sub
        End If
        FrmNAV.Dispose()
        FrmNAV = New frm_Navigateur

        FrmNAV.ADRESSE_A_LANCER = "https://moviecovers.com/"

        FrmNAV.ShowDialog()
    End Sub
    Private Sub DateTimePicker2_Enter(sender As Object, e As EventArgs) Handles DateTimePicker2.Enter
        ' Loads the picker from the text box only when the text parses as a date. The
        ' String-to-Date conversion is implicit, and a different value raises ValueChanged, which
        ' writes the text back.
        If IsDate(TextBoxDatePret.Text) Then

            DateTimePicker2.Value = TextBoxDatePret.Text
        Else
        End If
    End Sub

    Private Sub DateTimePicker2_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker2.ValueChanged

        ' The box receives the picker's display text, so its format follows the picker's Format
        ' setting rather than what was typed.
        TextBoxDatePret.Text = DateTimePicker2.Text

    End Sub

    Private Sub TextBoxDatePret_TextChanged(sender As Object, e As EventArgs) Handles TextBoxDatePret.TextChanged
        ' Reduces text made only of spaces to an empty string; for example, "   " becomes "".
        If Trim(TextBoxDatePret.Text) = "" Then
            TextBoxDatePret.Text = ""
        End If
    End Sub

    Private Sub ChapitrecomToolStripMenuItem1_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub AmazoncomToolStripMenuItem1_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub ToolStripButton10_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        ChoixSite.ShowDialog()
    End Sub
    Private Sub txtLien_Click(sender As Object, e As EventArgs) Handles txtLien.Click

        Dim cible As String
        cible = txtLien.Text

        If cible.Length > 10 Then
            If cible.Substring(0, 4) = "http" Then
                LancerPageWeb3(cible)
                Exit Sub
            End If
        End If
        Try

            ' Opens a file, folder or other shell target; when that throws, ShellExecute is tried, and
            ' only when it fails too (an empty or unknown target) is the message shown.
            System.Diagnostics.Process.Start(cible)

        Catch ex As Exception
            If ShellExecute(0, "open", cible, 0, 0, 1) <= 32 Then MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub txtLien_MouseHover(sender As Object, e As EventArgs) Handles txtLien.MouseHover
        ' Shows the hand cursor only when the text has at least 2 characters; shorter text keeps
        ' the text-entry cursor.
        If txtLien.Text.Length > 1 Then
            txtLien.Cursor = Cursors.Hand
        Else
            txtLien.Cursor = Cursors.IBeam
        End If

    End Sub

    Private Sub txtLien_MouseLeave(sender As Object, e As EventArgs) Handles txtLien.MouseLeave

    End Sub

    Private Sub txtLien_TextChanged(sender As Object, e As EventArgs) Handles txtLien.TextChanged
        ' Non-blank link text switches to display mode: txtboxPoid hides, and the label shows only
        ' when LIEN_VISIBLE is True. "+" on ButtonEditer means the label side is showing and "-"
        ' means it is not. Blank text changes nothing.
        If Trim(txtLien.Text) <> "" Then
            txtboxPoid.Visible = False
            txtLien.Visible = LIEN_VISIBLE
            If LIEN_VISIBLE Then
                ButtonEditer.Text = "+"
            Else
                ButtonEditer.Text = "-"
            End If
        Else
        End If

    End Sub

    Private Sub Button4_Click_2(sender As Object, e As EventArgs) Handles ButtonEditer.Click

        ' Swaps between the label and txtboxPoid according to ButtonEditer's text. From "+", the
        ' edit box shows only when LIEN_VISIBLE is True, so when it is False both controls stay
        ' hidden and the button reads "-".
        If ButtonEditer.Text = "+" Then
            txtboxPoid.Visible = LIEN_VISIBLE
            txtLien.Visible = False
            ButtonEditer.Text = "-"

        Else
            txtboxPoid.Visible = False
            txtLien.Visible = True
            ButtonEditer.Text = "+"

        End If
    End Sub
    Private Sub TextBoxCollecCourante_TextChanged(sender As Object, e As EventArgs) Handles TextBoxCollecCourante.TextChanged
    End Sub

    Private Sub txtboxPoid_Validating(sender As Object, e As CancelEventArgs) Handles txtboxPoid.Validating

        ' On leaving txtboxPoid, non-blank text is copied into the link label and the view returns
        ' to the label. Blank text keeps the edit side active and leaves "-" on the button.
        If Trim(txtboxPoid.Text) <> "" Then
            txtboxPoid.Visible = False
            txtLien.Visible = LIEN_VISIBLE ' first: under Mono the label's binding starts when it is shown, with the record's value
            txtLien.Text = txtboxPoid.Text
            If LIEN_VISIBLE Then
                ButtonEditer.Text = "+"
            Else
                ButtonEditer.Text = "-"
            End If

        Else
            txtboxPoid.Visible = LIEN_VISIBLE
            txtLien.Visible = False
            ButtonEditer.Text = "-"

        End If


    End Sub

    Private Sub SaisieManuelleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaisieManuelleToolStripMenuItem.Click
        NouvelEnregistrement()
    End Sub

    Private Sub ImportDepuisInternetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportDepuisInternetToolStripMenuItem.Click
        ChoixSite.ShowDialog()
    End Sub

    Private Sub PaysComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PaysComboBox.SelectedIndexChanged

    End Sub

    Private Sub ComboBoxCategorie_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub


    Private Sub QuitterToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles QuitterToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub Button1_Click_12(sender As Object, e As EventArgs)

        Dim iColumn As Integer


        ' Starts at index 1, so the first grid column is skipped. OrdreChamp and OrdreChamp3 must
        ' accept indexes up to ColumnCount - 1, and each pair is shown joined by "-".
        For iColumn = 1 To MonnaieDataGridView.ColumnCount - 1

            MsgBox(OrdreChamp(iColumn) & "-" & OrdreChamp3(iColumn))

        Next iColumn
    End Sub

    Private Sub Button3_Click_2(sender As Object, e As EventArgs) Handles Button3.Click


        Dim myFile As String = ""


        Dim dossierParDefaut As String


        OpenFileDialog1.Title = "sélectionnez le chemin du film"
        ' The default start folder is Films\Visu under the local application data folder. It is
        ' used only until a CHFI setting has been saved through GetSetting/SaveSetting.
        dossierParDefaut = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\Films\Visu"
        Dim folder_base As String = GetSetting("Ulong", "ListItem", "CHFI", dossierParDefaut)


        ' The record's current path takes priority over the saved folder. For example, an existing
        ' file at D:\Vid\a.mkv opens the dialog in D:\Vid, an existing folder is used as it is,
        ' and anything else leaves the saved folder in place.
        If My.Computer.FileSystem.FileExists(TextBoxChemin.Text) Then
            folder_base = IO.Path.GetDirectoryName(TextBoxChemin.Text)
        Else

            If My.Computer.FileSystem.DirectoryExists(TextBoxChemin.Text) Then
                folder_base = TextBoxChemin.Text

            End If
        End If

        OpenFileDialog1.InitialDirectory = folder_base


        OpenFileDialog1.Filter = "Tous les fichiers (*.*)|*.*"

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

            myFile = OpenFileDialog1.FileName

            ' A path longer than the box's MaxLength is refused with advice, rather than being cut
            ' off when assigned.
            If myFile.Length > TextBoxChemin.MaxLength Then

                MsgBox("Chemin trop long." & vbCrLf & " Pour résoudre ce problème vous pouvez " & vbCrLf & " - copier le fichier dans un autre dossier " & vbCrLf & "- ou renommer le fichier avec un nom plus court")
            Else
                TextBoxChemin.Text = myFile
                ' Stores the chosen file's folder, so the next dialog opens there when the
                ' record's path does not point to an existing file or folder.
                SaveSetting("Ulong", "ListItem", "CHFI", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName))
            End If


        End If


    End Sub
    Private Sub TextBoxChemin_TextChanged(sender As Object, e As EventArgs) Handles TextBoxChemin.TextChanged

    End Sub
    Private Sub Button4_Click_3(sender As Object, e As EventArgs) Handles Button4.Click
        ' Dispatches on Button4's caption, which CheckBoxPrété_CheckedChanged sets. Any other
        ' caption does nothing.
        Select Case Button4.Text

            Case "Prêter"

                Preter.ShowDialog()

            Case "Retour prêt" 'Retour prêt

                Dim reponse As String
                reponse = MsgBox("Confirmez-vous le retour du film " & UCase(TextBoxParticularite.Text) & vbCrLf & "par l'emprunteur " & UCase(DevisesComboBox.Text) & " ?", vbYesNo, "Confirmation de retour")
                If reponse = vbYes Then
                    ' Unchecking also sets Button4 back to "Prêter" through CheckedChanged. The
                    ' date and DevisesComboBox, shown as the borrower in the message, are cleared
                    ' before SaveEnregistrement stores the record.
                    CheckBoxPrété.Checked = False
                    TextBoxDatePret.Text = Nothing
                    DevisesComboBox.Text = ""
                    SaveEnregistrement()

                End If
        End Select
    End Sub

    Private Sub PaysComboBox_SelectedValueChanged(sender As Object, e As EventArgs) Handles PaysComboBox.SelectedValueChanged

    End Sub

    Private Sub ComboBoxEtat_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub CheckBoxPrété_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxPrété.CheckedChanged
        If CheckBoxPrété.Checked Then
            Button4.Text = "Retour prêt"

        Else
            Button4.Text = "Prêter"

        End If

    End Sub

    Private Sub MonnaieDataGridView_ColumnDisplayIndexChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles MonnaieDataGridView.ColumnDisplayIndexChanged

        ' Saves column positions only while DRAG_COLONNE is True; other display-index changes are
        ' not stored. Str puts a leading space before non-negative numbers, so column 3 shown at
        ' position 2 is stored under key "POS 3" with value " 2". Column 0 is never saved.
        If DRAG_COLONNE Then
            Dim i, positionAffichage As Integer
            For i = 1 To MonnaieDataGridView.ColumnCount - 1


                positionAffichage = MonnaieDataGridView.Columns(i).DisplayIndex

                SaveSetting("Ulong", "ListItem", "POS" & Str(i), Str(positionAffichage))
            Next

        End If

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles LabelAfficherTout.Click
        ' Shows all entries, then hides the label that was clicked.
        AfficherTout(True)
        LabelAfficherTout.Visible = False
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub Button5_Click_2(sender As Object, e As EventArgs) Handles Button5.Click

        If Trim(TextBoxChemin.Text) = "" Then
            MsgBox("Aucun fichier vidéo ou dossier n'est associé à cette fiche")
            Exit Sub
        End If


        If TextBoxChemin.Text.Contains("http://") Or TextBoxChemin.Text.Contains("https://") Then

            LancerPageWeb3(TextBoxChemin.Text)

        Else
            ' Start is only called after the path is confirmed as an existing file or folder; when it
            ' fails, the path goes to ShellExecute, as in LancerPageWeb3.
            Dim p = New Process
            p.StartInfo.FileName = TextBoxChemin.Text

            If My.Computer.FileSystem.FileExists(TextBoxChemin.Text) Or My.Computer.FileSystem.DirectoryExists(TextBoxChemin.Text) Then
                Try
                    p.Start()
                Catch ex As Exception
                    ShellExecute(0, "open", TextBoxChemin.Text, 0, 0, 1)
                End Try
            Else
                MsgBox("Fichier ou dossier non valide")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True when some Monnaie row has this Seq within the collection type Collec. There is
    ''' no Try, so connection or query errors reach the caller.
    ''' </summary>
    Private Function PresenceNumSequence(valeur As Integer, Collec As String) As Boolean
        Dim myCnx As New OleDbConnection()
        Dim myCmd As New OleDbCommand()
        Dim myDa As New OleDbDataAdapter()
        Dim myDs As New DataSet
        Dim maTable As New DataTable("Monnaie")
        myDs.Tables.Clear()
        myDs.Tables.Add(maTable)
        'Ouverture de la connexion
        myCnx = New OleDbConnection(CNXSTRING)
        myCnx.Open()
        'Préparation de la commande
        myCmd.Connection = myCnx

        'Vérifier si le numéro de séquence existe déjà
        myCmd.CommandText = "SELECT * FROM Monnaie where Seq like ? AND COL_TYPE like ?;"
        ' Seq is compared with LIKE against the number as text; for example, 12 becomes "12".
        ' Without wildcards this matches only that text, while any wildcard characters in Collec
        ' act as patterns.
        myCmd.Parameters.AddWithValue("@seq", CStr(valeur))
        myCmd.Parameters.AddWithValue("@coltype", Collec)
        Dim DATAREADER As OleDbDataReader = myCmd.ExecuteReader()

        If (Not DATAREADER.HasRows) Then

            ' Assigning to the function name sets its return value, which is returned once the
            ' reader and connection are closed.
            PresenceNumSequence = False

        Else

            PresenceNumSequence = True


        End If


        DATAREADER.Close()


        'Fermeture de la connexion
        myCnx.Close()


    End Function

    Private Sub Button1_Click_6(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click_11(sender As Object, e As EventArgs)


        ' Shows the name of the column the grid is currently sorted by.
        MsgBox(MonnaieDataGridView.SortedColumn.Name)

    End Sub

    Public Function accespage(ByVal url As String) As Boolean
        Dim accessible As Boolean = False
        Try
            ' WebRequest.Create returns the base type. A non-HTTP scheme produces another request
            ' type, the implicit cast throws, and the general Catch leaves the result False.
            Dim request As HttpWebRequest = WebRequest.Create(url)
            ' GetResponse throws WebException for error statuses such as 404 and for network
            ' failures, so both end as False. No Timeout is set here, so the 100-second default
            ' applies.
            Dim response As HttpWebResponse = request.GetResponse()

            ' Only status 200 counts. Other success codes, such as 204, leave the result False.
            If response.StatusCode = HttpStatusCode.OK Then accessible = True
            response.Close()
        Catch ex As System.Net.WebException

        Catch ex As Exception

        End Try

        Return accessible

    End Function
    ''' <summary>
    ''' True when the makers' site answers within three seconds. Touches no control (worker threads call it).
    ''' </summary>
    Public Function IsConnectedToInternet() As Boolean
        Return accespageTimeOut("https://www.logiciels-demo.example", 3000)
    End Function

    Public Function accespageTimeOut(ByVal url As String, ByVal time_out As Integer) As Boolean
        Dim accessible As Boolean = False
        Try
            Dim request As HttpWebRequest = WebRequest.Create(url)
            ' Timeout is in milliseconds and bounds GetResponse. For example, 3000 gives up after
            ' three seconds with a WebException, which the Catch turns into False.
            request.Timeout = time_out

            Dim response As HttpWebResponse = request.GetResponse()

            If response.StatusCode = HttpStatusCode.OK Then accessible = True
            response.Close()
        Catch ex As System.Net.WebException

        Catch ex As Exception

        End Try

        Return accessible

    End Function

    ''' <summary>
    ''' Takes one Object whose first element, read late-bound through param(0), is the URL, which
    ''' fits a thread start that passes a single argument. It sends one request with a fixed
    ''' User-Agent and closes the response, returning nothing and swallowing errors.
    ''' </summary>
    Sub accespageAsyncNew(ByVal param As Object)

        ' ServicePointManager is process-wide, so this limits every later connection in the
        ' program to TLS 1.2, not just this request.
        System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12

        Dim url As String = param(0)

        Try
            Dim request As HttpWebRequest = WebRequest.Create(url)

            request.UserAgent = "Videotheque"

            'Get response 
            Dim response As HttpWebResponse = request.GetResponse()
            If response.StatusCode = HttpStatusCode.OK Then
            End If

            response.Close()
        Catch ex As System.Net.WebException

        Catch ex As Exception

        End Try


    End Sub


End Class
