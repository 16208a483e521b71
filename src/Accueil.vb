' Prepares the main form at startup and keeps its layout fitted to the screen. init_accueil_load
' makes sure a local copy of the Access database exists and points every table adapter at it. It
' then fills the lookup tables and the current collection's rows, each with one retry. Next it
' reads user preferences from the "Ulong"/"ListItem" settings and scales, shifts and re-fonts the
' controls from the screen size. It calls centrer_image only after the vertical coefficient has
' been applied, and saves the screen values it used so that the next run can tell whether the
' resolution changed.
Imports System.Windows 'ajout pour Clipboard
Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.WinForms
Imports System.IO
Imports System.Security
Imports System.Web
Imports System.Runtime.InteropServices.Marshal
Imports Imazen.WebP
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports System.Threading
Imports System.Drawing.Text

Partial Public Class Accueil
    Inherits System.Windows.Forms.Form

    Public NBEXEMPLAIRES_DEFAUT As String
    Public POSSESSION_DEFAUT As String
    Public PARTICULARITE_DEFAUT As String
    Public AACHETER_DEFAUT As String
    Public SUPPORT_DEFAUT As String
    Public DATE_DEFAUT As String
    Public SYMBOLE_DEVISE As String
    Public NUMERO_THEME As Int32
    Public MODE_AFFICHAGE_IMAGE As String
    Public AFFICHAGE_BORDURE_IMAGE As Boolean
    Public HAUTEUR_IMAGE As Int32
    Public LARGEUR_IMAGE As Int32
    Public BACK_COULEUR_IMAGE As String
    ''' <summary>
    ''' Compared with 3 in init_accueil_load: 3 gives the default collection name "Mes Films", and
    ''' any other value gives "films demo".
    ''' </summary>
    Public STATUTLICENCE As Int16
    Public LIBELLE_PAYS As String
    Public LIBELLE_APPRECIATION As String
    Public LIBELLE_DATEACQUISITION As String
    Public LIBELLE_NOTESPERSO As String
    Public LIBELLE_RECOMPENSE As String
    Public LIBELLE_AACQUERIR As String
    Public LIBELLE_PARTICULARITE As String
    Public LIBELLE_SCENARISTE As String
    ''' <summary>
    ''' Filters the FillByCOLLECTYPE query. It comes from the NCC setting, with a default that
    ''' depends on STATUTLICENCE.
    ''' </summary>
    Public NOM_COLLEC_COURANTE As String
    ''' <summary>
    ''' Jet 4.0 OLEDB connection string built in init_accueil_load. It points at DataMoviesDB.mdb
    ''' under the user's local application data folder.
    ''' </summary>
    Public CNXSTRING As String
    Public VCOMP As Boolean
    ''' <summary>
    ''' Horizontal factor applied to control positions, widths and the form width. It is capped at
    ''' 1.25 but has no lower bound, so it can fall below 1 on narrow screens.
    ''' </summary>
    Public SCALEFACTORX As Single
    ''' <summary>
    ''' RX and RY hold the primary screen's pixel width and height. They are stored as LRX/LRY so
    ''' the next launch can detect a resolution change.
    ''' </summary>
    Public RX As Int64
    Public RY As Long
    ''' <summary>
    ''' Sort order read from the SORT setting, possibly empty.
    ''' </summary>
    Public STRINGSORT As String
    ''' <summary>
    ''' Only indices 1 to 9 of COULEUR and CHECK_COULEUR are filled, from the settings CO1..CO9 and
    ''' CCO1..CCO9.
    ''' </summary>
    Public COULEUR() As String
    Public CHECK_COULEUR() As Boolean
    ''' <summary>
    ''' Either "grand" or "Petit". The value is compared case-sensitively against "grand".
    ''' </summary>
    Public POLICE As String
    ''' <summary>
    ''' 0.9, 0.95 or 1, chosen from the screen height divided by the font ratio. Values below 1
    ''' shrink every control vertically.
    ''' </summary>
    Public COEFVERTICAL As Single
    ''' <summary>
    ''' Vertical factor, clamped to the range 1 to 1.075, so the form height never shrinks.
    ''' </summary>
    Public SCALEFACTORY As Single
    Public ENCREATION As Boolean
    Public SAVE_IMAGE As Boolean
    Public LIAISON_IMAGE As Boolean
    Public NB_CLOSE As Integer
    Public NNN As Integer
    Public NUMCOURANT As Integer
    Public ORIGINE_LANCRECAP As String
    Public ORIGINE_MENU_CONTEXTUEL As Boolean
    Public PROPOSER_OUVRIR_COLLECTION As Boolean
    Public RESETSORT As Boolean
    Public TAILLE_POLICE As Single
    Public webClient As System.Net.WebClient
    Public FrmRecap As Recap

    Friend WithEvents AversPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtboxPoid As System.Windows.Forms.TextBox
    Friend WithEvents TxtboxDiametre As System.Windows.Forms.TextBox
    Friend WithEvents CategorieTableAdapter As Collec.MonnaieDBDataSetTableAdapters.CategorieTableAdapter
    Friend WithEvents EtatTableAdapter As Collec.MonnaieDBDataSetTableAdapters.EtatTableAdapter
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelAfficherTout As System.Windows.Forms.Label
    Friend WithEvents Num As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PictureSite As PictureBox
    Friend WithEvents PictureBox1 As PictureBox

    ''' <summary>
    ''' Order matters: the connection string first, then the data fills, then settings and the
    ''' theme, then the layout scaling, and finally background work.
    ''' </summary>
    Public Sub init_accueil_load()

        ' Vérifier si c'est le premier lancement de la version 2.97
        Dim firstLaunch As String = GetSetting("Ulong", "ListItem", "PREMLANCV2.97", "N")
        ' When PREMLANCV2.97 is not "Y", the stored image height and width (HI, LI) are removed.
        ' centrer_image then falls back to its computed size.
        If firstLaunch <> "Y" Then
            ' C'est le premier lancement, effacer les réglages existants
            If GetSetting("Ulong", "ListItem", "HI", "") <> "" Then DeleteSetting("Ulong", "ListItem", "HI")
            If GetSetting("Ulong", "ListItem", "LI", "") <> "" Then DeleteSetting("Ulong", "ListItem", "LI")
        End If

        Dim DossierDonneesLocales As String
        Dim DatabasePath As String
        Dim MaxSeq, numCouleur As String
        Dim iCpt As Int32
        Dim RatioPolice As Double = 1

        '-----------------------------------------------------------------------------------------------------------
        DossierDonneesLocales = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)

        ' Creates the Films\Data folder if needed. A missing database is seeded from the copy next
        ' to the executable; CopyFile is called without overwrite, so an existing user database is
        ' never replaced.
        If My.Computer.FileSystem.DirectoryExists(DossierDonneesLocales + "\Films\Data") = False Then
            Dim info As DirectoryInfo = New DirectoryInfo(DossierDonneesLocales)
            info.CreateSubdirectory("Films\Data")
        End If
        If My.Computer.FileSystem.FileExists(DossierDonneesLocales + "\Films\Data\DataMoviesDB.mdb") = False Then My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath + "\DataMoviesDB.mdb", DossierDonneesLocales + "\Films\Data\DataMoviesDB.mdb", False)
        DatabasePath = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\Films\Data"
        CNXSTRING = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + DatabasePath + "\DataMoviesDB.mdb"

        ' Every adapter shares the same connection string. It must be set before any Fill below,
        ' or the adapters would use their designer connection.
        Me.MonnaieTableAdapter.Connection.ConnectionString = CNXSTRING
        Me.PaysTableAdapter.Connection.ConnectionString = CNXSTRING
        Me.CategorieTableAdapter.Connection.ConnectionString = CNXSTRING
        Me.CouleurTableAdapter.Connection.ConnectionString = CNXSTRING
        Me.EtatTableAdapter.Connection.ConnectionString = CNXSTRING
        Me.MatièreTableAdapter.Connection.ConnectionString = CNXSTRING
        Me.DevisesTableAdapter.Connection.ConnectionString = CNXSTRING
        Me.SequenceTableAdapter.Connection.ConnectionString = CNXSTRING

        ' The default is used only when no NCC setting has been saved yet.
        If STATUTLICENCE <> 3 Then
            NOM_COLLEC_COURANTE = GetSetting("Ulong", "ListItem", "NCC", "films demo")
        Else
            NOM_COLLEC_COURANTE = GetSetting("Ulong", "ListItem", "NCC", "Mes Films")
        End If

        Try
            Try
                MaxSeq = Me.SequenceTableAdapter.MaxSeq(NOM_COLLEC_COURANTE).ToString()
            Catch ex As Exception
                MaxSeq = Me.SequenceTableAdapter.MaxSeq(NOM_COLLEC_COURANTE).ToString() 'do it twice due to bug !!!!
            End Try
            ' An empty MaxSeq means no sequence exists for this collection name, so one is created
            ' starting at 0.
            If MaxSeq = "" Then Me.SequenceTableAdapter.CreerNewCollection(0, NOM_COLLEC_COURANTE, "")
        Catch ex As Exception
            ' On a failure that persists, the user sees the message, the Secours dialog opens, and
            ' the error text is passed to EnvoyerPHP2 under a label naming the step.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Erreur de fichiers")
            Secours.ShowDialog()
            EnvoyerPHP2("Pb_SequenceTableAdapter.MaxSeq", ex.Message)
        End Try

        Try
            Try
                ' Each lookup table below follows the same pattern: one retry on failure, then
                ' disposal of its adapter. A second failure opens Secours and reports via
                ' EnvoyerPHP2, and startup continues instead of stopping.
                Me.SequenceTableAdapter.Fill(Me.MonnaieDBDataSet.Sequence)
            Catch ex As Exception
                Me.SequenceTableAdapter.Fill(Me.MonnaieDBDataSet.Sequence)
            End Try
            Me.SequenceTableAdapter.Dispose()
        Catch ex As Exception
            Secours.ShowDialog()
            EnvoyerPHP2("Pb_SequenceTableAdapter.fill", ex.Message)
        End Try

        Try
            Try
                Me.EtatTableAdapter.Fill(Me.MonnaieDBDataSet.Etat)
            Catch ex As Exception
                Me.EtatTableAdapter.Fill(Me.MonnaieDBDataSet.Etat)
            End Try
            Me.EtatTableAdapter.Dispose()
        Catch ex As Exception
            Secours.ShowDialog()
            EnvoyerPHP2("EtatTableAdapter.Fill", ex.Message)
        End Try

        Try
            Try
                Me.CategorieTableAdapter.Fill(Me.MonnaieDBDataSet.Categorie)
            Catch ex As Exception
                Me.CategorieTableAdapter.Fill(Me.MonnaieDBDataSet.Categorie)
            End Try
            Me.CategorieTableAdapter.Dispose()
        Catch ex As Exception
            Secours.ShowDialog()
            EnvoyerPHP2("CategorieTableAdapter.Fill", ex.Message)
        End Try

        Try
            Try
                Me.DevisesTableAdapter.Fill(Me.MonnaieDBDataSet.Devises)
            Catch ex As Exception
                Me.DevisesTableAdapter.Fill(Me.MonnaieDBDataSet.Devises)
            End Try
            Me.DevisesTableAdapter.Dispose()
        Catch ex As Exception
            Secours.ShowDialog()
            EnvoyerPHP2("DevisesTableAdapter.Fill", ex.Message)
        End Try

        Try
            Try
                Me.MatièreTableAdapter.Fill(Me.MonnaieDBDataSet.Matière)
            Catch ex As Exception
                Me.MatièreTableAdapter.Fill(Me.MonnaieDBDataSet.Matière)
            End Try
            Me.MatièreTableAdapter.Dispose()
        Catch ex As Exception
            Secours.ShowDialog()
            EnvoyerPHP2("MatièreTableAdapter.Fill", ex.Message)
        End Try

        Try
            Try
                Me.PaysTableAdapter.Fill(Me.MonnaieDBDataSet.Pays)
            Catch ex As Exception
                Me.PaysTableAdapter.Fill(Me.MonnaieDBDataSet.Pays)
            End Try
            Me.PaysTableAdapter.Dispose()
        Catch ex As Exception
            Secours.ShowDialog()
            EnvoyerPHP2("PaysTableAdapter.Fill", ex.Message)
        End Try

        Try
            Try
                Me.CouleurTableAdapter.Fill(Me.MonnaieDBDataSet.Couleur)
            Catch ex As Exception
                Me.CouleurTableAdapter.Fill(Me.MonnaieDBDataSet.Couleur)
            End Try
            Me.CouleurTableAdapter.Dispose()
        Catch ex As Exception
            Secours.ShowDialog()
            EnvoyerPHP2("CouleurTableAdapter.Fill", ex.Message)
        End Try

        Try
            Try
                ' Loads only the rows of the current collection.
                Me.MonnaieTableAdapter.FillByCOLLECTYPE(Me.MonnaieDBDataSet.Monnaie, NOM_COLLEC_COURANTE)
            Catch ex As Exception
                Me.MonnaieTableAdapter.FillByCOLLECTYPE(Me.MonnaieDBDataSet.Monnaie, NOM_COLLEC_COURANTE)
            End Try
        Catch ex As Exception
            EnvoyerPHP2("ERREUR_FillByCOLLECTYPE_On_compacte", ex.Message)
            ' If both attempts fail, the database is compacted and the fill is tried a third time.
            ' Success or the persisting error is reported, and Secours opens only on the final
            ' failure.
            Compacter_la_Base(False, False) 'si pb de champs non vides on compacte sans nettoyer
            Try
                Me.MonnaieTableAdapter.FillByCOLLECTYPE(Me.MonnaieDBDataSet.Monnaie, NOM_COLLEC_COURANTE)
                EnvoyerPHP2("OK_apres_compactage", "")
            Catch ex1 As Exception
                EnvoyerPHP2("TOUJOURS_ERREUR_APRES_COMPACTAGE", ex1.Message)
                Secours.ShowDialog()
            End Try
        End Try

        ' Disposed whatever the outcome of the fills above.
        Me.MonnaieTableAdapter.Dispose()
        ' Sorts the grid ascending on the Num column.
        MonnaieDataGridView.Sort(Num, System.ComponentModel.ListSortDirection.Ascending)

        POSSESSION_DEFAUT = GetSetting("Ulong", "ListItem", "PoD", "Oui")
        NBEXEMPLAIRES_DEFAUT = GetSetting("Ulong", "ListItem", "PD", "1")
        PARTICULARITE_DEFAUT = GetSetting("Ulong", "ListItem", "DD", "None")
        AACHETER_DEFAUT = GetSetting("Ulong", "ListItem", "CD", "None")
        SUPPORT_DEFAUT = GetSetting("Ulong", "ListItem", "ED", "None")
        DATE_DEFAUT = GetSetting("Ulong", "ListItem", "DaD", "O")
        SYMBOLE_DEVISE = GetSetting("Ulong", "ListItem", "SDEV", "€")

        ' Val yields 0 for a missing or non-numeric value, so the theme falls back to 0.
        NUMERO_THEME = Val(GetSetting("Ulong", "ListItem", "NTH", "0"))
        MODE_AFFICHAGE_IMAGE = GetSetting("Ulong", "ListItem", "MAI", "0")
        AFFICHAGE_BORDURE_IMAGE = GetSetting("Ulong", "ListItem", "ABI", False)
        BACK_COULEUR_IMAGE = GetSetting("Ulong", "ListItem", "CFI", "Gris")

        For iCpt = 1 To 9
            numCouleur = Trim(iCpt.ToString)
            ' numCouleur is a string used as an array index, so it is converted to an integer.
            ' COULEUR and CHECK_COULEUR must already hold at least ten elements; only indices 1 to
            ' 9 are used.
            COULEUR(numCouleur) = GetSetting("Ulong", "ListItem", "CO" + numCouleur, "")
            ' A check is true only when the stored value is exactly "1"; a missing value gives "0"
            ' and therefore false.
            CHECK_COULEUR(numCouleur) = GetSetting("Ulong", "ListItem", "CCO" + numCouleur, "0") = "1"
        Next

        Change_Theme(NUMERO_THEME, COULEUR(1), COULEUR(2), COULEUR(3), COULEUR(4), COULEUR(5), COULEUR(6), COULEUR(7), COULEUR(8), COULEUR(9))
        ' Re-reads CFI after the theme is known, replacing the earlier read. A saved value still
        ' wins, but when none exists theme 0 defaults to "Blanc" and other themes to "Gris".
        If NUMERO_THEME = 0 Then
            BACK_COULEUR_IMAGE = GetSetting("Ulong", "ListItem", "CFI", "Blanc")
        Else
            BACK_COULEUR_IMAGE = GetSetting("Ulong", "ListItem", "CFI", "Gris")
        End If

        LIBELLE_PAYS = GetSetting("Ulong", "ListItem", "LIB1", "")
        LIBELLE_APPRECIATION = GetSetting("Ulong", "ListItem", "LIB2", "")
        LIBELLE_DATEACQUISITION = GetSetting("Ulong", "ListItem", "LIB3", "")
        LIBELLE_NOTESPERSO = GetSetting("Ulong", "ListItem", "LIB4", "")
        LIBELLE_RECOMPENSE = GetSetting("Ulong", "ListItem", "LIB5", "")
        LIBELLE_AACQUERIR = GetSetting("Ulong", "ListItem", "LIB6", "")
        LIBELLE_PARTICULARITE = GetSetting("Ulong", "ListItem", "LIB7", "")
        LIBELLE_SCENARISTE = GetSetting("Ulong", "ListItem", "LIB8", "")
        ' Runs after the eight LIBELLE_ fields are loaded, because it is called only once they
        ' hold their values.
        LibellePersonnalise()
        '-----------------------------------------------------------
        'gestion de la résolution pour affichage adaptatif
        '1440 x 900 x 99% =29
        '1680 x 1050 x 96% =31
        '1920 x 1080 x 125% ={24 => 1,25;33,75 => 1,04}
        SCALEFACTORX = (29 / PictureSite.Width * Screen.PrimaryScreen.Bounds.Width / 1024)
        If SCALEFACTORX > 1.25 Then SCALEFACTORX = 1.25
        ' Example: with PictureSite 29 px high on a 768-pixel-high screen, 29/29*768/780 ≈ 0.985,
        ' which is raised to 1.
        SCALEFACTORY = (29 / PictureSite.Height * Screen.PrimaryScreen.Bounds.Height / 780)
        If SCALEFACTORY > 1.075 Then SCALEFACTORY = 1.075
        If SCALEFACTORY < 1 Then SCALEFACTORY = 1

        Dim c As Control
        ' Only the listed control types move and widen. PictureBoxes are shifted separately below,
        ' and DateTimePicker1 keeps its width.
        For Each c In Me.Controls
            If TypeOf c Is ComboBox Or TypeOf c Is TextBox Or TypeOf c Is DateTimePicker Or TypeOf c Is Label Or TypeOf c Is Button Or TypeOf c Is CheckBox Or TypeOf c Is GroupBox Then
                c.Left = c.Left * SCALEFACTORX
                If c.Name <> DateTimePicker1.Name Then c.Width = c.Width * SCALEFACTORX
            End If
        Next

        PictureBox1.Left = PictureBox1.Left * SCALEFACTORX
        AversPictureBox.Left = AversPictureBox.Left * SCALEFACTORX
        ' Reached only when the screen is narrow enough to push SCALEFACTORX under 1. The three
        ' image buttons then get 10% wider instead of narrower.
        If SCALEFACTORX < 1 Then
            BtAvers.Width = BtAvers.Width * 1.1
            Button_Sup_Image.Width = Button_Sup_Image.Width * 1.1
            Button_Paste.Width = Button_Paste.Width * 1.1
        End If
        TextBoxCollecCourante.Width = TextBoxCollecCourante.Width * SCALEFACTORX
        ' Re-centres the label under the textbox after the textbox's width changed.
        LabelAfficherTout.Left = TextBoxCollecCourante.Left + (TextBoxCollecCourante.Width - LabelAfficherTout.Width) / 2
        RX = Screen.PrimaryScreen.Bounds.Width
        RY = Screen.PrimaryScreen.Bounds.Height
        ' Me.Width is still unscaled here, because the form is resized only at the end. Example:
        ' on a 1920x1080 screen with a 1920-pixel working area and PictureSite 29 px wide, "grand"
        ' requires the form to be narrower than about 1846 px.
        If RX > 1530 And RY > 950 And Me.Width * 1.04 < (Screen.PrimaryScreen.WorkingArea.Width * 29) / PictureSite.Width Then
            POLICE = "grand"
        Else
            POLICE = "Petit"
        End If
        If POLICE = "grand" Then
            Me.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Regular, GraphicsUnit.Point, 0)
            NotesTextBox.Font = New Font("Microsoft Sans Serif", 9.75, FontStyle.Regular, GraphicsUnit.Point, 0)
            TextBoxCommentaires.Font = New Font("Microsoft Sans Serif", 9.75, FontStyle.Regular, GraphicsUnit.Point, 0)
            DateTimePicker1.Left = DateTimePicker1.Left - 2
            ' With the larger font, every control of these types, PictureBoxes included, moves up
            ' 5 px, except Label1.
            For Each c In Me.Controls
                If TypeOf c Is ComboBox Or TypeOf c Is TextBox Or TypeOf c Is DateTimePicker Or TypeOf c Is Label Or TypeOf c Is Button Or TypeOf c Is CheckBox Or TypeOf c Is GroupBox Or TypeOf c Is PictureBox Then
                    If c.Name <> Label1.Name Then c.Top = c.Top - 5
                End If
            Next
        End If
        ' LRX and LRY default to the current values, so a missing setting counts as unchanged.
        ' LREC defaults to "", so a first run always takes this branch, clears the saved sizes and
        ' rewrites the column widths.
        If RX.ToString() <> GetSetting("Ulong", "ListItem", "LRX", RX.ToString()) Or RY.ToString() <> GetSetting("Ulong", "ListItem", "LRY", RY.ToString()) Or SCALEFACTORX.ToString() <> GetSetting("Ulong", "ListItem", "LREC", "") Then
            If GetSetting("Ulong", "ListItem", "HI", "") <> "" Then DeleteSetting("Ulong", "ListItem", "HI")
            If GetSetting("Ulong", "ListItem", "LI", "") <> "" Then DeleteSetting("Ulong", "ListItem", "LI")
            If GetSetting("Ulong", "ListItem", "GBW", "") <> "" Then DeleteSetting("Ulong", "ListItem", "GBW")
            If GetSetting("Ulong", "ListItem", "GBL", "") <> "" Then DeleteSetting("Ulong", "ListItem", "GBL")
            If GetSetting("Ulong", "ListItem", "LARG", "") <> "" Then DeleteSetting("Ulong", "ListItem", "LARG")
            If GetSetting("Ulong", "ListItem", "HAUT", "") <> "" Then DeleteSetting("Ulong", "ListItem", "HAUT")
            largeurMinimaleColonnes()
        End If
        ' Saved after the comparison so the next launch compares against this run's screen.
        SaveSetting("Ulong", "ListItem", "LREC", SCALEFACTORX.ToString())
        SaveSetting("Ulong", "ListItem", "LRX", RX.ToString())
        SaveSetting("Ulong", "ListItem", "LRY", RY.ToString())

        '-----------------------------------------------------------------------------------------
        If POLICE = "grand" Then
            RatioPolice = 1.0909
        Else
            RatioPolice = 1
        End If
        '--------------------------------------------------------------------------------------
        If RY / RatioPolice < 750 Then COEFVERTICAL = 0.9
        If RY / RatioPolice >= 750 And RY / RatioPolice < 1000 Then COEFVERTICAL = 0.95
        If RY / RatioPolice >= 1000 Then COEFVERTICAL = 1
        If COEFVERTICAL < 1 Then
            For Each c In Me.Controls
                ' Applies to every control on the form, whatever its type, scaling both its top
                ' and its height.
                c.Top = c.Top * COEFVERTICAL
                c.Height = c.Height * COEFVERTICAL
            Next
        End If
        centrer_image() 'apres COEFVERTICAL évalué et appliqué
        affichage_images() 'avant car la picturebox anterieure subit le decalage vers la gauche aprés les positions
        ' The form itself is resized last, after all controls have been placed.
        Me.Width = Me.Width * SCALEFACTORX
        Me.Height = Me.Height * SCALEFACTORY
        STRINGSORT = GetSetting("Ulong", "ListItem", "SORT", "") ' ordre de tri
        If VCOMP = False Then
            Verif_VersionDisponible_asynchrone()
        End If
        Try
            ' Test_BlocageConnecteurs runs on its own thread, off the UI thread. An exception when
            ' starting the thread is swallowed so that startup continues.
            Dim LaunchTest As New Thread(AddressOf Test_BlocageConnecteurs)
            LaunchTest.Start()
        Catch ex As Exception
        End Try
        Form_chargement_Webview2.Show() 'POUR LE TYPE DE FICHIER FICHE EN HTML avec images en WebP si lien web : Twemoji

    End Sub

    ''' <summary>
    ''' Skips column 0 and, for every other column, saves a width under "LAR-" plus the column name.
    ''' The saved width is the larger of the current width and the header text width plus 10.
    ''' Example: a header measuring 70 px on a 60 px column saves " 80", because Str puts a leading
    ''' space before positive numbers.
    ''' </summary>
    Private Sub largeurMinimaleColonnes()
        Dim i As Integer
        For i = 1 To MonnaieDataGridView.ColumnCount - 1
            Dim colonne As DataGridViewColumn = MonnaieDataGridView.Columns(i)
            Dim headerText As String = colonne.HeaderText
            Dim policeColonne As Font = colonne.InheritedStyle.Font
            ' Under Mono a column's InheritedStyle leaves out the grid's font: the grid's font stands in.
            If policeColonne Is Nothing Then policeColonne = MonnaieDataGridView.Font
            Dim largeurRequise As Integer = TextRenderer.MeasureText(headerText, policeColonne).Width
            largeurRequise += 10
            Dim largeurActuelle As Integer = colonne.Width
            Dim largeurFinale As Integer = Math.Max(largeurActuelle, largeurRequise)
            Dim nomColonne As String = MonnaieDataGridView.Columns(i).Name
            SaveSetting("Ulong", "ListItem", "LAR-" & nomColonne, Str(largeurFinale))
        Next
    End Sub

    ''' <summary>
    ''' Only grids with more than 99 rows are adjusted. Column 0 gets the wider of its header and
    ''' the last row's first cell, measured in the grid font, plus 8 px.
    ''' </summary>
    Public Sub AjusterLargeurColonneNum()
        Dim lastRowIndex As Integer
        Dim largeurRequiseEnTetes As Integer
        Dim largeurRequisePremierCellule As Integer
        If MonnaieDataGridView.Rows.Count > 99 Then
            lastRowIndex = MonnaieDataGridView.Rows.Count - 1
            largeurRequiseEnTetes = TextRenderer.MeasureText(MonnaieDataGridView.Columns(0).HeaderText, MonnaieDataGridView.Font).Width
            largeurRequisePremierCellule = TextRenderer.MeasureText(MonnaieDataGridView.Rows(lastRowIndex).Cells(0).Value.ToString(), MonnaieDataGridView.Font).Width
            Dim largeurColonneNum As Integer = Math.Max(largeurRequiseEnTetes, largeurRequisePremierCellule)
            largeurColonneNum += 8
            MonnaieDataGridView.Columns(0).Width = largeurColonneNum
        End If
    End Sub

    ''' <summary>
    ''' Derives the default image box from the gaps between BtAvers, TxtboxDiametre, IDTextBox and
    ''' txtboxPoid, so it must run after those controls are scaled. Saved HI/LI settings override
    ''' the result.
    ''' </summary>
    Public Sub centrer_image()
        Dim hauteur_pict_image As Int32
        Dim larg_pict_image As Int32
        Dim Xdeb_pict_image As Int32
        Dim SFTxtboxDiametre_Left As Int32
        Dim SFBtAvers_Top As Int32
        Dim SFtxtboxPoid_Top As Int32
        Dim margeH As Int32
        Dim ecart_vert_image As Int32 'hauteur de l'ecart vertical libre

        ' Example: BtAvers at Left 100 and 80 px wide, with SCALEFACTORX 1, gives a start of 178.
        ' With TxtboxDiametre.Left at 450 the width is 450-178-52.8, stored as 219.
        Xdeb_pict_image = BtAvers.Left + BtAvers.Width - 2 * SCALEFACTORX
        SFTxtboxDiametre_Left = TxtboxDiametre.Left
        SFBtAvers_Top = BtAvers.Top
        SFtxtboxPoid_Top = txtboxPoid.Top
        margeH = (22 * SCALEFACTORX)
        larg_pict_image = SFTxtboxDiametre_Left - Xdeb_pict_image - 2.4 * margeH
        ecart_vert_image = BtAvers.Top - (IDTextBox.Top + IDTextBox.Height)
        hauteur_pict_image = SFtxtboxPoid_Top - 3 / 5 * ecart_vert_image - SFBtAvers_Top
        ' The height is kept between 1.07 and 1.35 times the width. Example: for a width of 219
        ' that range is about 234 to 296.
        If hauteur_pict_image > 1.35 * larg_pict_image Then hauteur_pict_image = 1.35 * larg_pict_image 'pour ne pas qu'elle soit trop haute
        If hauteur_pict_image < 1.07 * larg_pict_image Then hauteur_pict_image = 1.07 * larg_pict_image '290 max 250 max donc ajuster 

        ' These caps run after the ratio limits, so they can break them. A 290 px height with a
        ' 250 px width is 1.16, but a capped 290 against a larger width is not rechecked.
        larg_pict_image = Math.Min(larg_pict_image, 250)
        hauteur_pict_image = Math.Min(hauteur_pict_image, 290)
        ' The computed size is only the default. A stored HI or LI value replaces it, and Val
        ' turns a non-numeric stored value into 0.
        HAUTEUR_IMAGE = Val(GetSetting("Ulong", "ListItem", "HI", hauteur_pict_image))
        LARGEUR_IMAGE = Val(GetSetting("Ulong", "ListItem", "LI", larg_pict_image))

    End Sub

    Private Sub QuitterToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Me.Close() 'On ferme la fenêtre
        ' Closing this form alone would not end the program; Application.Exit closes all remaining
        ' forms and stops the message loops.
        Application.Exit() 'On ferme l'application
    End Sub

    Private Sub ÀproposdeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÀproposdeToolStripMenuItem.Click
        ' Opens AboutBox modally, blocking this form until it closes.
        AboutBox.ShowDialog()
    End Sub

End Class
