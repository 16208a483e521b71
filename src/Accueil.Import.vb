' Imports a film list from a spreadsheet into the current collection of the form's database,
' through either OpenOffice Calc automation or Excel interop. Each entry routine asks for a file,
' saves its folder in the "CHFE" setting, opens the workbook and passes its first sheet to
' ImporterFeuille. ImporterFeuille reads cells only through getcellbyposition(column, row).String.
' For Excel, the sheet is wrapped in FeuilleExcel so that both sources answer that same late-bound
' call. ImporterFeuille finds the header row, maps headings to column numbers and finds the last
' data row. It then adds unknown Public, Support, Genre and Appréciation values to their lookup
' tables over an OleDb connection, and inserts one record per row through MonnaieTableAdapter
' while updating the ProgressionImport window.
Imports System.IO
Imports System.Data.SqlClient
Imports system.Globalization
Imports System.ComponentModel
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel


Partial Public Class Accueil
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Imports the first sheet of the chosen workbook through OpenOffice automation (ImporterFeuille).
    ''' </summary>
    Private Sub ImporterListeDepuisOpenOffice()

        ' thechemin receives the full path chosen in the dialog; ok turns False when the
        ' OpenOffice service manager cannot be created.
        Dim thechemin As String = ""
        Dim ok As Boolean = True
        Dim oServiceManager As Object
        Dim oDesktop As Object
        Dim oWorkbook As Object
        Dim laFeuille As Object
        Dim oArgs(-1) As Object
        ' The folder of the last import is read back from the CHFE setting, with the user's
        ' Documents folder as the default when nothing was saved yet.
        Dim thepath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Dim dossierInitial As String = GetSetting("Ulong", "ListItem", "CHFE", thepath)

        'Sélectionner le fichier source :
        OpenFileDialog1.Title = "Importer depuis un fichier Excel ou Open Office"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.InitialDirectory = dossierInitial
        OpenFileDialog1.Filter = "Fichier Excel ou OpenOffice calc (*.XLS;*.XLSX;*.ODS)|*.XLS;*.XLSX;*.ODS|All files (*.*)|*.*"
        ' Nothing happens when the dialog is cancelled; the folder is saved only once a file has
        ' been chosen.
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Cursor.Current = Cursors.WaitCursor
            thechemin = OpenFileDialog1.FileName

            'Enregistre le répertoire 
            SaveSetting("Ulong", "ListItem", "CHFE", Path.GetDirectoryName(OpenFileDialog1.FileName))

            'Create a means of storing an empty argument
            ReDim oArgs(-1)

            'Use the service manager to get oDesktop
            Try
                ' CreateObject binds late to the OpenOffice COM service manager and throws when it
                ' is not registered; the catch turns that into ok = False and the message below.
                oServiceManager = CreateObject("com.sun.star.ServiceManager")
                oDesktop = oServiceManager.createInstance("com.sun.star.frame.Desktop")
            Catch ex As Exception
                ok = False
            End Try

            If ok = False Then
                MsgBox("Cette fonction nécessite OpenOffice Calc sur votre PC." & vbCrLf & "Vérifiez que l'application est correctement installée.")
                Exit Sub
            End If

            'Open a file given a default path and URL
            Dim FILEINF As New FileInfo(thechemin)
            ' The size only decides whether a notice is shown: a file over 250000 bytes is still
            ' imported, just after the user closes the message.
            Dim filesize As Integer = FILEINF.Length()
            If filesize > 250000 Then
                MsgBox("Le fichier est volumineux." & vbCrLf & "L'opération peut prendre plusieurs minutes" & vbCrLf & "Merci de patienter pendant le traitement", MsgBoxStyle.Information, "Information")
            End If

            Try
                ' The file is loaded into a new frame with an empty property list, its window is
                ' hidden, and only the first sheet (index 0) is taken; any failure in these three
                ' steps ends with the invalid-format message.
                oWorkbook = oDesktop.loadComponentFromURL("file:///" & thechemin, "_blank", 0, oArgs)
                oWorkbook.CurrentController.Frame.ContainerWindow.setVisible(False)
                laFeuille = oWorkbook.Sheets.getByIndex(0)
            Catch ex As Exception
                MsgBox("format de fichier non valide")
                Exit Sub
            End Try

            ImporterFeuille(laFeuille)
            ' The workbook is closed only after ImporterFeuille has returned, so the sheet stays
            ' readable for the whole import.
            oWorkbook.close(True)
        End If
    End Sub

    ''' <summary>
    ''' Imports a sheet whose cells are read as Calc gives them (getcellbyposition(column, row).String,
    ''' from 0). It finds the header row (the first or second sheet row), maps headings to columns,
    ''' finds where the data ends, adds unknown lookup values, then inserts one record per row into
    ''' the current collection.
    ''' </summary>
    Private Sub ImporterFeuille(laFeuille As Object)

        ' One variable per record field, filled from the current row. They live outside the row
        ' loop and are set only when their column exists, so a field whose column is absent keeps
        ' these defaults ("" or "0") for every record.
        Dim vTitre As String = "" 'Titre
        Dim vPublic As String = "" 'Public
        Dim vSupport As String = "" 'Support
        Dim vGenre As String = "" 'Genre
        Dim vPays As String = "" 'Pays
        Dim vResume As String = "" 'Résumé
        Dim vActeurs As String = "" 'Acteurs
        Dim vParticularite As String = "" 'Particularité
        Dim vAppreciation As String = "" 'Appréciation
        Dim vRealisateur As String = "" 'Réalisateur
        Dim vTitreOriginal As String = "" 'Titre original
        Dim vDateAcquisition As String = "" 'Date d'acquisition
        Dim vPrix As String = "" 'Prix
        Dim vAnnee As String = "" 'Année
        Dim vLien As String = "" 'Lien
        Dim vDuree As String = "" 'Durée
        Dim vScenariste As String = "" 'Scénariste
        Dim vRecompense As String = "" 'Récompense
        Dim vImage As String = "" 'Image
        ' Quantity and possession start at "0" so the insert always receives number text, even
        ' when the sheet has no such column.
        Dim vQuantite As String = "0" 'Nombre d'exemplaires
        Dim vPossession As String = "0" 'Possession
        ' Trimmed text of columns A to H joined together for the row being checked and for the
        ' three rows after it; used only to find where the data ends.
        Dim contenuLigne As String
        Dim contenuLigneSuiv1 As String
        Dim contenuLigneSuiv2 As String
        Dim contenuLigneSuiv3 As String
        ' Counts rows whose final insert threw; subtracted from the processed rows in the closing
        ' message.
        Dim nbErreurs As Integer = 0
        Dim CountMonaie As Integer
        Dim numero As Integer
        ' l is a 1-based data row counter: the sheet row index read is l - 1 + decalageEntete, so
        ' l = 2 is the first row under the header.
        Dim l As Integer = 2
        ' numColonne is the 0-based column scanned in the header row, and entete holds that cell
        ' lowercased and trimmed, so heading tests ignore case. Each col* variable stores
        ' numColonne + 1, so 0 means "heading not found" and the cell is read back at col - 1.
        Dim numColonne As Integer
        Dim entete As String

        'Numéros des colonnes du fichier
        Dim colTitre, colPublic, colSupport, colGenre, colPays, colResume, colActeurs, colParticularite, colAppreciation, colRealisateur, colOriginal, colDateAcquisition, colPrix, colAnnee, colLien, colDuree, colScenariste, colRecompense, colVu, colPossession, colEan, colExemplaires, colAVoir, colNotesPerso, colImage As Integer

        ' Set when a row brought a value that was new to a lookup table, so that list is refreshed
        ' once after the whole import rather than after every row.
        Dim ajoutPublic As Boolean = False
        Dim ajoutSupport As Boolean = False
        Dim ajoutGenre As Boolean = False
        Dim ajoutAppreciation As Boolean = False

        'Chemin de la BDD :
        Dim CX As New OleDbConnection
        ' This connection serves only the lookup-table queries and inserts; the records themselves
        ' go through MonnaieTableAdapter.
        CX.ConnectionString = CNXSTRING
        Dim Com As New OleDbCommand
        Dim RD As OleDbDataReader

        ' Opened before the header search and kept open for the whole import.
        CX.Open()

            SaveEnregistrement()
            'Détermine si le fichier contient 2 feuillets
            Dim i As Integer = 0
            Dim nbRemplisLigne1 As Integer = 0
            Dim nbRemplisLigne2 As Integer = 0
            ' i is incremented before use, so columns 1 to 5 are counted and column 0 is not. nbRemplisLigne1
            ' counts filled cells in sheet row 0, nbRemplisLigne2 in sheet row 1.
            While i < 5
                i = i + 1
                If Trim(laFeuille.getcellbyposition(i, 0).String) <> "" Then
                    nbRemplisLigne1 = nbRemplisLigne1 + 1
                End If
                If Trim(laFeuille.getcellbyposition(i, 1).String) <> "" Then
                    nbRemplisLigne2 = nbRemplisLigne2 + 1
                End If
            End While
            ' Header search: sheet row 0 is tried first (ligneEntete 1), then sheet row 1.
            Dim ligneEntete As Integer = 1 'Itération feuillets
            Dim decalageEntete As Integer
            While ligneEntete <= 2   'Maximum 2 feuillets
                numColonne = 0
                ' Headings found in a title line do not stay for the row examined after it.
                colTitre = 0 : colPublic = 0 : colSupport = 0 : colGenre = 0 : colPays = 0 : colResume = 0 : colActeurs = 0 : colParticularite = 0 : colAppreciation = 0 : colRealisateur = 0 : colOriginal = 0 : colDateAcquisition = 0 : colPrix = 0 : colAnnee = 0 : colLien = 0 : colDuree = 0 : colScenariste = 0 : colRecompense = 0 : colVu = 0 : colPossession = 0 : colEan = 0 : colExemplaires = 0 : colAVoir = 0 : colNotesPerso = 0 : colImage = 0
                While True
                    ' Blank header cells are skipped, and the scan stops once it reaches column
                    ' index 80, so only headings in columns 0 to 79 (A to CB) are recognised.
                    entete = LCase(Trim(laFeuille.getcellbyposition(numColonne, ligneEntete - 1).String))
                    While entete = "" And numColonne < 80
                        numColonne = numColonne + 1
                        entete = LCase(Trim(laFeuille.getcellbyposition(numColonne, ligneEntete - 1).String))
                    End While
                    If numColonne >= 80 Then Exit While
                    ' The ElseIf chain gives each heading one field, the first test that matches,
                    ' so the order settles ambiguous headings: "lien" is tested before everything
                    ' else, and "titre original" fails the Titre test because it contains "ori",
                    ' then reaches the "original" test. If two headings match the same field, the
                    ' column further right wins because it is assigned later.
                    If entete.Contains("lien") Then
                        colLien = numColonne + 1
                    ElseIf entete.Contains("titre") And Not entete.Contains("ori") Then
                        colTitre = numColonne + 1
                    ElseIf entete.Contains("public") Then
                        colPublic = numColonne + 1
                    ElseIf entete.Contains("support") Then
                        colSupport = numColonne + 1
                    ElseIf entete.Contains("genre") Then
                        colGenre = numColonne + 1
                    ElseIf entete = "vu" Then
                        colVu = numColonne + 1
                    ElseIf entete.Contains("possession") Then
                        colPossession = numColonne + 1
                    ElseIf (entete.Contains("nb") Or entete.Contains("nbre") Or entete.Contains("nombre")) And entete.Contains("exemplaire") Then
                        colExemplaires = numColonne + 1
                    ElseIf entete.Contains("code") And entete.Contains("ean") Then
                        colEan = numColonne + 1
                    ElseIf If(LIBELLE_PAYS = "", entete.Contains("pays"), entete.Contains(LCase(LIBELLE_PAYS))) Then
                        colPays = numColonne + 1
                    ElseIf entete.Contains("resum") Or entete.Contains("résum") Then
                        colResume = numColonne + 1
                    ElseIf entete.Contains("acteur") Then
                        colActeurs = numColonne + 1
                    ElseIf If(LIBELLE_PARTICULARITE = "", entete.Contains("particularit"), entete.Contains(LCase(LIBELLE_PARTICULARITE))) Then
                        colParticularite = numColonne + 1
                    ElseIf If(LIBELLE_APPRECIATION = "", entete.Contains("appreciat") Or entete.Contains("appréciat"), entete.Contains(LCase(LIBELLE_APPRECIATION))) Then
                        colAppreciation = numColonne + 1
                    ElseIf entete.Contains("realisat") Or entete.Contains("réalisat") Then
                        colRealisateur = numColonne + 1
                    ElseIf entete.Contains("original") Then
                        colOriginal = numColonne + 1
                    ElseIf If(LIBELLE_DATEACQUISITION = "", entete.Contains("date") And entete.Contains("acquisition"), entete.Contains(LCase(LIBELLE_DATEACQUISITION))) Then
                        colDateAcquisition = numColonne + 1
                    ElseIf entete.Contains("prix") Then
                        colPrix = numColonne + 1
                    ElseIf entete.Contains("annee") Or entete.Contains("année") Then
                        colAnnee = numColonne + 1
                    ElseIf entete.Contains("durée") Or entete.Contains("duree") Then
                        colDuree = numColonne + 1
                    ElseIf If(LIBELLE_SCENARISTE = "", entete.Contains("scénar") Or entete.Contains("scenar"), entete.Contains(LCase(LIBELLE_SCENARISTE))) Then
                        colScenariste = numColonne + 1
                    ElseIf If(LIBELLE_RECOMPENSE = "", entete.Contains("récompense") Or entete.Contains("recompense"), entete.Contains(LCase(LIBELLE_RECOMPENSE))) Then
                        colRecompense = numColonne + 1
                    ElseIf If(LIBELLE_NOTESPERSO = "", entete.Contains("notes") And entete.Contains("perso"), entete.Contains(LCase(LIBELLE_NOTESPERSO))) Then
                        colNotesPerso = numColonne + 1
                    ElseIf If(LIBELLE_AACQUERIR = "", entete.Contains("a voir") Or entete.Contains("à voir") Or entete.Contains("_voir"), entete.Contains(LCase(LIBELLE_AACQUERIR))) Then
                        colAVoir = numColonne + 1
                    ElseIf entete.Contains("image") Then
                        colImage = numColonne + 1
                    End If
                    ' Steps past the heading just handled; the next pass resumes skipping blank
                    ' cells.
                    numColonne = numColonne + 1
                End While
                ' Only these fourteen fields count as recognised headings. A row whose only
                ' headings are link, price, year, date, quantity, possession, image or the other
                ' remaining columns is treated as having none.
                If colTitre = 0 And colPublic = 0 And colSupport = 0 And colGenre = 0 And colPays = 0 And colResume = 0 And colActeurs = 0 And colParticularite = 0 And colAppreciation = 0 And colRealisateur = 0 And colOriginal = 0 And colDuree = 0 And colScenariste = 0 And colRecompense = 0 Then
                Else
                    ' Example: row 0 holds "Liste des titres" in A (which matches Titre) and one
                    ' more filled cell among B to F, while row 1 has Titre in A and Genre, Support
                    ' and Public in B to D. Then nbRemplisLigne1 = 1 and nbRemplisLigne2 = 3, so
                    ' row 0 is passed over and row 1 is scanned as the header.
                    If ligneEntete = 1 And nbRemplisLigne1 = 1 And nbRemplisLigne2 > 1 Then
                        'On ne prend pas en compte la 1ere feuille, la 2eme sera examinée 
                    Else
                        ' decalageEntete is the header row offset (0 or 1) added to every sheet row index
                        ' below. It stays 0 when neither row has a recognised heading.
                        decalageEntete = ligneEntete - 1
                        Exit While
                    End If
                End If
                ' If row 1 has no recognised heading either, the loop ends after two passes with
                ' every col* at 0.
                ligneEntete = ligneEntete + 1
            End While

            ' Only when the current collection holds exactly one record is that record checked for
            ' being blank (empty Titre, Realisateur and Acteurs) before the import.
            If MonnaieTableAdapter.CountCollecType(NOM_COLLEC_COURANTE).Value = 1 Then
                '10/03/2015 Suppression de la 1er ligne si elle est vide
                'En #version3, il est possible en "Lecture seule" de dupliquer la vidéothèque. Cela créé une 1ere ligne vide qu'il faut supprimer.
                Try
                    If MonnaieDataGridView.CurrentRow.Cells("Titre").Value = "" And
                MonnaieDataGridView.CurrentRow.Cells("Realisateur").Value = "" And
                 MonnaieDataGridView.CurrentRow.Cells("Acteurs").Value = "" Then
                        ' The removal is validated, committed to the binding source and written to
                        ' the database, then MettreAJourSequence is called with 0 for the
                        ' collection. Any failure here, such as having no current row, is ignored
                        ' and the import goes on.
                        MonnaieBindingSource.RemoveCurrent()
                        Validate()
                        MonnaieBindingSource.EndEdit()
                        MonnaieTableAdapter.Update(MonnaieDBDataSet.Monnaie)
                        SequenceTableAdapter.MettreAJourSequence(0, NOM_COLLEC_COURANTE)
                    End If
                Catch ex As Exception
                End Try
            End If

            ' The progress window opens before the column check, so it also appears when nothing
            ' will be imported; it is closed after the import.
            ProgressionImport.Show()
            ProgressionImport.LabelEtat.Text = "Initialisation en cours - Veuillez patienter SVP"
            ProgressionImport.LabelPourcent.Text = "0 %"
            If colTitre = 0 And colPublic = 0 And colSupport = 0 And colGenre = 0 And colPays = 0 And colResume = 0 And colActeurs = 0 And colParticularite = 0 And colAppreciation = 0 And colRealisateur = 0 And colOriginal = 0 And colDuree = 0 And colScenariste = 0 And colRecompense = 0 Then
                MsgBox("Le fichier ne contient aucune colonne à importer." & vbCrLf &
                vbCrLf &
            "-Le tableau doit contenir au moins une colonne ayant pour titre TITRE, AUTEUR, EDITEUR, GENRE ou COLLECTION" & vbCrLf & vbCrLf & "-L'entête (titres des colonnes) doit obligatoirement être située sur la toute première ligne du tableau.")
            Else
                'Détermine le perimetre
                Dim lmax As Integer = 0
                ' End search starts at the first data row. Each row's columns A to H are joined,
                ' and the data ends either at a row holding two fixed marker texts or at the first
                ' of four blank rows in a row; lmax records that position as l + decalageEntete.
                l = 2
                While True
                    contenuLigne = Trim(laFeuille.getcellbyposition(0, l - 1 + decalageEntete).String) &
                        Trim(laFeuille.getcellbyposition(1, l - 1 + decalageEntete).String) &
                        Trim(laFeuille.getcellbyposition(2, l - 1 + decalageEntete).String) &
                        Trim(laFeuille.getcellbyposition(3, l - 1 + decalageEntete).String) &
                        Trim(laFeuille.getcellbyposition(4, l - 1 + decalageEntete).String) &
                        Trim(laFeuille.getcellbyposition(5, l - 1 + decalageEntete).String) &
                        Trim(laFeuille.getcellbyposition(6, l - 1 + decalageEntete).String) &
                        Trim(laFeuille.getcellbyposition(7, l - 1 + decalageEntete).String)

                    ' A row holding both marker texts ends the data there and is not itself
                    ' imported.
                    If contenuLigne.Contains("www.valtatro.fr") And contenuLigne.Contains("Ma Vidéothèque") Then
                        lmax = l + decalageEntete
                        Exit While
                    End If
                    If contenuLigne = "" Then
                        contenuLigneSuiv1 = Trim(laFeuille.getcellbyposition(0, l + decalageEntete).String) &
                            Trim(laFeuille.getcellbyposition(1, l + decalageEntete).String) &
                            Trim(laFeuille.getcellbyposition(2, l + decalageEntete).String) &
                            Trim(laFeuille.getcellbyposition(3, l + decalageEntete).String) &
                            Trim(laFeuille.getcellbyposition(4, l + decalageEntete).String) &
                            Trim(laFeuille.getcellbyposition(5, l + decalageEntete).String) &
                            Trim(laFeuille.getcellbyposition(6, l + decalageEntete).String) &
                            Trim(laFeuille.getcellbyposition(7, l + decalageEntete).String)

                        If contenuLigneSuiv1 = "" Then
                            contenuLigneSuiv2 = Trim(laFeuille.getcellbyposition(0, l + 1 + decalageEntete).String) &
                                Trim(laFeuille.getcellbyposition(1, l + 1 + decalageEntete).String) &
                                Trim(laFeuille.getcellbyposition(2, l + 1 + decalageEntete).String) &
                                Trim(laFeuille.getcellbyposition(3, l + 1 + decalageEntete).String) &
                                Trim(laFeuille.getcellbyposition(4, l + 1 + decalageEntete).String) &
                                Trim(laFeuille.getcellbyposition(5, l + 1 + decalageEntete).String) &
                                Trim(laFeuille.getcellbyposition(6, l + 1 + decalageEntete).String) &
                                Trim(laFeuille.getcellbyposition(7, l + 1 + decalageEntete).String)

                            If contenuLigneSuiv2 = "" Then
                                contenuLigneSuiv3 = Trim(laFeuille.getcellbyposition(0, l + 2 + decalageEntete).String) &
                                    Trim(laFeuille.getcellbyposition(1, l + 2 + decalageEntete).String) &
                                    Trim(laFeuille.getcellbyposition(2, l + 2 + decalageEntete).String) &
                                    Trim(laFeuille.getcellbyposition(3, l + 2 + decalageEntete).String) &
                                    Trim(laFeuille.getcellbyposition(4, l + 2 + decalageEntete).String) &
                                    Trim(laFeuille.getcellbyposition(5, l + 2 + decalageEntete).String) &
                                    Trim(laFeuille.getcellbyposition(6, l + 2 + decalageEntete).String) &
                                    Trim(laFeuille.getcellbyposition(7, l + 2 + decalageEntete).String)

                                If contenuLigneSuiv3 = "" Then
                                    lmax = l + decalageEntete
                                    Exit While
                                End If
                            End If
                        End If
                    End If
                    l = l + 1
                End While

                ' Import loop: it runs while l + decalageEntete < lmax, so l takes each value from
                ' 2 to lmax - decalageEntete - 1, one per data row.
                l = 2
                While l + decalageEntete < lmax
                    ' Before each row, when the category tag is "0" or STATUTLICENCE is 1,
                    ' CountDeMonnaie is checked against 35. Above that count the user is offered
                    ' Commander and the loop stops, leaving rows already inserted in place; the
                    ' message's l - 2 equals the rows processed so far.
                    If ComboBoxCategorie.Tag = "0" Or STATUTLICENCE = 1 Then
                        CountMonaie = MonnaieTableAdapter.CountDeMonnaie
                        If CountMonaie > 35 Then
                            Dim msga As String = MsgBox("La version d'évaluation est limitée à 35 fiches, toutes vidéothèques confondues." & vbCrLf & "Seules les" & Str(l - 2) & " première(s) ligne(s) du fichier ont été importées" & vbCrLf & "Pour enlever cette limitation, vous devez acheter la version complète (nombre de fiches illimité)." & vbCrLf & "Désirez vous acheter la version complète ?", MsgBoxStyle.YesNo, "Version d'évaluation")
                            If msga = vbYes Then
                                Commander.ShowDialog()
                            End If
                            Exit While
                        End If
                    End If

                    MonnaieDataGridView.Sort(Num, System.ComponentModel.ListSortDirection.Ascending)

                    ' With STATUTLICENCE 3 and more than 85 records, the import stops after
                    ' Showmsgpi, but only when both vval() and VCOMP are False.
                    If STATUTLICENCE = 3 Then
                        CountMonaie = MonnaieTableAdapter.CountDeMonnaie
                        If CountMonaie > 85 Then
                            If vval() = False Then
                                If VCOMP = False Then
                                    Showmsgpi()
                                    Exit While
                                End If
                            End If
                        End If
                    End If
                    'Récupération des données de la ligne de façon dynamique
                    If colTitre > 0 Then
                        ' Each column that is present is read from the current row, trimmed, then
                        ' cut with Mid to the MaxLength of a form control. For example, MaxLength
                        ' 5 turns "Abcdefg" into "Abcde", while shorter text is kept whole.
                        vTitre = Trim(laFeuille.getcellbyposition(colTitre - 1, l - 1 + decalageEntete).String)
                        vTitre = Mid(vTitre, 1, TextBoxParticularite.MaxLength)
                    End If
                    If colPublic > 0 Then
                        vPublic = Trim(laFeuille.getcellbyposition(colPublic - 1, l - 1 + decalageEntete).String)
                        ' Public, Support, Genre and Appréciation, the four values that feed the
                        ' lookup tables below, also go through RemplacerCrochet and lose every "^"
                        ' before they are cut.
                        vPublic = RemplacerCrochet(vPublic)
                        vPublic = Replace(vPublic, "^", "")
                        vPublic = Mid(vPublic, 1, PaysComboBox.MaxLength)
                    End If
                    If colSupport > 0 Then
                        vSupport = Trim(laFeuille.getcellbyposition(colSupport - 1, l - 1 + decalageEntete).String)
                        vSupport = RemplacerCrochet(vSupport)
                        vSupport = Replace(vSupport, "^", "")
                        vSupport = Mid(vSupport, 1, ComboBoxCategorie.MaxLength)
                    End If
                    If colGenre > 0 Then
                        vGenre = Trim(laFeuille.getcellbyposition(colGenre - 1, l - 1 + decalageEntete).String)
                        vGenre = RemplacerCrochet(vGenre)
                        vGenre = Replace(vGenre, "^", "")
                        vGenre = Mid(vGenre, 1, MatièreComboBox.MaxLength)
                    End If
                    If colPays > 0 Then
                        vPays = Trim(laFeuille.getcellbyposition(colPays - 1, l - 1 + decalageEntete).String)
                        vPays = Mid(vPays, 1, TextBoxEtat.MaxLength)
                    End If
                    If colResume > 0 Then
                        vResume = Trim(laFeuille.getcellbyposition(colResume - 1, l - 1 + decalageEntete).String)
                        vResume = Mid(vResume, 1, NotesTextBox.MaxLength)
                    End If
                    If colActeurs > 0 Then
                        vActeurs = Trim(laFeuille.getcellbyposition(colActeurs - 1, l - 1 + decalageEntete).String)
                        vActeurs = Mid(vActeurs, 1, txtboxNbTirages.MaxLength)
                    End If
                    If colParticularite > 0 Then
                        vParticularite = Trim(laFeuille.getcellbyposition(colParticularite - 1, l - 1 + decalageEntete).String)
                        vParticularite = Mid(vParticularite, 1, TextBoxGraveur.MaxLength)
                    End If
                    If colAppreciation > 0 Then
                        vAppreciation = Trim(laFeuille.getcellbyposition(colAppreciation - 1, l - 1 + decalageEntete).String)
                        vAppreciation = RemplacerCrochet(vAppreciation)
                        vAppreciation = Replace(vAppreciation, "^", "")
                        vAppreciation = Mid(vAppreciation, 1, CouleurComboBox.MaxLength)
                    End If
                    If colRealisateur > 0 Then
                        vRealisateur = Trim(laFeuille.getcellbyposition(colRealisateur - 1, l - 1 + decalageEntete).String)
                        vRealisateur = Mid(vRealisateur, 1, TxtboxDiametre.MaxLength)
                    End If
                    If colOriginal > 0 Then
                        vTitreOriginal = Trim(laFeuille.getcellbyposition(colOriginal - 1, l - 1 + decalageEntete).String)
                        vTitreOriginal = Mid(vTitreOriginal, 1, TextBoxClasseur.MaxLength)
                    End If
                    If colPrix > 0 Then
                        vPrix = Trim(laFeuille.getcellbyposition(colPrix - 1, l - 1 + decalageEntete).String)
                        vPrix = Mid(vPrix, 1, ValeurEstimeeTextBox.MaxLength)
                    End If
                    If colAnnee > 0 Then
                        vAnnee = Trim(laFeuille.getcellbyposition(colAnnee - 1, l - 1 + decalageEntete).String)
                        vAnnee = Mid(vAnnee, 1, txtBoxPosition.MaxLength)
                    End If
                    If colLien > 0 Then
                        vLien = Trim(laFeuille.getcellbyposition(colLien - 1, l - 1 + decalageEntete).String)
                        vLien = Mid(vLien, 1, txtboxPoid.MaxLength)
                    End If
                    If colDuree > 0 Then
                        vDuree = Trim(laFeuille.getcellbyposition(colDuree - 1, l - 1 + decalageEntete).String)
                        vDuree = Mid(vDuree, 1, TxtBoxPage.MaxLength)
                    End If
                    If colScenariste > 0 Then
                        vScenariste = Trim(laFeuille.getcellbyposition(colScenariste - 1, l - 1 + decalageEntete).String)
                        vScenariste = Mid(vScenariste, 1, txtboxRangee.MaxLength)
                    End If
                    If colRecompense > 0 Then
                        vRecompense = Trim(laFeuille.getcellbyposition(colRecompense - 1, l - 1 + decalageEntete).String)
                        vRecompense = Mid(vRecompense, 1, TextBoxRecompense.MaxLength)
                    End If
                    If colExemplaires > 0 Then
                        vQuantite = Trim(laFeuille.getcellbyposition(colExemplaires - 1, l - 1 + decalageEntete).String)
                        ' Val reads the leading number, so "3 copies" gives "3" and text with no
                        ' leading number gives "0".
                        vQuantite = Val(Mid(vQuantite, 1, QuantitéTextBox.MaxLength)).ToString
                    End If
                    If colPossession > 0 Then
                        vPossession = Trim(laFeuille.getcellbyposition(colPossession - 1, l - 1 + decalageEntete).String)
                        ' Only "oui", in any case, becomes "1"; any other text, including "1" or
                        ' "yes", becomes "0".
                        If LCase(vPossession) = "oui" Then
                            vPossession = "1"
                        Else
                            vPossession = "0"
                        End If
                    End If
                    If colImage > 0 Then
                        ' The image cell is taken as a file path; the picture is attached only if
                        ' that file exists, and only after the record is inserted.
                        vImage = Trim(laFeuille.getcellbyposition(colImage - 1, l - 1 + decalageEntete).String)
                    End If
                    If colDateAcquisition > 0 Then
                        Try
                            ' An empty cell or text that Convert.ToDateTime cannot parse leaves
                            ' vDateAcquisition as Nothing. Nothing compares equal to "" below, so
                            ' the row goes to the insert without a date; a parsed date is kept in
                            ' its text form.
                            vDateAcquisition = Convert.ToDateTime(Trim(laFeuille.getcellbyposition(colDateAcquisition - 1, l - 1 + decalageEntete).String))
                        Catch ex As Exception
                            vDateAcquisition = Nothing
                        End Try
                    End If


                    ' The same Com object, on the one open connection, is reused for every lookup
                    ' query and insert of every row.
                    Com.Connection = CX
                    Com.CommandType = CommandType.Text
                    'Contrôle des données (Alimente les tables secondaires)
                    Try
                        ' Each lookup value is searched in its table (Public in Pays, Support in
                        ' Categorie, Genre in Matière, Appréciation in Couleur). If absent, it is
                        ' inserted with the same parameter and the matching flag is set. A failure
                        ' in any of these checks is ignored and the record is still inserted.
                        If Not vPublic = "" Then
                            Com.Parameters.Clear()
                            Com.Parameters.AddWithValue("@Pays", vPublic)
                            ' Parameters are positional ("?"), so the name given is not used.
                            Com.CommandText = "SELECT * FROM Pays where Pays = ?;"
                            RD = Com.ExecuteReader
                            If RD.HasRows = False Then
                                ajoutPublic = True
                                ' The reader is closed before the same command runs the INSERT,
                                ' because a command cannot execute again while its reader is open.
                                RD.Close()
                                Com.CommandText = "INSERT INTO Pays (Pays) VALUES (?)"
                                Com.ExecuteNonQuery()
                            Else
                                RD.Close()
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        If Not vSupport = "" Then
                            Com.Parameters.Clear()
                            Com.Parameters.AddWithValue("@Categorie", vSupport)
                            Com.CommandText = "SELECT * FROM Categorie where Categorie = ?;"
                            RD = Com.ExecuteReader
                            If RD.HasRows = False Then
                                ajoutSupport = True
                                RD.Close()
                                Com.CommandText = "INSERT INTO Categorie (Categorie) VALUES (?)"
                                Com.ExecuteNonQuery()
                            Else
                                RD.Close()
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        If Not vGenre = "" Then
                            Com.Parameters.Clear()
                            Com.Parameters.AddWithValue("@Matiere", vGenre)
                            Com.CommandText = "SELECT * FROM Matière where Matière = ?;"
                            RD = Com.ExecuteReader
                            If RD.HasRows = False Then
                                ajoutGenre = True
                                RD.Close()
                                Com.CommandText = "INSERT INTO Matière (Matière) VALUES (?)"
                                Com.ExecuteNonQuery()
                            Else
                                RD.Close()
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        If Not vAppreciation = "" Then
                            Com.Parameters.Clear()
                            Com.Parameters.AddWithValue("@Couleur", vAppreciation)
                            Com.CommandText = "SELECT * FROM Couleur where Couleur = ?;"
                            RD = Com.ExecuteReader
                            If RD.HasRows = False Then
                                ajoutAppreciation = True
                                RD.Close()
                                Com.CommandText = "INSERT INTO Couleur (Couleur) VALUES (?)"
                                Com.ExecuteNonQuery()
                            Else
                                RD.Close()
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                    ' l is advanced before the progress and insert steps, so l - 2 counts the rows
                    ' handled including this one. Example with lmax - decalageEntete - 2 = 10:
                    ' after the first row the window shows 1 of 10 and 10 %. The divisor is at
                    ' least 1 here, since the loop only runs while l + decalageEntete < lmax.
                    l = l + 1

                    ProgressionImport.Show()
                    ProgressionImport.ProgressBar1.Value = CInt((l - 2) / (lmax - decalageEntete - 2) * 100)
                    ProgressionImport.LabelEtat.Text = Trim((l - 2).ToString) & " lignes importées sur " & (lmax - decalageEntete - 2).ToString
                    ProgressionImport.LabelPourcent.Text = Math.Round((l - 2) / (lmax - decalageEntete - 2) * 100).ToString() & " %"
                    ProgressionImport.Select()
                    ProgressionImport.Refresh()

                    Try
                        ' The record number is one more than what ScalarQuery returns for the
                        ' current collection; the query is tried twice, and numbering falls back
                        ' to 1 if both attempts fail.
                        numero = MonnaieTableAdapter.ScalarQuery(NOM_COLLEC_COURANTE) + 1
                    Catch ex As Exception
                        'Il existe des problèmes parfois....
                        Try
                            numero = MonnaieTableAdapter.ScalarQuery(NOM_COLLEC_COURANTE) + 1
                        Catch ex2 As Exception
                            numero = 1
                        End Try
                    End Try

                    Try
                        ' A row with a parsed date first tries InsertDepuisExcel_1; if that
                        ' throws, InsertDepuisExcel_2SansDate inserts the same row with every
                        ' value except the date. nbErreurs grows only when the last insert tried
                        ' for the row fails.
                        If vDateAcquisition <> "" Then
                            Try
                                MonnaieTableAdapter.InsertDepuisExcel_1(numero, NOM_COLLEC_COURANTE, vTitre, vPublic, vSupport, vGenre, vPays, vResume, vActeurs, vParticularite, vAppreciation, vRealisateur, vTitreOriginal, vQuantite, vPossession, vDateAcquisition, vPrix, vAnnee, vLien, vDuree, vScenariste, vRecompense)
                            Catch ex As Exception
                                'Si format de date à problème
                                MonnaieTableAdapter.InsertDepuisExcel_2SansDate(numero, NOM_COLLEC_COURANTE, vTitre, vPublic, vSupport, vGenre, vPays, vResume, vActeurs, vParticularite, vAppreciation, vRealisateur, vTitreOriginal, vQuantite, vPossession, vPrix, vAnnee, vLien, vDuree, vScenariste, vRecompense)
                            End Try
                        Else
                            MonnaieTableAdapter.InsertDepuisExcel_2SansDate(numero, NOM_COLLEC_COURANTE, vTitre, vPublic, vSupport, vGenre, vPays, vResume, vActeurs, vParticularite, vAppreciation, vRealisateur, vTitreOriginal, vQuantite, vPossession, vPrix, vAnnee, vLien, vDuree, vScenariste, vRecompense)
                        End If
                    Catch ex As Exception
                        nbErreurs = nbErreurs + 1
                    End Try

                    'Études des images
                    Try
                        If Not vImage = "" Then
                            ' Image failures, including a missing file, never count as row errors.
                            If My.Computer.FileSystem.FileExists(vImage) Then
                                InsertImage(numero, NOM_COLLEC_COURANTE, vImage)
                            End If
                        End If
                    Catch ex As Exception
                    End Try

                End While
            End If

            ' After the loop, each lookup list that received a new value is refreshed once.
            ProgressionImport.Close()
            If ajoutPublic = True Then
                RafraichirListePublic()
            End If
            If ajoutSupport = True Then
                RafraichirListeSupport()

            End If
            If ajoutGenre = True Then
                RafraichirListeGenre()

            End If
            If ajoutAppreciation = True Then
                RafraichirListeAppreciation()

            End If
            Try
                ' The dataset is reloaded for the current collection so the grid shows the new
                ' records; if this fails, the data already loaded is left as it was.
                MonnaieTableAdapter.FillByCOLLECTYPE(MonnaieDBDataSet.Monnaie, NOM_COLLEC_COURANTE)
            Catch ex As Exception

            End Try

            MonnaieTableAdapter.Dispose()

            ' The message appears only when at least one row succeeded, and counts those rows.
            If l - 2 - nbErreurs > 0 Then
                ' Example: 10 rows processed with 2 failed inserts shows 8; if every insert
                ' failed, neither AfficherTout nor the message runs.
                AfficherTout(True)
                MsgBox(Str(l - 2 - nbErreurs) & " ligne(s) importée(s) avec succès")
            End If


    End Sub



    ''' <summary>
    ''' Imports the first sheet of the chosen workbook through Excel (ImporterFeuille), then closes it and Excel.
    ''' </summary>
    Private Sub ImporterListeDepuisExcel()
        Dim wapp As Excel.Application
        Dim wbook As Excel.Workbook
        Dim dossierInitial As String = GetSetting("Ulong", "ListItem", "CHFE", System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments))

        OpenFileDialog1.Title = "Importer depuis un fichier Excel"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.InitialDirectory = dossierInitial
        OpenFileDialog1.Filter = "Fichier Excel (*.XLS;*.XLSX)|*.XLS;*.XLSX|All files (*.*)|*.*"
        ' Cancelling the dialog returns before Excel is started.
        If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        SaveSetting("Ulong", "ListItem", "CHFE", Path.GetDirectoryName(OpenFileDialog1.FileName))

        Try
            ' Creating the Excel application object fails when Excel is not installed or
            ' registered, which ends the import with a message.
            wapp = New Excel.ApplicationClass
        Catch ex As Exception
            MsgBox("Cette fonction nécessite Excel sur votre PC." & vbCrLf & "Vérifiez que l'application est correctement installée.")
            Exit Sub
        End Try
        Try
            ' If the file cannot be opened, Excel is quit before the message so no instance is
            ' left running.
            wbook = wapp.Workbooks.Open(OpenFileDialog1.FileName)
        Catch ex As Exception
            wapp.Quit()
            MsgBox("format de fichier non valide")
            Exit Sub
        End Try

        ' Sheets(1) is Excel's first sheet, since its indexes start at 1, matching the index 0
        ' used for Calc; the wrapper makes it answer getcellbyposition the way a Calc sheet does.
        ImporterFeuille(New FeuilleExcel(wbook.Sheets(1)))
        ' The workbook is closed without saving changes, then Excel is quit.
        wbook.Close(False)
        wapp.Quit()
    End Sub

    ''' <summary>An Excel sheet read as a Calc sheet is: getcellbyposition(column, row), from 0,
    ''' gives the cell's value as text in String.</summary>
    Private Class FeuilleExcel
        ''' <summary>
        ''' The wrapped worksheet; the wrapper only reads from it.
        ''' </summary>
        Private ReadOnly Feuille As Excel.Worksheet

        Public Sub New(uneFeuille As Excel.Worksheet)
            Feuille = uneFeuille
        End Sub

        ''' <summary>
        ''' Calc positions are (column, row) from 0, while Excel's Cells takes (row, column) from 1,
        ''' so the arguments are swapped and shifted: getcellbyposition(2, 0) reads Cells(1, 3),
        ''' cell C1. Convert.ToString turns an empty cell (Nothing) into "" and formats numbers and
        ''' dates in the current culture, so a date cell comes back as text that Convert.ToDateTime
        ''' in ImporterFeuille can parse again.
        ''' </summary>
        Public Function getcellbyposition(colonne As Integer, ligne As Integer) As CelluleExcel
            Return New CelluleExcel With {.String = Convert.ToString(Feuille.Cells(ligne + 1, colonne + 1).Value)}
        End Function
    End Class

    ''' <summary>
    ''' Holds one cell's text. The field is named [String], escaped because String is a keyword, so
    ''' callers can write .String just as they do for a Calc cell.
    ''' </summary>
    Private Class CelluleExcel
        Public [String] As String
    End Class

End Class
