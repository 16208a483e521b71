' Saves, checks and repairs records of the current collection in the Accueil window, creates new
' records, loads an image into the record, and sets up printing. SaveEnregistrement first adds
' each lookup combo's text to its table. It runs Controle_Integrite when the grid looks damaged,
' then commits and writes the Monnaie table, after which maj_total refreshes the status bar and
' the collection's sequence is updated. NouvelEnregistrement checks the record limits, sorts by
' Num, adds a row, takes the next sequence number and fills the defaults after InitChampsABlanc
' has blanked the fields. Handlers added on Load reroute the BindingSource's ListChanged event
' through DrapeauxAvantListe and FLAG_SUP_ADD, and change how the combo boxes parse. Shared flags
' (SAVE_IMAGE, LIAISON_IMAGE, ENCREATION) link the image, save and creation paths.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Resources
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.Security.Cryptography
Imports System.Data


Partial Public Class Accueil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums quantity times unit price over every grid row, reading the quantity from cell 19 and
    ''' the price from cell 18. For example, rows (2, 1.50) and (3, 4.00) give a total of 15.00 and
    ''' 5 items held. The status bar then shows the formatted total with the currency symbol, the
    ''' number of rows, and the number of items.
    ''' </summary>
    Public Sub maj_total()
        Dim I As Integer
        Dim nbrecord As Integer
        Dim nbtot As Double = 0
        Dim quantite As Integer
        Dim total As Double = 0
        Dim punits As Double = 0
        ' Stays "0" when the grid has no rows, because the loop that formats the total never runs.
        Dim str_tot As String = "0"
        '04/10/2024
        Dim str_nbtot As String
        '*****mise à jour totaux************************************
        nbrecord = MonnaieDataGridView.RowCount
        For I = 0 To nbrecord - 1
            Try
                ' A Nothing cell throws on ToString and counts as 0. Val returns a Double, which
                ' is rounded when stored in the Integer, so "2.5" gives 2 under VB's banker's
                ' rounding.
                quantite = Val(MonnaieDataGridView.Rows(I).Cells(19).Value.ToString)
            Catch ex As Exception
                quantite = 0
            End Try
            Try
                ' Val reads only a period as the decimal mark, so a price text of "1,50" gives 1.
                ' Text after the leading number is ignored.
                punits = Val(MonnaieDataGridView.Rows(I).Cells(18).Value.ToString)
            Catch ex As Exception
                punits = 0
            End Try

            Try
                total = total + quantite * punits
            Catch ex As Exception
                total = 0
            End Try

            Try
                nbtot = nbtot + quantite
            Catch ex As Exception
                nbtot = 0
            End Try

            Try
                ' The spaces in the pattern are literal thousands separators, and the unused
                ' leading # positions leave blanks that Trim removes. So 1234.5 becomes "1
                ' 234.50", with the decimal mark taken from the current culture.
                str_tot = Trim(total.ToString("### ### ##0.00 "))
            Catch ex As Exception
                str_tot = ""
            End Try
        Next
        Try
            ToolStripTbTotalCollection.Text = str_tot + " " + SYMBOLE_DEVISE
            ToolStripNbTotal.Text = nbrecord.ToString
            ToolStripNbPossede.Text = nbtot.ToString
        Catch ex As Exception
        End Try
        '******************************
        'affiche colonne afficher tout
        '***************************
        str_nbtot = ""
        Try
            ' A null count throws on .Value and leaves str_nbtot empty. Val("") is 0, so the "show
            ' all" label is hidden then.
            str_nbtot = MonnaieTableAdapter.CountCollecType(NOM_COLLEC_COURANTE).Value
        Catch ex As Exception
        End Try
        ' The label appears only when the grid shows fewer rows than the database counts for the
        ' current collection.
        If nbrecord < Val(str_nbtot) Then
            LabelAfficherTout.Visible = True
        Else
            LabelAfficherTout.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Saves the current record in a fixed order. Lookup texts go to their tables first, then the
    ''' integrity check runs, the image binding may be detached, the row is committed and written,
    ''' and the totals and stored sequence are refreshed. A combo that was hidden is shown only for
    ''' its own step, and a local flag records that this method must hide it again.
    ''' </summary>
    Public Sub SaveEnregistrement()
        Dim str As String
        Dim MatiereRendueVisible As Boolean
        Dim CouleurRendueVisible As Boolean
        Dim PaysRenduVisible As Boolean

        ' Cleared before any early return, so a record is no longer marked as in creation even if
        ' the integrity check stops the save.
        ENCREATION = False

        MatiereRendueVisible = False
        PaysRenduVisible = False
        CouleurRendueVisible = False
        '*** 14/7/2025*******************************
        str = TextBoxParticularite.Text
        If str.Length = 0 Then
            Try
                ' Setting a space and then an empty text changes the value twice, so change
                ' notifications fire even though the final text equals the current one.
                TextBoxParticularite.Text = " "
                TextBoxParticularite.Text = ""

            Catch ex As Exception
            End Try
        End If
        '*** SUPPORT / CATEGORIE
        str = ComboBoxCategorie.Text
        If str <> "" Then
            ' After a True return the text is assigned again, so the combo shows the entered value
            ' once its table has been updated.
            If MettreAjourTableCategorie(str) Then
                ComboBoxCategorie.Text = str
            End If
        End If

        '*** PAYS*****************************************
        If PaysComboBox.Visible = False Then
            ' PaysRenduVisible records that this method showed the combo, so only in that case is
            ' it hidden again after its table is updated.
            PaysComboBox.Visible = True
            PaysRenduVisible = True
        End If
        str = PaysComboBox.Text
        If str <> "" Then
            If MettreAjourTablePays(str) Then
                PaysComboBox.Text = str
            End If
        End If

        If PaysRenduVisible Then
            PaysComboBox.Visible = False
        End If
        '**************************************************
        If MatièreComboBox.Visible = False Then
            MatièreComboBox.Visible = True
            MatiereRendueVisible = True
        End If
        str = MatièreComboBox.Text
        If str <> "" Then
            If MettreAjourTableMatiere(str) Then
                MatièreComboBox.Text = str
            End If
        End If
        If MatiereRendueVisible Then
            MatièreComboBox.Visible = False
        End If
        '*** DEVISES ET FOIS
        str = DevisesComboBox.Text
        If str <> "" Then
            If MettreAjourTableDevise(str) Then
                DevisesComboBox.Text = str
            End If
        End If

        '*** APPRECIATION
        If CouleurComboBox.Visible = False Then
            CouleurComboBox.Visible = True
            CouleurRendueVisible = True
        End If
        str = CouleurComboBox.Text
        If str <> "" Then
            If MettreAjourTableAppreciation(str) Then
                CouleurComboBox.Text = str
            End If
        End If
        If CouleurRendueVisible Then
            CouleurComboBox.Visible = False
        End If

        '***FIN D'APPRECIATION
        '****************************************************************************************************
        'lancer le controle des données
        '***************************************************************************************************
        'on enregistre pas la première fois sinon remise à ' ' des colonnes PosN,PosL

        If DEMARRAGE = False Then
            ' The check runs only after start-up, when the grid has more than one row and the
            ' first row's Num is empty.
            If MonnaieDataGridView.RowCount > 1 AndAlso MonnaieDataGridView.Rows(0).Cells("Num").Value.ToString = "" Then
                If Not Controle_Integrite() Then
                    Return
                End If
            End If
        End If

        Dim trieParNum As Boolean
        Try
            ' An unsorted grid has no SortedColumn, which throws here and is counted as sorted by
            ' Num.
            trieParNum = MonnaieDataGridView.SortedColumn.Name = "Num"
        Catch ex As Exception
            trieParNum = True
        End Try

        ' When no new image was loaded and the grid is sorted by another column, the picture box
        ' is unbound for the write. LIAISON_IMAGE records this so the binding is added back after
        ' the save.
        If SAVE_IMAGE = False And trieParNum = False Then
            AversPictureBox.DataBindings.Clear()
            LIAISON_IMAGE = False
        End If

        ' Unreadable image bytes in the current record are cleared before the write.
        Reparation_Images()

        ' validate the update and save the new data to the database
        Try
            ' Order matters. Validate pushes the focused control's value into the binding, EndEdit
            ' commits the current row to the DataSet, and only then does Update write it. Without
            ' EndEdit the row being edited would not be saved. An exception in this block, other
            ' than a concurrency one, is shown, and the image binding below is still restored.
            Me.Validate()
            MonnaieBindingSource.EndEdit()
            ' Update writes the inserted, changed and deleted rows of the Monnaie table in one
            ' call.
            Me.MonnaieTableAdapter.Update(Me.MonnaieDBDataSet.Monnaie)
            maj_total()
            '*** ICI METTRE A JOUR LA REFERENCE
            Dim iSeq As Int32 = MonnaieTableAdapter.ScalarQuery(NOM_COLLEC_COURANTE)
            SequenceTableAdapter.MettreAJourSequence(iSeq, NOM_COLLEC_COURANTE)

        Catch ex As DBConcurrencyException
            ' The program's own queries (numbers, collections) changed the row in the database; the
            ' reload that follows them shows it.
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Erreur")
        End Try
        If LIAISON_IMAGE = False Then
            ' The binding is rebuilt with formatting enabled, converting the Avers bytes to an
            ' Image for display.
            AversPictureBox.DataBindings.Add(New Binding("Image", MonnaieBindingSource, "Avers", True))
            LIAISON_IMAGE = True
        End If

        ' Reset so the next save detaches the image binding again, unless a new image is loaded
        ' first.
        SAVE_IMAGE = False

    End Sub
    ''' <summary>
    ''' Queries the database for rows with no Seq and for repeated (Seq, COL_TYPE) pairs. If neither
    ''' is found, it reports a false alert and returns True. Otherwise it reports the problem,
    ''' repairs the empty rows and then the duplicates, tells the user, closes the window and ends
    ''' the program with End.
    ''' </summary>
    Public Function Controle_Integrite() As Boolean
        Dim RET As Boolean

        RET = True

        Dim PblLignesVides As Boolean
        Dim PblDoublons As Boolean
        Dim nbrecords As Integer

        PblLignesVides = Presence_Lignes_Vides()
        PblDoublons = Presence_Doublons()

        If PblLignesVides Or PblDoublons Then
            ' The detail text joins both flags and the row count, for example
            ' "LigneVides:True|Doublons: False|Nb_fiches_grille:120", because VB writes Booleans
            ' as True or False.
            EnvoyerPHP2("PB_INTEGRITE_REDEMARRAGE", "LigneVides:" & PblLignesVides & "|" & "Doublons: " & PblDoublons & "|" & "Nb_fiches_grille:" & MonnaieDataGridView.RowCount)
            RET = False
            nbrecords = 0
            If PblDoublons Then
                Try
                    ' The total record count is read only when duplicates were found. It decides
                    ' whether the progress window is shown.
                    nbrecords = MonnaieTableAdapter.CountDeMonnaie.Value
                Catch ex As Exception
                    nbrecords = MonnaieTableAdapter.CountDeMonnaie.Value
                End Try
            End If
            MsgBox("Le logiciel a rencontré une erreur, et va réparer automatiquement les données", MsgBoxStyle.Critical, "Redémarrage nécessaire")
            If PblLignesVides Then
                Suppression_Lignes_vides()
                ' DoEvents lets the window repaint between the message box and the next repair.
                Application.DoEvents()
            End If
            If PblDoublons Then

                ' Above 600 records the repair window is shown, with LAB1 and LAB2 set before it
                ' opens.
                If nbrecords > 600 Then
                    LAB1 = "Réparation en cours"
                    LAB2 = "Veuillez patienter pendant que le système répare la base"
                    ReparationEnCours.Show()
                    Application.DoEvents()
                End If

                Suppression_Doublons()

                ' Closed only if it was shown, which happens above 600 records.
                If ReparationEnCours.Visible Then
                    ReparationEnCours.Close()
                End If
            End If
            MsgBox("La base de données a été réparée avec succès" + Chr(13) + Chr(10) + "La prise en compte nécessite de fermer le logiciel", MsgBoxStyle.Information, "Redemarrage nécessaire")

            ' Set before Me.Close so the handlers run by the close can see it. End then stops the
            ' program, so SaveEnregistrement never continues from this path.
            RESTAURE_EXIT = True
            Me.Close()
            End
        Else
            ' The second argument is the grid's row count, passed as a number.
            EnvoyerPHP2("FAUSSE_ALERTE_PB_INTEGRITE", MonnaieDataGridView.RowCount)
        End If

        Return RET

    End Function
    ''' <summary>
    ''' Counts the Monnaie rows whose Seq is NULL on a new connection and returns True when there is
    ''' at least one. A first failed Open is tried once more, and a second failure propagates to the
    ''' caller. An error in the query leaves the result False.
    ''' </summary>
    Public Function Presence_Lignes_Vides() As Boolean
        Dim CNX As OleDbConnection
        Dim CMD As OleDbCommand
        Dim nb As Integer
        Dim RET As Boolean

        RET = False
        CNX = New OleDbConnection
        CNX.ConnectionString = CNXSTRING
        CMD = New OleDbCommand
        Try
            CNX.Open()
        Catch ex As Exception
            CNX.Open()
        End Try

        CMD.Connection = CNX
        CMD.CommandType = CommandType.Text

        ' The pieces join into a single statement: SELECT Count(*) FROM Monnaie WHERE Seq IS NULL.
        CMD.CommandText = "SELECT Count(*) " & "FROM Monnaie " & "WHERE Seq IS NULL"

        Try
            nb = Convert.ToInt32(CMD.ExecuteScalar())
            CMD.Dispose()
            If nb > 0 Then
                RET = True
            End If
        Catch ex As Exception
        End Try
        CNX.Close()

        Return RET

    End Function
    ''' <summary>
    ''' Groups the rows that have a COL_TYPE by (Seq, COL_TYPE) and keeps only the groups of more
    ''' than one. The connection is handled as in Presence_Lignes_Vides.
    ''' </summary>
    Public Function Presence_Doublons() As Boolean
        Dim CNX As OleDbConnection
        Dim CMD As OleDbCommand
        Dim nb As Integer
        Dim RET As Boolean

        RET = False
        CNX = New OleDbConnection
        CNX.ConnectionString = CNXSTRING
        CMD = New OleDbCommand
        Try
            CNX.Open()
        Catch ex As Exception
            CNX.Open()
        End Try

        CMD.Connection = CNX
        CMD.CommandType = CommandType.Text
        ' ExecuteScalar returns the count of the first duplicate group, which is at least 2. With
        ' no group it returns Nothing, which Convert.ToInt32 turns into 0. For example, two rows
        ' with Seq 12 and the same COL_TYPE give 2, and the result is True.
        CMD.CommandText = "select count(Seq), Seq,COL_TYPE  FROM Monnaie WHERE COL_TYPE is not null GROUP BY Seq,COL_TYPE HAVING COUNT (Seq)>1;"


        Try
            nb = Convert.ToInt32(CMD.ExecuteScalar())
            CMD.Dispose()
            If nb > 0 Then
                RET = True
            End If
        Catch ex As Exception
        End Try
        CNX.Close()

        Return RET


    End Function

    Private Sub MonnaieBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs) Handles MonnaieBindingNavigatorSaveItem.Click
        ':: si la grille est vide impossible d'enregistrer
        ' The user is saving their changes

        If MonnaieDataGridView.RowCount = 0 Then
            ' Saving from the navigator is refused while the grid has no rows. The menu save has
            ' no such check.
            MsgBox("Vous devez d'abord créer un enregistrement." + Chr(13) + Chr(10) + "Pour cela utilisez le bouton + de la barre de menu.", MsgBoxStyle.Information, Nothing)
            Return
        End If

        SaveEnregistrement()

    End Sub


    Private Sub EnregistrerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnregistrerToolStripMenuItem.Click

        SaveEnregistrement()

    End Sub

    Private Sub PaysToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Pays.ShowDialog()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub DeviseToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Devises.ShowDialog()
    End Sub

    ''' <summary>
    ''' Loads an image file into the picture box and shrinks it to fit while keeping its
    ''' proportions. For example, a box 300 wide by 200 high has a ratio of 0.667. A 1000 by 800
    ''' image has a ratio of 0.8, which is at least 0.667, and its 800 height exceeds 200. The zoom
    ''' is then 200/800 = 0.25, giving a 250 by 200 thumbnail.
    ''' </summary>
    Private Sub BtAvers_Click(sender As Object, e As EventArgs)

        Dim ratio_bmp_picbox As Single
        Dim ratio_bmp_originel As Single
        Dim ImageAReduire As Boolean
        Dim valeur_zoom As Decimal


        ImageAReduire = False
        valeur_zoom = 1

        'ratio du picbox zone d'affichage
        ratio_bmp_picbox = AversPictureBox.Height / AversPictureBox.Width

        Dim DossierAffiches As String
        DossierAffiches = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        DossierAffiches = DossierAffiches & "\Films\Affiches"

        Dim strIniDir As String
        ' Reads the last folder used from the VB registry settings (application "Ulong", section
        ' "ListItem", key "CHIM"). The default is Films\Affiches under the local application data
        ' folder.
        strIniDir = GetSetting("Ulong", "ListItem", "CHIM", DossierAffiches)

        OpenFileDialog1.InitialDirectory = strIniDir
        OpenFileDialog1.Filter = "Images (*.BMP;*.JPG;*.JPEG;*.GIF;*.PNG;*.TIFF)|*.BMP;*.JPG;*.JPEG;*.GIF;*.PNG;*.TIFF|" &
        "All files (*.*)|*.*"


        ' Cancelling leaves the current image and SAVE_IMAGE unchanged.
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If


        Dim Bmp As Bitmap
        Bmp = Bitmap.FromFile(OpenFileDialog1.FileName())
        'ICI LE CODE de REDUCTION DE LA TAILLE


        Dim largeur As Integer
        Dim hauteur As Integer

        'ratio du bitmap originel
        largeur = Bmp.Width
        hauteur = Bmp.Height
        ratio_bmp_originel = hauteur / largeur

        Dim valeur_zoom_recal As Single
        'si ratio_bmp_originel >= ratio_bmp_picbox
        'hauteur bmp > hauteur picbox
        'si hauteur*valeur_zoom > height de la picbox 
        If ratio_bmp_originel >= ratio_bmp_picbox And hauteur * valeur_zoom > AversPictureBox.Height Then
            valeur_zoom_recal = AversPictureBox.Height / hauteur * valeur_zoom
            ImageAReduire = True
        End If

        'si ratio_bmp_originel< ratio_bmp_picbox
        'largeur du bmp > largeur de la picbox
        'si largeur * valeur zoom > width de la picbox
        If ratio_bmp_originel < ratio_bmp_picbox And largeur * valeur_zoom > AversPictureBox.Width Then
            valeur_zoom_recal = AversPictureBox.Width() / largeur * valeur_zoom
            ImageAReduire = True
        End If

        Dim Original As Image = Bmp
        If ImageAReduire Then
            Bmp = Bmp.GetThumbnailImage(CInt(largeur * valeur_zoom_recal), CInt(hauteur * valeur_zoom_recal), Nothing, Nothing)

        Else
            ' An image that already fits is opened from the file a second time, so the image shown
            ' is a new one and Original can be disposed below.
            Bmp = Bitmap.FromFile(OpenFileDialog1.FileName())
        End If
        ' GetThumbnailImage produces a separate image, so disposing the loaded bitmap does not
        ' affect what is displayed.
        Original.Dispose()

        AversPictureBox.Image = Bmp
        '******* Fin code reduction de la taille*************************
        SAVE_IMAGE = True

        ' Stores the chosen file's folder, so the next dialog opens there.
        SaveSetting("Ulong", "ListItem", "CHIM", IO.Path.GetDirectoryName(OpenFileDialog1.FileName))


    End Sub

    Private Sub MatièreToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub CouleurToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub NouveauToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NouveauToolStripMenuItem.Click

    End Sub

    Private Sub DateToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub IDTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles IDTextBox.KeyPress

        ' Every keystroke is discarded, so the number can only be changed by code such as
        ' NouvelEnregistrement.
        e.Handled = True
        MsgBox("La renumérotation des fiches existantes se fait par le menu Fiche/Déplacer la fiche.", MsgBoxStyle.Information, "Ma Vidéothèque")

    End Sub

    Private Sub Valeur_facialeTextBox_KeyPress(sender As Object, e As KeyPressEventArgs)

    End Sub

    ''' <summary>
    ''' Accepts control characters below 32, such as backspace (8), and the digits 0 to 9 (codes 48
    ''' to 57). Any other key is discarded with a message.
    ''' </summary>
    Private Sub AnnéeTextBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim i As Integer
        i = Asc(e.KeyChar)
        If i < 32 Then                  'cas des touches de déplacement
            e.Handled = False
        Else
            If i > 47 And i < 58 Then
                e.Handled = False
            Else
                e.Handled = True
                MsgBox("Seuls les caractères numériques sont acceptés dans ce champ.", MsgBoxStyle.Information, "Ma Vidéothèque")

            End If
        End If
    End Sub

    Private Sub CbTriPays_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub CbTriDevises_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub BtReset_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub DBCompletToolStripMenuItem_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub DBFiltréToolStripMenuItem_Click(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' Stops if the evaluation limit is reached. Otherwise it marks the menu as the origin, saves
    ''' the current record, and shows the summary window, maximizing it if it was minimized or
    ''' bringing it to the front.
    ''' </summary>
    Private Sub TableauRécapitulatifToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TableauRécapitulatifToolStripMenuItem.Click
        If ControlEvalTropdeFiches() Then
            Return
        End If
        ORIGINE_LANCRECAP = "Menu_ligne"

        SaveEnregistrement()

        FrmRecap = Recap
        FrmRecap.Show()

        If FrmRecap.WindowState = FormWindowState.Minimized Then
            FrmRecap.WindowState = FormWindowState.Maximized
        Else
            FrmRecap.BringToFront()
        End If
    End Sub

    Private Sub MyPrintDocument_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles MyPrintDocument.PrintPage

        ' DrawDataGridView returns True while rows remain, and setting HasMorePages asks for
        ' another PrintPage call. The property starts False on each page, so printing stops once
        ' it returns False.
        Dim bContinue As Boolean = MyDataGridViewPrinter.DrawDataGridView(e.Graphics, TAILLE_POLICE)

        If bContinue = True Then
            e.HasMorePages = True
        End If

    End Sub
    ''' <summary>
    ''' Restricts the print dialog to whole-document printing and presets the orientation. On OK it
    ''' copies the chosen settings, sets margins of 40 hundredths of an inch on each side, and
    ''' builds a new grid printer titled from the "TIT" setting, which defaults to the collection
    ''' name. On Cancel it returns False and leaves the previous printer object in place.
    ''' </summary>
    Private Function SetupThePrinting(paysage As Boolean) As Boolean
        Dim TitreImpression As String
        TitreImpression = GetSetting("Ulong", "ListItem", "TIT", NOM_COLLEC_COURANTE)
        Dim MyPrintDialog As PrintDialog = New PrintDialog()
        '*** CENTRER_MAIS_PAS_IMPRIMABLE
        MyPrintDialog.AllowCurrentPage = False
        MyPrintDialog.AllowPrintToFile = False
        MyPrintDialog.AllowSelection = False
        MyPrintDialog.AllowSomePages = False
        MyPrintDialog.PrintToFile = False
        MyPrintDialog.ShowHelp = False
        MyPrintDialog.ShowNetwork = False
        '***** gestion paysage ou portrait
        MyPrintDialog.PrinterSettings.DefaultPageSettings.Landscape = paysage
        '*********************************
        If MyPrintDialog.ShowDialog() <> DialogResult.OK Then
            Return False
        End If
        MyPrintDocument.DocumentName = TitreImpression
        MyPrintDocument.PrinterSettings = MyPrintDialog.PrinterSettings
        MyPrintDocument.DefaultPageSettings = MyPrintDialog.PrinterSettings.DefaultPageSettings
        MyPrintDocument.DefaultPageSettings.Margins = New Drawing.Printing.Margins(40, 40, 40, 40)
        MyDataGridViewPrinter = New DataGridViewPrinter(MonnaieDataGridView, MyPrintDocument, True, True, TitreImpression, New Font("Tahoma", 18, FontStyle.Bold, GraphicsUnit.Point), Color.Black, True)

        Return True

    End Function

    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs)


    End Sub
    Private Sub SQLQueryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SQLQueryToolStripMenuItem.Click

        ' The backup window always opens on its first tab.
        Sauvegarde.TabControl1.SelectTab(0)
        Sauvegarde.ShowDialog()

    End Sub

    Private Sub QuitterToolStripMenuItem1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub SurLeNetToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub BindingNavigatorAddNewItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click

    End Sub
    ''' <summary>
    ''' Blanks the entry fields of a new record. Each control that may be hidden is shown for its
    ''' assignment and then given back its previous visibility. Text boxes get a space and then an
    ''' empty text, so their change events fire even when they were already empty. Check boxes are
    ''' cleared through both CheckState and Checked.
    ''' </summary>
    Private Sub InitChampsABlanc()
        Dim prev As Boolean

        MatièreComboBox.Text = ""
        TxtboxDiametre.Text = " "
        TxtboxDiametre.Text = ""
        TextBoxParticularite.Text = " "
        TextBoxParticularite.Text = ""
        PaysComboBox.Text = ""
        TextBoxEtat.Text = " "
        TextBoxEtat.Text = ""
        ComboBoxCategorie.Text = ""
        prev = CouleurComboBox.Visible
        CouleurComboBox.Visible = True
        CouleurComboBox.Text = ""
        CouleurComboBox.Visible = prev

        prev = txtboxNbTirages.Visible
        txtboxNbTirages.Visible = True
        txtboxNbTirages.Text = " "
        txtboxNbTirages.Text = ""
        txtboxNbTirages.Visible = prev

        prev = txtBoxPosition.Visible
        txtBoxPosition.Visible = True
        txtBoxPosition.Text = " "
        txtBoxPosition.Text = ""
        txtBoxPosition.Visible = prev


        prev = CheckBoxPossession.Visible
        CheckBoxPossession.Visible = True
        CheckBoxPossession.CheckState = CheckState.Unchecked
        CheckBoxPossession.Checked = False
        CheckBoxPossession.Visible = prev

        prev = CheckBoxPercee.Visible
        CheckBoxPercee.Visible = True
        CheckBoxPercee.CheckState = CheckState.Unchecked
        CheckBoxPercee.Checked = False
        CheckBoxPercee.Visible = prev

        prev = CheckBoxAacheter.Visible
        CheckBoxAacheter.Visible = True
        CheckBoxAacheter.CheckState = CheckState.Unchecked
        CheckBoxAacheter.Checked = False
        CheckBoxAacheter.Visible = prev

        prev = CheckBoxPrété.Visible
        CheckBoxPrété.Visible = True
        CheckBoxPrété.CheckState = CheckState.Unchecked
        CheckBoxPrété.Checked = False
        CheckBoxPrété.Visible = prev

    End Sub
    ''' <summary>
    ''' A stack, so that nested list notifications each restore the FLAG_SUP_ADD value they found.
    ''' Each push in the wrapper is matched by a pop in MonnaieBindingSource_ListChanged.
    ''' </summary>
    Private ReadOnly DrapeauxAvantListe As New Stack(Of Boolean)

    ''' <summary>
    ''' Mono's grid leaves rows while it follows a change of the list, where .NET's raises no RowLeave
    ''' (whose save would then run on a list being rebuilt), and it takes a record being added, when
    ''' it is committed, for one more row, so that its rows part from the list. A handler put before
    ''' the grid's keeps that event from it, and holds the saves (FLAG_SUP_ADD) until
    ''' MonnaieBindingSource_ListChanged, after it, puts the flag back.
    ''' </summary>
    Private Sub SuivreLaListe(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            maj_total() 'Mono's grid raises no RowLeave while it binds, whose save counts the totals in .NET
        Catch ex As Exception 'an unreadable database (Secours) leaves no count
        End Try
        ' If the private key is not found under this name, nothing is rerouted and both runtimes
        ' keep the default handler order.
        Dim cle As Object = GetType(BindingSource).GetField("ListChangedEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)?.GetValue(Nothing)
        If cle Is Nothing Then Exit Sub
        Dim abonnes = CType(GetType(System.ComponentModel.Component).GetProperty("Events", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(MonnaieBindingSource), System.ComponentModel.EventHandlerList)
        ' suivants holds every handler subscribed so far, in order. The wrapper calls them as one
        ' delegate, so FLAG_SUP_ADD is set before any of them runs.
        Dim suivants As System.ComponentModel.ListChangedEventHandler = abonnes(cle)
        abonnes.RemoveHandler(cle, suivants)
        abonnes.AddHandler(cle, New System.ComponentModel.ListChangedEventHandler(
            Sub(source As Object, changement As System.ComponentModel.ListChangedEventArgs)
                ' The commit of a record being added comes as ItemAdded, the count unchanged: no new row.
                If changement.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso MonnaieDataGridView.RowCount >= MonnaieBindingSource.Count Then Exit Sub
                DrapeauxAvantListe.Push(FLAG_SUP_ADD)
                FLAG_SUP_ADD = True
                suivants(source, changement)
            End Sub))
    End Sub

    ''' <summary>
    ''' After the grid has followed a change of the list: rebuilds its rows when they differ from the
    ''' list, makes a record that AddNew has just added the current one, as .NET's BindingSource does
    ''' and Mono's does not (but for the first record), and puts back the flag of SuivreLaListe.
    ''' </summary>
    Private Sub MonnaieBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles MonnaieBindingSource.ListChanged
        ' An empty stack means the notification did not pass through the wrapper, so nothing is
        ' done and no flag is popped.
        If DrapeauxAvantListe.Count = 0 Then Exit Sub
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso e.NewIndex <> MonnaieBindingSource.Position AndAlso CType(MonnaieBindingSource(e.NewIndex), DataRowView).IsNew Then
            MonnaieBindingSource.Position = e.NewIndex
        ElseIf MonnaieDataGridView.RowCount <> MonnaieBindingSource.Count AndAlso Not CType(MonnaieBindingSource(MonnaieBindingSource.Count - 1), DataRowView).IsNew Then
            MonnaieBindingSource.ResetBindings(False)
        End If
        FLAG_SUP_ADD = DrapeauxAvantListe.Pop()
    End Sub

    ''' <summary>
    ''' Validates the focused field, then writes every bound field into the current record: Mono's
    ''' EndEdit, which follows each call, does not write them as .NET's does. A list field whose text
    ''' was emptied is written empty: Mono's combo box keeps an item selected then.
    ''' </summary>
    Public Shadows Function Validate() As Boolean
        ' The base result is returned as is, whatever the writes below do.
        Dim resultat As Boolean = MyBase.Validate()
        If MonnaieBindingSource.Count > 0 Then
            ' With no records there is no current row to write into, so the loop is skipped.
            For Each liaison As Binding In MonnaieBindingSource.CurrencyManager.Bindings
                ' A text showing the binding's NullValue (a quantity emptied when Possession is
                ' unchecked) writes the column's null, as .NET's parse does and Mono's does not.
                If liaison.PropertyName = "Text" AndAlso liaison.NullValue IsNot Nothing AndAlso liaison.NullValue.Equals(liaison.Control.Text) Then
                    CType(MonnaieBindingSource.Current, DataRowView)(liaison.BindingMemberInfo.BindingField) = liaison.DataSourceNullValue
                ' A list field emptied by code keeps an item selected under Mono: its empty text writes null.
                ElseIf liaison.PropertyName = "SelectedValue" AndAlso liaison.Control.Text = "" AndAlso CType(liaison.Control, ComboBox).SelectedValue IsNot Nothing Then
                    CType(MonnaieBindingSource.Current, DataRowView)(liaison.BindingMemberInfo.BindingField) = DBNull.Value
                Else
                    ' Any other binding pushes the control's current value into the record.
                    liaison.WriteValue()
                End If
            Next
        End If
        Return resultat
    End Function

    ''' <summary>
    ''' A list field that shows none of its items, the record's value being missing from its list, gives
    ''' that value back when it is read: a visit changes no field, and Mono reads every field when the
    ''' window closes.
    ''' </summary>
    Private Sub GarderLesValeursHorsListe(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The same Parse handler is added to each of the five lookup combos.
        For Each liste As ComboBox In {PaysComboBox, DevisesComboBox, MatièreComboBox, CouleurComboBox, ComboBoxCategorie}
            Dim liaison As Binding = liste.DataBindings("SelectedValue")
            AddHandler liaison.Parse, Sub(source As Object, valeur As ConvertEventArgs)
                                          ' With no item selected, the value already in the record
                                          ' is returned instead of Nothing, so reading the combo
                                          ' leaves that field as it was.
                                          If liste.SelectedValue Is Nothing AndAlso MonnaieBindingSource.Current IsNot Nothing Then valeur.Value = CType(MonnaieBindingSource.Current, DataRowView)(liaison.BindingMemberInfo.BindingField)
                                      End Sub
        Next
    End Sub

    ''' <summary>
    ''' The navigator's buttons write the fields into the record they leave before they move, as .NET's
    ''' EndEdit does and Mono's does not (a record being added would be left without its number).
    ''' </summary>
    Private Sub EcrireAvantDeNaviguer(sender As Object, e As EventArgs) Handles BindingNavigatorMoveFirstItem.Click, BindingNavigatorMovePreviousItem.Click, BindingNavigatorMoveNextItem.Click, BindingNavigatorMoveLastItem.Click
        ' Calls the shadowing Validate above, not Form.Validate.
        Validate()
    End Sub

    ''' <summary>
    ''' The evaluation gate before searches, poster views and exports: in evaluation mode with more
    ''' than 35 records it offers the full version, as NouvelEnregistrement does, and returns True.
    ''' </summary>
    Public Function ControlEvalTropdeFiches() As Boolean
        ' Evaluation mode is when the category combo's Tag is "0" or STATUTLICENCE is 1. If the
        ' database count fails it is taken as 0, so only the grid's row count is tested. For
        ' example, 36 records trigger the prompt and return True, while 35 return False.
        If ComboBoxCategorie.Tag = "0" Or STATUTLICENCE = 1 Then
            Dim nbenreg_total As Integer
            Try
                nbenreg_total = MonnaieTableAdapter.CountDeMonnaie.Value
            Catch ex As Exception
                nbenreg_total = 0
            End Try
            If nbenreg_total > 35 Or MonnaieDataGridView.RowCount > 35 Then
                If MsgBox("La version d'évaluation est limitée en nombre de fiches." & Chr(13) & Chr(10) & "Pour enlever cette limitation, vous devez acheter la version complète (nombre de fiches illimité)." & Chr(13) & Chr(10) & "Souhaitez-vous acheter la version complète maintenant ?", MsgBoxStyle.YesNo, "Version d'évaluation") = vbYes Then
                    Commander.ShowDialog()
                End If
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Clears the poster of the current record when its bytes open as no image, so that neither
    ''' the binding nor the save fails on them. Never throws.
    ''' </summary>
    Public Sub Reparation_Images()
        ' The outer Try also catches a failure to write DBNull into the row.
        Try
            Dim ligne As DataRowView = TryCast(MonnaieBindingSource.Current, DataRowView)
            If ligne Is Nothing OrElse IsDBNull(ligne("Avers")) Then Exit Sub
            Try
                ' The bytes are decoded only as a test, and the image is disposed at once.
                Using flux As New IO.MemoryStream(CType(ligne("Avers"), Byte()))
                    Using img As Image = Image.FromStream(flux)
                    End Using
                End Using
            Catch ex As Exception
                ligne("Avers") = DBNull.Value
            End Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Creates a record. It checks the evaluation limit and, above 85 records, the further check.
    ''' It commits the current fields, sorts by Num, calls AddNew, stores and shows the next
    ''' sequence number, blanks the fields, applies the default values and focuses the first field.
    ''' ENCREATION is set only at the end, so an early return leaves it as it was.
    ''' </summary>
    Public Sub NouvelEnregistrement()
        Dim nbenreg_total As Integer
        Dim nbenreg_affiche_net As Integer
        Dim str_seq As String
        Dim num_seq As Integer

        Try
            nbenreg_total = MonnaieTableAdapter.CountDeMonnaie.Value
        Catch ex As Exception
            Try
                nbenreg_total = MonnaieTableAdapter.CountDeMonnaie.Value
            Catch ex2 As Exception
                nbenreg_total = 0
            End Try

        End Try
        Try
            nbenreg_affiche_net = MonnaieDataGridView.RowCount
        Catch ex As Exception
            Try
                nbenreg_affiche_net = MonnaieDataGridView.RowCount
            Catch ex2 As Exception
                nbenreg_affiche_net = 0
            End Try
        End Try

        If ComboBoxCategorie.Tag = "0" Or STATUTLICENCE = 1 Then ' licence a reserver aux utilisateurs payants
            If nbenreg_total > 35 Or nbenreg_affiche_net > 35 Then ' licence a reserver aux utilisateurs payants
                Dim reponse As String
                reponse = MsgBox("La version d'évaluation est limitée en nombre de fiches." & Chr(13) & Chr(10) & "Pour enlever cette limitation, vous devez acheter la version complète (nombre de fiches illimité)." & Chr(13) & Chr(10) & "Souhaitez-vous acheter la version complète maintenant ?", MsgBoxStyle.YesNo, "Version d'évaluation")
                If reponse = vbYes Then
                    Commander.ShowDialog()
                End If
                Return
            End If
        End If

        Validate() ' the fields into the record first: under Mono the sort and AddNew end its edit without them
        ' The sort by Num comes before AddNew.
        MonnaieDataGridView.Sort(Num, ComponentModel.ListSortDirection.Ascending)

        ' Above 85 records, when STATUTLICENCE is above 1, creation continues only if vval()
        ' returns True or VCOMP is True. Otherwise Showmsgpi runs and no record is added.
        If nbenreg_affiche_net > 85 Or nbenreg_total > 85 Then
            If STATUTLICENCE > 1 Then 'adhésion statutlicence=3/4
                If vval() = False Then

                    If VCOMP = False Then
                        Showmsgpi()
                        Return
                    End If
                End If
            End If
        End If

        MonnaieBindingSource.AddNew()
        str_seq = ""

        Try
            str_seq = SequenceTableAdapter.MaxSeq(NOM_COLLEC_COURANTE).ToString
            ' An empty sequence text means the collection has no sequence row yet, so one is
            ' created starting at 0.
            If str_seq = "" Then
                Try
                    SequenceTableAdapter.CreerNewCollection(0, NOM_COLLEC_COURANTE, "")
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            Try
                str_seq = SequenceTableAdapter.MaxSeq(NOM_COLLEC_COURANTE).ToString
            Catch ex2 As Exception
                ' If the second read also fails, numbering starts from 0.
                str_seq = "0"
            End Try
        End Try

        ' Val("") is 0, so an empty sequence gives 1. For example, "41" stores 42 as the new
        ' sequence and shows 42 as the number.
        num_seq = Val(str_seq)
        Try
            SequenceTableAdapter.MettreAJourSequence(num_seq + 1, NOM_COLLEC_COURANTE)
        Catch ex As Exception
            Try
                SequenceTableAdapter.MettreAJourSequence(num_seq + 1, NOM_COLLEC_COURANTE)
            Catch ex2 As Exception
            End Try
        End Try

        ' IDTextBox refuses keystrokes, so this assignment is how the number reaches the bound
        ' field.
        IDTextBox.Text = CStr(num_seq + 1)

        InitChampsABlanc()

        TextBoxCollecCourante.Text = NOM_COLLEC_COURANTE
        ' Defaults marked "Oui" check their boxes, and text defaults equal to "None" are skipped.
        If POSSESSION_DEFAUT = "Oui" Then
            CheckBoxPossession.CheckState = CheckState.Checked
            CheckBoxPossession.Checked = True
        Else
            CheckBoxPossession.CheckState = CheckState.Unchecked
            CheckBoxPossession.Checked = False
        End If

        CheckBoxPercee.CheckState = CheckState.Unchecked
        CheckBoxPercee.Checked = False
        CheckBoxPrété.CheckState = CheckState.Unchecked
        CheckBoxPrété.Checked = False

        If NBEXEMPLAIRES_DEFAUT <> "None" Then
            QuantitéTextBox.Text = NBEXEMPLAIRES_DEFAUT
        End If

        If PARTICULARITE_DEFAUT <> "None" Then
            TextBoxGraveur.Text = PARTICULARITE_DEFAUT
        End If

        If AACHETER_DEFAUT = "Oui" Then
            CheckBoxAacheter.CheckState = CheckState.Checked
            CheckBoxAacheter.Checked = True
        Else
            CheckBoxAacheter.CheckState = CheckState.Unchecked
            CheckBoxAacheter.Checked = False
        End If

        If SUPPORT_DEFAUT <> "None" Then
            ComboBoxCategorie.Text = SUPPORT_DEFAUT
        End If

        If DATE_DEFAUT = "O" Then
            Try
                ' When DATE_DEFAUT is "O", the current date and time are converted to text in the
                ' current culture's format. A failure leaves the date fields unchanged.
                TxtBoxDateAcq.Text = DateTime.Now
                DateTimePicker1.Text = DateTime.Now
            Catch ex As Exception
            End Try

        End If

        TextBoxParticularite.Focus()
        ' Stays True until SaveEnregistrement clears it at its start.
        ENCREATION = True
    End Sub
    Private Sub PaysBindingSource2_CurrentChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub BindingNavigatorCountItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorCountItem.Click


    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub MonnaieBindingNavigator_RefreshItems(sender As Object, e As EventArgs) Handles MonnaieBindingNavigator.RefreshItems

    End Sub

    Private Sub ImprimerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimerToolStripMenuItem.Click

        ' TABLEUR_IMP tells the options window to print directly. The preview item sets "Aperçu"
        ' instead.
        TABLEUR_IMP = "Impression"
        Options_Impression.ShowDialog()

    End Sub


    Private Sub AperçuAvantImpressionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AperçuAvantImpressionToolStripMenuItem.Click

        TABLEUR_IMP = "Aperçu"
        Options_Impression.ShowDialog()

    End Sub
End Class
