' Part of the main form: it handles the lookup lists, the sorting of the record grid, the record
' image, the grid's right-click menu and maintenance of the Access database. The lookup tables are
' refreshed into MonnaieDBDataSet, and a lookup value is deleted only when no Monnaie record still
' uses it. A Ctrl+click on a column header builds a multi-column sort string that is kept in
' STRINGSORT and in the registry, so the two "reapply" commands can put it back later. Several
' handlers rely on event order: CellMouseDown stores NUMCOURANT before the header click uses it,
' and MouseDown saves the selected cells before the context menu's Opening restores them. Images
' are scaled to fit AversPictureBox and flagged with SAVE_IMAGE so the record save stores them.
Imports System.IO
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports System.Reflection.Emit
Imports [Interface]
Imports Imazen.WebP
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Windows.Forms.ComponentModel.Com2Interop
Imports System.Data.SqlTypes
Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Office.Core
Imports Newtonsoft
Imports System.Drawing.Imaging
Imports System.Text.Encoding
Imports System.Net.Http
Imports System.Web.Script.Serialization
Imports Microsoft.VisualBasic.Logging
Imports Color = System.Drawing.Color
Imports Point = System.Drawing.Point

Partial Public Class Accueil
    Inherits System.Windows.Forms.Form


#Region "procédures de mise à jour des listes"
    ''' <summary>
    ''' Clears RECHARGER_PAYS, the flag that asks for this reload, then refills the dataset's Pays
    ''' table and disposes the adapter; the three methods below do the same for Categorie, Matière
    ''' and Couleur with their own flags.
    ''' </summary>
    Private Sub RafraichirListePublic()
        RECHARGER_PAYS = False
        Me.PaysTableAdapter.Fill(Me.MonnaieDBDataSet.Pays)
        Me.PaysTableAdapter.Dispose()
    End Sub

    Private Sub RafraichirListeSupport()
        RECHARGER_CATEGORIE = False
        Me.CategorieTableAdapter.Fill(Me.MonnaieDBDataSet.Categorie)
        Me.CategorieTableAdapter.Dispose()
    End Sub
    Private Sub RafraichirListeGenre()
        RECHARGER_MATIERE = False
        Me.MatièreTableAdapter.Fill(Me.MonnaieDBDataSet.Matière)
        Me.MatièreTableAdapter.Dispose()
    End Sub
    Private Sub RafraichirListeAppreciation()
        RECHARGER_COULEUR = False
        Me.CouleurTableAdapter.Fill(Me.MonnaieDBDataSet.Couleur)
        Me.CouleurTableAdapter.Dispose()
    End Sub
#End Region

#Region "Import et export"

    Private Sub ImporterDepuisExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImporterDepuisExcelToolStripMenuItem.Click
        ImporterListeDepuisExcel()
    End Sub

    Private Sub ImporterDepuisOpenOfficeCalcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImporterDepuisOpenOfficeCalcToolStripMenuItem.Click
        ImporterListeDepuisOpenOffice()
    End Sub


    ''' <summary>
    ''' Builds the result one character at a time and shifts only codes 65 to 122, which also covers
    ''' the six punctuation marks between Z and a; every other character is copied as is.
    ''' </summary>
    Function PrintSc(ByVal tc As String) As String
        Dim p2, u, c, ui, i As Integer
        Dim carsc, key, strKey As String
        PrintSc = ""
        carsc = ""
        strKey = "imports"
        p2 = 0
        For i = 1 To Len(tc)
            carsc = Mid(tc, i, 1)
            c = Asc(carsc)
            If c >= 65 And c <= 122 Then
                p2 = p2 + 1
                ' The key position moves only on shifted characters and wraps after the seventh,
                ' so spaces and digits don't use up key letters.
                If p2 > Len(strKey) Then p2 = 1
                key = Mid(strKey, p2, 1)
                ' Worked example: the first key letter "i" is code 105 and 105 Mod 60 = 45, so "A"
                ' (65) gives 20; that is below 65, so 58 is added and the result is 78, "N".
                ui = Asc(key) Mod 60
                u = c - ui
                If u < 65 Then
                    u = u + (122 - 64)
                End If
                PrintSc = PrintSc & Chr(u)
            Else
                PrintSc = PrintSc & carsc
            End If
        Next
        Return PrintSc
    End Function
#End Region

#Region "création d'affiche"

    Private Sub GénérerFichierImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GénérerFichierImageToolStripMenuItem.Click
        ' Stops when ControlEvalTropdeFiches reports too many records; otherwise the current
        ' record is saved before the image dialog opens, so pending edits are already stored.
        If ControlEvalTropdeFiches() Then Exit Sub
        SaveEnregistrement()
        GenererImages.ShowDialog()

    End Sub

#End Region


    ''' <summary>
    ''' Swaps square brackets for round ones, for example "[b]" becomes "(b)"; Nothing gives "" so
    ''' callers never get Nothing back.
    ''' </summary>
    Public Function RemplacerCrochet(chaine As String) As String
        If chaine Is Nothing Then Return ""
        chaine = chaine.Replace("[", "(")
        chaine = chaine.Replace("]", ")")
        Return chaine
    End Function

    Private Sub Button1_Click_13(sender As Object, e As EventArgs)
    End Sub

    Private Sub MaVidéothèqueProToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaVidéothèqueProToolStripMenuItem.Click
        VersionPro.ShowDialog()
    End Sub

    Private Sub AffichesEnMosaïqueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AffichesEnMosaïqueToolStripMenuItem.Click
        If ControlEvalTropdeFiches() Then Exit Sub
        ' Records where the recap window was opened from, and the record is saved before Recap is
        ' shown.
        ORIGINE_LANCRECAP = "Menu_miniature"
        SaveEnregistrement()
        FrmRecap = Recap
        FrmRecap.Show()
        ' A minimized recap is maximized and gets its zoom buttons; an already open one is just
        ' brought to the front.
        If FrmRecap.WindowState = FormWindowState.Minimized Then
            FrmRecap.WindowState = FormWindowState.Maximized
            FrmRecap.ButtonPlus.Visible = True
            FrmRecap.ButtonMoins.Visible = True
        Else
            FrmRecap.BringToFront()
        End If
    End Sub


    Private Sub Button1_Click_14(sender As Object, e As EventArgs)
        FrmNAV.Dispose()
        FrmNAV = New frm_Navigateur()
    End Sub

    Private Sub ToolStripButton4_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        If STRINGSORT = "" Then Exit Sub
        ' The record number is read before the sort is applied, because re-sorting moves the
        ' current row; -1 is used when there is no current row or no Num value.
        Dim NumCour As Integer
        Try
            NumCour = Val(MonnaieDataGridView.CurrentRow.Cells("Num").Value.ToString)
        Catch ex As Exception
            NumCour = -1
        End Try

        ' Puts back the last multi-column sort and clears RESETSORT so the next Ctrl+click adds to
        ' this sort instead of starting over; the menu command below runs the same steps.
        MonnaieBindingSource.Sort = STRINGSORT
        RESETSORT = False
        NaviguerVersFiche(NumCour)
    End Sub

    Private Sub RéappliquerDerniertriMulticolonneToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RéappliquerDerniertriMulticolonneToolStripMenuItem.Click
        If STRINGSORT = "" Then Exit Sub
        Dim NumCour As Integer
        Try
            NumCour = Val(MonnaieDataGridView.CurrentRow.Cells("Num").Value.ToString)
        Catch ex As Exception
            NumCour = -1
        End Try

        MonnaieBindingSource.Sort = STRINGSORT
        RESETSORT = False
        NaviguerVersFiche(NumCour)
    End Sub

    ''' <summary>
    ''' Builds the BindingSource sort string column by column while Ctrl is held, and saves it both
    ''' in STRINGSORT and in the registry.
    ''' </summary>
    Private Sub MonnaieDataGridView_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles MonnaieDataGridView.ColumnHeaderMouseClick
        ' A plain header click only sets RESETSORT and returns to the stored record, so the next
        ' Ctrl+click starts from an empty sort.
        If Control.ModifierKeys <> Keys.Control Then
            RESETSORT = True
            NaviguerVersFiche(NUMCOURANT)
            Exit Sub
        End If
        ' Right after a plain click the previous sort is dropped, so "Titre, Annee" does not
        ' survive a single-column sort.
        If RESETSORT Then
            RESETSORT = False
            MonnaieBindingSource.Sort = Nothing
        End If
        Dim ajoutAPresenceColonne As Boolean = False
        Dim nomcolonne As String = Me.MonnaieDataGridView.Columns(e.ColumnIndex).DataPropertyName
        Dim Chaine As String = Me.MonnaieBindingSource.Sort
        If Chaine Is Nothing Then Chaine = ""
        If Control.ModifierKeys = Keys.Control Then
            ''bouton ctrl appuyé
            'mise en cohérence des virgules à la fin des items
            'on met un test sur la chaine avant de faire les replace,
            'car sinon .replace("cote", "cote DESC") inverse chacun des tris lors du parcours
            'donc en partant de "cote DESC, titre" on aura "cote DESC DESC, titre DESC" ce qui plante
            'et réciproquement de "cote ASC, titre" vers "cote ASC ASC, titre ASC"
            If Chaine.Contains(nomcolonne & " DESC") Then
                ' Worked example on column Annee: "Titre" becomes "Titre, Annee" (appended below);
                ' a second Ctrl+click gives "Titre, Annee DESC" through the branch after that; a
                ' third gives "Titre, Annee ASC" here, and a fourth flips it back to DESC.
                Chaine = Chaine.Replace(nomcolonne & " DESC", nomcolonne & " ASC")
                ajoutAPresenceColonne = True
            Else
                If Chaine.Contains(nomcolonne) Then
                    If Chaine.Contains(nomcolonne & " ASC") Then
                        Chaine = Chaine.Replace(nomcolonne & " ASC", nomcolonne & " DESC")
                        ajoutAPresenceColonne = True
                    Else
                        Chaine = Chaine.Replace(nomcolonne, nomcolonne & " DESC")
                        ajoutAPresenceColonne = True
                    End If
                Else
                    'le tri est différent de la colonne, donc on ne modifie rien
                End If
            End If
            ' Only a column that is not already in the string is appended, with ", " between items
            ' and nothing in front when the string is empty.
            If Not ajoutAPresenceColonne Then
                If Chaine = "" Then
                    Chaine = nomcolonne
                Else
                    Chaine = Chaine & ", " & nomcolonne
                End If
            End If
            ' If the BindingSource rejects the new string, the catch puts back the previous sort
            ' and keeps STRINGSORT in step with it.
            Dim Texteinitial As String = Me.MonnaieBindingSource.Sort
            Try
                Me.MonnaieBindingSource.Sort = Chaine
                STRINGSORT = Chaine
            Catch ex As Exception
                Me.MonnaieBindingSource.Sort = Texteinitial
                STRINGSORT = Texteinitial
            End Try
        Else
            'bouton ctrl relaché

            If Chaine.Contains(nomcolonne & " DESC") Then
                Chaine = Chaine.Replace(nomcolonne & " DESC", nomcolonne & " ASC")
            Else
                If Chaine <> "" Then
                    If Chaine.Length > 3 Then
                        If Mid(Chaine, Len(Chaine) - 3, Len(Chaine)) = " ASC" Then
                            Chaine = Chaine.Replace(nomcolonne & " ASC", nomcolonne & " DESC")
                        Else
                            Chaine = Chaine.Replace(nomcolonne, nomcolonne & " DESC")
                        End If
                    Else
                        'le texte fait 3 ou moins, donc la chaine DESC ne peut pas être la fin
                        Chaine = Chaine.Replace(nomcolonne, nomcolonne & " DESC")
                    End If
                Else

                End If
            End If
            If Chaine = "" Then Chaine = nomcolonne

            Me.MonnaieBindingSource.Sort = Chaine
            STRINGSORT = Chaine
        End If

        NaviguerVersFiche(NUMCOURANT)
        ' The sort is stored in the registry under "Ulong", "ListItem", "SORT", so it is available
        ' again after a restart.
        SaveSetting("Ulong", "ListItem", "SORT", STRINGSORT)
        Exit Sub

    End Sub

    Private Sub EncyclocineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EncyclocineToolStripMenuItem.Click
        ' When the connector string names this site, the browser is not opened and a message says
        ' the connector is suspended.
        If CHAINE_CONNECTEUR.Contains("encyclocine") Then
            MsgBox("connecteur suspendu")
            Exit Sub
        End If
        ' The browser form is disposed and created again every time, so each launch starts with a
        ' fresh instance, with the address set before ShowDialog.
        FrmNAV.Dispose()
        FrmNAV = New frm_Navigateur
        FrmNAV.ADRESSE_A_LANCER = "https://www.encyclocine.com/index.html?menu=72608&recherche=avancee"
        FrmNAV.ShowDialog()
    End Sub

    ' Searches images of the current record's poster: its title without accents, and "affiche".
    Private Sub RechercherLimageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RechercherLimageToolStripMenuItem.Click, RechercherLafficheSurIntrenetToolStripMenuItem.Click
        FrmNAV.Dispose()
        FrmNAV = New frm_Navigateur
        ' EscapeDataString encodes the spaces, "&" and other characters of the title so they stay
        ' inside the q parameter of the image search.
        FrmNAV.ADRESSE_A_LANCER = "https://www.google.com/search?tbm=isch&q=" & Uri.EscapeDataString(SupprimerAccents(TextBoxParticularite.Text) & " affiche")
        FrmNAV.ShowDialog()
    End Sub

    ''' <summary>
    ''' Compacts the Jet database into a second file, deletes the original, then renames the copy to
    ''' the original name; the two flags choose whether a progress window and a final message are
    ''' shown.
    ''' </summary>
    Public Sub Compacter_la_Base(Optional ByVal MessageGris As Boolean = False, Optional ByVal Message As Boolean = False)
        If MessageGris Then
            LAB1 = "Compactage en cours"
            LAB2 = ""
            ReparationEnCours.Show()
            Application.DoEvents()
        End If
        Dim erreur As Boolean = False
        Dim cheminData As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\Films\Data"
        ' A compacted copy left over from an earlier run is deleted first, because Jet will not
        ' compact into a file that already exists.
        If My.Computer.FileSystem.FileExists(cheminData & "\DataMoviesDB_COMPACTEE.mdb") And My.Computer.FileSystem.FileExists(cheminData & "\DataMoviesDB.mdb") Then
            Kill(cheminData & "\DataMoviesDB_COMPACTEE.mdb")
        End If
        Try
            Dim moteur As New JRO.JetEngine
            ' CNXSTRING is the source connection string; the destination is written as a Jet 4.0
            ' connection string in the same folder, and the original is deleted only after the
            ' compaction returns.
            moteur.CompactDatabase(CNXSTRING, "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & cheminData & "\DataMoviesDB_COMPACTEE.mdb")
            Kill(cheminData & "\DataMoviesDB.mdb")
        Catch ex As Exception
            erreur = True
        End Try
        Try
            ' The rename runs even after a failed compaction; if the compacted copy is missing or
            ' the original is still there, Move throws and the failure is reported through
            ' EnvoyerPHP2.
            File.Move(cheminData & "\DataMoviesDB_COMPACTEE.mdb", cheminData & "\DataMoviesDB.mdb")
        Catch ex As Exception
            EnvoyerPHP2("Pb2_dans_la_fct_compacter", ex.Message)
            erreur = True
        End Try
        ' DEJA_COMPACTEE is set only when both steps succeeded.
        If Not erreur Then
            EnvoyerPHP2("COMPACTER_OK", "")
            DEJA_COMPACTEE = True
        End If
        If ReparationEnCours.Visible Then ReparationEnCours.Close()
        If Message Then
            If Not erreur Then
                MsgBox("Base de données compactée avec succès", MsgBoxStyle.Information)
            Else
                MsgBox("La base de données n'a pas pu être compactée", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub CompacterLaBaseDeDonnéesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompacterLaBaseDeDonnéesToolStripMenuItem.Click
        Compacter_la_Base(True, True)
    End Sub

    Private Sub Button1_Click_15(sender As Object, e As EventArgs)
        Detect_et_Suppression_Doublons()
    End Sub

    ''' <summary>
    ''' Returns True once the DELETE has run without an error, even when it removed no row; returns
    ''' False when a Monnaie record still uses the value, when the delete fails, or when any other
    ''' exception occurs, since resultat stays False.
    ''' </summary>
    Public Function Supprimer_Genre_Non_Utilise(ByVal valeur As String) As Boolean
        Dim resultat As Boolean
        Dim cnx As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim adapter As New OleDbDataAdapter
        Try
            cnx = New OleDbConnection(CNXSTRING)
            cnx.Open()
            cmd.Connection = cnx
            ' OLE DB uses the position of "?", not the parameter's name, so the single parameter
            ' added below fills the placeholder.
            cmd.CommandText = "SELECT * FROM Monnaie where Matière = ?;"
            ' Nothing is sent as "".
            cmd.Parameters.AddWithValue("@valeur", If(valeur, ""))
            Dim lecteur As OleDbDataReader = cmd.ExecuteReader()
            If Not lecteur.HasRows Then
                cnx.Close()
                cnx = New OleDbConnection(CNXSTRING)
                cnx.Open()
                cmd.Connection = cnx
                ' The command and its parameter collection are reused, so the same value that was
                ' searched for in Monnaie.Matière is the one deleted from Matière.
                cmd.CommandText = "DELETE FROM Matière WHERE Matière = ?;"
                resultat = True
                Try
                    ' The adapter only holds the command here; ExecuteNonQuery runs the DELETE
                    ' directly.
                    adapter.UpdateCommand = cmd
                    adapter.UpdateCommand.ExecuteNonQuery()
                Catch ex As Exception
                    lecteur.Close()
                    cnx.Close()
                    resultat = False
                    Return resultat
                End Try
                lecteur.Close()
                cnx.Close()
            Else
                lecteur.Close()
                cnx.Close()
                resultat = False
            End If
        Catch ex As Exception
        End Try
        Return resultat
    End Function

    ''' <summary>
    ''' Same check-then-delete steps, searching Monnaie.Pays and deleting from the Pays table.
    ''' </summary>
    Public Function Supprimer_Public_Non_Utilise(ByVal valeur As String) As Boolean
        Dim resultat As Boolean
        Dim cnx As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim adapter As New OleDbDataAdapter
        Try
            cnx = New OleDbConnection(CNXSTRING)
            cnx.Open()
            cmd.Connection = cnx
            cmd.CommandText = "SELECT * FROM Monnaie where Pays = ?;"
            cmd.Parameters.AddWithValue("@valeur", If(valeur, ""))
            Dim lecteur As OleDbDataReader = cmd.ExecuteReader()
            If Not lecteur.HasRows Then
                cnx.Close()
                cnx = New OleDbConnection(CNXSTRING)
                cnx.Open()
                cmd.Connection = cnx
                cmd.CommandText = "DELETE FROM Pays WHERE Pays = ?;"
                resultat = True
                Try
                    adapter.UpdateCommand = cmd
                    adapter.UpdateCommand.ExecuteNonQuery()
                Catch ex As Exception
                    lecteur.Close()
                    cnx.Close()
                    resultat = False
                    Return resultat
                End Try
                lecteur.Close()
                cnx.Close()
            Else
                lecteur.Close()
                cnx.Close()
                resultat = False
            End If
        Catch ex As Exception
        End Try
        Return resultat
    End Function

    ''' <summary>
    ''' Same check-then-delete steps, searching Monnaie.Categorie and deleting from the Categorie
    ''' table.
    ''' </summary>
    Public Function Supprimer_Support_Non_Utilise(ByVal valeur As String) As Boolean
        Dim resultat As Boolean
        Dim cnx As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim adapter As New OleDbDataAdapter
        Try
            cnx = New OleDbConnection(CNXSTRING)
            cnx.Open()
            cmd.Connection = cnx
            cmd.CommandText = "SELECT * FROM Monnaie where Categorie = ?;"
            cmd.Parameters.AddWithValue("@valeur", If(valeur, ""))
            Dim lecteur As OleDbDataReader = cmd.ExecuteReader()
            If Not lecteur.HasRows Then
                cnx.Close()
                cnx = New OleDbConnection(CNXSTRING)
                cnx.Open()
                cmd.Connection = cnx
                cmd.CommandText = "DELETE FROM Categorie WHERE Categorie = ?;"
                resultat = True
                Try
                    adapter.UpdateCommand = cmd
                    adapter.UpdateCommand.ExecuteNonQuery()
                Catch ex As Exception
                    lecteur.Close()
                    cnx.Close()
                    resultat = False
                    Return resultat
                End Try
                lecteur.Close()
                cnx.Close()
            Else
                lecteur.Close()
                cnx.Close()
                resultat = False
            End If
        Catch ex As Exception
        End Try
        Return resultat
    End Function

    ''' <summary>
    ''' Same check-then-delete steps, but the search uses the Monnaie.Epoque column while the delete
    ''' targets the Couleur table.
    ''' </summary>
    Public Function Supprimer_Appreciation_Non_Utilise(ByVal valeur As String) As Boolean
        Dim resultat As Boolean
        Dim cnx As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim adapter As New OleDbDataAdapter
        Try
            cnx = New OleDbConnection(CNXSTRING)
            cnx.Open()
            cmd.Connection = cnx
            cmd.CommandText = "SELECT * FROM Monnaie where Epoque = ?;"
            cmd.Parameters.AddWithValue("@valeur", If(valeur, ""))
            Dim lecteur As OleDbDataReader = cmd.ExecuteReader()
            If Not lecteur.HasRows Then
                cnx.Close()
                cnx = New OleDbConnection(CNXSTRING)
                cnx.Open()
                cmd.Connection = cnx
                cmd.CommandText = "DELETE FROM Couleur WHERE Couleur = ?;"
                resultat = True
                Try
                    adapter.UpdateCommand = cmd
                    adapter.UpdateCommand.ExecuteNonQuery()
                Catch ex As Exception
                    lecteur.Close()
                    cnx.Close()
                    resultat = False
                    Return resultat
                End Try
                lecteur.Close()
                cnx.Close()
            Else
                lecteur.Close()
                cnx.Close()
                resultat = False
            End If
        Catch ex As Exception
        End Try
        Return resultat
    End Function

    ''' <summary>
    ''' Same check-then-delete rule as above, on Monnaie.Devises and the Devises table: a borrower
    ''' still named in a record stays.
    ''' </summary>
    Public Function Supprimer_Emprunteur_Non_Utilise(ByVal valeur As String) As Boolean
        Dim resultat As Boolean
        Dim cnx As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim adapter As New OleDbDataAdapter
        Try
            cnx = New OleDbConnection(CNXSTRING)
            cnx.Open()
            cmd.Connection = cnx
            cmd.CommandText = "SELECT * FROM Monnaie where Devises = ?;"
            cmd.Parameters.AddWithValue("@valeur", If(valeur, ""))
            Dim lecteur As OleDbDataReader = cmd.ExecuteReader()
            If Not lecteur.HasRows Then
                cnx.Close()
                cnx = New OleDbConnection(CNXSTRING)
                cnx.Open()
                cmd.Connection = cnx
                cmd.CommandText = "DELETE FROM Devises WHERE Devises = ?;"
                resultat = True
                Try
                    adapter.UpdateCommand = cmd
                    adapter.UpdateCommand.ExecuteNonQuery()
                Catch ex As Exception
                    lecteur.Close()
                    cnx.Close()
                    resultat = False
                    Return resultat
                End Try
                lecteur.Close()
                cnx.Close()
            Else
                lecteur.Close()
                cnx.Close()
                resultat = False
            End If
        Catch ex As Exception
        End Try
        Return resultat
    End Function

    ''' <summary>
    ''' Adds a value typed in a list editor to its table (named like its column), trimmed, unless it
    ''' is empty or holds one of the characters [ ] ^ that the list fields refuse (a message says
    ''' so), or is already there. Returns True only after an insert.
    ''' </summary>
    Public Function AjouterValeurListe(ByVal table As String, ByVal valeur As String) As Boolean
        ' The value is trimmed before every check, so "  " counts as empty and " Or " is stored as
        ' "Or".
        valeur = Trim(valeur)
        If valeur = "" Then
            MsgBox("Le champ ne doit pas être vide")
            Return False
        End If
        If valeur.Contains("[") Or valeur.Contains("]") Or valeur.Contains("^") Then
            MsgBox("Le champ ne doit pas contenir les caractères [  ] ^")
            Return False
        End If
        If ValeurExistante(table, valeur) Then Return False
        Dim cnx As New OleDbConnection(CNXSTRING)
        ' The table name is placed in the SQL text and is also used as the column name, so it must
        ' name a table that has a column of the same name; only the value is a parameter.
        Dim cmd As New OleDbCommand("INSERT INTO " & table & " (" & table & ") VALUES (?)", cnx)
        cmd.Parameters.AddWithValue("@valeur", valeur)
        cnx.Open()
        cmd.ExecuteNonQuery()
        cnx.Close()
        Return True
    End Function

    Private Sub MonnaieDataGridView_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles MonnaieDataGridView.CellMouseDown
        ' méthode pour récupérer l'identifiant de l'enregistrement à supprimer. 
        'On place la souris sur la première ligne, puis clic droit
        If e.RowIndex = -1 Then
            ' A press on a header (row -1) stores the current record number before
            ' ColumnHeaderMouseClick runs, which then navigates back to NUMCOURANT after
            ' re-sorting; -1 when no row is current.
            Try
                NUMCOURANT = Val(MonnaieDataGridView.CurrentRow.Cells("Num").Value.ToString)
            Catch ex As Exception
                NUMCOURANT = -1
            End Try
        End If
        ' A right click on a cell outside the selection makes its row the current one, for the
        ' context menu; inside the selection, the selected rows stay for "Transférer".
        If e.Button = MouseButtons.Right AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso Not MonnaieDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).Selected Then
            MonnaieDataGridView.CurrentCell = MonnaieDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex)
        End If
    End Sub

    ' On a right click Mono's grid selects the clicked cell alone (and leaving the current row saves it): the
    ' selection is kept as the right button goes down, and given back when the menu opens.
    Private ReadOnly CellulesClicDroit As New List(Of DataGridViewCell)

    Private Sub MonnaieDataGridView_MouseDown(sender As Object, e As MouseEventArgs) Handles MonnaieDataGridView.MouseDown
        ' The saved list is emptied on every press, so a left click or a right click outside the
        ' selection leaves nothing to restore.
        CellulesClicDroit.Clear()
        Dim cible = MonnaieDataGridView.HitTest(e.X, e.Y)
        ' HitTest gives -1 indexes outside the cells, so a press on a header or on empty space
        ' saves nothing.
        If e.Button = MouseButtons.Right AndAlso cible.RowIndex >= 0 AndAlso cible.ColumnIndex >= 0 AndAlso MonnaieDataGridView.Rows(cible.RowIndex).Cells(cible.ColumnIndex).Selected Then
            CellulesClicDroit.AddRange(MonnaieDataGridView.SelectedCells.Cast(Of DataGridViewCell)())
        End If
    End Sub

    Private Sub ContextMenuStrip2_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening
        ' Reselects the cells saved at mouse-down; if the list is empty the selection made by the
        ' click is left as it is.
        For Each cellule In CellulesClicDroit
            cellule.Selected = True
        Next
    End Sub

    ' From here every row holding a selected cell is moved (CopierVersAutreBiblio reads ORIGINE_MENU_CONTEXTUEL).
    Private Sub TransfererTSMenu_Click(sender As Object, e As EventArgs) Handles TransfererTSMenu.Click
        ' The flag is set only while the modal dialog is open and cleared after it closes, so
        ' opening the dialog any other way sees False.
        ORIGINE_MENU_CONTEXTUEL = True
        CopierVersAutreBiblio.ShowDialog()
        ORIGINE_MENU_CONTEXTUEL = False
    End Sub


#Region "Tool strip badge"

    ''' <summary>
    ''' The four hover handlers turn off balloon style, show the text 20 pixels below the cursor,
    ''' and convert the screen position to StatusStrip coordinates because ToolTip.Show needs a
    ''' control rather than a strip item.
    ''' </summary>
    Private Sub ToolStripButton8_MouseHover(sender As Object, e As EventArgs) Handles ToolStripButton8.MouseHover
        ToolTip1.IsBalloon = False
        Dim pt = New Point(Control.MousePosition.X, Control.MousePosition.Y + 20)
        pt = StatusStrip1.PointToClient(pt)
        Me.ToolTip1.Show("Afficher tout", StatusStrip1, pt)
    End Sub

    ''' <summary>
    ''' Hides the tooltip and turns balloon style back on, since the same ToolTip1 is used elsewhere
    ''' in balloon style.
    ''' </summary>
    Private Sub ToolStripButton8_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButton8.MouseLeave
        ToolTip1.Hide(StatusStrip1)
        ToolTip1.IsBalloon = True
    End Sub

    Private Sub ToolStripButton9_MouseHover(sender As Object, e As EventArgs) Handles ToolStripButton9.MouseHover
        ToolTip1.IsBalloon = False
        Dim pt = New Point(Control.MousePosition.X, Control.MousePosition.Y + 20)
        pt = StatusStrip1.PointToClient(pt)
        Me.ToolTip1.Show("Réappliquer dernière recherche", StatusStrip1, pt)
    End Sub

    Private Sub ToolStripButton9_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButton9.MouseLeave
        ToolTip1.Hide(StatusStrip1)
        ToolTip1.IsBalloon = True
    End Sub

    Private Sub ToolStripButton4_MouseHover(sender As Object, e As EventArgs) Handles ToolStripButton4.MouseHover
        ToolTip1.IsBalloon = False
        Dim pt = New Point(Control.MousePosition.X, Control.MousePosition.Y + 20)
        pt = StatusStrip1.PointToClient(pt)
        Me.ToolTip1.Show("Réappliquer dernier tri multicolonnes", StatusStrip1, pt)
    End Sub

    Private Sub ToolStripButton4_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButton4.MouseLeave
        ToolTip1.Hide(StatusStrip1)
        ToolTip1.IsBalloon = True
    End Sub
    Private Sub ToolStripNewVersionDispo_MouseHover(sender As Object, e As EventArgs) Handles ToolStripNewVersionDispo.MouseHover
        ToolTip1.IsBalloon = False
        Dim pt = New Point(Control.MousePosition.X, Control.MousePosition.Y + 20)
        pt = StatusStrip1.PointToClient(pt)
        Me.ToolTip1.Show("Télécharger la dernière version", StatusStrip1, pt)
    End Sub

    Private Sub ToolStripNewVersionDispo_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripNewVersionDispo.MouseLeave
        ToolTip1.Hide(StatusStrip1)
        ToolTip1.IsBalloon = True
    End Sub

#End Region

    ''' <summary>
    ''' Offers to delete the "films demo" collection only when STATUTLICENCE is 1, VCOMP is False,
    ''' that collection is not the open one, there are at most 40 records in total, and the demo
    ''' collection has more than one record.
    ''' </summary>
    Sub Proposition_Suppression_CollecDemo()
        Dim collecDemo As String = "films demo"
        If STATUTLICENCE <> 1 Then Exit Sub
        If VCOMP Then Exit Sub
        If NOM_COLLEC_COURANTE = collecDemo Then Exit Sub
        If Val(MonnaieTableAdapter.CountDeMonnaie.Value.ToString) > 40 Then Exit Sub
        If Val(MonnaieTableAdapter.CountCollecType(collecDemo).Value.ToString) <= 1 Then Exit Sub
        Dim reponse As String
        reponse = MsgBox("Souhaitez vous supprimer la vidéothèque """ & collecDemo & """ ?" & vbCrLf & "(la suppression permet la saisie de fiches supplémentaires)", MsgBoxStyle.YesNo, "Supprimer la vidéothèque de démo")
        If reponse <> MsgBoxResult.Yes Then Exit Sub
        Try
            ' Sequence entries are removed before the records of the collection; any error is
            ' swallowed and no message is shown.
            SequenceTableAdapter.DeleteCollec(collecDemo)
            SequenceTableAdapter.Dispose()
            MonnaieTableAdapter.DeleteCollection(collecDemo)
            MonnaieTableAdapter.Dispose()
            MsgBox("Vidéothèque """ & collecDemo & """ supprimée avec succès")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1_Click_16(sender As Object, e As EventArgs) Handles BtAvers.Click
        Dim aReduire As Boolean = False
        Dim ratioImage As Single
        Dim dr As Decimal = 1
        Dim echelle, ratioConst As Single
        ratioConst = 1.2583733 'cf dimensions d'une affiche gde format

        Dim MonCheminImageAffiche As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\Films\Affiches"
        ' The folder last used for images comes from the registry and is updated at the end after
        ' a successful load.
        Dim ImagesPath As String = GetSetting("Ulong", "ListItem", "CHIM", MonCheminImageAffiche)

        OpenFileDialog1.InitialDirectory = ImagesPath
        OpenFileDialog1.Filter = "Images (*.BMP;*.JPG;*.JPEG;*.GIF;*.PNG;*.TIFF)|*.BMP;*.JPG;*.JPEG;*.GIF;*.PNG;*.TIFF|All files (*.*)|*.*"
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then

            Dim bmp As Bitmap
            Try
                bmp = Image.FromFile(OpenFileDialog1.FileName)
            Catch ex As Exception
                MsgBox("Le codage de cette image n'est pas pris en charge", vbCritical)
                Exit Sub
            End Try

            Dim largeurImage, hauteurImage As Integer
            largeurImage = bmp.Width
            hauteurImage = bmp.Height
            ratioImage = hauteurImage / largeurImage
            Dim wlimite, hlimite As Integer
            ' The size limit is never smaller than 208 by 250, so a very small picture box still
            ' receives an image of that size.
            If AversPictureBox.Height < 250 Or AversPictureBox.Width < 208 Then
                wlimite = 208
                hlimite = 250
            Else
                wlimite = AversPictureBox.Width
                hlimite = AversPictureBox.Height
            End If

            'cas ou le ratio limite en h serait la limite
            If (ratioImage >= ratioConst) And (hauteurImage > hlimite) Then
                ' Worked example with a 208x250 limit: a 1000x1500 image has ratio 1.5, which is
                ' at or above ratioConst, and is taller than 250, so echelle = 250/1500 and the
                ' thumbnail is 167x250; dr is 1 and changes nothing.
                echelle = hlimite / hauteurImage * dr
                aReduire = True
            End If
            'cas ou le ratio limite en w serait la limite
            If (ratioImage < ratioConst) And (largeurImage * dr > wlimite) Then
                ' Worked example: a 2000x1000 image has ratio 0.5 and is wider than 208, so
                ' echelle = 208/2000 and the thumbnail is 208x104.
                echelle = wlimite / largeurImage * dr
                aReduire = True
            End If

            ' Original keeps the first loaded bitmap so it can be disposed at the end, whichever
            ' branch replaces bmp.
            Dim Original As Image = bmp
            If aReduire Then
                Try
                    ' &H112 and 274 are the same EXIF Orientation tag; it is read only on the
                    ' reducing path, so an image that is not reduced is shown as stored.
                    Dim index As Integer = Array.IndexOf(bmp.PropertyIdList, &H112I)
                    If Not index < 0 Then
                        'Rotate according to Exif orientation data
                        Dim orientation As System.Drawing.Imaging.PropertyItem = bmp.GetPropertyItem(274)
                        ' Type 3 is an EXIF SHORT and Len 2 means one value; values 8, 3 and 6 map
                        ' to rotations of 270, 180 and 90 degrees, and the 90 and 270 cases swap
                        ' the sizes so the thumbnail follows the rotated shape.
                        If (orientation.Type = 3) AndAlso (orientation.Len = 2) Then
                            Dim valeurOrientation As UShort = BitConverter.ToUInt16(bmp.GetPropertyItem(274).Value, 0)
                            Dim tp As Integer
                            If (valeurOrientation = 8) Then
                                bmp.RotateFlip(System.Drawing.RotateFlipType.Rotate270FlipNone)
                                tp = hauteurImage
                                hauteurImage = largeurImage
                                largeurImage = tp

                            ElseIf (valeurOrientation = 3) Then
                                bmp.RotateFlip(System.Drawing.RotateFlipType.Rotate180FlipNone)
                            ElseIf (valeurOrientation = 6) Then
                                bmp.RotateFlip(System.Drawing.RotateFlipType.Rotate90FlipNone)
                                tp = hauteurImage
                                hauteurImage = largeurImage
                                largeurImage = tp
                            End If
                        End If
                    End If
                Catch ex As Exception

                End Try
                ' The scale was computed before any rotation, so a swapped image keeps the same
                ' factor applied to its swapped sides.
                bmp = bmp.GetThumbnailImage(CInt(largeurImage * echelle), CInt(hauteurImage * echelle), Nothing, Nothing)
            Else
                ' An image that fits is loaded again from the file, so the first bitmap can still
                ' be disposed below.
                bmp = Image.FromFile(OpenFileDialog1.FileName)
            End If
            ' Disposing the first bitmap releases the lock Image.FromFile holds on the file; the
            ' thumbnail or the second load is what the picture box keeps.
            Original.Dispose()
            AversPictureBox.Image = bmp
            SAVE_IMAGE = True
            SaveEnregistrement()
            ' Stores the selected file's folder so the next dialog opens there.
            SaveSetting("Ulong", "ListItem", "CHIM", Path.GetDirectoryName(OpenFileDialog1.FileName))
        End If
    End Sub

    Private Sub Button_Sup_Image_Click(sender As Object, e As EventArgs) Handles Button_Sup_Image.Click, SupprimerLimageToolStripMenuItem.Click
        'Effacer aficharr
        Dim reponse As String
        reponse = MsgBox("  Voulez-vous effacer l'image?  ", MsgBoxStyle.YesNo, "Confirmation")
        If reponse = MsgBoxResult.Yes Then
            ' Clearing the image and setting SAVE_IMAGE before saving makes the save write the
            ' record without an image.
            AversPictureBox.Image = Nothing
            SAVE_IMAGE = True
            SaveEnregistrement()
        End If
    End Sub

    Private Sub Button_Paste_Click(sender As Object, e As EventArgs) Handles Button_Paste.Click, CollerLimageToolStripMenuItem.Click
        If My.Computer.Clipboard.ContainsImage = True Then
            Dim bmp As Bitmap
            Dim aReduire As Boolean
            Dim largeurImage, hauteurImage As Integer
            Dim ratioCadre As Single
            Dim echelle As Single
            aReduire = False
            Try
                Dim wlimite, hlimite As Integer
                If AversPictureBox.Height < 250 Or AversPictureBox.Width < 208 Then
                    wlimite = 208
                    hlimite = 250
                Else
                    wlimite = AversPictureBox.Width
                    hlimite = AversPictureBox.Height
                End If
                ' Unlike the file loader, the threshold is the frame's own height-to-width ratio,
                ' so the fitting follows the box's current shape.
                ratioCadre = hlimite / wlimite
                bmp = My.Computer.Clipboard.GetImage
                largeurImage = bmp.Width
                hauteurImage = bmp.Height
                Dim ratioImage As Single
                ratioImage = hauteurImage / largeurImage
                'cas ou le ratio limite en h serait la limite
                If (ratioImage >= ratioCadre) And (hauteurImage > hlimite) Then
                    echelle = hlimite / hauteurImage
                    aReduire = True
                End If
                'cas ou le ratio limite en w serait la limite
                If (ratioImage < ratioCadre) And (largeurImage > wlimite) Then
                    ' Worked example: with a 208x250 frame the ratio is about 1.2; a 416x300 image
                    ' has ratio about 0.72 and is wider than 208, so echelle = 0.5 and it becomes
                    ' 208x150.
                    echelle = wlimite / largeurImage
                    aReduire = True
                End If
                If aReduire = True Then
                    AversPictureBox.Image = bmp.GetThumbnailImage(CInt(largeurImage * echelle), CInt(hauteurImage * echelle), Nothing, Nothing)
                Else
                    AversPictureBox.Image = bmp
                End If
                ' Only the flag is set here; the pasted image is stored by the next record save,
                ' and a clipboard image that cannot be read leaves the box unchanged.
                SAVE_IMAGE = True
            Catch
                'presse-papier contient une image non supportée
            End Try
        End If
    End Sub

    Private Sub ToolStripMenuItem24_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem24.Click
        'Copier l'image affichée dans le presse-papier
        If AversPictureBox.Image IsNot Nothing Then My.Computer.Clipboard.SetImage(AversPictureBox.Image)
    End Sub

End Class
